''' <summary>
''' Adds nothing to DISK5161 and passes the main form and title straight to its constructor.
''' </summary>
Public Class DISK5203
    Inherits DISK5161

    Public Sub New(ByRef frmMain As frmMain, ByVal Title As String)
        MyBase.New(frmMain, Title)
    End Sub
End Class
