' Runs a password-gated firmware download to a device over a serial port. The constructor wires
' events on a password form and an update form, then shows the password form. A correct password
' leads to StartUpdateFirmware. On the update form, Send runs CheckFirmwareCode, then
' SetFirmwareUpdateMode, which hands StartSendFirmwareToDSP either CalBCC or CalCRC for the check
' bytes and finishes through EndSendData. Every exchange goes through the single m_sp port object,
' whose port name is set before the update form opens. While either form is shown, the main form
' is disabled, and closing that form enables it again.
Imports Microsoft.Win32.Registry
Imports DSPClass
Imports System.IO
Imports DSP840_Utility.DSPModelNameSpace
Public Class UpdateFirmware
    Protected m_frmEnterPassword As New frmPassword
    Protected m_frmDownLoadFirmware As New frmFirmwareUpdate
    Private m_frmParent As frmMain
    ''' <summary>
    ''' Index 0 leads SetFirmwareUpdateMode to command byte 80 and index 1 to byte 90.
    ''' CheckFirmwareCode selects combo items by these same indexes, so their order is part of the
    ''' protocol.
    ''' </summary>
    Private m_CodeItems() As String
    ''' <summary>
    ''' Index 0 is the checksum path, which uses CalBCC and waits for NAK. Index 1 is the CRC path,
    ''' which uses CalCRC and waits for 67.
    ''' </summary>
    Private m_ProtocolItems() As String
    ''' <summary>
    ''' Both parameters are ByRef because the routines ReDim bCRC, replacing the caller's array. Its
    ''' length (1 for CalBCC, 2 for CalCRC) decides the packet size in StartSendFirmwareToDSP.
    ''' </summary>
    Delegate Sub CalProtocol(ByRef bData() As Byte, ByRef bCRC() As Byte)
    ''' <summary>
    ''' One port object serves the mode switch, the block transfer and the end sequence, so its port
    ''' name must be set (in StartUpdateFirmware) before any of them runs.
    ''' </summary>
    Private m_sp As New RS232 : Private m_Password As String = ""

    Public Sub New(ByVal frmParent As frmMain, ByVal password As String)
        Dim whyCantShow As String = "None of the Form can be Operation Update Firmware "
        Dim strTitle As String = "Updata Firmware"
        Dim CodeItems() As String = {"Encripted - PX", "Not Encripted - ZX"}
        Dim ProtocolItems() As String = {"XModem - Checksum", "XModem - CRC"}

        If m_frmEnterPassword Is Nothing Then
            whyCantShow += "--- Enter Password Form" : MsgBox(whyCantShow, MsgBoxStyle.OkOnly, strTitle)
        ElseIf m_frmDownLoadFirmware Is Nothing Then
            MsgBox(whyCantShow, MsgBoxStyle.OkOnly, strTitle)
        Else
            ' The local lists are copied into the fields so that later comparisons in
            ' SetFirmwareUpdateMode match exactly the strings loaded into the combos.
            ReDim m_CodeItems(UBound(CodeItems)) : ReDim m_ProtocolItems(UBound(ProtocolItems))
            Array.Copy(CodeItems, m_CodeItems, CodeItems.Length)
            Array.Copy(ProtocolItems, m_ProtocolItems, ProtocolItems.Length)
            m_frmParent = frmParent : m_Password = password
            m_frmDownLoadFirmware.StartPosition = FormStartPosition.CenterScreen
            ' Shown disables the main form and FormClosed enables it again, so each form locks the
            ' main window only while it is open.
            AddHandler m_frmDownLoadFirmware.FormClosed, AddressOf frm_FormClosed
            AddHandler m_frmDownLoadFirmware.Shown, AddressOf frm_Shown
            AddHandler m_frmDownLoadFirmware.FormClosing, AddressOf frm_Closing
            m_frmEnterPassword.StartPosition = FormStartPosition.CenterScreen
            ' Enter in the password box triggers OK.
            m_frmEnterPassword.AcceptButton = m_frmEnterPassword.btnInPasswordOK
            ' These captions are set here because EnterPasswordButton_Click chooses its action by
            ' the caption text, not by which button was clicked.
            m_frmEnterPassword.btnInPasswordOK.Text = "OK"
            m_frmEnterPassword.btnPassWordCancel.Text = "Cancel"
            AddHandler m_frmEnterPassword.FormClosed, AddressOf frm_FormClosed
            AddHandler m_frmEnterPassword.Shown, AddressOf frm_Shown
            AddHandler m_frmEnterPassword.btnInPasswordOK.Click, AddressOf EnterPasswordButton_Click
            AddHandler m_frmEnterPassword.btnPassWordCancel.Click, AddressOf EnterPasswordButton_Click
            m_frmEnterPassword.Show()
        End If
    End Sub

    Public Sub showPassword()
        m_frmEnterPassword.Show()
    End Sub

    Protected Sub EnterPasswordButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strMsg As String = "Invalid Password!"
        Dim btn As Button = CType(sender, Button)

        ' Any other caption matches neither case and the click does nothing.
        Select Case btn.Text
            Case "OK"
                ' The typed text is upper-cased and the comparison is case-sensitive, so only an
                ' all-upper-case stored password can ever match; with "ABC" stored, "abc" and
                ' "Abc" both pass.
                If ((String.Compare(m_Password, UCase$(m_frmEnterPassword.txtPassword.Text)) = 0)) Then
                    ' Closing first lets FormClosed enable the main form before the update form's
                    ' Shown disables it again.
                    m_frmEnterPassword.Close() : StartUpdateFirmware()
                Else
                    MsgBox(strMsg, MsgBoxStyle.Exclamation, m_frmParent.Text)
                End If
            Case "Cancel"
                m_frmEnterPassword.Close()
        End Select
    End Sub

    Protected Sub StartUpdateFirmware()
        ' iniComboBox also selects the first item, so the defaults are the encrypted code and
        ' XModem checksum until CheckFirmwareCode changes them.
        iniComboBox(m_frmDownLoadFirmware.cobUpdateFirmwareProtocol, m_ProtocolItems)
        iniComboBox(m_frmDownLoadFirmware.cobFirmWareCode, m_CodeItems)

        ' The folder comes from the per-user VB settings store, falling back to the application
        ' folder; btnSend_Click writes it back after a file passes its checks.
        m_frmDownLoadFirmware.txtFilePath.Text = GetSetting(My.Application.Info.Title, _
                                  "Settings", _
                                  "LocalFirmwareDirectory", _
                                  My.Application.Info.DirectoryPath.ToString)

        AddHandler m_frmDownLoadFirmware.btnBrowse.Click, AddressOf btnBrowse_Click
        AddHandler m_frmDownLoadFirmware.btnSend.Click, AddressOf btnSend_Click
        AddHandler m_frmDownLoadFirmware.btnClose.Click, AddressOf btnClose_Click
        ' The update goes out on the chosen port, and the Setting tab shows the loader's 19200, N,8,1.
        m_sp.setPortName(m_frmParent.cobComportSetting.Text)
        m_frmParent.cobBaudRateSetting.Text = "19200"
        m_frmParent.cobTransportSetting.Text = "N,8,1"
        m_frmDownLoadFirmware.Show()
    End Sub

    Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        m_frmParent.Enabled = True
    End Sub
    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
    End Sub
    Private Sub frm_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        m_frmParent.Enabled = False
        CType(sender, Form).Show()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim retFilePath As String = ""
        Dim InitialPath As String = ""
        InitialPath = m_frmDownLoadFirmware.txtFilePath.Text
        ' ShowOpenFile returns True even when the dialog is cancelled, so the existence test is
        ' what keeps a cancelled or empty choice from replacing the path.
        If ShowOpenFile(m_frmDownLoadFirmware.opdOpenFileSource, "Sending File", InitialPath, "*.*|*.*", retFilePath) Then
            If isFileExist(retFilePath) = False Then Exit Sub
            m_frmDownLoadFirmware.txtFilePath.Text = retFilePath
        End If
    End Sub

    ''' <summary>
    ''' Returns False only if ShowDialog raises InvalidOperationException; the dialog's result is
    ''' not checked, so retFilePath holds whatever FileName contains afterwards.
    ''' </summary>
    Protected Function ShowOpenFile(ByVal FileDlg As OpenFileDialog, ByVal title As String, ByVal path As String, ByVal filename As String, ByRef retFilePath As String) As Boolean
        Try
            FileDlg.Title = title
            FileDlg.InitialDirectory = path
            FileDlg.Filter = filename
            FileDlg.ShowDialog()
            retFilePath = FileDlg.FileName
            Return True
        Catch ex As System.InvalidOperationException
            Return False
        End Try
    End Function

    Protected Function isFileExist(ByVal filepath As String) As Boolean
        Return My.Computer.FileSystem.FileExists(filepath)
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Closing the form that owns the button raises FormClosed, which enables the main form
        ' again.
        CType(sender, Button).FindForm.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim filePath As String = m_frmDownLoadFirmware.txtFilePath.Text
        ' FileInfo supplies the extension with its leading dot and the containing folder.
        Dim SetFile As New FileInfo(filePath)
        If isFileExist(filePath) = False Then
            MsgBox(filePath & " not exist!", MsgBoxStyle.Exclamation, m_frmParent.Text)
            Exit Sub
        End If
        ' CheckFirmwareCode may also set both combos from the extension, overriding the user's
        ' choices.
        If CheckFirmwareCode(SetFile.Extension) = False Then Exit Sub
        SaveSetting(My.Application.Info.Title, "Settings", "LocalFirmwareDirectory", SetFile.DirectoryName)

        ' The whole mode switch and transfer run inside SetFirmwareUpdateMode before this handler
        ' continues, so the buttons stay disabled for its full duration.
        m_frmDownLoadFirmware.btnBrowse.Enabled = False
        m_frmDownLoadFirmware.btnClose.Enabled = False
        m_frmDownLoadFirmware.btnSend.Enabled = False

        SetFirmwareUpdateMode()

        m_frmDownLoadFirmware.btnBrowse.Enabled = True
        m_frmDownLoadFirmware.btnClose.Enabled = True
        m_frmDownLoadFirmware.btnSend.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns False only when an unrecognised extension is declined; ".BIN" and ".DAT" are matched
    ''' in any letter case, and a file with no extension yields "" and takes the prompt.
    ''' </summary>
    Protected Function CheckFirmwareCode(ByVal extension As String) As Boolean
        Dim strExten As String = ""
        Dim strPrompt As String
        Dim strResponse As MsgBoxResult
        Dim retbool As Boolean = True
        strExten = UCase$(extension)
        ' DefaultButton2 makes No the default, so pressing Enter declines the update.
        Dim style As MsgBoxStyle = MsgBoxStyle.YesNo Or _
                                   MsgBoxStyle.Critical Or MsgBoxStyle.Question Or _
                                   MsgBoxStyle.DefaultButton2
        Select Case strExten
            ' ".BIN" selects checksum with the unencrypted item (index 1); ".DAT" selects checksum
            ' with the encrypted item (index 0). For example, "fw.dat" becomes ".DAT".
            Case ".BIN"
                m_frmDownLoadFirmware.cobUpdateFirmwareProtocol.Text = m_frmDownLoadFirmware.cobUpdateFirmwareProtocol.Items(0)
                m_frmDownLoadFirmware.cobFirmWareCode.Text = m_frmDownLoadFirmware.cobFirmWareCode.Items(1)

            Case ".DAT"
                m_frmDownLoadFirmware.cobUpdateFirmwareProtocol.Text = m_frmDownLoadFirmware.cobUpdateFirmwareProtocol.Items(0)
                m_frmDownLoadFirmware.cobFirmWareCode.Text = m_frmDownLoadFirmware.cobFirmWareCode.Items(0)


            Case Else
                strPrompt = "UnKnow file type ! Are you sure update firmware?"
                strResponse = MsgBox(strPrompt, style, Me.m_frmParent.Text)

                If strResponse = MsgBoxResult.No Then
                    retbool = False
                End If
        End Select
        Return retbool
    End Function

    ''' <summary>
    ''' Sends the load request (retrying once with byte 120), then the erase command, then the
    ''' 4-byte start command for the chosen code. The start reply decides which check routine
    ''' StartSendFirmwareToDSP uses. Each step must return 0 before the next is tried.
    ''' </summary>
    Public Sub SetFirmwareUpdateMode()
        Dim ret As Integer
        Dim strDSPAcknowlege As String = "" 'message 
        Dim RetBytes(0) As Byte
        Dim FirmwareUpdateModeCmd() As Byte = {DSPModel.ESC, 76, 111, 97, 100}  '<Esc>Load
        Dim EraseFirmwareModeCmd() As Byte = {88, 65, &HD} ' XA<CR>
        ' The layout is the code byte, then 88, 13 and 10: 'P' for the encrypted item or 'Z' for
        ' the unencrypted one, followed by 'X', CR and LF.
        Dim cmd(3) As Byte
        'TPX<CR><LF>
        Select Case m_frmDownLoadFirmware.cobFirmWareCode.Text
            Case m_CodeItems(0)
                cmd(0) = 80 ' TPX
            Case m_CodeItems(1)
                cmd(0) = 90 'TZX
            Case Else
                strDSPAcknowlege = "Unknown Firmware Code Item!!"
                MsgBox(strDSPAcknowlege, MsgBoxStyle.Exclamation, m_frmParent.Text)
                Exit Sub
        End Select

        cmd(1) = 88
        cmd(2) = 13
        cmd(3) = 10

        'set timeout value to 50 msec
        'and then send command

        strDSPAcknowlege = "FirmWareCode, Unknown Reply!!"
        ' The first attempt waits 50 ms. A failure here is not final, because the single byte 120
        ' is then tried with a 300 ms wait.
        ret = m_sp.TransferCommandAndReply(FirmwareUpdateModeCmd, RetBytes, 0, 50, 62)

        If ret <> 0 Then
            ret = m_sp.TransferCommandAndReply(New Byte() {120}, RetBytes, 0, 300, 62)
        End If

        If ret <> 0 Then


            MsgBox(strDSPAcknowlege & " Load", MsgBoxStyle.Exclamation, m_frmParent.Text)
            ' On failure, the same two bytes 82, 13 that EndSendData sends after a transfer are
            ' sent here before giving up.
            ret = m_sp.TransferCommand(New Byte() {82, 13})
            GoTo KeepOff
        End If
        ' The reply buffer is cleared between steps so that one step's reply is not read as the
        ' next step's.
        System.Array.Clear(RetBytes, 0, RetBytes.Length)
        ret = m_sp.TransferCommandAndReply(EraseFirmwareModeCmd, RetBytes, 0, 300, 62)

        If (ret <> 0) Then

            MsgBox(strDSPAcknowlege & " Erase", MsgBoxStyle.Exclamation, m_frmParent.Text)
            GoTo KeepOff
        End If


        System.Array.Clear(RetBytes, 0, RetBytes.Length)

        Select Case m_frmDownLoadFirmware.cobUpdateFirmwareProtocol.Text
            Case m_ProtocolItems(0) ' Xmodem Checksum
                ' The awaited byte differs by protocol: NAK for checksum and 67 for CRC. These are
                ' the bytes an XModem receiver sends to ask for each mode.
                ret = m_sp.TransferCommandAndReply(cmd, RetBytes, Nothing, 300, DSPModel.NAK)
                If ret = 0 Then
                    StartSendFirmwareToDSP(New CalProtocol(AddressOf CalBCC))
                    Exit Sub
                End If
            Case m_ProtocolItems(1) ' XModem - CRC
                ret = m_sp.TransferCommandAndReply(cmd, RetBytes, Nothing, 300, 67)
                If ret = 0 Then
                    StartSendFirmwareToDSP(New CalProtocol(AddressOf CalCRC))
                    Exit Sub
                End If
        End Select


        ' Reached when the start command's reply fails or when the protocol text matches neither
        ' item.
        MsgBox(strDSPAcknowlege & " BeginUpload", MsgBoxStyle.Exclamation, m_frmParent.Text)
