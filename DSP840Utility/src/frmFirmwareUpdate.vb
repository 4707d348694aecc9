''' <summary>
''' Declares the frmFirmwareUpdate form class with an empty body, adding no members.
''' </summary>
Public Class frmFirmwareUpdate

End Class
