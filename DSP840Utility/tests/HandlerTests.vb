Imports DSP840_Utility.DSPModelNameSpace

''' <summary>
''' Each control of the four tabs, clicked in the running form: the bytes that reach the line and
''' the status text.
''' </summary>
Public Class HandlerTests

    ''' <summary>
    ''' Each row clicks one button and compares the whole byte stream and the status text exactly,
    ''' so every character must match, including the two spaces after Set in the NationCharSet row.
    ''' </summary>
    <Theory>
    <InlineData("btnSetBaudRateTransport", "04 01 42 30 4E 17", "Set BaudRate AND Parity SUCCESS")>
    <InlineData("btnSetNationCode", "04 01 49 30 17", "Set InterNation Code Table SUCCESS")>
    <InlineData("btnSetMsgToLayer", "04 01 53 31 17", "Save Msg To Layer SUCCESS")>
    <InlineData("btnSetCursorPostion", "04 01 50 31 17", "Set Cursor Position SUCCESS")>
    <InlineData("btnDisplayRangeFormTo", "04 01 43 31 31 17", "Clear Specific Display Area SUCCESS")>
    <InlineData("btnSetDisplayLayerAndMode", "04 01 44 31 31 17", "DEMO Save Msg SUCCESS")>
    <InlineData("btnSetRebootShowMsg", "04 01 4F 30 17", "Set Msg Mode Reboot SUCCESS")>
    <InlineData("btnSetPerpheralDevice", "1B 47", "Set BRANOVIK PeriPheral Device SUCCESS")>
    <InlineData("btnSwitchtoGroupB", "1B 5A 31", "Switch Group B SUCCESS")>
    <InlineData("btnSetDisplayMode", "1F 01", "Set Operation Display Mode (B) SUCCESS")>
    <InlineData("btnSetNationCharSet", "1B 52 00", "Set  International Character Set (B) SUCCESS")>
    <InlineData("btnSetExpand", "1B 74 00", "Set Code Page (B) SUCCESS")>
    <InlineData("btnSetBlink", "1F 45 00", "Set Blink Speed (B) SUCCESS")>
    <InlineData("btnIni", "1B 40", "Inittialization Display (B) SUCCESS")>
    <InlineData("btnClearScreen", "0C", "Clear Screen (B) SUCCESS")>
    <InlineData("btnClearCursorLine", "18", "Clear Cursor Line (B) SUCCESS")>
    <InlineData("btnSelfTest", "1F 40", "SelfTest (B) SUCCESS")>
    <InlineData("btnSetCursorHome", "0B", "Cursor Move Home (B) SUCCESS")>
    <InlineData("btnSetCursorScreenLeft", "0D", "Cursor Most Left (B) SUCCESS")>
    <InlineData("btnSetCursorScreenButton", "1F 42", "Cursor Bottom Right End (B) SUCCESS")>
    <InlineData("btnSetCursorScreenRight", "1F 0D", "Cursor Most Right (B) SUCCESS")>
    <InlineData("btnSetCursorMoveUp", "1F 0A", "Cursor Move Up (B) SUCCESS")>
    <InlineData("btnSetCursorMoveDown", "0A", "Cursor Move Down (B) SUCCESS")>
    <InlineData("btnSetCursorMoveLeft", "08", "Cursor Move Left (B) SUCCESS")>
    <InlineData("btnSetCursorMoveRight", "09", "Cursor Move Right (B) SUCCESS")>
    <InlineData("btnSetCursorPosition", "1F 24 01 01", "Cursor Specified Position (B) SUCCESS")>
    <InlineData("btnSwitchGroupA", "1B 5A 30", "Switch Group A (B) SUCCESS")>
    Public Sub EachCommandButtonSendsItsCommand(ByVal button As String, ByVal bytes As String, ByVal status As String)
        Using program As New ProgramLine()
            ' AckFrames supplies the line's replies for every row.
            program.Line.Answer = AddressOf ProgramLine.AckFrames
            program.Click(button)
            ' TakeReceived returns everything written since the last take, as
            ' SendThenGetBringsTheTextBack shows, so a stray byte from any earlier step would show
            ' up here.
            Assert.Equal(bytes, ProgramLine.Hex(program.Line.TakeReceived()))
            Assert.Equal(status, program.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FullLightTubeLightsEveryCell()
        Using program As New ProgramLine()
            program.Click("btnFullLightTube")
            ' No Answer is set, yet the test expects all 40 bytes and the SUCCESS status, so this
            ' command needs no reply.
            Assert.Equal(Enumerable.Repeat(CByte(219), 40), program.Line.TakeReceived())
            Assert.Equal("Full Light the Tube SUCCESS", program.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesAndSavesTheChosenSettings()
        Using program As New ProgramLine()
            ' The box changes after Load has run, so a saved 9600 can only come from the close
            ' path.
            program.Form.cobBaudRateSetting.Text = "9600"
            program.Click("btnExit")
            ' Close leaves the form not Visible.
            Assert.False(program.Form.Visible)
            Assert.Equal("9600", GetSetting(ProgramLine.Title, "Settings", "LocalBaudRate"))
            Assert.Equal(PtyDisplay.LinkPath, GetSetting(ProgramLine.Title, "Settings", "LocalCOMPort"))
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareVersionShowsTheReply()
        Using program As New ProgramLine()
            ' Every chunk is answered with V1.23, so the reply does not depend on the command
            ' bytes.
            program.Line.Answer = Function(chunk) Text.Encoding.ASCII.GetBytes("V1.23")
            program.Click("btnSetFirmwareVersion")
            Assert.Equal("04 01 56 17", ProgramLine.Hex(program.Line.TakeReceived()))
            Assert.Equal("V1.23", program.Form.txtFirmwareVersion.Text)
            Assert.Equal("Get FirmwareVersion SUCCESS", program.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SendThenGetBringsTheTextBack()
        Using program As New ProgramLine()
            ' Send and Get may reach the line as one chunk: the bytes before an EOT are the shown text.
            Dim shown As New List(Of Byte)
            program.Line.Answer = Function(chunk)
                                      ' Send writes Hello with no EOT, so it is only collected and
                                      ' gets no answer. Get's chunk starts with EOT, adds nothing,
                                      ' and is answered with SOH, Hello and ETB.
                                      shown.AddRange(chunk.TakeWhile(Function(b) b <> DSPModel.EOT))
                                      If Not chunk.Contains(DSPModel.EOT) Then Return Nothing
                                      Return {DSPModel.SOH}.Concat(shown).Concat({DSPModel.ETB}).ToArray()
                                  End Function
            program.Form.txtBRANOVIKMsg.Text = "Hello"
            program.Click("btnSendMsg")
            Assert.Equal("Send Msg SUCCESS", program.Form.txtStatus.Text)
            ' Sending from group A also fills the group B box.
            Assert.Equal("Hello", program.Form.txtEPSONMsg.Text)
            program.Form.txtBRANOVIKMsg.Text = ""
            program.Click("btnGetMsg")
            ' Hello is still unread from the send, so it comes before the get command in one take.
            Assert.Equal("48 65 6C 6C 6F 04 01 54 17", ProgramLine.Hex(program.Line.TakeReceived()))
            Assert.Equal("Hello", program.Form.txtBRANOVIKMsg.Text)
            Assert.Equal("Get Display View Msg SUCCESS", program.Form.txtStatus.Text)
            program.Form.txtEPSONMsg.Text = "Bye"
            program.Click("btnMsgSend")
            ' Group B's send puts the bare text on the line.
            Assert.Equal("Bye", Text.Encoding.ASCII.GetString(program.Line.TakeReceived()))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAPeripheralDeviceSendsIt()
        Using program As New ProgramLine()
            ' Setting SelectedIndex raises SelectedIndexChanged, and bRunFun is already True after
            ' Load, so the choice sends at once.
            program.Form.cobPeripheralDevice.SelectedIndex = 1
            Assert.Equal("1B 3D 02", ProgramLine.Hex(program.Line.TakeReceived()))
            Assert.Equal("Set EPSON PeriPheral Device (B) SUCCESS", program.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AsciiTabSendsCodesFillsAndBreaks()
        Using program As New ProgramLine()
            Dim f = program.Form
            f.MainFunctionTabPage.SelectedTab = f.Send_by_ASCII_TabPage
            f.cobSelAscii.SelectedIndex = 1
            ' The generated code buttons have no Name, so the test finds the one for 65 by its
            ' TabIndex and checks its hex label 41.
            Dim code65 = f.Send_by_ASCII_TabPage.Controls.OfType(Of Button).Single(Function(b) b.Name = "" AndAlso b.TabIndex = 65)
            Assert.Equal("41", code65.Text)
            code65.PerformClick()
            Assert.Equal("41", ProgramLine.Hex(program.Line.TakeReceived()))
            Assert.Equal("Send By ASCII:41 SUCCESS", f.txtStatus.Text)
            f.txtStart.Text = "41"
            program.Click("btnFill")
            ' 0x41 plus 39 is 0x68, giving 40 codes from 0x41 through 0x68, which the next
            ' assertion expects on the line.
            Assert.Equal("68", f.txtFinal.Text)
            Assert.Equal(Enumerable.Range(&H41, 40).Select(Function(i) CByte(i)), program.Line.TakeReceived())
            Assert.Equal("Fill ASCII Code SUCCESS", f.txtStatus.Text)
            f.txtInputAscii.Text = "7F"
            program.Click("btnSendBlockAscii")
            ' The block code goes out as the single byte taken from txtInputAscii.
            Assert.Equal("7F", ProgramLine.Hex(program.Line.TakeReceived()))
            Assert.Equal("Break Fill Screen SUCCESS", f.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RefreshListsThePorts()
        Using program As New ProgramLine()
            ' Clearing first means the port path can only come from Refresh.
            program.Form.cobComportSetting.Items.Clear()
            program.Click("btnRefresh")
            Assert.Contains(PtyDisplay.LinkPath, program.Form.cobComportSetting.Items.Cast(Of String))
        End Using
    End Sub
End Class
