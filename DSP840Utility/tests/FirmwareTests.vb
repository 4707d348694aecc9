Imports DSP840_Utility
Imports DSP840_Utility.DSPModelNameSpace

''' <summary>
''' The firmware update as the Setting tab starts it, with the test playing the display's loader.
''' </summary>
Public Class FirmwareTests

    ''' <summary>
    ''' SingleOrDefault gives Nothing when no form of type T is open and throws when more than one
    ''' is, so tests close the forms they leave behind.
    ''' </summary>
    Private Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).SingleOrDefault()
    End Function

    ''' <summary>The loader's answers: '>' to Load and XA, 'C' and NAK to the begin command, ACK to each packet and EOT.</summary>
    Private Shared Function Loader(ByVal chunk() As Byte) As Byte()
        ' Only each chunk's first byte is checked: 27 starts <Esc>Load, 88 starts XA, and 80 and
        ' 90 start the two begin commands, 50 58 and 5A 58.
        Select Case chunk(0)
            Case 27, 88 : Return {62}
            Case 80, 90 : Return {67, DSPModel.NAK}
            Case DSPModel.SOH : Return {DSPModel.ACK}
            Case DSPModel.EOT : Return {DSPModel.ACK, 62}
        End Select
        ' Any other chunk gets no answer at all.
        Return Nothing
    End Function

    ''' <summary>Opens the download form as a user does: Firmware Update, Yes, the password.</summary>
    Private Shared Function StartUpdate(ByVal program As ProgramLine, ByVal password As String) As frmFirmwareUpdate
        program.Click("btnFirmwareUpdate")
        Dim enter = OpenForm(Of frmPassword)()
        enter.txtPassword.Text = password
        enter.btnInPasswordOK.PerformClick()
        ' Gives Nothing when the password is refused and no download form opens.
        Return OpenForm(Of frmFirmwareUpdate)()
    End Function

    ''' <summary>
    ''' In these rows the extension alone sets the check length. .BIN and .DAT give a one-byte sum
    ''' and .hex a two-byte CRC under the same protocol text, and only .DAT begins with 50 58.
    ''' </summary>
    <Theory>
    <InlineData(".BIN", "XModem - CRC", "5A 58 0D 0A", 1)>
    <InlineData(".DAT", "XModem - CRC", "50 58 0D 0A", 1)>
    <InlineData(".hex", "XModem - CRC", "5A 58 0D 0A", 2)>
    Public Sub UpdateSendsTheFileInXmodemBlocks(ByVal extension As String, ByVal protocol As String, ByVal beginCommand As String, ByVal checkLength As Integer)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "firmware" & extension)
        ' 300 bytes fill two 128-byte blocks and 44 bytes of a third, so the third block is padded
        ' with 84 bytes of 26, since 384 - 300 = 84.
        Dim image As Byte() = Enumerable.Range(0, 300).Select(Function(i) CByte(i Mod 251)).ToArray()
        IO.File.WriteAllBytes(file, image)
        Using program As New ProgramLine(), boxes As New MessageBoxes()
            program.Line.Answer = AddressOf Loader
            ' Set to a value other than N,8,1, so the assertion below shows that the update itself
            ' switches the setting.
            program.Form.cobTransportSetting.Text = "E,7,1"
            Dim download = StartUpdate(program, "branovik")
            Assert.Equal("N,8,1", program.Form.cobTransportSetting.Text)
            Assert.Equal(PtyDisplay.LinkPath, program.Form.cobComportSetting.Text)
            download.cobUpdateFirmwareProtocol.Text = protocol
            download.cobFirmWareCode.Text = download.cobFirmWareCode.Items(1)
            download.txtFilePath.Text = file
            download.btnSend.PerformClick()
            download.Close()

            Dim line As Byte() = program.Line.TakeReceived()
            ' SOH, the block number and its complement make 3 bytes, then come 128 data bytes and
            ' the check: 132 bytes with a one-byte sum, 133 with CRC-16.
            Dim packetLength As Integer = 131 + checkLength
            ' <Esc>Load, XA CR and the begin command come before the packets.
            Dim head As Integer = 5 + 3 + 4
            Assert.Equal("1B 4C 6F 61 64 58 41 0D " & beginCommand, ProgramLine.Hex(line.Take(head)))
            ' After three packets come EOT and the two bytes that follow it, and nothing more.
            Assert.Equal("04 52 0D", ProgramLine.Hex(line.Skip(head + 3 * packetLength)))
            Dim padded = image.Concat(Enumerable.Repeat(CByte(26), 84)).ToArray()
            For block = 1 To 3
                Dim packet = line.Skip(head + (block - 1) * packetLength).Take(packetLength).ToArray()
                ' Block numbers start at 1 and the third byte is 255 minus the number, so block 1
                ' is headed 01 FE.
                Assert.Equal({DSPModel.SOH, CByte(block), CByte(255 - block)}, packet.Take(3))
                Dim data = padded.Skip((block - 1) * 128).Take(128).ToArray()
                Assert.Equal(data, packet.Skip(3).Take(128))
                ' Block 1 carries the bytes 0 to 127, whose sum is 8128, and 8128 mod 256 = 192,
                ' so its one-byte check is C0.
                Dim check = If(checkLength = 1, {CByte(data.Sum(Function(b) CInt(b)) Mod 256)}, Crc16(data))
                Assert.Equal(check, packet.Skip(131))
            Next
            Assert.Contains("DownLoad Firmware Success!!", boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub AnUnansweredEndOfTransferIsReportedAsFailed()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "firmware.BIN")
        ' 128 zero bytes make exactly one block with no padding.
        IO.File.WriteAllBytes(file, New Byte(127) {})
        Using program As New ProgramLine(), boxes As New MessageBoxes()
            ' The loader takes the block, then leaves the first 10 EOTs unanswered.
            Dim eots As Integer = 0
            program.Line.Answer = Function(chunk)
                                      If chunk(0) = DSPModel.EOT Then
                                          eots += 1
                                          ' The 11th EOT would be answered, so counting exactly 10
                                          ' shows the sender gives up after ten unanswered tries.
                                          If eots <= 10 Then Return Nothing
                                      End If
                                      Return Loader(chunk)
                                  End Function
            Dim download = StartUpdate(program, "branovik")
            download.txtFilePath.Text = file
            download.btnSend.PerformClick()
            download.Close()
            Assert.Equal(10, eots)
            Assert.Contains("Firmware Update FAILED!! [ Message: ERR_RECEIVE_FAIL ]", boxes.Texts)
            ' The last byte sent is still the EOT, so nothing follows the failed end of transfer.
            Assert.EndsWith("04", ProgramLine.Hex(program.Line.TakeReceived()))
        End Using
    End Sub

    ''' <summary>CRC-16/XMODEM, high byte first, as the test's own reckoning.</summary>
    Private Shared Function Crc16(ByVal data() As Byte) As Byte()
        ' For 00 11, the zero byte leaves crc at 0. 0x1100 reaches bit 15 after three shifts, the
        ' fourth folds in 0x1021 to give 0x0021, and four more shifts end at 0x0210, the 02 10 the
        ' CalCRC row expects.
        Dim crc As Integer = 0
        For Each b In data
            crc = crc Xor (CInt(b) << 8)
            For bit = 1 To 8
                ' The mask after each step keeps crc to 16 bits, because shifting an Integer would
                ' otherwise carry bits above bit 15.
                crc = If((crc And &H8000) <> 0, (crc << 1) Xor &H1021, crc << 1) And &HFFFF
            Next
        Next
        Return {CByte(crc >> 8), CByte(crc And &HFF)}
    End Function

    <Fact>
    Public Sub AWrongPasswordLeavesTheDownloadFormClosed()
        Using program As New ProgramLine(), boxes As New MessageBoxes()
            Dim download = StartUpdate(program, "wrong")
            ' Either no download form exists or it is hidden; both count as refused.
            Assert.True(download Is Nothing OrElse Not download.Visible)
            Assert.Contains("Invalid Password!", boxes.Texts)
            ' The password form stays open after a refusal, and closing it keeps OpenForm finding
            ' a single one later.
            OpenForm(Of frmPassword)().Close()
        End Using
    End Sub

    <Theory>
    <InlineData("CalCRC", "31 32 33 34 35 36 37 38 39", "31 C3")>
    <InlineData("CalCRC", "00 11", "02 10")>
    <InlineData("CalCRC", "02 35", "00 94")>
    <InlineData("CalBCC", "F0 20", "10")>
    Public Sub CheckBytesMatchKnownValues(ByVal method As String, ByVal data As String, ByVal check As String)
        Using program As New ProgramLine()
            ' The constructor leaves a frmPassword open, which the next line closes; calling Close
            ' on Nothing would throw, so the test depends on that form.
            Dim update As New UpdateFirmware(program.Form, "")
            OpenForm(Of frmPassword)().Close()
            Dim args As Object() = {data.Split(" "c).Select(Function(h) Convert.ToByte(h, 16)).ToArray(), New Byte() {}}
            ' Reflection finds the public method by name, and Invoke copies ByRef results back
            ' into args, so args(1) holds the check bytes only if the method's second parameter is
            ' ByRef.
            GetType(UpdateFirmware).GetMethod(method).Invoke(update, args)
            ' CalBCC on F0 20 gives 10, the low byte of 0xF0 + 0x20 = 0x110, where an XOR would
            ' give D0.
            Assert.Equal(check, ProgramLine.Hex(CType(args(1), Byte())))
        End Using
    End Sub
End Class
