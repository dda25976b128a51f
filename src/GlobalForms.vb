''' <summary>
''' Holds one shared frmMain reference so any code can reach the main form through frmMain1.
''' </summary>
Public Class GlobalForms
    Private Shared m_frmMain1 As frmMain
    Public Shared Property frmMain1() As frmMain
        Get
            Return m_frmMain1
        End Get
        Set(ByVal value As frmMain)
            m_frmMain1 = value
        End Set
    End Property
End Class
