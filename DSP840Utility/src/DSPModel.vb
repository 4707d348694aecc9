' Drives a serial customer display from a Windows Forms main form. The constructor pairs each
' visible option name with the byte the device takes. ini then fills the form's combo boxes,
' numeric limits and the 16×16 byte grid from those tables, restores the saved port settings and
' calls adjustSize, which sizes every control from the screen work area. Each command method turns
' control values into a byte array and sends it through the RS232 object in m_SP. Commands ending
' in _A are mostly framed by EOT, SOH and ETB, and some wait for a reply; those ending in _B start
' with ESC or US or are single control bytes. Name-to-byte lookups go through the Shared
' m_sFindKey and SearchDataFromCmdData, and each result is written to the form's status text box.
Namespace DSPModelNameSpace
''' <summary>
''' Almost every command method is Overridable, so a subclass can change the bytes or the reporting
''' of one command while the tables, the lookups and the layout in this class stay shared.
''' </summary>
Public Class DSPModel
#Region "Defined Constant"
    ''' <summary>
    ''' This is the search key for SearchDataFromCmdData. It is Shared, so every DSPModel instance
    ''' reads and writes the same value.
    ''' </summary>
    Public Shared m_sFindKey As String
    ''' <summary>
    ''' The framed commands in this class open with EOT then SOH and close with ETB. ESC and US open
    ''' the two- and three-byte commands of the _B group, CAN is sent alone by ClearCursorLine_B,
    ''' and ACK is the reply byte that SetBaudRateANDParity_A compares against.
    ''' </summary>
    Public Const EOT As Byte = 4
    Public Const SOH As Byte = 1
    Public Const ETB As Byte = 23
    Public Const ESC As Byte = 27
    Public Const US As Byte = 31
    Public Const STX As Byte = 2
    Public Const ETX As Byte = 3
    Public Const NAK As Byte = 21
    Public Const GS As Byte = 29
    Public Const ACK As Byte = 6
    Public Const EOF_DSP As Byte = 26
    Public Const CAN As Byte = 24
#End Region

#Region "Protected Variable"
    ''' <summary>
    ''' These hold the byte grid: one button for each value 0..255 and one label per column and per
    ''' row. iniSendByAscii creates them once, on its first call, and adjustSendByAscii only
    ''' repositions them, so it needs them to exist already.
    ''' </summary>
    Protected btnAscii(255) As Button
    Protected labAsciiX(15) As Label
    Protected labAsciiY(15) As Label
    Protected m_MainForm As DSP840_Utility.frmMain
    ''' <summary>
    ''' 40 is m_iDSPRow × m_iDSPCol (2 × 20), one per character cell. It caps message length, the
    ''' cursor and clear-range spinners, the full-light buffer and the fill range suggested by
    ''' GetFillLastValue.
    ''' </summary>
    Protected Const m_iDSPMax = 40
    Protected Const m_iDSPRow = 2
    Protected Const m_iDSPCol = 20
    ''' <summary>
    ''' The four entries line up with the tab pages by index: 0 is the serial settings page, 1 the
    ''' framed commands, 2 the ESC/US commands and 3 the byte grid. ini, adjustSize and
    ''' adjustSendByAscii test these flags before touching any control on a page.
    ''' </summary>
    Protected m_saTabPage(3) As String
    Protected m_baTabPageEnable(3) As Boolean
    Protected m_SP As DSPClass.RS232

    ''' <summary>
    ''' Each array pairs a name shown in a combo box with the command byte sent for it.
    ''' iniCmdDataStruct fills them in the constructor, iniComboBox shows their names, and the
    ''' command methods find the entry whose CmdName equals the combo text.
    ''' </summary>
    Protected m_staParityItems() As COMMANDDATA
    Protected m_staInternationalCode() As COMMANDDATA
    Protected m_staBaudRate() As COMMANDDATA
    Protected m_staLayerItem() As COMMANDDATA
    Protected m_staModeItem() As COMMANDDATA
    Protected m_staRebootModeShowMsg() As COMMANDDATA
    Protected m_staBRANOVIKPeripheralDevice() As COMMANDDATA

    Protected m_staOperationMode() As COMMANDDATA
    Protected m_staOperationNational() As COMMANDDATA
    Protected m_staEPSONPeripheralDevice() As COMMANDDATA
#End Region

#Region "Class Variables"
    ''' <summary>
    ''' Passed to the UpdateFirmware form only when the user confirms an update.
    ''' </summary>
    Protected m_Password As String = "BRANOVIK"
    ''' <summary>
    ''' adjustSize fills m_ScreenWorkArea and sets m_Fontsize. adjustSendByAscii reads m_Fontsize,
    ''' which is why adjustSize calls it only at its very end.
    ''' </summary>
    Protected m_ScreenWorkArea As RECT
    Protected m_Fontsize As Integer

    ''' <summary>
    ''' Win32 call, ANSI entry point. With SPI_GETWORKAREA it writes the desktop area not covered by
    ''' the taskbar into the RECT passed by reference, and it returns nonzero on success.
    ''' </summary>
    Private Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uiAction As Int32, ByVal uiParam As Int32, ByRef pvParam As RECT, ByVal fWinIni As Int32) As Int32
#End Region

#Region "Class Defined Constant"
    ''' <summary>
    ''' The Win32 value of SPI_GETWORKAREA.
    ''' </summary>
    Private Const SPI_GETWORKAREA As Integer = 48
#End Region

#Region "Creator / Destructor"
    ''' <summary>
    ''' Builds each name list and its byte list locally, then zips them by index into the
    ''' COMMANDDATA fields. For example, "19200" sits at index 1 of dsaBaud and so is paired with
    ''' byte 48 from dbaBaud. It also sets the window title and creates the RS232 object. Nothing is
    ''' sent to the device here.
    ''' </summary>
    Sub New(ByRef frmMain As DSP840_Utility.frmMain, ByVal Title As String)
        ' A False flag makes iniTabPage remove that page and makes ini and adjustSize skip its
        ' controls.
        Dim saTabName As String() = {"Setting", "Main(BRANOVIK)", "Adv.(EPSON)", "Send by ASCII"}
        Dim baTabEnable As Boolean() = {True, True, True, True}

        'BRANOVIK National Code
        Dim dsaBRANOVIKNationCode As String() = {"0- U.S.A", "1- France", "2- Germany", "3- U.K.", "4- Denmark I", "5- Sweden", _
                                             "6- Italy", "7- Spain", "8- Japan", "9- Norway", "A- Denmark II", "B- East Europe", _
                                             "C- Russian", "D- Hebrew", "E- Greek"}
        ' Must hold exactly as many bytes as the name list above (15 here). On any length mismatch
        ' iniCmdDataStruct returns without filling the field.
        Dim dbaBranovikNationCodeHex As Byte() = {48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62}

        Dim dsaBaud As String() = {"38400", "19200", "9600", "4800", "2400", "1200", "600"}
        ' The byte order does not follow the speed order: "38400" pairs with 54, while "19200"
        ' through "600" take 48 through 53.
        Dim dbaBaud As Byte() = {54, 48, 49, 50, 51, 52, 53}

        Dim dsaParity As String() = {"N,8,1", "O,7,1", "E,7,1"}
        Dim dbaParity As Byte() = {78, 79, 69}

        Dim dsaDisplayLayer As String() = {"Layer 1", "Layer 2", "Layer 3", "Layer 1 + 2", "Layer 1 + 3", "Layer 2 + 3", "Layer 1 + 2 + 3 "}
        Dim dbaDisplayLayer As Byte() = {49, 50, 51, 52, 53, 54, 55}

        Dim dsaDisplayMode As String() = {"Mode 1 (Horizontal Scroll)", "Mode 2 (Vertical Scroll)", "Mode 3 (Blinking)", "Mode 1 + 2 ", "Mode 1 + 3 ", "Mode 2 + 3 ", "Mode 1 + 2 + 3 "}
        Dim dbaDisplayMode As Byte() = {49, 50, 51, 52, 53, 54, 55}

        Dim dsaShowMsg As String() = {"Stay", "Running"}
        Dim dbaShowMsg As Byte() = {48, 49}

        Dim dsaBRANOVIKPerpheralDevice As String() = {"Printer ON", "Printer Off"}
        Dim dbaBRANOVIKPerpheralDevice As Byte() = {71, 83}

        Dim dsaOperationMode As String() = {"over-write", "vertical-scroll", "horizontal-scroll"}
        ' The _B tables hold small raw values (1..3 here and 0..14 below) because they are sent
        ' unchanged as the last byte of an ESC or US command.
        Dim dbaOperationMode As Byte() = {1, 2, 3}


        Dim dsaNationCode As String() = {"U.S.A", "France", "Germany", "U.K.", "Denmark I", "Sweden", _
                                             "Italy", "Spain", "Japan", "Norway", "Denmark II", "East Europe", _
                                             "Russian", "Hebrew", "Greek"}
        Dim dbaNationCodeHex As Byte() = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14}

        Dim dsaPeripheralDevice As String() = {"aux-device", "display", "both"}
        Dim dbaPeripheralDevice As Byte() = {1, 2, 3}

        ' A fresh RECT for adjustSize to fill through SystemParametersInfo.
        m_ScreenWorkArea = New RECT()

        m_MainForm = frmMain
        m_MainForm.Text = Title
        m_SP = New DSPClass.RS232()
        ' The fields are fixed at four elements, so each source array must hold no more than four
        ' entries.
        Array.Copy(saTabName, m_saTabPage, saTabName.Length)
        Array.Copy(baTabEnable, m_baTabPageEnable, baTabEnable.Length)

        ' The fields are passed ByRef because iniCmdDataStruct ReDims them. Without ByRef, the
        ' caller's field would keep its old, empty array.
        iniCmdDataStruct(m_staParityItems, dsaParity, dbaParity)
        iniCmdDataStruct(m_staInternationalCode, dsaBRANOVIKNationCode, dbaBranovikNationCodeHex)
        iniCmdDataStruct(m_staBaudRate, dsaBaud, dbaBaud)
        iniCmdDataStruct(m_staLayerItem, dsaDisplayLayer, dbaDisplayLayer)
        iniCmdDataStruct(m_staModeItem, dsaDisplayMode, dbaDisplayMode)
        iniCmdDataStruct(m_staRebootModeShowMsg, dsaShowMsg, dbaShowMsg)
        iniCmdDataStruct(m_staBRANOVIKPeripheralDevice, dsaBRANOVIKPerpheralDevice, dbaBRANOVIKPerpheralDevice)

        iniCmdDataStruct(m_staOperationMode, dsaOperationMode, dbaOperationMode)
        iniCmdDataStruct(m_staOperationNational, dsaNationCode, dbaNationCodeHex)
        iniCmdDataStruct(m_staEPSONPeripheralDevice, dsaPeripheralDevice, dbaPeripheralDevice)
    End Sub
#End Region

#Region "Protected Method"
    ''' <summary>
    ''' The order matters. The tab pages are relabeled first, then the controls of each enabled page
    ''' are filled, the saved settings are read, and finally adjustSize runs. adjustSize ends in
    ''' adjustSendByAscii, which repositions the grid labels and buttons that iniSendByAscii creates
    ''' in the page 3 block, so that block must run before adjustSize.
    ''' </summary>
    Public Overridable Sub ini()
        iniTabPage(m_MainForm.MainFunctionTabPage, m_saTabPage, m_baTabPageEnable)
        If m_baTabPageEnable(0) = True Then
            ' Fills the port combo from the serial ports found on the machine, so ReadUserInfo can
            ' check the saved port name against that list.
            COMPortRefresh()
            iniComboBox(m_MainForm.cobBaudRateSetting, m_staBaudRate)
            iniComboBox(m_MainForm.cobTransportSetting, m_staParityItems)
        End If

        If m_baTabPageEnable(1) = True Then
            iniComboBox(m_MainForm.cobSelBaudRAte, m_staBaudRate)
            iniComboBox(m_MainForm.cobSelTransport, m_staParityItems)
            iniComboBox(m_MainForm.cobSelNationCode, m_staInternationalCode)

            ' The layer number is limited to 1..3; SaveMsgToLayer_A sends only the first digit of
            ' the number it gets.
            iniNumericUpDown(m_MainForm.nudSaveViewMsgToLayer, 1, 3)
            ' Positions and range ends run from 1 to 40, one for each character cell.
            iniNumericUpDown(m_MainForm.nudCursorPostion, 1, m_iDSPMax)
            iniNumericUpDown(m_MainForm.nudDisplayRangeForm, 1, m_iDSPMax)
            iniNumericUpDown(m_MainForm.nudDisplayRangeTo, 1, m_iDSPMax)
            iniComboBox(m_MainForm.cobDisplayLayerMsg, m_staLayerItem)
            iniComboBox(m_MainForm.cobDisplayMode, m_staModeItem)
            iniComboBox(m_MainForm.cobRebootShowMsg, m_staRebootModeShowMsg)
            iniComboBox(m_MainForm.cobPerpheralDevice, m_staBRANOVIKPeripheralDevice)
            iniTextReg(m_MainForm.txtBRANOVIKMsg)
        End If

        If m_baTabPageEnable(2) = True Then
            iniComboBox(m_MainForm.cobSelDisplayMode, m_staOperationMode)
            iniComboBox(m_MainForm.cobSelNationCharSet, m_staOperationNational)
            ' Both values are later turned into one byte with Convert.ToByte, which throws above
            ' 255, so the spinners stop at 255.
            iniNumericUpDown(m_MainForm.nudExpand, 0, 255)
            iniNumericUpDown(m_MainForm.nudBlink, 0, 255)
            ' Row 1..2 and column 1..20 match the display grid, and CursorMoveSpecifiedPosition_B
            ' sends both as raw bytes.
            iniNumericUpDown(m_MainForm.nudRow, 1, m_iDSPRow)
            iniNumericUpDown(m_MainForm.nudCol, 1, m_iDSPCol)
            iniComboBox(m_MainForm.cobPeripheralDevice, m_staEPSONPeripheralDevice)
            iniTextReg(m_MainForm.txtEPSONMsg)
        End If

        If m_baTabPageEnable(3) = True Then
            ' These four view names must match, character for character, the Select Case labels in
            ' iniSendByAscii, BreakFillScreen, FillScreen and GetFillLastValue.
            iniComboBox(m_MainForm.cobSelAscii, New String() {"Decimal", "Hexadecimal", "Decimal+Symbol", "Hexadecimal+Symbol"})
            ' The first call creates all 256 buttons and 32 labels in decimal view. Later calls
            ' from the view combo only change their text.
            iniSendByAscii("Decimal")
        End If

        ' "19200" is one of the baud table names, so this text matches a combo item.
        m_MainForm.cobSelBaudRAte.Text = "19200"
        ' This must follow COMPortRefresh and the setting-combo fills, because checkItemExists
        ' looks the saved values up in those lists.
        ReadUserInfo()
        adjustSize()
    End Sub

    ''' <summary>
    ''' GetSetting reads the per-user Visual Basic settings stored under the application title. When
    ''' a key was never saved, it returns the optional default, for example "COM1". checkItemExists
    ''' then shows that value, or the first list item if the value is not in the list.
    ''' </summary>
    Protected Sub ReadUserInfo(Optional ByVal comport As String = "COM1", Optional ByVal BaudRate As String = "19200", Optional ByVal Parity As String = "N,8,1")
        Dim sSetting As String = ""
        sSetting = GetSetting(My.Application.Info.Title, "Settings", "LocalCOMPort", comport)
        checkItemExists(m_MainForm.cobComportSetting, sSetting)

        sSetting = GetSetting(My.Application.Info.Title, "Settings", "LocalBaudRate", BaudRate)
        checkItemExists(m_MainForm.cobBaudRateSetting, sSetting)

        sSetting = GetSetting(My.Application.Info.Title, "Settings", "LocalParity", Parity)
        checkItemExists(m_MainForm.cobTransportSetting, sSetting)
    End Sub

    ''' <summary>
    ''' Uses the same three keys that ReadUserInfo reads, so whatever the settings combos show here
    ''' is restored by the next ini.
    ''' </summary>
    Public Sub RegistUserInfo()
        'Writer userInfomastion to registry table 
        SaveSetting(My.Application.Info.Title, "Settings", "LocalCOMPort", m_MainForm.cobComportSetting.Text)
        SaveSetting(My.Application.Info.Title, "Settings", "LocalBaudRate", m_MainForm.cobBaudRateSetting.Text)
        SaveSetting(My.Application.Info.Title, "Settings", "LocalParity", m_MainForm.cobTransportSetting.Text)
    End Sub
    ''' <summary>
    ''' Items.Contains compares the string items by value, case-sensitively, so "com1" does not
    ''' match "COM1" and the first item is shown instead.
    ''' </summary>
    Protected Sub checkItemExists(ByVal cob As ComboBox, ByVal sysValue As String)
        Dim isExists As Boolean
        With cob
            isExists = .Items.Contains(sysValue)

            If (isExists = False) Then
                ' If the saved value is not in the list, the first item is shown. An empty list,
                ' such as the COM ports of a machine with none, shows nothing.
                If .Items.Count > 0 Then .Text = .Items(0).ToString
            Else
                .Text = sysValue
            End If

        End With
    End Sub
