' Declares the main form's tab control and settings tab page, plus an empty handler for the
' operation group's Enter event.
Option Explicit On


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub gpOperation_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gpOperation.Enter

    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Public WithEvents MainFunctionTabPage As System.Windows.Forms.TabControl
    Public WithEvents Setting_TabPage As System.Windows.Forms.TabPage
End Class
