<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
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

    'UpdateFirmware sets the button captions and handlers.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.btnInPasswordOK = New System.Windows.Forms.Button
        Me.btnPassWordCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labPassword
        '
        Me.labPassword.Location = New System.Drawing.Point(12, 15)
        Me.labPassword.Name = "labPassword"
        Me.labPassword.Size = New System.Drawing.Size(70, 20)
        Me.labPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(88, 12)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(160, 22)
        Me.txtPassword.TabIndex = 0
        '
        'btnInPasswordOK
        '
        Me.btnInPasswordOK.Location = New System.Drawing.Point(88, 45)
        Me.btnInPasswordOK.Name = "btnInPasswordOK"
        Me.btnInPasswordOK.Size = New System.Drawing.Size(75, 25)
        Me.btnInPasswordOK.TabIndex = 1
        '
        'btnPassWordCancel
        '
        Me.btnPassWordCancel.Location = New System.Drawing.Point(173, 45)
        Me.btnPassWordCancel.Name = "btnPassWordCancel"
        Me.btnPassWordCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnPassWordCancel.TabIndex = 2
        '
        'frmPassword
        '
        Me.ClientSize = New System.Drawing.Size(264, 82)
        Me.Controls.Add(Me.labPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnInPasswordOK)
        Me.Controls.Add(Me.btnPassWordCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.Text = "Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnInPasswordOK As System.Windows.Forms.Button
    Friend WithEvents btnPassWordCancel As System.Windows.Forms.Button
End Class