#End Region


#Region "ASCII Windows"
    ''' <summary>
    ''' Builds or relabels a 16×16 grid of byte buttons laid out column by column. Button n sits in
    ''' column n \ 16 and row n Mod 16. In decimal view the column header shows n − (n Mod 16) and
    ''' the row label n Mod 16, so button 65 is under column 64 on row 1, and 64 + 1 = 65. The
    ''' controls are created and placed only on the first call; each call updates every text.
    ''' </summary>
    Public Sub iniSendByAscii(ByVal viewStatus As String)

        Dim ctlWidth As Integer
        Dim ctlHeight As Integer
        Dim fontSize As Integer
        Dim sBtnCount(255) As String
        Dim i As Integer
        Dim j As Integer
        Dim mode As Integer
        Dim saX(15) As String
        Dim saY(15) As String

        ' i is the left margin of the row labels and j the top of the header row, both in pixels.
        i = 5
        j = 30

        ' Sizes are fractions of the tab control; the Double results of "/" are rounded when
        ' stored into the Integer variables.
        ctlWidth = Me.m_MainForm.MainFunctionTabPage.Width / 19
        ctlHeight = Me.m_MainForm.MainFunctionTabPage.Height / 20
        fontSize = Me.m_MainForm.MainFunctionTabPage.Height / 70

        Dim dspFont As New Font("PMingLiU", fontSize, FontStyle.Regular, GraphicsUnit.Point, 0)

        Select Case viewStatus
            Case "Decimal"
                For index As Integer = 0 To 15
                    ' The Integer is converted to its decimal text on assignment to the String
                    ' element.
                    saY(index) = index
                Next
                For index As Integer = 0 To 15
                    saX(index) = index * 16
                Next
                For index As Integer = 0 To 255
                    ' Str puts a leading space before a non-negative number, as in " 65". Only the
                    ' button text changes; the byte sent comes from TabIndex.
                    sBtnCount(index) = Str(index)
                Next
            Case "Hexadecimal"
                For index As Integer = 0 To 15
                    ' Hex gives uppercase digits without padding: Hex(10) is "A" and Hex(255) is
                    ' "FF".
                    saX(index) = Hex(index)
                    saY(index) = Hex(index)
                Next
                For index As Integer = 0 To 255
                    sBtnCount(index) = Hex(index)
                Next
            Case "Decimal+Symbol"

                For index As Integer = 0 To 15
                    saY(index) = index
                Next
                For index As Integer = 0 To 15
                    saX(index) = index * 16
                Next
                For index As Integer = 0 To 31
                    sBtnCount(index) = Str(index)
                Next

                For index As Integer = 32 To 127
                    ' Printable codes show the character itself. Codes below 32 and from 128 up
                    ' stay numeric in the symbol views.
                    sBtnCount(index) = Chr(index)
                Next

                ' A single & in a button's text is taken as a mnemonic marker, so the ampersand
                ' button (Chr(38)) needs "&&" to show one literal &.
                sBtnCount(38) = "&&"
                ' Chr(127) is the DEL control character, so its button is left without text.
                sBtnCount(127) = ""

                For index As Integer = 128 To 255
                    sBtnCount(index) = Str(index)
                Next
            Case "Hexadecimal+Symbol"

                For index As Integer = 0 To 15
                    saX(index) = Hex(index)
                    saY(index) = Hex(index)
                Next
                For index As Integer = 0 To 31
                    sBtnCount(index) = Hex(index)
                Next

                For index As Integer = 32 To 127
                    sBtnCount(index) = Chr(index)
                Next

                sBtnCount(38) = "&&"
                sBtnCount(127) = ""

                For index As Integer = 128 To 255
                    sBtnCount(index) = Hex(index)
                Next
        End Select

        ' Row labels start one row below the header row, level with the first button of each
        ' column.
        Dim maxTop As Integer
        maxTop = j + ctlHeight
        Dim maxLeft As Integer
        maxLeft = i
        For index = 0 To 15
            ' Position and size are set only when the label is created; later calls change only
            ' Text, so moving it afterwards is left to adjustSendByAscii.
            If labAsciiY(index) Is Nothing Then
                labAsciiY(index) = New Label()
                Me.m_MainForm.Send_by_ASCII_TabPage.Controls.Add(labAsciiY(index))
                labAsciiY(index).Font = dspFont
                labAsciiY(index).TextAlign = ContentAlignment.MiddleCenter
                labAsciiY(index).Width = ctlWidth
                labAsciiY(index).Height = ctlHeight
                labAsciiY(index).Top = maxTop
                maxTop = maxTop + ctlHeight
                labAsciiY(index).Left = maxLeft

            End If
            labAsciiY(index).Text = saY(index)
        Next

        For index = 0 To 255
            ' At each multiple of 16 a new column begins, and mode is reused as the column number
            ' index / 16. For example, 48 / 16 gives column 3.
            mode = index Mod 16
            If mode = 0 Or mode = 16 Then
                mode = index / 16

                If labAsciiX(mode) Is Nothing Then


                    labAsciiX(mode) = New Label()
                    Me.m_MainForm.Send_by_ASCII_TabPage.Controls.Add(labAsciiX(mode))
                    labAsciiX(mode).TextAlign = ContentAlignment.MiddleCenter
                    ' maxLeft advances and maxTop resets only when the header label is new. On a
                    ' relabel call neither changes, which does no harm because the buttons already
                    ' exist and keep their positions.
                    maxLeft = maxLeft + ctlWidth
                    maxTop = j

                    labAsciiX(mode).Font = dspFont
                    labAsciiX(mode).Width = ctlWidth
                    labAsciiX(mode).Height = ctlHeight
                    labAsciiX(mode).Top = maxTop
                    labAsciiX(mode).Left = maxLeft


                End If
                labAsciiX(mode).Text = saX(mode)
            End If

            ' The Click handler is attached only when the button is created, so relabeling never
            ' adds a second handler that would send the byte twice.
            If btnAscii(index) Is Nothing Then
                btnAscii(index) = New Button()
                Me.m_MainForm.Send_by_ASCII_TabPage.Controls.Add(btnAscii(index))
                AddHandler btnAscii(index).Click, AddressOf ButtonASCII_Click


                btnAscii(index).Font = dspFont
                btnAscii(index).UseVisualStyleBackColor = True
                btnAscii(index).TextAlign = ContentAlignment.MiddleCenter
                btnAscii(index).Width = ctlWidth
                btnAscii(index).Height = ctlHeight
                ' maxTop moves down before each button is placed, so the first button of a column
                ' lands one row below that column's header label.
                maxTop = maxTop + ctlHeight
                btnAscii(index).Top = maxTop
                btnAscii(index).Left = maxLeft
                ' TabIndex carries the byte value, so the text can use any of the four views
                ' without changing what a click sends.
                btnAscii(index).TabIndex = index
            End If
            btnAscii(index).Text = sBtnCount(index)
        Next

    End Sub
    ''' <summary>
    ''' Sends exactly one byte, the clicked button's TabIndex. Button 65 sends 65 in every view. The
    ''' status shows the button text and the transfer result.
    ''' </summary>
    Private Sub ButtonASCII_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ba(0) As Byte
        Dim sbtnText As String

        Dim btn = DirectCast(sender, Button)
        sbtnText = btn.Text
        ba(0) = btn.TabIndex
        m_MainForm.txtStatus.Text = "Send By ASCII:" & sbtnText & " " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub

