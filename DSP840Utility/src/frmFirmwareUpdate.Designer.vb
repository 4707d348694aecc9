<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirmwareUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'UpdateFirmware fills the lists and sets the handlers.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labProtocol = New System.Windows.Forms.Label
        Me.cobUpdateFirmwareProtocol = New System.Windows.Forms.ComboBox
        Me.labCode = New System.Windows.Forms.Label
        Me.cobFirmWareCode = New System.Windows.Forms.ComboBox
        Me.labFilePath = New System.Windows.Forms.Label
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.pbDownLoadProgress = New System.Windows.Forms.ProgressBar
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.opdOpenFileSource = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'labProtocol
        '
        Me.labProtocol.Location = New System.Drawing.Point(12, 15)
        Me.labProtocol.Name = "labProtocol"
        Me.labProtocol.Size = New System.Drawing.Size(80, 20)
        Me.labProtocol.Text = "Protocol"
        '
        'cobUpdateFirmwareProtocol
        '
        Me.cobUpdateFirmwareProtocol.Location = New System.Drawing.Point(98, 12)
        Me.cobUpdateFirmwareProtocol.Name = "cobUpdateFirmwareProtocol"
        Me.cobUpdateFirmwareProtocol.Size = New System.Drawing.Size(200, 20)
        Me.cobUpdateFirmwareProtocol.TabIndex = 0
        '
        'labCode
        '
        Me.labCode.Location = New System.Drawing.Point(12, 45)
        Me.labCode.Name = "labCode"
        Me.labCode.Size = New System.Drawing.Size(80, 20)
        Me.labCode.Text = "Code"
        '
        'cobFirmWareCode
        '
        Me.cobFirmWareCode.Location = New System.Drawing.Point(98, 42)
        Me.cobFirmWareCode.Name = "cobFirmWareCode"
        Me.cobFirmWareCode.Size = New System.Drawing.Size(200, 20)
        Me.cobFirmWareCode.TabIndex = 1
        '
        'labFilePath
        '
        Me.labFilePath.Location = New System.Drawing.Point(12, 75)
        Me.labFilePath.Name = "labFilePath"
        Me.labFilePath.Size = New System.Drawing.Size(80, 20)
        Me.labFilePath.Text = "File"
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(98, 72)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(200, 22)
        Me.txtFilePath.TabIndex = 2
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(304, 71)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 25)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "Browse"
        '
        'pbDownLoadProgress
        '
        Me.pbDownLoadProgress.Location = New System.Drawing.Point(12, 105)
        Me.pbDownLoadProgress.Name = "pbDownLoadProgress"
        Me.pbDownLoadProgress.Size = New System.Drawing.Size(367, 20)
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(223, 135)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 25)
        Me.btnSend.TabIndex = 4
        Me.btnSend.Text = "Send"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(304, 135)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'frmFirmwareUpdate
        '
        Me.ClientSize = New System.Drawing.Size(391, 172)
        Me.Controls.Add(Me.labProtocol)
        Me.Controls.Add(Me.cobUpdateFirmwareProtocol)
        Me.Controls.Add(Me.labCode)
        Me.Controls.Add(Me.cobFirmWareCode)
        Me.Controls.Add(Me.labFilePath)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.pbDownLoadProgress)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirmwareUpdate"
        Me.Text = "Firmware Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labProtocol As System.Windows.Forms.Label
    Friend WithEvents cobUpdateFirmwareProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents labCode As System.Windows.Forms.Label
    Friend WithEvents cobFirmWareCode As System.Windows.Forms.ComboBox
    Friend WithEvents labFilePath As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents pbDownLoadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents opdOpenFileSource As System.Windows.Forms.OpenFileDialog
End Class
