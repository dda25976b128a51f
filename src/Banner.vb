''' <summary>
''' Each GetPosition call moves an offset one step right, wrapping to minus the label width once it
''' passes the form width.
''' </summary>
Public Class Banner
    Private Left As Short
    Private FormWidth As Short
    Public Width As Short

    Public Sub New(ByVal FrmWidth As Short, ByVal LblWidth As Short)
        FormWidth = FrmWidth
        Width = LblWidth
    End Sub
    Public Function GetPosition() As Short
        Left += 1
        If Left > FormWidth Then Left = -Width
        Return Left
    End Function
End Class