#End Region

#Region "General Usage"
    ''' <summary>
    ''' Asks for confirmation first. Only on Yes is an UpdateFirmware object created with the main
    ''' form and m_Password; it is not kept in this class.
    ''' </summary>
    Public Overridable Sub UpdateFirmware()
        Dim sMsg As String
        sMsg = "Before updating the firmware, please make sure the device baudrate is set to 19200."
        Dim res As MsgBoxResult

        res = MsgBox(sMsg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, m_MainForm.Text)
        If res = vbYes Then
            Dim whichFirmware As UpdateFirmware

            whichFirmware = New UpdateFirmware(m_MainForm, m_Password)
        End If

    End Sub

    ''' <summary>
    ''' Limits typed text to the 40 character cells of the display.
    ''' </summary>
    Protected Sub iniTextReg(ByVal txt As TextBox)
        txt.MaxLength = m_iDSPMax
    End Sub

    ''' <summary>
    ''' Lists every CmdName in array order and shows the first. The command methods later look the
    ''' combo text up by CmdName, so the item text must stay identical to the table names, including
    ''' trailing spaces such as in "Mode 1 + 2 ".
    ''' </summary>
    Protected Sub iniComboBox(ByVal cob As ComboBox, ByRef items() As COMMANDDATA)
        Dim lb As Integer
        Dim ub As Integer
        lb = LBound(items)
        ub = UBound(items)
        Dim index As Integer

        With cob
            .Items.Clear()
            For index = lb To ub
                .Items.Add(items(index).CmdName)
            Next
            .Text = items(lb).CmdName
        End With

    End Sub

    ''' <summary>
    ''' String-array overload, used for the port list and the four view names.
    ''' </summary>
    Protected Overridable Sub iniComboBox(ByVal cob As ComboBox, ByRef items() As String)
        Dim lb As Integer
        Dim ub As Integer
        lb = LBound(items)
        ub = UBound(items)
        Dim index As Integer

        With cob
            .Items.Clear()
            For index = lb To ub
                .Items.Add(items(index))
            Next
            ' An empty list, such as the ports of a machine with none, leaves the text as it is.
            If ub >= lb Then .Text = items(lb)
        End With
    End Sub

    ''' <summary>
    ''' Walks the page names by index. Enabled pages get their name from items. At the first
    ''' disabled page it removes that page and returns, so pages after it keep the text set in the
    ''' designer.
    ''' </summary>
    Protected Sub iniTabPage(ByVal tabctl As TabControl, ByRef items() As String, ByVal PageEnable() As Boolean)
        Dim iLBound As Integer
        Dim iUBound As Integer
        Dim index As Integer

        iLBound = LBound(items)
        iUBound = UBound(items)

        For index = iLBound To iUBound
            If PageEnable(index) = False Then
                tabctl.TabPages.RemoveAt(index)
                Exit Sub
            Else
                tabctl.TabPages(index).Text = items(index)
            End If
        Next

    End Sub

    ''' <summary>
    ''' NumericUpDown keeps its Value inside the new range, moving it to the nearest bound if
    ''' needed.
    ''' </summary>
    Protected Sub iniNumericUpDown(ByVal nud As NumericUpDown, ByVal Min As Integer, ByVal Max As Integer)

        nud.Minimum = Min
        nud.Maximum = Max

    End Sub


    ''' <summary>
    ''' Zips two parallel arrays into COMMANDDATA entries. If the lengths differ, it returns at once
    ''' and leaves sdata as it was. Otherwise it replaces the caller's array, which is why sdata is
    ''' ByRef.
    ''' </summary>
    Protected Sub iniCmdDataStruct(ByRef sdata() As COMMANDDATA, ByRef CmdName() As String, ByRef CmdHex() As Byte)
        Dim len As Integer = CmdName.Length - 1
        Dim index As Integer

        If CmdName.Length <> CmdHex.Length Then
            Exit Sub
        End If

        ' ReDim takes an upper bound, so len = Length − 1 gives one entry per name: three parity
        ' names give indices 0..2.
        ReDim sdata(len)
        For index = 0 To len
            sdata(index).CmdName = CmdName(index)
            sdata(index).CmdHex = CmdHex(index)
        Next


    End Sub

#End Region

#Region "RS232 Setting"
    ''' <summary>
    ''' Refills the port combo from the RS232 object's port list. With no ports, the String overload
    ''' of iniComboBox leaves the combo text unchanged.
    ''' </summary>
    Public Sub COMPortRefresh()
        Dim saComName() As String
        saComName = m_SP.GetPortName()
        iniComboBox(m_MainForm.cobComportSetting, saComName)
    End Sub
    ''' <summary>
    ''' These three methods only forward the new value to the RS232 object; none of them sends
    ''' anything to the display.
    ''' </summary>
    Public Sub ChangeCOMPort(ByVal newComPort As String)
        m_SP.setPortName(newComPort)
    End Sub

    Public Sub ChangeBaudRate(ByVal newBaudRate As String)
        ' Val reads the leading number of the text, so "19200" becomes 19200 and text without a
        ' leading number becomes 0.
        m_SP.setBaudRate(CInt(Val(newBaudRate)))
    End Sub

    Public Sub ChangeSetting(ByVal newSetting As String)
        m_SP.ChangeSetting(newSetting)
    End Sub

#End Region

#Region " General Function Usage "
    ''' <summary>
    ''' Used as the Array.Find predicate. A predicate gets only the element, so the key travels in
    ''' the Shared m_sFindKey. Every lookup in this class sets m_sFindKey on the line just before
    ''' its Array.Find, and any new lookup must do the same or it will match the previous key.
    ''' String.Compare is case-sensitive.
    ''' </summary>
    Public Shared Function SearchDataFromCmdData(ByVal sdata As COMMANDDATA) As Boolean

        If String.Compare(sdata.CmdName, m_sFindKey) = 0 Then
            Return True
        Else
            Return False
        End If

    End Function
#End Region

#Region "Shared Commond List"
    ''' <summary>
    ''' Builds six bytes: EOT, SOH, &amp;H42, the baud byte, the parity byte and ETB. For "9600"
    ''' with "E,7,1" that is 4, 1, &amp;H42, 49, 69, 23. Success requires both a zero return code
    ''' and an ACK reply byte.
    ''' </summary>
    Public Overridable Sub SetBaudRateANDParity_A(ByVal sBaudRate As String, ByVal sParity As String)
        Dim ba(5) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sdata As COMMANDDATA
        Dim sHandleName As String

        sHandleName = "Set BaudRate AND Parity "
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H42
        m_sFindKey = sBaudRate
        sdata = Array.Find(m_staBaudRate, AddressOf SearchDataFromCmdData)
        ba(3) = sdata.CmdHex

        m_sFindKey = sParity
        sdata = Array.Find(m_staParityItems, AddressOf SearchDataFromCmdData)
        ba(4) = sdata.CmdHex
        ba(5) = ETB

        ' The reply byte is read into the one-byte bACK.
        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 5, 0)
        If bACK(0) = ACK And iReply = 0 Then
            ' On success the settings page combos are set to the values just sent, so
            ' RegistUserInfo saves those values.
            m_MainForm.cobBaudRateSetting.Text = sBaudRate
            m_MainForm.cobTransportSetting.Text = sParity
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If

    End Sub
    ''' <summary>
    ''' Sends EOT, SOH, &amp;H49, the code byte and ETB. This setter, and the framed setters after
    ''' it, pass 50 and ACK to TransferCommandAndReply and judge success by its return code alone,
    ''' without reading bACK.
    ''' </summary>
    Public Overridable Sub SetInterNationalCodeTable_A(ByVal National As String)
        Dim ba(4) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sdata As COMMANDDATA
        Dim sHandleName As String

        sHandleName = "Set InterNation Code Table "
        ReDim bACK(0)
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H49

        m_sFindKey = National
        ' For example, "3- U.K." is at index 3 and so sends byte 51.
        sdata = Array.Find(m_staInternationalCode, AddressOf SearchDataFromCmdData)
        ba(3) = sdata.CmdHex
        ba(4) = ETB

        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 50, ACK)
        If (iReply = 0) Then
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub
    ''' <summary>
    ''' Asc converts the number to its text and takes the first character's code. Layer 2 therefore
    ''' sends Asc("2") = 50, and only the first digit of any longer number is used.
    ''' </summary>
    Public Overridable Sub SaveMsgToLayer_A(ByVal iLayer As Integer)
        Dim ba(4) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sHandleName As String

        sHandleName = "Save Msg To Layer "
        ReDim bACK(0)
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H53
        ba(3) = Asc(iLayer)
        ba(4) = ETB
        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 50, ACK)
        If (iReply = 0) Then
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub

    ''' <summary>
    ''' Adds &amp;H30 (48) to the position, so position 12 sends 60 and the highest position, 40,
    ''' sends 88.
    ''' </summary>
    Public Overridable Sub SetCursorPosition_A(ByVal iPosition As Integer)
        Dim ba(4) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sHandleName As String

        sHandleName = "Set Cursor Position "
        ReDim bACK(0)
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H50
        ba(3) = iPosition + &H30
        ba(4) = ETB
        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 50, ACK)
        If (iReply = 0) Then
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub

    ''' <summary>
    ''' Both ends are offset by &amp;H30 in the same way: 1 to 40 sends 49 and 88. Their order is
    ''' not checked here.
    ''' </summary>
    Public Overridable Sub ClearSpecificDisplayArea_A(ByVal iFrom As Integer, ByVal iTo As Integer)
        Dim ba(5) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sHandleName As String

        sHandleName = "Clear Specific Display Area "
        ReDim bACK(0)
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H43
        ba(3) = iFrom + &H30
        ba(4) = iTo + &H30
        ba(5) = ETB
        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 50, ACK)
        If (iReply = 0) Then
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub

    ''' <summary>
    ''' Two table lookups fill the parameter bytes. "Layer 1 + 2" gives 52 and "Mode 2 (Vertical
    ''' Scroll)" gives 50. Names must match exactly, including the trailing spaces in several mode
    ''' names.
    ''' </summary>
    Public Overridable Sub DEMOSaveMsg_A(ByVal sLayer As String, ByVal sMode As String)
        Dim ba(5) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sdata As COMMANDDATA
        Dim sHandleName As String

        sHandleName = "DEMO Save Msg "
        ReDim bACK(0)
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H44

        m_sFindKey = sLayer
        sdata = Array.Find(m_staLayerItem, AddressOf SearchDataFromCmdData)
        ba(3) = sdata.CmdHex

        m_sFindKey = sMode
        sdata = Array.Find(m_staModeItem, AddressOf SearchDataFromCmdData)
        ba(4) = sdata.CmdHex
        ba(5) = ETB

        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 50, ACK)
        If (iReply = 0) Then
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If

    End Sub

    ''' <summary>
    ''' Sends the text unframed, encoded with Encoding.Default, the system ANSI code page. On
    ''' success the same text is copied into the message boxes of both command pages.
    ''' </summary>
    Public Overridable Sub SendMsg_A(ByVal txtMsg As TextBox)
        Dim iReply As Integer
        Dim sMsg As String
        Dim sHandleName As String

        sMsg = ""
        sHandleName = "Send Msg "
        sMsg = txtMsg.Text
        iReply = m_SP.TransferCommand(System.Text.Encoding.Default.GetBytes(sMsg))
        If iReply = 0 Then
            m_MainForm.txtBRANOVIKMsg.Text = sMsg
            m_MainForm.txtEPSONMsg.Text = sMsg
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub

    ''' <summary>
    ''' Sends a four-byte request. The reply must begin with SOH and end with ETB. Each reply byte
    ''' is turned into a character with Chr and the characters are joined, so a 5-byte reply shows 3
    ''' characters once the frame bytes are dropped.
    ''' </summary>
    Public Overridable Sub GetMsg_A(ByVal txtmsg As TextBox)
        Dim bComm() As Byte = {EOT, SOH, &H54, ETB}
        Dim bReply() As Byte
        Dim iReply As Integer
        Dim sReply As String
        Dim sHandleName As String
        Dim ichar() As String

        sHandleName = "Get Display View Msg "
        sReply = ""
        ReDim bReply(0)
        iReply = m_SP.TransferCommandAndReply(bComm, bReply, 0, 5, 0)
        ' If the reply buffer is still one byte, its first and last elements are the same byte,
        ' which cannot be both SOH and ETB, so the check fails and FAILURE is shown.
        If bReply(0) = SOH And bReply(UBound(bReply)) = ETB And iReply = 0 Then
            ichar = Array.ConvertAll(bReply, AddressOf ByteToString)
            sReply = StringAryToString(ichar)
            ' This drops the leading SOH and the closing ETB from the text shown.
            txtmsg.Text = sReply.Substring(1, sReply.Length - 2)
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub
    ''' <summary>
    ''' The text box is cleared first, so it stays empty when the query fails. The whole reply is
    ''' shown as text, without stripping any frame bytes.
    ''' </summary>
    Public Overridable Sub QueryFirmwareVersion_A(ByVal txtVersion As TextBox)

        Dim bComm() As Byte = {EOT, SOH, &H56, ETB}
        Dim bReply() As Byte
        Dim iReply As Integer
        Dim sReply As String
        Dim sHandleName As String
        Dim ichar() As String

        sHandleName = "Get FirmwareVersion "
        sReply = ""
        ReDim bReply(0)
        txtVersion.Text = ""
        iReply = m_SP.TransferCommandAndReply(bComm, bReply, 0, 2, 0)
        If iReply = 0 Then
            ichar = Array.ConvertAll(bReply, AddressOf ByteToString)
            sReply = StringAryToString(ichar)
            txtVersion.Text = sReply
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub

    ''' <summary>
    ''' For example, "Running" sends 49 and "Stay" sends 48.
    ''' </summary>
    Public Overridable Sub SetShowMsgModeReboot_A(ByVal MsgStatus As String)
        Dim ba(4) As Byte
        Dim bACK(0) As Byte
        Dim iReply As Integer
        Dim sdata As COMMANDDATA
        Dim sHandleName As String

        sHandleName = "Set Msg Mode Reboot "
        ReDim bACK(0)
        ba(0) = EOT
        ba(1) = SOH
        ba(2) = &H4F

        m_sFindKey = MsgStatus
        sdata = Array.Find(m_staRebootModeShowMsg, AddressOf SearchDataFromCmdData)
        ba(3) = sdata.CmdHex

        ba(4) = ETB

        iReply = m_SP.TransferCommandAndReply(ba, bACK, 0, 50, ACK)
        If (iReply = 0) Then
            SetTxtStatus(sHandleName, "SUCCESS")
        Else
            SetTxtStatus(sHandleName, "FAILURE")
        End If
    End Sub

    ''' <summary>
    ''' Sends 40 copies of byte 219 unframed, one for each character cell.
    ''' </summary>
    Public Overridable Sub FullLightTube_A()
        Dim bFullLight(m_iDSPMax - 1) As Byte
        Dim index As Integer

        For index = 0 To bFullLight.GetUpperBound(0)
            bFullLight(index) = 219
        Next
        m_MainForm.txtStatus.Text = "Full Light the Tube " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bFullLight))
    End Sub

    ''' <summary>
    ''' Sends just two bytes, ESC and the looked-up byte ("Printer ON" gives 71). No reply is read;
    ''' the status shows the transfer result.
    ''' </summary>
    Public Overridable Sub SetPrinter_A(ByVal DeviceStatus As String)
        Dim ba(1) As Byte
        Dim sOperationCmd As COMMANDDATA


        ba(0) = ESC
        m_sFindKey = DeviceStatus
        sOperationCmd = Array.Find(m_staBRANOVIKPeripheralDevice, AddressOf SearchDataFromCmdData)
        ba(1) = sOperationCmd.CmdHex
        m_MainForm.txtStatus.Text = "Set BRANOVIK PeriPheral Device " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub

    Public Overridable Sub SwitchGroupB_A()
        ' Group B commands begin with ESC or US and have no ETB terminator.
        Dim bSwitchGroupB() As Byte = {ESC, &H5A, &H31}
        m_MainForm.txtStatus.Text = "Switch Group B " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bSwitchGroupB))
    End Sub
    ''' <summary>
    ''' Handle names end with a space, so the result reads, for example, "Save Msg To Layer
    ''' SUCCESS".
    ''' </summary>
    Public Sub SetTxtStatus(ByVal HandleName As String, ByVal HandleResult As String)
        m_MainForm.txtStatus.Text = HandleName & HandleResult
    End Sub


#End Region

    'Change Byte To string
#Region "Change"
    ''' <summary>
    ''' Shared so that Array.ConvertAll can take it as a Converter(Of Byte, String). For values from
    ''' 128 up, Chr maps through the current ANSI code page.
    ''' </summary>
    Public Shared Function ByteToString(ByVal bc As Byte) As String

        Return Chr(bc)   'Use VB for Byte to String comvert

    End Function
#End Region
#Region "General Function"
    ''' <summary>
    ''' Joins the pieces in array order; an empty array gives "".
    ''' </summary>
    Protected Function StringAryToString(ByRef schar() As String) As String
        Dim Readstr As String = ""
        Dim tmpstr As String
        For Each tmpstr In schar
            Readstr = Readstr & tmpstr
        Next
        Return Readstr
    End Function
