''' <summary>
''' Asks what to do with a track that is already in the playlist. The buttons close the dialog
''' with OK (skip this one), Cancel (skip it and every later duplicate) or Abort (stop adding).
''' </summary>
Public Class frmConfirmation

End Class
