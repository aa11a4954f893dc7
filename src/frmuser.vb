''' <summary>
''' Opened only by the member search's btnuser, which stays hidden; the screen has no content.
''' </summary>
Public Class frmuser

End Class