KeepOff:
        Exit Sub

    End Sub

    Protected Sub setProcessValue(ByVal value As Integer)
        m_frmDownLoadFirmware.pbDownLoadProgress.Value = value
    End Sub

    ''' <summary>
    ''' Sends the file as numbered 128-byte blocks, each followed by the check bytes from CalMethod.
    ''' It waits for ACK after every block and reports through the progress bar and a message box.
    ''' </summary>
    Protected Sub StartSendFirmwareToDSP(ByVal CalMethod As CalProtocol)
        Dim SendBuffer() As Byte
        Dim CheckBytes() As Byte
        Dim DataBlock() As Byte
        Dim Header(2) As Byte
        Dim br As BinaryReader
        Dim RetBytes() As Byte
        Dim filePath As String
        Dim fs As FileStream
        Dim bufferPos As Integer
        Dim ret As Integer
        filePath = m_frmDownLoadFirmware.txtFilePath.Text
        Dim blockCount As Long
        Dim fileLength As Long = FileLen(filePath)
        ' The block count rounds up: a 300-byte file gives 300 \ 128 = 2 with 44 bytes left over,
        ' so 3 blocks are sent.
        blockCount = fileLength \ 128
        Dim restBytes As Long = fileLength Mod 128
        fs = New FileStream(filePath, FileMode.Open, FileAccess.Read)
        br = New BinaryReader(fs)
        ReDim DataBlock(127)
        ReDim CheckBytes(0)
        ReDim SendBuffer(0)
        ReDim RetBytes(0)
        Dim blockNo As Long
        Dim s As Integer
        If restBytes <> 0 Then blockCount = blockCount + 1
        ' The port is held open for all blocks; every exit path calls COMClose.
        m_sp.KeepPortOpen()
        For blockNo = 1 To blockCount
            ' A short final read overwrites only its first bytes, so the tail keeps the EOF_DSP
            ' fill written after the previous block.
            br.Read(DataBlock, 0, DataBlock.Length)
            CalMethod.Invoke(DataBlock, CheckBytes)
            Header(0) = DSPModel.SOH
            ' Block numbers start at 1 and wrap modulo 256. Block 3 gives the header bytes 3 and
            ' 252, and block 256 gives 0 and 255.
            Header(1) = CByte(blockNo Mod 256)
            Header(2) = CByte(255 - Header(1))
            ' This is the last index, not the length: 3 + 128 + 1 = 132 bytes with a checksum, or
            ' 133 with a CRC.
            bufferPos = Header.Length + DataBlock.Length + CheckBytes.Length - 1
            ReDim SendBuffer(bufferPos)
            bufferPos = 0
            Header.CopyTo(SendBuffer, bufferPos)
            bufferPos = Header.Length
            DataBlock.CopyTo(SendBuffer, bufferPos)
            bufferPos = bufferPos + DataBlock.Length
            CheckBytes.CopyTo(SendBuffer, bufferPos)
            ' Any nonzero result, including a missing ACK, ends the transfer; no block is resent.
            ret = m_sp.TransferCommandAndReply(SendBuffer, RetBytes, 0, 500, DSPModel.ACK)
            If ret <> 0 Then
                MsgBox("Firmware Update FAILED!! [ Message: " & DSPERR.ErrorMessage(ret) & " ]", MsgBoxStyle.Exclamation, m_frmParent.Text)
                ' Closing the BinaryReader also closes the FileStream under it.
                br.Close()
                m_sp.COMClose()
                setProcessValue(0)
                Exit Sub
            End If
            ' With 3 blocks, the progress values are CInt(33.3) = 33, CInt(66.7) = 67 and 100.
            setProcessValue(CInt(blockNo / blockCount * 100))
            For s = 0 To DataBlock.Length - 1
                DataBlock(s) = DSPModel.EOF_DSP
            Next
        Next
        br.Close()
        ' The end sequence runs while the port is still open; COMClose follows it on both
        ' outcomes.
        ret = EndSendData()
        m_sp.COMClose()
        If ret <> 0 Then
            MsgBox("Firmware Update FAILED!! [ Message: " & DSPERR.ErrorMessage(ret) & " ]", MsgBoxStyle.Exclamation, m_frmParent.Text)
        Else
            MsgBox("DownLoad Firmware Success!!", MsgBoxStyle.OkOnly, m_frmParent.Text)
        End If
        m_frmDownLoadFirmware.pbDownLoadProgress.Value = 0
    End Sub

    ''' <summary>
    ''' EOT (4) is resent until Receive returns 0, and only then is "R&lt;CR&gt;" sent. After 10
    ''' unanswered EOTs it gives up and returns Receive's failure.
    ''' </summary>
    Public Function EndSendData() As Integer
        Dim EotCmd(0) As Byte
        Dim ResetCmd(1) As Byte
        Dim RetBytes(0) As Byte
        Dim ret As Integer = -1
        Dim count As Integer = 0
        Dim tries As Integer = 0
        EotCmd(0) = DSPModel.EOT
        Do
            ret = m_sp.TransferCommand(EotCmd)
            ret = m_sp.Receive(RetBytes, count, 5, 62)
            tries = tries + 1
        Loop While ret <> 0 And tries < 10
        ' The reset bytes are sent only after a reply to EOT has arrived.
        If ret <> 0 Then Return ret
        ResetCmd(0) = 82
        ResetCmd(1) = 13
        m_sp.TransferCommand(ResetCmd)
        ' The progress bar is cleared here, and StartSendFirmwareToDSP clears it again after its
        ' result message.
        setProcessValue(0)
        Return ret
    End Function

    ''' <summary>
    ''' Computes a 16-bit CRC with initial value 0. For each bit it shifts left by one and XORs in
    ''' 4129 (&amp;H1021) when bit 15 was set before the shift. The result is written high byte
    ''' first, then low byte.
    ''' </summary>
    Public Sub CalCRC(ByRef bData() As Byte, ByRef bCRC() As Byte)
        ReDim bCRC(1)
        Dim upper As Integer, bitNo As Integer, i As Integer
        Dim topBit As Long
        Dim crc As Long = 0
        upper = UBound(bData)
        Dim strCrc As String
        For i = 0 To upper
            ' Each data byte enters the high half of the 16-bit register.
            crc = crc Xor (CLng(bData(i)) * 256)
            For bitNo = 0 To 7
                topBit = crc And 32768
                ' Only the last six hex digits are kept before doubling, which bounds the Long's
                ' growth; only bit 15 is tested, and only the final four digits are used.
                strCrc = Hex(crc)
                strCrc = Right(strCrc, 6)
                crc = CLng(Val("&H" & strCrc) * 2)
                If topBit <> 0 Then crc = crc Xor 4129
            Next
        Next
        ' Leading zeros vanish in Hex, so a 3-digit result takes its high byte from the first
        ' digit. With 2 or fewer digits, bCRC(0) stays 0 from the ReDim.
        strCrc = Right(Hex(crc), 4)
        If Len(strCrc) = 4 Then
            bCRC(0) = CByte("&H" & Left(strCrc, 2))
        ElseIf Len(strCrc) = 3 Then
            bCRC(0) = CByte("&H" & Left(strCrc, 1))
        End If
        bCRC(1) = CByte("&H" & Right(strCrc, 2))
    End Sub

    ''' <summary>
    ''' Produces a single check byte: the sum of all data bytes modulo 256.
    ''' </summary>
    Public Sub CalBCC(ByRef bData() As Byte, ByRef bCRC() As Byte)
        ReDim bCRC(0)
        Dim i As Integer
        Dim sum As Long = 0
        sum = bData(0)
        Dim strSum As String
        For i = 1 To UBound(bData)
            sum = sum + bData(i)
            ' Keeping the last two hex digits reduces the sum modulo 256; for example, 200 + 100 =
            ' 300 = &H12C becomes &H2C = 44.
            sum = CLng(Val("&H" & Right("00" & Trim(Hex(sum)), 2)))
        Next
        strSum = Right(Hex(sum), 4)
        bCRC(0) = CByte("&H" & Right(strSum, 2))
    End Sub

    ''' <summary>
    ''' Replaces the combo's items with the array in order and shows the first one as the current
    ''' text.
    ''' </summary>
    Protected Sub iniComboBox(ByVal cob As ComboBox, ByRef items() As String)
        Dim i As Integer, upper As Integer
        Dim lower As Integer = LBound(items)
        upper = UBound(items)
        cob.Items.Clear()
        For i = lower To upper
            cob.Items.Add(items(i))
        Next
        cob.Text = items(lower)
    End Sub
