''' <summary>
''' Declares the frmPassword form class with an empty body, adding no members.
''' </summary>
Public Class frmPassword

End Class