#End Region

#Region "EPSON COMMAND GROUP B"

    ''' <summary>
    ''' Three bytes: ESC, &amp;H3D and 1, 2 or 3. For example, "both" sends 3.
    ''' </summary>
    Public Overridable Sub SetPeriPheralDevice_B(ByVal PeripheralDevice As String)
        Dim ba(2) As Byte
        Dim sOperationCmd As COMMANDDATA


        ba(0) = ESC
        ba(1) = &H3D
        m_sFindKey = PeripheralDevice
        sOperationCmd = Array.Find(m_staEPSONPeripheralDevice, AddressOf SearchDataFromCmdData)
        ba(2) = sOperationCmd.CmdHex
        m_MainForm.txtStatus.Text = "Set EPSON PeriPheral Device (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub

    Public Overridable Sub InitDisplay_B()
        Dim bInitDisp() As Byte = {ESC, &H40}
        m_MainForm.txtStatus.Text = "Inittialization Display (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bInitDisp))
    End Sub

    ''' <summary>
    ''' Sends ESC, &amp;H52 and the table value, so "Japan" at index 8 sends 8.
    ''' </summary>
    Public Overridable Sub SetInternationalCharacterSet_B(ByVal international As String)

        Dim ba(2) As Byte
        Dim sOperationCmd As COMMANDDATA

        ba(0) = ESC
        ba(1) = &H52
        m_sFindKey = international
        sOperationCmd = Array.Find(m_staOperationNational, AddressOf SearchDataFromCmdData)
        ba(2) = sOperationCmd.CmdHex
        m_MainForm.txtStatus.Text = "Set  International Character Set (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))

    End Sub


    Public Overridable Sub SwitchGroupA_B()
        Dim bSwitchGroupA() As Byte = {ESC, &H5A, &H30}
        m_MainForm.txtStatus.Text = "Switch Group A (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bSwitchGroupA))
    End Sub

    ''' <summary>
    ''' Two bytes: US and the mode value. "vertical-scroll" sends 2.
    ''' </summary>
    Public Overridable Sub SetDisplayMode_B(ByVal dispMode As String)

        Dim ba(1) As Byte
        Dim sOperationCmd As COMMANDDATA

        ba(0) = US

        m_sFindKey = dispMode
        sOperationCmd = Array.Find(m_staOperationMode, AddressOf SearchDataFromCmdData)
        ba(1) = sOperationCmd.CmdHex
        m_MainForm.txtStatus.Text = "Set Operation Display Mode (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub

    ''' <summary>
    ''' The button's text serves as the toggle state. The text before the click picks the byte and
    ''' is then swapped for the other label. The first status line is overwritten at the end, so the
    ''' status shows only the transfer result. Any other button text leaves the last byte at 0 and
    ''' the text unchanged.
    ''' </summary>
    Public Overridable Sub SetCursorMode_B(ByVal btn As Button)
        Dim ba(2) As Byte
        m_MainForm.txtStatus.Text = btn.Text & " (B) "

        ba(0) = US
        ba(1) = &H43

        Select Case btn.Text
            Case "Display Cursor"
                ba(2) = &H31
                btn.Text = "Hide Cursor"
            Case "Hide Cursor"
                ba(2) = &H30
                btn.Text = "Display Cursor"
        End Select
        m_MainForm.txtStatus.Text = DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub


    ''' <summary>
    ''' Convert.ToByte throws OverflowException outside 0..255; nudBlink is limited to that range in
    ''' ini.
    ''' </summary>
    Public Overridable Sub SetBlinkSpeed_B(ByVal blinkspeed As Integer)
        Dim bSetBlink() As Byte = {US, &H45, 0}

        bSetBlink(2) = Convert.ToByte(blinkspeed)
        m_MainForm.txtStatus.Text = "Set Blink Speed (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bSetBlink))

    End Sub

    ''' <summary>
    ''' Same three-byte shape as the blink command: ESC, &amp;H74 and the value from nudExpand.
    ''' </summary>
    Public Overridable Sub SetExpand_B(ByVal Expand As Integer)
        Dim bSetExpand() As Byte = {ESC, &H74, 0}

        bSetExpand(2) = Convert.ToByte(Expand)
        m_MainForm.txtStatus.Text = "Set Code Page (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bSetExpand))

    End Sub

    ''' <summary>
    ''' The same toggle pattern as SetCursorMode_B. The status line uses the text from before the
    ''' swap.
    ''' </summary>
    Public Overridable Sub ReverseCharacter_B(ByVal btn As Button)
        Dim ba(2) As Byte
        Dim ReverseText As String

        ReverseText = btn.Text

        ba(0) = US
        ba(1) = &H72

        Select Case ReverseText

            Case "Reverse Color"
                ba(2) = &H31
                btn.Text = "Color Reverse"
            Case "Color Reverse"
                ba(2) = &H30
                btn.Text = "Reverse Color"
        End Select
        m_MainForm.txtStatus.Text = ReverseText + " (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub

    ''' <summary>
    ''' The US-prefixed commands below are two fixed bytes each.
    ''' </summary>
    Public Overridable Sub SelfTest_B()
        Dim bSelfTest() As Byte = {US, &H40}
        m_MainForm.txtStatus.Text = "SelfTest (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bSelfTest))
    End Sub

    Public Overridable Sub CursorMoveUp_B()
        Dim bCursorMoveUp() As Byte = {US, &HA}
        m_MainForm.txtStatus.Text = "Cursor Move Up (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveUp))
    End Sub

    Public Overridable Sub CursorMoveMostRight_B()
        Dim bCursorMoveMostRight() As Byte = {US, &HD}
        m_MainForm.txtStatus.Text = "Cursor Most Right (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveMostRight))
    End Sub
    Public Overridable Sub CursorMoveBottomRightEnd_B()
        Dim bCursorMoveBottomRightEnd() As Byte = {US, &H42}
        m_MainForm.txtStatus.Text = "Cursor Bottom Right End (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveBottomRightEnd))
    End Sub

    ''' <summary>
    ''' The column byte comes before the row byte, so row 2, column 20 sends US, &amp;H24, 20, 2.
    ''' </summary>
    Public Overridable Sub CursorMoveSpecifiedPosition_B(ByVal row As Integer, ByVal col As Integer)
        Dim bCursorMoveSpecifiedPosition() As Byte = {US, &H24, 0, 0}
        bCursorMoveSpecifiedPosition(2) = Convert.ToByte(col)
        bCursorMoveSpecifiedPosition(3) = Convert.ToByte(row)


        m_MainForm.txtStatus.Text = "Cursor Specified Position (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveSpecifiedPosition))
    End Sub
    ''' <summary>
    ''' From here on, the cursor and clear commands are single control bytes with no ESC or US
    ''' prefix.
    ''' </summary>
    Public Overridable Sub CursorMoveLeft_B()
        Dim bCursorMoveLeft() As Byte = {&H8}
        m_MainForm.txtStatus.Text = "Cursor Move Left (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveLeft))
    End Sub

    Public Overridable Sub CursorMoveRight_B()
        Dim bCursorMoveRight() As Byte = {&H9}
        m_MainForm.txtStatus.Text = "Cursor Move Right (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveRight))
    End Sub

    Public Overridable Sub CursorMoveDown_B()
        Dim bCursorMoveDown() As Byte = {&HA}
        m_MainForm.txtStatus.Text = "Cursor Move Down (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveDown))
    End Sub

    Public Overridable Sub CursorMoveHome_B()
        Dim bCursorMoveHome() As Byte = {&HB}
        m_MainForm.txtStatus.Text = "Cursor Move Home (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveHome))
    End Sub
    Public Overridable Sub CursorMoveMostLeft_B()
        Dim bCursorMoveMostLeft() As Byte = {&HD}
        m_MainForm.txtStatus.Text = "Cursor Most Left (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bCursorMoveMostLeft))
    End Sub

    Public Overridable Sub ClearScreen_B()
        Dim bclearScreen() As Byte = {&HC}
        m_MainForm.txtStatus.Text = "Clear Screen (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bclearScreen))
    End Sub
    ''' <summary>
    ''' CAN (24) alone.
    ''' </summary>
    Public Overridable Sub ClearCursorLine_B()
        Dim bClearCursorLine() As Byte = {CAN}
        m_MainForm.txtStatus.Text = "Clear Cursor Line (B) " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bClearCursorLine))
    End Sub
#End Region

    ''' <summary>
    ''' Parses the input box into bytes and sends them unframed. With ckBlock checked, the text is
    ''' split on txtBlockSymbol and each piece is parsed. For decimal "65,66,67" with ",", the
    ''' pieces 0..1, 3..4 and 6..7 give bytes 65, 66 and 67. Any piece outside 0..255 ends the
    ''' method: nothing is sent and the status is not updated.
    ''' </summary>
    Public Sub BreakFillScreen()
        Dim iComma As Integer
        Dim sComma As String = ""
        Dim iStart As Integer
        Dim sSend As String
        Dim ba(0) As Byte
        Dim iComBase As Integer
        Dim bSep As Double


        sSend = m_MainForm.txtInputAscii.Text
        iComma = 0
        iStart = 0
        iComBase = 0
        Dim lenComBase As Integer = 0
        bSep = 0
        ' Empty input returns before any parsing, so nothing is sent.
        If sSend.Length = 0 Then
            Exit Sub
        End If
        Select Case m_MainForm.cobSelAscii.Text
            Case "Decimal+Symbol", "Decimal"
                If m_MainForm.ckBlock.Checked = True Then
                    sComma = m_MainForm.txtBlockSymbol.Text
                    Do
                        iStart = iComma
                        iComma = sSend.IndexOf(sComma, iComma)
                        If iComma = -1 Then
                            iComma = sSend.Length
                        End If
                        lenComBase = iComma - iStart
                        ' Val reads only a leading number and returns 0 for an empty piece, so
                        ' "65,,66" sends 65, 0, 66.
                        bSep = Val(sSend.Substring(iStart, lenComBase))
                        If bSep > 255 Or bSep < 0 Then
                            Exit Sub
                        End If
                        ba(iComBase) = bSep
                        iComBase = iComBase + 1
                        If iComma = sSend.Length Then
                            Exit Do
                        End If
                        iComma = iComma + 1
                        ' The array grows by one only when another piece follows, so its final
                        ' length equals the number of pieces.
                        ReDim Preserve ba(iComBase)

                    Loop
                Else
                    ' With ckBlock unchecked, the whole text is one value and exactly one byte is
                    ' sent.
                    bSep = Val(sSend)
                    If bSep > 255 Or bSep < 0 Then
                        Exit Sub
                    End If
                    ba(iComBase) = bSep
                End If

            Case "Hexadecimal+Symbol", "Hexadecimal"
                If m_MainForm.ckBlock.Checked = True Then
                    sComma = m_MainForm.txtBlockSymbol.Text
                    Do
                        iStart = iComma
                        iComma = sSend.IndexOf(sComma, iComma)
                        If iComma = -1 Then
                            iComma = sSend.Length
                        End If
                        lenComBase = iComma - iStart
                        ' The "&H" prefix makes Val read the piece as hexadecimal: "41" gives 65
                        ' and "FF" gives 255.
                        bSep = Val("&H" + sSend.Substring(iStart, lenComBase))
                        If bSep > 255 Or bSep < 0 Then
                            Exit Sub
                        End If
                        ba(iComBase) = bSep
                        iComBase = iComBase + 1
                        If iComma = sSend.Length Then
                            Exit Do
                        End If
                        iComma = iComma + 1
                        ReDim Preserve ba(iComBase)

                    Loop
                Else
                    bSep = Val("&H" + sSend)
                    If bSep > 255 Or bSep < 0 Then
                        Exit Sub
                    End If
                    ba(iComBase) = bSep
                End If
        End Select
        m_MainForm.txtStatus.Text = "Break Fill Screen " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(ba))
    End Sub


    ''' <summary>
    ''' Sends every value from start to final inclusive, for example decimal 65 to 70 as six bytes
    ''' 65..70. Both ends are read as hex or decimal according to the current view.
    ''' </summary>
    Public Sub FillScreen(ByVal start As String, ByVal final As String)

        Dim iValue As Integer = 0
        Dim start_v As Double
        Dim final_v As Double
        Dim bAry() As Byte
        Dim index As Integer = 0


        Select Case m_MainForm.cobSelAscii.Text

            Case "Hexadecimal+Symbol", "Hexadecimal"
                start_v = Val("&H" + start)
                final_v = Val("&H" + final)

            Case "Decimal+Symbol", "Decimal"

                start_v = Val(start)
                final_v = Val(final)
        End Select

        ' If either end is out of range, or the start is above the final value, a message box is
        ' shown and nothing is sent.
        If start_v > 255 Or final_v > 255 Or start_v < 0 Or final_v < 0 Or start_v > final_v Then

            MsgBox("超出範圍", MsgBoxStyle.Exclamation, m_MainForm.Text)
            Exit Sub
        End If


        ' An upper bound of final − start gives final − start + 1 elements, one for each value in
        ' the range.
        ReDim bAry((final_v - start_v))

        For iValue = start_v To final_v
            bAry(index) = iValue
            index = index + 1
        Next
        m_MainForm.txtStatus.Text = "Fill ASCII Code " & DSPClass.DSPERR.ErrorMessage(m_SP.TransferCommand(bAry))


    End Sub


    ''' <summary>
    ''' Suggests a range end that fills the 40 cells: start + 39, capped at 255. An empty start
    ''' means 33, given as "33" or "21", which is 33 in hex. Decimal "100" returns " 139", whose
    ''' leading space from Str is ignored by Val in FillScreen. Hex "F0" gives 279, which is capped
    ''' to "FF".
    ''' </summary>
    Public Function GetFillLastValue(ByVal start As String) As String

        Dim iValue As Integer = 0
        Dim ReValue As String = ""

        Select Case m_MainForm.cobSelAscii.Text
            Case "Decimal+Symbol", "Decimal"
                If start.Length <= 0 Then
                    start = "33"
                End If
                iValue = Val(start) + m_iDSPMax - 1
                If iValue > 255 Then
                    iValue = 255
                End If
                ReValue = Str(iValue)

            Case "Hexadecimal+Symbol", "Hexadecimal"
                If start.Length <= 0 Then
                    start = "21"
                End If
                iValue = Val("&H" + start) + m_iDSPMax - 1
                If iValue > 255 Then
                    iValue = 255
                End If
                ReValue = Hex(iValue)

        End Select
        Return ReValue


    End Function

    ''' <summary>
    ''' Hides the fill and free-input controls of the byte grid page; nothing in this class makes
    ''' them visible again.
    ''' </summary>
    Public Sub HideTestTool()
        '-----------------------------
        m_MainForm.startValue.Visible = False
        m_MainForm.txtStart.Visible = False
        m_MainForm.labFinal.Visible = False
        m_MainForm.txtFinal.Visible = False
        m_MainForm.btnFill.Visible = False
        m_MainForm.labinascii.Visible = False
        m_MainForm.txtInputAscii.Visible = False
        m_MainForm.btnSendBlockAscii.Visible = False
        m_MainForm.ckBlock.Visible = False
        m_MainForm.txtBlockSymbol.Visible = False
        m_MainForm.btncleardsp.Visible = False

        '-----------------------------
    End Sub

    ''' <summary>
    ''' Sizes the form from the screen work area and then lays out every control. Right and Bottom
    ''' serve as width and height, which holds when the work area starts at 0,0. A wide but short
    ''' area such as 1366×728 gives a height of 655 and a width of 705. An area small in both
    ''' directions, such as 800×570, gives 541.5, which rounds to a 542×542 square.
    ''' </summary>
    Public Sub adjustSize()
        Dim maxW As Integer
        Dim maxH As Integer
        Dim iBlackline As Integer = 3


        maxW = 0
        maxH = 0

        Dim uiParam As Integer = 0
        Dim nRet As Int32
        ' A zero return means the call failed, and the designer layout is kept.
        nRet = SystemParametersInfo(SPI_GETWORKAREA, uiParam, m_ScreenWorkArea, 0)
        If nRet <= 0 Then
            Exit Sub
        End If

        ' When the work area is at least 1000 in both directions, the method returns here, so the
        ' form, the page controls and the byte grid keep their designer and iniSendByAscii
        ' positions, and adjustSendByAscii is not called.
        If m_ScreenWorkArea.Right >= 1000 And m_ScreenWorkArea.Bottom >= 1000 Then
            Exit Sub
        ElseIf m_ScreenWorkArea.Right >= 1000 And m_ScreenWorkArea.Bottom < 1000 Then
            maxH = m_ScreenWorkArea.Bottom * 0.9
            maxW = maxH + 50
            If maxW > m_ScreenWorkArea.Right Then
                maxW = maxH
            End If

        ElseIf m_ScreenWorkArea.Right < 1000 And m_ScreenWorkArea.Bottom >= 1000 Then

            maxW = m_ScreenWorkArea.Right * 0.9
            maxH = maxW + 50
            If maxH > m_ScreenWorkArea.Bottom Then
                maxH = maxW
            End If

        Else
            maxH = m_ScreenWorkArea.Bottom * 0.95
            maxW = maxH
        End If
        'for Form

        m_MainForm.Width = maxW
        m_MainForm.Height = maxH
        ' Integer division result is rounded: a height of 655 gives 655 / 60 ≈ 10.9, so 11 points.
        m_Fontsize = maxH / 60

        Dim dspFont As New Font("PMingLiU", m_Fontsize, FontStyle.Regular, GraphicsUnit.Point, 0)

        Dim ctlWidth As Integer
        Dim ctlHeight As Integer
        ' These read the tab control's size before it is resized a few lines below, so all sizes
        ' derived from them follow its previous size. Moving the resize above them would change
        ' the whole layout.
        ctlWidth = Me.m_MainForm.MainFunctionTabPage.Width / 8
        ctlHeight = Me.m_MainForm.MainFunctionTabPage.Height / 22
        'for Tabcontrol

        m_MainForm.MainFunctionTabPage.ItemSize = New System.Drawing.Size(ctlWidth, ctlHeight)
        ' m_iDSPCol (20) is used here, and for the groups below, as a pixel offset, so changing
        ' the display column count also moves these controls.
        m_MainForm.MainFunctionTabPage.Location = New System.Drawing.Point(m_iDSPCol, 10)
        m_MainForm.MainFunctionTabPage.Size = New System.Drawing.Size(maxW * 0.9, maxH * 0.85)
        m_MainForm.MainFunctionTabPage.Font = dspFont



        Dim ctlLeft As Integer = 0
        Dim ctlTop As Integer = 0

        ctlLeft = m_MainForm.MainFunctionTabPage.Location.X
        ' The status row sits iBlackline (3 px) below the tab control, with the label, the status
        ' box and the exit button placed left to right with 3 px gaps.
        ctlTop = m_MainForm.MainFunctionTabPage.Location.Y + m_MainForm.MainFunctionTabPage.Height + iBlackline

        m_MainForm.labStatus.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
        m_MainForm.labStatus.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for labStatus


        ctlLeft = m_MainForm.labStatus.Location.X + m_MainForm.labStatus.Width + iBlackline
        m_MainForm.txtStatus.Size = New System.Drawing.Size(ctlWidth * 6.5, ctlHeight)
        m_MainForm.txtStatus.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        ' for txtStatus


        ctlLeft = m_MainForm.txtStatus.Location.X + m_MainForm.txtStatus.Width + iBlackline
        m_MainForm.btnExit.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
        m_MainForm.btnExit.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for btnExit

        m_MainForm.RS232SettingGroup.Size = New System.Drawing.Size(maxW * 0.8, ctlHeight * 6)
        m_MainForm.RS232SettingGroup.Location = New System.Drawing.Point(m_iDSPCol, m_iDSPCol)
        'for RS232SettingGroup


        ctlLeft = 10
        ' The settings group rows step down by one control height plus 3 px; each combo shares the
        ' port combo's X.
        ctlTop = m_iDSPCol
        m_MainForm.labCComport.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.labCComport.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for labCComport

        ctlLeft = m_MainForm.labCComport.Location.X + (ctlWidth * 3)
        m_MainForm.cobComportSetting.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.cobComportSetting.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for cobComportSetting

        ctlTop = ctlTop + (ctlHeight + iBlackline)
        ctlLeft = 10

        m_MainForm.labBaudRate.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.labBaudRate.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for labBaudRate


        ctlLeft = m_MainForm.cobComportSetting.Location.X
        m_MainForm.cobBaudRateSetting.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.cobBaudRateSetting.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for cobBaudRateSetting

        ctlLeft = 10
        ctlTop = ctlTop + (ctlHeight + iBlackline)
        m_MainForm.labTransportSetting.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.labTransportSetting.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for labTransportSetting

        ctlLeft = m_MainForm.cobComportSetting.Location.X
        m_MainForm.cobTransportSetting.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.cobTransportSetting.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for cobTransportSetting


        ctlTop = ctlTop + (ctlHeight + iBlackline)
        m_MainForm.btnRefresh.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.btnRefresh.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for btnRefresh


        ctlTop = m_MainForm.RS232SettingGroup.Height + m_iDSPCol + iBlackline
        ctlLeft = m_iDSPCol
        m_MainForm.MiscellGroup.Size = New System.Drawing.Size(m_MainForm.RS232SettingGroup.Width, ctlHeight * 4)
        m_MainForm.MiscellGroup.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for MiscellGroup


        ctlLeft = m_MainForm.btnRefresh.Location.X
        ctlTop = m_iDSPCol
        m_MainForm.btnFirmwareUpdate.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.btnFirmwareUpdate.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for btnFirmwareUpdate

        ctlTop = ctlTop + (ctlHeight + iBlackline)
        m_MainForm.btnFullLightTube.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
        m_MainForm.btnFullLightTube.Location = New System.Drawing.Point(ctlLeft, ctlTop)
        'for btnFullLightTube


        If m_baTabPageEnable(1) = True Then

            ' The framed-command page is a stack of panels, each placed 1 px below the previous
            ' panel's bottom. Inside each panel, the label is at the left, the input is aligned to
            ' txtFirmwareVersion's X and the button to btnSetFirmwareVersion's X, so the firmware
            ' row must be placed first.
            m_MainForm.plFirmwareVersion.Size = New System.Drawing.Size(m_MainForm.MainFunctionTabPage.Width, ctlHeight + iBlackline * 2)
            m_MainForm.plFirmwareVersion.Location = New Point(1, 1)
            ctlLeft = iBlackline
            ctlTop = iBlackline


            m_MainForm.labFirmwareVersion.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.labFirmwareVersion.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labFirmwareVersion

            ctlLeft = ctlLeft + (m_MainForm.labFirmwareVersion.Width + ctlWidth + iBlackline)
            m_MainForm.txtFirmwareVersion.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.txtFirmwareVersion.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for txtFirmwareVersion

            ctlLeft = ctlLeft + (m_MainForm.txtFirmwareVersion.Width + (ctlWidth / 2))
            m_MainForm.btnSetFirmwareVersion.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetFirmwareVersion.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnSetFirmwareVersion


            ctlLeft = iBlackline
            ctlTop = m_MainForm.plFirmwareVersion.Location.Y + m_MainForm.plFirmwareVersion.Height + 1
            m_MainForm.plChangeBaudRateANDParity.Size = New System.Drawing.Size(m_MainForm.MainFunctionTabPage.Width, (ctlHeight * 2) + iBlackline * 3)
            m_MainForm.plChangeBaudRateANDParity.Location = New Point(1, ctlTop)

            m_MainForm.labDSPTransportSetting.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.labDSPTransportSetting.Location = New System.Drawing.Point(iBlackline, iBlackline)
            'for labDSPTransportSetting

            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X + iBlackline
            ctlTop = m_MainForm.txtFirmwareVersion.Location.Y
            m_MainForm.cobSelTransport.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.cobSelTransport.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for cobSelTransport

            ctlTop = m_MainForm.cobSelTransport.Location.Y + ctlHeight + iBlackline
            m_MainForm.cobSelBaudRAte.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.cobSelBaudRAte.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for cobSelBaudRAte

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetBaudRateTransport.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetBaudRateTransport.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnSetBaudRateTransport

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plChangeBaudRateANDParity.Location.Y + m_MainForm.plChangeBaudRateANDParity.Height + 1

            m_MainForm.plNationCode.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plNationCode.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.labgigaNationCode.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.labgigaNationCode.Location = New Point(1, 1)

            'for labgigaNationCode
            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X + iBlackline
            ctlTop = iBlackline
            m_MainForm.cobSelNationCode.Size = m_MainForm.txtFirmwareVersion.Size
            m_MainForm.cobSelNationCode.Location = New Point(ctlLeft, ctlTop)
            'for cobSelNationCode

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetNationCode.Size = m_MainForm.btnSetFirmwareVersion.Size
            m_MainForm.btnSetNationCode.Location = New Point(ctlLeft, ctlTop)
            'for btnSetNationCode

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plNationCode.Location.Y + m_MainForm.plNationCode.Height + 1

            m_MainForm.plsaveviewMsg.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plsaveviewMsg.Location = New Point(ctlLeft, ctlTop)

            ctlLeft = iBlackline
            ctlTop = iBlackline

            m_MainForm.labSaveMessagetoLayer.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.labSaveMessagetoLayer.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labSaveMessagetoLayer

            ctlLeft = m_MainForm.labSaveMessagetoLayer.Location.X + m_MainForm.labSaveMessagetoLayer.Width + ctlWidth / 4
            m_MainForm.nudSaveViewMsgToLayer.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.nudSaveViewMsgToLayer.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for nudSaveViewMsgToLayer

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetMsgToLayer.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetMsgToLayer.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnSetMsgToLayer

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plsaveviewMsg.Location.Y + m_MainForm.plsaveviewMsg.Height + 1
            m_MainForm.plsetcursorposition.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plsetcursorposition.Location = New Point(ctlLeft, ctlTop)

            ctlLeft = iBlackline
            ctlTop = iBlackline


            m_MainForm.labSetPosition.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.labSetPosition.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labSetPosition

            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X
            m_MainForm.nudCursorPostion.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.nudCursorPostion.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for nudCursorPostion

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetCursorPostion.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetCursorPostion.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnSetCursorPostion

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plsetcursorposition.Location.Y + m_MainForm.plsetcursorposition.Height + 1
            m_MainForm.plClearDisRang.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plClearDisRang.Location = New Point(1, ctlTop)


            ctlLeft = iBlackline
            ctlTop = iBlackline
            m_MainForm.labClearDisplayRang.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labClearDisplayRang.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labClearDisplayRang

            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X
            m_MainForm.labForm.Size = New System.Drawing.Size(ctlWidth / 2, ctlHeight)
            m_MainForm.labForm.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labform

            ctlLeft = m_MainForm.labForm.Location.X + m_MainForm.labForm.Width + 3
            m_MainForm.nudDisplayRangeForm.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.nudDisplayRangeForm.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for nudDisplayRangeForm

            ctlLeft = m_MainForm.nudDisplayRangeForm.Location.X + m_MainForm.nudDisplayRangeForm.Width + 3
            m_MainForm.labTo.Size = New System.Drawing.Size(ctlWidth / 2, ctlHeight)
            m_MainForm.labTo.Location = New System.Drawing.Point(ctlLeft, ctlTop)


            ctlLeft = m_MainForm.labTo.Location.X + m_MainForm.labTo.Width + 3
            m_MainForm.nudDisplayRangeTo.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.nudDisplayRangeTo.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for nudDisplayRangeTo

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnDisplayRangeFormTo.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnDisplayRangeFormTo.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnDisplayRangeFormTo


            ctlLeft = iBlackline
            ctlTop = m_MainForm.plClearDisRang.Location.Y + m_MainForm.plClearDisRang.Height + 1

            ' The demo panel is three firmware rows tall to hold its caption, the layer row and
            ' the mode row.
            m_MainForm.plDSPDemoMsgLyMe.Size = New System.Drawing.Size(m_MainForm.plFirmwareVersion.Width, m_MainForm.plFirmwareVersion.Height * 3)
            m_MainForm.plDSPDemoMsgLyMe.Location = New Point(1, ctlTop)

            ctlLeft = iBlackline
            ctlTop = iBlackline

            m_MainForm.labDisplaySaveDemo.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labDisplaySaveDemo.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labDisplaySaveDemo

            ctlTop = m_MainForm.labDisplaySaveDemo.Height + iBlackline

            m_MainForm.labLayer.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            ctlLeft = ctlLeft + (m_MainForm.labDisplaySaveDemo.Width - m_MainForm.labLayer.Width - iBlackline)
            m_MainForm.labLayer.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labLayer

            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X + iBlackline
            m_MainForm.cobDisplayLayerMsg.Size = m_MainForm.txtFirmwareVersion.Size
            m_MainForm.cobDisplayLayerMsg.Location = New Point(ctlLeft, ctlTop)
            'for cobDisplayLayerMsg


            ctlTop = m_MainForm.labLayer.Location.Y + (m_MainForm.labLayer.Height * 1.5)
            ctlLeft = m_MainForm.labLayer.Location.X
            m_MainForm.labMode.Size = m_MainForm.labLayer.Size
            m_MainForm.labMode.Location = New Point(ctlLeft, ctlTop)
            'for labMode

            ctlLeft = m_MainForm.cobDisplayLayerMsg.Location.X
            m_MainForm.cobDisplayMode.Size = m_MainForm.txtFirmwareVersion.Size
            m_MainForm.cobDisplayMode.Location = New Point(ctlLeft, ctlTop)
            'for cobDisplayMode

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetDisplayLayerAndMode.Size = m_MainForm.btnSetFirmwareVersion.Size
            m_MainForm.btnSetDisplayLayerAndMode.Location = New Point(ctlLeft, ctlTop)
            'btnSetDisplayLayerAndMode

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plDSPDemoMsgLyMe.Location.Y + m_MainForm.plDSPDemoMsgLyMe.Height + 1
            m_MainForm.plShowSaveMsgRebootMsg.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plShowSaveMsgRebootMsg.Location = New Point(ctlLeft, ctlTop)
            ctlLeft = iBlackline
            ctlTop = iBlackline

            m_MainForm.labShowSaveMessageRebootMode.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.labShowSaveMessageRebootMode.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labShowSaveMessageRebootMode

            ctlLeft = m_MainForm.labShowSaveMessageRebootMode.Location.X + m_MainForm.labShowSaveMessageRebootMode.Width + (ctlWidth / 5)
            m_MainForm.cobRebootShowMsg.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.cobRebootShowMsg.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for cobRebootShowMsg


            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetRebootShowMsg.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetRebootShowMsg.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnSetRebootShowMsg

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plShowSaveMsgRebootMsg.Location.Y + m_MainForm.plShowSaveMsgRebootMsg.Height + 1
            m_MainForm.plPeripheralDevice.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plPeripheralDevice.Location = New System.Drawing.Point(ctlLeft, ctlTop)

            ctlLeft = iBlackline
            ctlTop = iBlackline


            m_MainForm.labgigaPeripheralDevice.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.labgigaPeripheralDevice.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for labgigaPeripheralDevice


            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X
            m_MainForm.cobPerpheralDevice.Size = m_MainForm.txtFirmwareVersion.Size
            m_MainForm.cobPerpheralDevice.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for cobPerpheralDevice

            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnSetPerpheralDevice.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetPerpheralDevice.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for btnSetPerpheralDevice


            ctlLeft = iBlackline
            ctlTop = m_MainForm.plPeripheralDevice.Location.Y + m_MainForm.plPeripheralDevice.Height + 1
            ' The message panel copies the two-row height of the baud/parity panel. The message
            ' box is two rows tall, with btnGetMsg and btnSendMsg stacked beside it.
            m_MainForm.plGetSendMsg.Size = m_MainForm.plChangeBaudRateANDParity.Size
            m_MainForm.plGetSendMsg.Location = New Point(1, ctlTop)

            ctlLeft = m_MainForm.labFirmwareVersion.Location.X
            ctlTop = iBlackline
            m_MainForm.labGetSendMsg.Size = m_MainForm.labFirmwareVersion.Size
            m_MainForm.labGetSendMsg.Location = New Point(ctlLeft, ctlTop)

            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X
            m_MainForm.txtBRANOVIKMsg.Size = New System.Drawing.Size(m_MainForm.txtFirmwareVersion.Width, m_MainForm.txtFirmwareVersion.Height * 2)
            m_MainForm.txtBRANOVIKMsg.Location = New System.Drawing.Point(ctlLeft, ctlTop)
            'for txtBRANOVIKMsg


            ctlLeft = m_MainForm.btnSetFirmwareVersion.Location.X
            m_MainForm.btnGetMsg.Size = m_MainForm.btnSetFirmwareVersion.Size
            m_MainForm.btnGetMsg.Location = New Point(ctlLeft, ctlTop)
            'for btnGetMsg

            ctlTop = m_MainForm.btnGetMsg.Location.Y + m_MainForm.btnGetMsg.Height + iBlackline

            m_MainForm.btnSendMsg.Size = m_MainForm.btnSetFirmwareVersion.Size
            m_MainForm.btnSendMsg.Location = New Point(ctlLeft, ctlTop)
            'for btnSendMsg

            ctlLeft = iBlackline
            ctlTop = m_MainForm.plGetSendMsg.Location.Y + m_MainForm.plGetSendMsg.Height + 1
            m_MainForm.plSwitchGroupBCommand.Size = m_MainForm.plFirmwareVersion.Size
            m_MainForm.plSwitchGroupBCommand.Location = New Point(1, ctlTop)

            ctlLeft = m_MainForm.txtFirmwareVersion.Location.X + ctlWidth + (ctlWidth / 2)
            m_MainForm.btnSwitchtoGroupB.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.btnSwitchtoGroupB.Location = New System.Drawing.Point(ctlLeft, iBlackline)
            'for btnSwitchtoGroupB


        End If

        If m_baTabPageEnable(2) = True Then
            ' The ESC/US page has the same shape: rows with a label at the left, the input at
            ' cobSelDisplayMode's X and the button at btnSetDisplayMode's X, then a one-pixel
            ' separator and a row of two-row-tall buttons.
            m_MainForm.gpOperation.Size = New System.Drawing.Size(maxW * 0.8, ctlHeight * 7.5)
            m_MainForm.gpOperation.Location = New Point(m_iDSPCol, 10)
            ctlLeft = 10
            ctlTop = 15
            m_MainForm.labDispMode.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labDispMode.Location = New Point(ctlLeft, ctlTop)
            'for labDispMode

            ctlLeft = m_MainForm.labDispMode.Location.X + m_MainForm.labDispMode.Width + ctlWidth * 1.5
            m_MainForm.cobSelDisplayMode.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.cobSelDisplayMode.Location = New Point(ctlLeft, ctlTop)
            'for cobSelDisplayMode


            ctlLeft = m_MainForm.cobSelDisplayMode.Location.X + m_MainForm.cobSelDisplayMode.Width + ctlWidth * 0.5
            m_MainForm.btnSetDisplayMode.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetDisplayMode.Location = New Point(ctlLeft, ctlTop)
            'for btnSetDisplayMode


            ctlLeft = 10
            ctlTop = m_MainForm.btnSetDisplayMode.Location.Y + m_MainForm.btnSetDisplayMode.Height
            m_MainForm.labNationCodeSet.Size = New System.Drawing.Size(ctlWidth * 1.5, ctlHeight)
            m_MainForm.labNationCodeSet.Location = New Point(ctlLeft, ctlTop)
            'for labNationCodeSet


            ctlLeft = m_MainForm.cobSelDisplayMode.Location.X
            m_MainForm.cobSelNationCharSet.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.cobSelNationCharSet.Location = New Point(ctlLeft, ctlTop)
            ' for cobSelNationCharSet

            ctlLeft = m_MainForm.btnSetDisplayMode.Location.X
            m_MainForm.btnSetNationCharSet.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetNationCharSet.Location = New Point(ctlLeft, ctlTop)
            ' for btnSetNationCharSet

            ctlLeft = 10
            ctlTop = m_MainForm.btnSetNationCharSet.Location.Y + m_MainForm.btnSetNationCharSet.Height
            m_MainForm.labCodePage.Size = New System.Drawing.Size(ctlWidth * 1.5, ctlHeight)
            m_MainForm.labCodePage.Location = New Point(ctlLeft, ctlTop)
            'for labCodePage

            ctlLeft = m_MainForm.cobSelDisplayMode.Location.X
            m_MainForm.nudExpand.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.nudExpand.Location = New Point(ctlLeft, ctlTop)
            'for nudExpand

            ctlLeft = m_MainForm.btnSetDisplayMode.Location.X
            m_MainForm.btnSetExpand.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetExpand.Location = New Point(ctlLeft, ctlTop)
            'for btnSetExpand

            ctlLeft = 10
            ctlTop = m_MainForm.btnSetExpand.Location.Y + m_MainForm.btnSetExpand.Height
            m_MainForm.labBlinkDisplay.Size = New System.Drawing.Size(ctlWidth * 1.5, ctlHeight)
            m_MainForm.labBlinkDisplay.Location = New Point(ctlLeft, ctlTop)
            'for labBlinkDisplay


            ctlLeft = m_MainForm.cobSelDisplayMode.Location.X
            m_MainForm.nudBlink.Size = New System.Drawing.Size(ctlWidth * 2, ctlHeight)
            m_MainForm.nudBlink.Location = New Point(ctlLeft, ctlTop)
            'for nudBlink

            ctlLeft = m_MainForm.btnSetDisplayMode.Location.X
            m_MainForm.btnSetBlink.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetBlink.Location = New Point(ctlLeft, ctlTop)

            ctlLeft = 10
            ctlTop = m_MainForm.btnSetBlink.Location.Y + m_MainForm.btnSetBlink.Height + (iBlackline * 2)

            ' A 1-pixel-high picture box used as a horizontal rule.
            m_MainForm.pbxLine.Size = New System.Drawing.Size(m_MainForm.gpOperation.Width - m_iDSPCol, 1)
            m_MainForm.pbxLine.Location = New Point(ctlLeft, ctlTop)

            ctlLeft = 10
            ctlTop = m_MainForm.pbxLine.Location.Y + m_MainForm.pbxLine.Height + iBlackline

            m_MainForm.btnIni.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnIni.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.btnIni.Font = dspFont
            'for btnIni

            ctlLeft = ctlLeft + m_MainForm.btnIni.Width
            m_MainForm.btnClearScreen.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnClearScreen.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.btnClearScreen.Font = dspFont

            ctlLeft = ctlLeft + m_MainForm.btnClearScreen.Width
            m_MainForm.btnClearCursorLine.Size = New System.Drawing.Size(ctlWidth * 1.5, ctlHeight * 2)
            m_MainForm.btnClearCursorLine.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.btnClearCursorLine.Font = dspFont

            ctlLeft = ctlLeft + m_MainForm.btnClearCursorLine.Width
            m_MainForm.btnReverseColor.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnReverseColor.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.btnReverseColor.Font = dspFont

            ctlLeft = ctlLeft + m_MainForm.btnReverseColor.Width
            m_MainForm.btnDisplayCursor.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnDisplayCursor.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.btnDisplayCursor.Font = dspFont

            ctlLeft = ctlLeft + m_MainForm.btnDisplayCursor.Width
            m_MainForm.btnSelfTest.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnSelfTest.Location = New Point(ctlLeft, ctlTop)

            m_MainForm.btnSelfTest.Font = dspFont
            'for btnSelfTest


            'Second Layer 
            ctlLeft = m_MainForm.gpOperation.Location.X
            ' The second layer holds three groups side by side, 1×, 1.2× and 0.8× of a third of
            ' gpOperation's width, each starting 3 px to the right of the previous one.
            ctlTop = m_MainForm.gpOperation.Location.Y + m_MainForm.gpOperation.Height + iBlackline

            m_MainForm.gpCursorJp.Size = New System.Drawing.Size(m_MainForm.gpOperation.Width / 3, ctlHeight * 5)
            m_MainForm.gpCursorJp.Location = New Point(ctlLeft, ctlTop)
            'for gpCursorJp

            ctlLeft = 10
            ctlTop = m_iDSPCol

            m_MainForm.btnSetCursorHome.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnSetCursorHome.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorHome

            ctlLeft = ctlLeft + m_MainForm.btnSetCursorHome.Width + iBlackline

            m_MainForm.btnSetCursorScreenLeft.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnSetCursorScreenLeft.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorScreenLeft
            ctlTop = ctlTop + m_MainForm.btnSetCursorScreenLeft.Height + iBlackline


            ctlLeft = m_MainForm.btnSetCursorHome.Location.X

            m_MainForm.btnSetCursorScreenButton.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnSetCursorScreenButton.Location = New Point(ctlLeft, ctlTop)
            'btnSetCursorScreenButton

            ctlLeft = m_MainForm.btnSetCursorScreenLeft.Location.X
            m_MainForm.btnSetCursorScreenRight.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnSetCursorScreenRight.Location = New Point(ctlLeft, ctlTop)
            'btnSetCursorScreenRight


            ctlTop = m_MainForm.gpCursorJp.Location.Y
            ctlLeft = m_MainForm.gpCursorJp.Location.X + m_MainForm.gpCursorJp.Width + iBlackline

            m_MainForm.gpCursorMove.Size = New System.Drawing.Size(m_MainForm.gpCursorJp.Width * 1.2, m_MainForm.gpCursorJp.Height)
            m_MainForm.gpCursorMove.Location = New Point(ctlLeft, ctlTop)
            'for gpCursorMove

            ctlLeft = 10
            ctlTop = m_iDSPCol
            m_MainForm.btnSetCursorMoveUp.Size = New System.Drawing.Size(ctlWidth * 1.3, ctlHeight * 2)
            m_MainForm.btnSetCursorMoveUp.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorMoveUp
            m_MainForm.btnSetCursorMoveUp.Font = dspFont


            ctlLeft = ctlLeft + m_MainForm.btnSetCursorMoveUp.Width + iBlackline
            m_MainForm.btnSetCursorMoveLeft.Size = New System.Drawing.Size(ctlWidth * 1.2, ctlHeight * 2)
            m_MainForm.btnSetCursorMoveLeft.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorMoveLeft
            m_MainForm.btnSetCursorMoveLeft.Font = dspFont

            ctlTop = ctlTop + m_MainForm.btnSetCursorMoveUp.Height

            ctlLeft = m_MainForm.btnSetCursorHome.Location.X
            m_MainForm.btnSetCursorMoveDown.Size = New System.Drawing.Size(ctlWidth * 1.3, ctlHeight * 2)
            m_MainForm.btnSetCursorMoveDown.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorMoveDown
            m_MainForm.btnSetCursorMoveDown.Font = dspFont


            ctlLeft = m_MainForm.btnSetCursorMoveLeft.Location.X
            m_MainForm.btnSetCursorMoveRight.Size = New System.Drawing.Size(ctlWidth * 1.2, ctlHeight * 2)
            m_MainForm.btnSetCursorMoveRight.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorMoveRight
            m_MainForm.btnSetCursorMoveRight.Font = dspFont

            ctlTop = m_MainForm.gpCursorJp.Location.Y
            ctlLeft = m_MainForm.gpCursorMove.Location.X + m_MainForm.gpCursorMove.Width + iBlackline
            m_MainForm.gpCursorPosition.Size = New System.Drawing.Size(m_MainForm.gpCursorJp.Width * 0.8, m_MainForm.gpCursorJp.Height)
            m_MainForm.gpCursorPosition.Location = New Point(ctlLeft, ctlTop)
            'for gpCursorPosition

            ctlLeft = 5
            ctlTop = m_iDSPCol
            m_MainForm.labRow.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labRow.Location = New Point(ctlLeft, ctlTop)
            'for labRow


            ctlLeft = ctlLeft + m_MainForm.labRow.Width + iBlackline
            m_MainForm.nudRow.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.nudRow.Location = New Point(ctlLeft, ctlTop)
            'for nudRow

            ctlTop = ctlTop + m_MainForm.labRow.Height + iBlackline
            ctlLeft = m_MainForm.labRow.Location.X
            m_MainForm.labCol.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labCol.Location = New Point(ctlLeft, ctlTop)
            'for labCol


            ctlLeft = m_MainForm.nudRow.Location.X
            m_MainForm.nudCol.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.nudCol.Location = New Point(ctlLeft, ctlTop)
            'for nudCol


            ctlTop = ctlTop + m_MainForm.nudRow.Height + iBlackline
            m_MainForm.btnSetCursorPosition.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.btnSetCursorPosition.Location = New Point(ctlLeft, ctlTop)
            'for btnSetCursorPosition


            ctlLeft = m_MainForm.gpOperation.Location.X
            ctlTop = m_MainForm.gpCursorMove.Location.Y + m_MainForm.gpCursorMove.Height + iBlackline

            ' The message and peripheral groups span gpOperation's full width, one under the
            ' other, with btnSwitchGroupA below them.
            m_MainForm.gpDeliverMsg.Size = New System.Drawing.Size(m_MainForm.gpOperation.Width, ctlHeight * 3)
            m_MainForm.gpDeliverMsg.Location = New Point(ctlLeft, ctlTop)
            'for gpDeliverMsg

            ctlLeft = 10
            ctlTop = m_iDSPCol
            m_MainForm.labinMsg.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labinMsg.Location = New Point(ctlLeft, ctlTop)
            'for labinMsg

            ctlLeft = ctlLeft + (m_MainForm.labinMsg.Width + ctlWidth / 2)
            m_MainForm.txtEPSONMsg.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight * 2)
            m_MainForm.txtEPSONMsg.Location = New Point(ctlLeft, ctlTop)
            'for txtEPSONMsg

            ctlLeft = ctlLeft + (m_MainForm.txtEPSONMsg.Width + ctlWidth / 2)

            m_MainForm.btnMsgSend.Size = New System.Drawing.Size(ctlWidth, ctlHeight * 2)
            m_MainForm.btnMsgSend.Location = New Point(ctlLeft, ctlTop)
            'for btnMsgSend

            ctlLeft = m_MainForm.gpOperation.Location.X
            ctlTop = m_MainForm.gpDeliverMsg.Location.Y + m_MainForm.gpDeliverMsg.Height + iBlackline
            m_MainForm.gpPeripheral.Size = New System.Drawing.Size(m_MainForm.gpOperation.Width, ctlHeight * 2.5)
            m_MainForm.gpPeripheral.Location = New Point(ctlLeft, ctlTop)
            'for gpPeripheral

            ctlLeft = 10
            ctlTop = m_iDSPCol

            m_MainForm.labdevice.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
            m_MainForm.labdevice.Location = New Point(ctlLeft, ctlTop)
            'for labdevice


            ctlLeft = ctlLeft + (m_MainForm.labdevice.Width + ctlWidth)
            m_MainForm.cobPeripheralDevice.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.cobPeripheralDevice.Location = New Point(ctlLeft, ctlTop)
            'for cobPeripheralDevice


            ctlLeft = m_MainForm.gpOperation.Location.X + (ctlWidth * 4)
            ctlTop = m_MainForm.gpPeripheral.Location.Y + m_MainForm.gpPeripheral.Height + iBlackline
            m_MainForm.btnSwitchGroupA.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
            m_MainForm.btnSwitchGroupA.Location = New Point(ctlLeft, ctlTop)
            'for btnSwitchGroupA
        End If

        ' Runs last because it uses m_Fontsize and the tab control size, both set earlier in this
        ' method.
        adjustSendByAscii()

    End Sub


    ''' <summary>
    ''' Repositions the existing grid below the view combo, using the same column order as
    ''' iniSendByAscii, a width of one eighteenth of the tab control and 0.7 of m_Fontsize. It
    ''' returns at once when page 3 is disabled; otherwise ini has already created the labels and
    ''' buttons through iniSendByAscii.
    ''' </summary>
    Protected Sub adjustSendByAscii()

        Dim ctlWidth As Integer
        Dim ctlHeight As Integer
        Dim fontSize As Single
        Dim iBlackline As Integer = 3
        Dim i As Integer
        Dim buttomLeft As Integer
        Dim buttomTop As Integer

        buttomLeft = 0
        buttomTop = 0


        If m_baTabPageEnable(3) = False Then
            Exit Sub
        End If

        'for Tabcontrol


        ctlWidth = Me.m_MainForm.MainFunctionTabPage.Width / 8
        ctlHeight = Me.m_MainForm.MainFunctionTabPage.Height / 22
        fontSize = m_Fontsize * 0.7

        Dim dspFont As New Font("PMingLiU", fontSize, FontStyle.Regular, GraphicsUnit.Point, 0)

        buttomLeft = 10
        buttomTop = 10

        m_MainForm.labChrView.Size = New System.Drawing.Size(ctlWidth, ctlHeight)
        m_MainForm.labChrView.Location = New System.Drawing.Point(buttomLeft, buttomTop)
        'for labChrView


        buttomLeft = m_MainForm.labChrView.Location.X + m_MainForm.labChrView.Width + iBlackline

        m_MainForm.cobSelAscii.Size = New System.Drawing.Size(ctlWidth * 3, ctlHeight)
        m_MainForm.cobSelAscii.Location = New System.Drawing.Point(buttomLeft, buttomTop)
        'for cobSelAscii

        ctlWidth = Me.m_MainForm.MainFunctionTabPage.Width / 18
        ctlHeight = Me.m_MainForm.MainFunctionTabPage.Height / 20

        buttomLeft = 10
        buttomTop = m_MainForm.cobSelAscii.Location.Y + m_MainForm.cobSelAscii.Height
        ' Each row label moves down before it is placed, so row 0 sits one control height below
        ' the combo's bottom.
        For i = 0 To 15
            labAsciiY(i).Font = dspFont
            labAsciiY(i).Width = ctlWidth
            labAsciiY(i).Height = ctlHeight
            buttomTop = buttomTop + ctlHeight
            labAsciiY(i).Top = buttomTop

            labAsciiY(i).Left = buttomLeft


        Next

        For i = 0 To 255
            Dim btnMode As Integer
            btnMode = i Mod 16
            ' At each multiple of 16, the column moves right and the top resets to the combo's
            ' bottom, so button n keeps column n \ 16 and row n Mod 16, as in iniSendByAscii.
            If btnMode = 0 Or btnMode = 16 Then
                btnMode = i / 16
                buttomLeft = buttomLeft + ctlWidth
                buttomTop = m_MainForm.cobSelAscii.Location.Y + m_MainForm.cobSelAscii.Height

                labAsciiX(btnMode).Font = dspFont
                labAsciiX(btnMode).Width = ctlWidth
                labAsciiX(btnMode).Height = ctlHeight
                labAsciiX(btnMode).Top = buttomTop
                labAsciiX(btnMode).Left = buttomLeft

            End If
            btnAscii(i).Font = dspFont
            btnAscii(i).Width = ctlWidth
            btnAscii(i).Height = ctlHeight
            ' As in iniSendByAscii, the top advances before placement, putting each column's first
            ' button one row below its header label.
            buttomTop = buttomTop + ctlHeight
            btnAscii(i).Top = buttomTop
            btnAscii(i).Left = buttomLeft
        Next


    End Sub

End Class
End Namespace