End Class


''' <summary>
''' With no explicit values, the nine members take 0 through 8 in declaration order.
''' </summary>
Public Enum DSK
    DISK5161
    DISK5193
    DISK5176
    DISK5184
    DISK5201
    DISK5165
    DISK5165_1
    DISK5255
    DISK5188
End Enum

''' <summary>
''' Holds four Integer edges; a VB Structure is laid out sequentially by default, so memory order
''' follows the field order shown.
''' </summary>
Public Structure RECT
    Public Left As Integer
    Public Top As Integer
    Public Right As Integer
    Public Bottom As Integer
End Structure


''' <summary>
''' Many names share one value, so this enum groups models into the numbers 0 through 8. Parsing any
''' name yields its group number, but converting a number back to a name returns only one of the
''' names in that group.
''' </summary>
Public Enum DSP_Model
    G_DSP840U_00 = 1
    G_DSP840U_10 = 1
    G_DSP840UD_01 = 1
    G_DSP840UD_10 = 1
    G_DSP840UD_FJ = 1


    G_DSP840UD_00 = 2


    G_DSP800F_05C = 3
    G_DSP800C_05C = 3
    G_DSP800C_05CD = 3
    G_DSP800C_05CE = 3
    G_DSP800C_12C = 3
    G_DSP851C_00C = 3
    G_DSP851C_00CD = 3
    G_DSP851C_02 = 3
    G_DSP851C_12C = 3
    G_DSP851C_XXC = 3

    G_DSP800C_25C = 3
    G_DSP800C_25CD = 3
    G_DSP800C_25CDE = 3
    G_DSP800C_25CE = 3
    G_DSP800C_26C = 3
    G_DSP800C_26CD = 3
    G_DSP800C_28CD = 3
    G_DSP800C_28CE = 3

    G_DSP851C_25 = 3
    G_DSP851C_25C = 3
    G_DSP851C_25C1 = 3
    G_DSP851C_25CD = 3
    G_DSP851C_25CD1 = 3
    G_DSP851C_18C = 3

    G_DSP840U_01L = 4


    G_DSP800C_14C = 5
    G_DSP851C_14LA = 5
    G_DSP851C_14PL = 5


    G_DSP840C_14A = 6
    G_DSP840C_14A1 = 6
    G_DSP840C_14LA = 6
    G_DSP840C_14LA1 = 6
    G_DSP840C_CO = 6

    G_DSP840U_03 = 7
    G_DSP840UD_02 = 7
    G_DSP840UD_03 = 7

    G_DSP800C_11 = 8
    G_DSP800C_11C = 8
    G_DSP800C_11CD = 8

    G_DSP840B_00 = 0
    G_DSP840B_00E = 0
    G_DSP840B_04 = 0
    G_DSP840B_10 = 0
    G_DSP840B_24 = 0
    G_DSP840B_GK = 0
    G_DSP840B_XX = 0

    G_DSP840C_00 = 0
    G_DSP840C_00E = 0
    G_DSP840C_28 = 0


    G_DSP840CD_00 = 0

    G_DSP840D_00 = 0
    G_DSP840D_00E = 0
    G_DSP840D_03 = 0
    G_DSP840D_04 = 0

    G_DSP840D_05 = 0
    G_DSP840D_10 = 0
    G_DSP840D_24 = 0
    G_DSP840D_28 = 0
    G_DSP840D_FJ = 0
    G_DSP842D_28 = 0
    G_DSP840_FJ = 0
    G_DSP842D_01 = 0
End Enum

''' <summary>
''' Pairs a display name with a one-byte command code.
''' </summary>
Public Structure COMMANDDATA
    Public CmdName As String
    Public CmdHex As Byte
End Structure
