Imports System.IO.Ports
Imports DSPClass

''' <summary>
''' The rules the jobs rest on: reply checks, caption toggles, the ASCII tab's parsing and
''' captions, and DSPClass's port settings and result names.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' No Answer is set at first, so both frames get no reply and report FAILURE; with AckFrames
    ''' the transport frame succeeds and the setting combo takes the chosen 38400.
    ''' </summary>
    <Fact>
    Public Sub GroupAFramesReportFailureWhenTheDisplayIsSilent()
        Using program As New ProgramLine()
            program.Click("btnSetNationCode")
            Assert.Equal("Set InterNation Code Table FAILURE", program.Form.txtStatus.Text)
            program.Click("btnSetBaudRateTransport")
            Assert.Equal("Set BaudRate AND Parity FAILURE", program.Form.txtStatus.Text)
            program.Form.cobBaudRateSetting.Text = "9600"
            program.Form.cobSelBaudRAte.Text = "38400"
            program.Line.Answer = AddressOf ProgramLine.AckFrames
            program.Click("btnSetBaudRateTransport")
            Assert.Equal("Set BaudRate AND Parity SUCCESS", program.Form.txtStatus.Text)
            Assert.Equal("38400", program.Form.cobBaudRateSetting.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each reply lacks one end of the frame, 01 (SOH) or 17 (ETB), so it is refused and the text
    ''' box keeps its old content.
    ''' </summary>
    <Theory>
    <InlineData("48 69 17")>
    <InlineData("01 48 69")>
    Public Sub GetMessageTakesOnlyASohEtbFrame(ByVal reply As String)
        Using program As New ProgramLine()
            program.Line.Answer = Function(chunk) reply.Split(" "c).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
            program.Form.txtBRANOVIKMsg.Text = "kept"
            program.Click("btnGetMsg")
            Assert.Equal("kept", program.Form.txtBRANOVIKMsg.Text)
            Assert.Equal("Get Display View Msg FAILURE", program.Form.txtStatus.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each click sends 1F, the command letter and ASCII 1 or 0, then flips the caption; taking the
    ''' record after each click keeps the two frames apart.
    ''' </summary>
    <Theory>
    <InlineData("btnReverseColor", "Reverse Color", "Color Reverse", "1F 72 31", "1F 72 30")>
    <InlineData("btnDisplayCursor", "Display Cursor", "Hide Cursor", "1F 43 31", "1F 43 30")>
    Public Sub CaptionTogglesBetweenItsTwoStates(ByVal button As String, ByVal first As String, ByVal second As String, ByVal firstBytes As String, ByVal secondBytes As String)
        Using program As New ProgramLine()
            Dim btn = program.Form.Controls.Find(button, True)(0)
            Assert.Equal(first, btn.Text)
            program.Click(button)
            Assert.Equal(second, btn.Text)
            Assert.Equal(firstBytes, ProgramLine.Hex(program.Line.TakeReceived()))
            program.Click(button)
            Assert.Equal(first, btn.Text)
            Assert.Equal(secondBytes, ProgramLine.Hex(program.Line.TakeReceived()))
        End Using
    End Sub

    ''' <summary>
    ''' The view picks decimal or hex parsing; with block on, the separator splits the input, so
    ''' "65,66,,67" gives 41 42 00 43 in a +Symbol view, where the empty field sends 00; a value
    ''' above 255, such as 300 or 1FF, sends nothing at all.
    ''' </summary>
    <Theory>
    <InlineData("Decimal", False, "", "65", "41")>
    <InlineData("Decimal+Symbol", True, ",", "65,66,,67", "41 42 00 43")>
    <InlineData("Decimal", True, ",", "65,300", "")>
    <InlineData("Hexadecimal", True, ";", "41;FF", "41 FF")>
    <InlineData("Hexadecimal+Symbol", False, "", "1B", "1B")>
    <InlineData("Hexadecimal", False, "", "1FF", "")>
    Public Sub BreakFillScreenReadsTheInputInTheView(ByVal view As String, ByVal block As Boolean, ByVal separator As String, ByVal input As String, ByVal bytes As String)
        Using program As New ProgramLine()
            program.Form.cobSelAscii.Text = view
            program.Form.ckBlock.Checked = block
            program.Form.txtBlockSymbol.Text = separator
            program.Form.txtInputAscii.Text = input
            program.Display.BreakFillScreen()
            Assert.Equal(bytes, ProgramLine.Hex(program.Line.TakeReceived()))
        End Using
    End Sub

    ''' <summary>
    ''' The last code is the start plus 39, capped at 255: 240+39=279 gives 255, F0 gives FF, and an
    ''' empty start ends at 72 (hex 48); decimal views pad the value with a leading space.
    ''' </summary>
    <Theory>
    <InlineData("Decimal", "", " 72")>
    <InlineData("Decimal+Symbol", "240", " 255")>
    <InlineData("Hexadecimal", "F0", "FF")>
    <InlineData("Hexadecimal+Symbol", "", "48")>
    Public Sub FillEndsFortyCodesOnOrAt255(ByVal view As String, ByVal start As String, ByVal last As String)
        Using program As New ProgramLine()
            program.Form.cobSelAscii.Text = view
            Assert.Equal(last, program.Display.GetFillLastValue(start))
        End Using
    End Sub

    ''' <summary>
    ''' Start 72 is above the final value 33, so a message box is shown and no byte goes out.
    ''' </summary>
    <Fact>
    Public Sub FillRefusesAStartAboveTheFinalValue()
        Using program As New ProgramLine(), boxes As New MessageBoxes()
            program.Form.cobSelAscii.Text = "Decimal"
            program.Display.FillScreen("72", "33")
            Assert.Contains("超出範圍", boxes.Texts)
            Assert.Empty(program.Line.TakeReceived())
        End Using
    End Sub

    ''' <summary>
    ''' Decimal views show the padded code and hex views its hex value, while +Symbol views show the
    ''' character itself, where &amp;&amp; stands for one "&amp;" in a button caption; 127 shows
    ''' empty there.
    ''' </summary>
    <Theory>
    <InlineData("Decimal", " 65", " 38", " 127", " 200", "240")>
    <InlineData("Hexadecimal", "41", "26", "7F", "C8", "F")>
    <InlineData("Decimal+Symbol", "A", "&&", "", " 200", "240")>
    <InlineData("Hexadecimal+Symbol", "A", "&&", "", "C8", "F")>
    Public Sub AsciiGridCaptionsFollowTheView(ByVal view As String, ByVal c65 As String, ByVal c38 As String, ByVal c127 As String, ByVal c200 As String, ByVal lastColumn As String)
        Using program As New ProgramLine()
            program.Form.cobSelAscii.Text = view
            Dim page = program.Form.Send_by_ASCII_TabPage
            ' The code buttons have no name and their TabIndex is their code, which is how one is
            ' picked out.
            Dim caption = Function(code As Integer) page.Controls.OfType(Of Button).Single(Function(b) b.Name = "" AndAlso b.TabIndex = code).Text
            Assert.Equal({c65, c38, c127, c200}, {caption(65), caption(38), caption(127), caption(200)})
            Dim labels = page.Controls.OfType(Of Label).Where(Function(l) l.Name = "").Select(Function(l) l.Text).ToList()
            Assert.Contains(lastColumn, labels)
        End Using
    End Sub

    ''' <summary>
    ''' The setting reads parity letter, data bits and stop bits; a stop digit of 3 maps to
    ''' OnePointFive.
    ''' </summary>
    <Theory>
    <InlineData("N,8,1", Parity.None, 8, StopBits.One)>
    <InlineData("O,7,2", Parity.Odd, 7, StopBits.Two)>
    <InlineData("E,7,1", Parity.Even, 7, StopBits.One)>
    <InlineData("M,8,1", Parity.Mark, 8, StopBits.One)>
    <InlineData("S,8,3", Parity.Space, 8, StopBits.OnePointFive)>
    Public Sub ChangeSettingSetsParityDataAndStopBits(ByVal setting As String, ByVal parity As Parity, ByVal dataBits As Integer, ByVal stopBits As StopBits)
        Dim rs As New RS232(PtyDisplay.LinkPath, 19200, Parity.None, 8, StopBits.One)
        rs.ChangeSetting(setting)
        Dim port = CType(GetType(RS232).GetField("m_rs232", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(rs), SerialPort)
        Assert.Equal(parity, port.Parity)
        Assert.Equal(dataBits, port.DataBits)
        Assert.Equal(stopBits, port.StopBits)
    End Sub

    ''' <summary>
    ''' Zero and the positive code name results, the negative codes name errors.
    ''' </summary>
    <Theory>
    <InlineData(0, "SUCCESS")>
    <InlineData(1, "PORT_RECEIVE_COMPLETE")>
    <InlineData(-1, "ERR_PORT_NOT_OPEN")>
    <InlineData(-2, "ERR_PORT_OPEN_FAILED")>
    <InlineData(-3, "ERR_TIMEOUT")>
    <InlineData(-4, "ERR_RECEIVE_FAIL")>
    Public Sub ErrorMessageNamesEachResult(ByVal code As Integer, ByVal name As String)
        Assert.Equal(name, DSPERR.ErrorMessage(code))
    End Sub
End Class
