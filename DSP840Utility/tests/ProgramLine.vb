Imports DSP840_Utility
Imports DSP840_Utility.DSPModelNameSpace

''' <summary>
''' The program as it starts: frmMain shown on a line that a PtyDisplay plays. With savePort the
''' pty is saved as the user's chosen port before Load, as RegistUserInfo would have saved it.
''' </summary>
Public Class ProgramLine
    Implements IDisposable

    Public ReadOnly Line As New PtyDisplay()
    Public ReadOnly Form As frmMain

    Public Shared ReadOnly Property Title As String
        Get
            Return DSP840_Utility.My.MyProject.Application.Info.Title
        End Get
    End Property

    Public Sub New(Optional ByVal savePort As Boolean = True)
        ClearSettings()
        If savePort Then SaveSetting(Title, "Settings", "LocalCOMPort", PtyDisplay.LinkPath)
        Form = New frmMain()
        Form.Show()
    End Sub

    Public ReadOnly Property Display As DSPModel
        Get
            Return CType(GetType(frmMain).GetField("Display", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Form), DSPModel)
        End Get
    End Property

    ''' <summary>Clicks a control as a user would: its tab is brought to front first.</summary>
    Public Sub Click(ByVal name As String)
        Dim ctl As Control = Form.Controls.Find(name, True)(0)
        Dim page As Control = ctl.Parent
        Do Until page Is Nothing OrElse TypeOf page Is TabPage
            page = page.Parent
        Loop
        If page IsNot Nothing Then Form.MainFunctionTabPage.SelectedTab = CType(page, TabPage)
        CType(ctl, Button).PerformClick()
    End Sub

    ''' <summary>Answers ACK to every group-A frame, as the display does.</summary>
    Public Shared Function AckFrames(ByVal chunk() As Byte) As Byte()
        Return If(chunk(0) = DSPModel.EOT, New Byte() {DSPModel.ACK}, Nothing)
    End Function

    ''' <summary>Bytes as hex pairs, "04 01 56 17".</summary>
    Public Shared Function Hex(ByVal bytes As IEnumerable(Of Byte)) As String
        Return BitConverter.ToString(bytes.ToArray()).Replace("-", " ")
    End Function

    Public Shared Sub ClearSettings()
        Try
            DeleteSetting(Title, "Settings")
        Catch ex As ArgumentException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Line.Dispose()
        ClearSettings()
    End Sub
End Class
