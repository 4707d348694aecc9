''' <summary>
''' Defines the integer result codes returned by the serial routines: zero is success, one marks a
''' completed receive, and negative values are failures. ErrorMessage maps a code back to its
''' constant's name, and any other value yields ERR_UNKNOWN and trips a debug assertion.
''' </summary>
Public Class DSPERR
    Public Const SUCCESS As Integer = 0
    Public Const PORT_RECEIVE_COMPLETE As Integer = 1
    Public Const ERR_PORT_NOT_OPEN As Integer = -1
    Public Const ERR_PORT_OPEN_FAILED As Integer = -2
    Public Const ERR_TIMEOUT As Integer = -3
    Public Const ERR_RECEIVE_FAIL As Integer = -4

    Public Shared Function ErrorMessage(ByVal i_lErrCode As Long) As String
        Select Case i_lErrCode
            Case SUCCESS
                ErrorMessage = "SUCCESS"
            Case PORT_RECEIVE_COMPLETE
                ErrorMessage = "PORT_RECEIVE_COMPLETE"
            Case ERR_PORT_NOT_OPEN
                ErrorMessage = "ERR_PORT_NOT_OPEN"
            Case ERR_PORT_OPEN_FAILED
                ErrorMessage = "ERR_PORT_OPEN_FAILED"
            Case ERR_TIMEOUT
                ErrorMessage = "ERR_TIMEOUT"
            Case ERR_RECEIVE_FAIL
                ErrorMessage = "ERR_RECEIVE_FAIL"
            Case Else
                ErrorMessage = "ERR_UNKNOWN"
                Debug.Assert(False)
        End Select
    End Function

End Class
