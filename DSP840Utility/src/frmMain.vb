Imports DSP840_Utility.DSPModelNameSpace
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
    ''' <summary>
    ''' Dim at class level in a class is Private, so this flag is reachable only inside frmMain. Its
    ''' initializer runs before the constructor body, so it is False while InitializeComponent runs.
    ''' </summary>
    Dim bRunFun As Boolean = False
    ''' <summary>
    ''' Declared without New, so it is Nothing until something assigns it. Any member call before
    ''' that throws NullReferenceException.
    ''' </summary>
    Private Display As DSPModel
    ''' <summary>
    ''' Field initializers run before InitializeComponent, so any handler raised while the controls
    ''' are being built already sees 2 here.
    ''' </summary>
    Private g_dsp As Integer = 2


#End Region

    ''' <summary>
    ''' InitializeComponent assigns the WithEvents fields below, and assigning them is what attaches
    ''' any Handles-bound event procedures. No control may be touched before this call, or it is
    ''' still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load runs once, before the form is first shown, and builds the DSPModel that every click
    ''' handler below dereferences. The model gets the form itself and its caption. Status lines
    ''' appear in txtStatus although no handler passes that box, so the model reaches the form's
    ''' controls through this reference.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Display = New DSPModel(Me, Me.Text)
        Display.ini()
        ' ini restored the saved port settings into the Setting tab; the port takes them here.
        Display.ChangeCOMPort(cobComportSetting.Text)
        ' Baud rate and then line settings follow the port, each taken from the Setting tab's text
        ' as it stands, so an empty combo box hands an empty string on.
        Display.ChangeBaudRate(cobBaudRateSetting.Text)
        Display.ChangeSetting(cobTransportSetting.Text)
        ' Raised last, after every setup call, so the guarded SelectedIndexChanged handlers react
        ' only to later choices; if any call above throws, the flag stays False and
        ' cobPeripheralDevice and cobSelAscii stay inert.
        bRunFun = True
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' FormClosing fires on every close, including btnExit's Me.Close, and needs the Display
        ' built in Load. HandlerTests expects the Setting tab's baud rate and COM port to be
        ' readable afterwards with GetSetting, under Settings as LocalBaudRate and LocalCOMPort.
        Display.RegistUserInfo()
    End Sub

#Region "Setting"

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' After the port list has been cleared, HandlerTests expects this call to put the test
        ' line's port path back into cobComportSetting.Items.
        Display.COMPortRefresh()
    End Sub

    Private Sub btnFullLightTube_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullLightTube.Click
        ' The tests expect 40 copies of byte 219 on the line and the status Full Light the Tube
        ' SUCCESS, with no reply needed from the line.
        Display.FullLightTube_A()
    End Sub

    Private Sub btnFirmwareUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirmwareUpdate.Click
        ' FirmwareTests traces this path. It opens frmPassword, and the right password opens
        ' frmFirmwareUpdate and switches the Setting tab to N,8,1 on the test line's port. A wrong
        ' password shows Invalid Password! and leaves the download form shut.
        Display.UpdateFirmware()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Close raises FormClosing, so leaving by this button also saves the settings.
        Me.Close()
    End Sub

#End Region

#Region "Main(BRANOVIK), group A"

    Private Sub btnSetFirmwareVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetFirmwareVersion.Click
        ' The text box is passed in for the reply. When the line answers V1.23, the tests expect
        ' 04 01 56 17 sent and V1.23 shown in the box.
        Display.QueryFirmwareVersion_A(txtFirmwareVersion)
    End Sub

    Private Sub btnSetBaudRateTransport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetBaudRateTransport.Click
        ' Both values come from the group A tab, so cobBaudRateSetting and cobTransportSetting on
        ' the Setting tab are not read here. cobSelTransport's SelectedIndexChanged handler is
        ' empty, so its choice counts only when this button is clicked.
        Display.SetBaudRateANDParity_A(cobSelBaudRAte.Text, cobSelTransport.Text)
    End Sub

    Private Sub btnSetNationCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNationCode.Click
        ' With the default choice, the tests expect 04 01 49 30 17 and the status Set InterNation
        ' Code Table SUCCESS.
        Display.SetInterNationalCodeTable_A(cobSelNationCode.Text)
    End Sub

    Private Sub btnSetMsgToLayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetMsgToLayer.Click
        ' NumericUpDown.Value is a Decimal already held between the control's Minimum and Maximum,
        ' so the control enforces the range, not this handler; the tests expect 04 01 53 31 17 at
        ' the default value.
        Display.SaveMsgToLayer_A(nudSaveViewMsgToLayer.Value)
    End Sub

    Private Sub btnSetCursorPostion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorPostion.Click
        ' This is the group A pair with the shorter spelling, btnSetCursorPostion and
        ' nudCursorPostion, which passes one value; group B's cursor position goes through
        ' btnSetCursorPosition with a row and a column.
        Display.SetCursorPosition_A(nudCursorPostion.Value)
    End Sub

    Private Sub btnDisplayRangeFormTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayRangeFormTo.Click
        ' From goes first and To second; nothing here orders them, so a From above To is handed on
        ' as it is.
        Display.ClearSpecificDisplayArea_A(nudDisplayRangeForm.Value, nudDisplayRangeTo.Value)
    End Sub

    Private Sub btnSetDisplayLayerAndMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDisplayLayerAndMode.Click
        ' Layer text first, then mode text; with the defaults the tests expect 04 01 44 31 31 17
        ' and DEMO Save Msg SUCCESS.
        Display.DEMOSaveMsg_A(cobDisplayLayerMsg.Text, cobDisplayMode.Text)
    End Sub

    Private Sub btnSetRebootShowMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetRebootShowMsg.Click
        ' cobRebootShowMsg's text is the only input, and the tests expect 04 01 4F 30 17 for the
        ' default.
        Display.SetShowMsgModeReboot_A(cobRebootShowMsg.Text)
    End Sub

    Private Sub btnSetPerpheralDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPerpheralDevice.Click
        ' This group A button reads cobPerpheralDevice and sends only when clicked, whereas group
        ' B's cobPeripheralDevice sends as soon as its selection changes; the tests expect 1B 47
        ' here.
        Display.SetPrinter_A(cobPerpheralDevice.Text)
    End Sub

    Private Sub btnGetMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetMsg.Click
        ' GetMsg_A writes the reply into txtBRANOVIKMsg: when the line answers with Hello framed
        ' by SOH and ETB, the box shows Hello.
        Display.GetMsg_A(txtBRANOVIKMsg)
    End Sub

    Private Sub btnSendMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMsg.Click
        ' In the tests, sending from group A also leaves the same text in txtEPSONMsg, so the two
        ' tabs' message boxes change together.
        Display.SendMsg_A(txtBRANOVIKMsg)
    End Sub

    Private Sub btnSwitchtoGroupB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitchtoGroupB.Click
        ' This handler only sends the command and leaves the selected tab alone. The tests expect
        ' 1B 5A 31 here, against 1B 5A 30 for the way back.
        Display.SwitchGroupB_A()
    End Sub

#End Region

#Region "Adv.(EPSON), group B"

    Private Sub btnSetDisplayMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDisplayMode.Click
        ' With the defaults, the tests expect 1F 01 here, and the status ends in (B) SUCCESS like
        ' the other group B rows in HandlerTests.
        Display.SetDisplayMode_B(cobSelDisplayMode.Text)
    End Sub

    Private Sub btnSetNationCharSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNationCharSet.Click
        Display.SetInternationalCharacterSet_B(cobSelNationCharSet.Text)
    End Sub

    Private Sub btnSetExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetExpand.Click
        ' The tests expect 1B 74 00 from this button and report it with the status Set Code Page
        ' (B) SUCCESS.
        Display.SetExpand_B(nudExpand.Value)
    End Sub

    Private Sub btnSetBlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetBlink.Click
        Display.SetBlinkSpeed_B(nudBlink.Value)
    End Sub

    Private Sub btnIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIni.Click
        Display.InitDisplay_B()
    End Sub

    Private Sub btnClearScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearScreen.Click
        Display.ClearScreen_B()
    End Sub

    Private Sub btnClearCursorLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCursorLine.Click
        Display.ClearCursorLine_B()
    End Sub

    Private Sub btnSelfTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelfTest.Click
        Display.SelfTest_B()
    End Sub

    Private Sub btnReverseColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverseColor.Click
        ' These two handlers pass the button itself rather than a value, the only group B handlers
        ' here that do, which lets the model read or change that button.
        Display.ReverseCharacter_B(btnReverseColor)
    End Sub

    Private Sub btnDisplayCursor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayCursor.Click
        Display.SetCursorMode_B(btnDisplayCursor)
    End Sub

    Private Sub btnSetCursorHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorHome.Click
        Display.CursorMoveHome_B()
    End Sub

    Private Sub btnSetCursorScreenLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorScreenLeft.Click
        Display.CursorMoveMostLeft_B()
    End Sub

    Private Sub btnSetCursorScreenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorScreenButton.Click
        ' The tests expect 1F 42 and the status Cursor Bottom Right End (B) SUCCESS from this
        ' button.
        Display.CursorMoveBottomRightEnd_B()
    End Sub

    Private Sub btnSetCursorScreenRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorScreenRight.Click
        Display.CursorMoveMostRight_B()
    End Sub

    Private Sub btnSetCursorMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorMoveUp.Click
        Display.CursorMoveUp_B()
    End Sub

    Private Sub btnSetCursorMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorMoveDown.Click
        Display.CursorMoveDown_B()
    End Sub

    Private Sub btnSetCursorMoveLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorMoveLeft.Click
        Display.CursorMoveLeft_B()
    End Sub

    Private Sub btnSetCursorMoveRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorMoveRight.Click
        Display.CursorMoveRight_B()
    End Sub

    Private Sub btnSetCursorPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCursorPosition.Click
        ' Row comes before column; at the defaults the tests expect 1F 24 01 01.
        Display.CursorMoveSpecifiedPosition_B(nudRow.Value, nudCol.Value)
    End Sub

    Private Sub btnMsgSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgSend.Click
        ' The group B send reuses the group A method with txtEPSONMsg. The tests expect only the
        ' text's ASCII bytes, so Bye gives 42 79 65 with no framing.
        Display.SendMsg_A(txtEPSONMsg)
    End Sub

    ' The choice itself sends; ini fills the list before bRunFun is set.

    Private Sub cobPeripheralDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobPeripheralDevice.SelectedIndexChanged
        ' In the tests, index 1 leads to 1B 3D 02 and the status Set EPSON PeriPheral Device (B)
        ' SUCCESS.
        If bRunFun Then Display.SetPeriPheralDevice_B(cobPeripheralDevice.Text)
    End Sub

    Private Sub btnSwitchGroupA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitchGroupA.Click
        Display.SwitchGroupA_B()
    End Sub

#End Region

#Region "Send by ASCII"

    Private Sub cobSelAscii_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobSelAscii.SelectedIndexChanged
        ' After index 1 is chosen, the tests find on the ASCII tab an unnamed button with TabIndex
        ' 65, labelled 41, that sends the single byte 41. Like cobPeripheralDevice, this box is
        ' ignored until Load has finished.
        If bRunFun Then Display.iniSendByAscii(cobSelAscii.Text)
    End Sub

    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        ' txtFinal is written first, and FillScreen then receives both boxes' text, so the fill
        ' ends at the computed value whatever was typed into txtFinal. A start of 41 gives 68,
        ' because 0x41 + 39 = 0x68, and the 40 bytes 0x41 through 0x68 go to the line.
        txtFinal.Text = Display.GetFillLastValue(txtStart.Text)
        Display.FillScreen(txtStart.Text, txtFinal.Text)
    End Sub

    Private Sub btnSendBlockAscii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendBlockAscii.Click
        ' BreakFillScreen takes no argument, yet with txtInputAscii set to 7F the tests expect the
        ' byte 7F on the line, so the value comes from the form's controls.
        Display.BreakFillScreen()
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' disposing is False when called from the finalizer, and then other managed objects
            ' must not be touched. components is Nothing when the form holds no container-owned
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                ' Only container-owned components are disposed here; the child controls are
                ' disposed by the base Form through MyBase.Dispose.
                components.Dispose()
            End If
        Finally
            ' This runs on both the finalizer and explicit paths, so the base class can release
            ' the window handle either way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field rebinds its Handles procedures when reassigned. Replacing one of
    ''' these controls at runtime moves the handlers to the new instance and detaches them from the
    ''' old one. Friend makes the controls reachable from other classes in the same assembly.
    ''' </summary>
    Friend WithEvents Main_BRANOVIK_TabPage As System.Windows.Forms.TabPage
    Friend WithEvents Adv_EPSON_TabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The tests select this page and search its Controls for the generated, unnamed code buttons,
    ''' so those buttons sit directly on this page.
    ''' </summary>
    Friend WithEvents Send_by_ASCII_TabPage As System.Windows.Forms.TabPage
    Friend WithEvents RS232SettingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MiscellGroup As System.Windows.Forms.GroupBox
    Friend WithEvents labTransportSetting As System.Windows.Forms.Label
    Friend WithEvents labBaudRate As System.Windows.Forms.Label
    Friend WithEvents labCComport As System.Windows.Forms.Label
    ''' <summary>
    ''' These three Setting tab boxes feed the Change calls in Load. The tests find the baud rate
    ''' and port chosen in them saved after Close.
    ''' </summary>
    Friend WithEvents cobTransportSetting As System.Windows.Forms.ComboBox
    Friend WithEvents cobBaudRateSetting As System.Windows.Forms.ComboBox
    Friend WithEvents cobComportSetting As System.Windows.Forms.ComboBox
    Friend WithEvents btnFirmwareUpdate As System.Windows.Forms.Button
    Friend WithEvents btnFullLightTube As System.Windows.Forms.Button
    Friend WithEvents plChangeBaudRateANDParity As System.Windows.Forms.Panel
    Friend WithEvents labDSPTransportSetting As System.Windows.Forms.Label
    Friend WithEvents plFirmwareVersion As System.Windows.Forms.Panel
    Friend WithEvents btnSetFirmwareVersion As System.Windows.Forms.Button
    Friend WithEvents txtFirmwareVersion As System.Windows.Forms.TextBox
    Friend WithEvents labFirmwareVersion As System.Windows.Forms.Label
    ''' <summary>
    ''' cobSelTransport and cobSelBaudRAte feed the group A command only; they are separate from
    ''' cobTransportSetting and cobBaudRateSetting, which Load passes to ChangeSetting and
    ''' ChangeBaudRate.
    ''' </summary>
    Friend WithEvents cobSelTransport As System.Windows.Forms.ComboBox
    Friend WithEvents btnSetBaudRateTransport As System.Windows.Forms.Button
    Friend WithEvents cobSelBaudRAte As System.Windows.Forms.ComboBox
    Friend WithEvents plNationCode As System.Windows.Forms.Panel
    Friend WithEvents labgigaNationCode As System.Windows.Forms.Label
    Friend WithEvents plsaveviewMsg As System.Windows.Forms.Panel
    Friend WithEvents btnSetNationCode As System.Windows.Forms.Button
    Friend WithEvents cobSelNationCode As System.Windows.Forms.ComboBox
    Friend WithEvents plClearDisRang As System.Windows.Forms.Panel
    Friend WithEvents plDSPDemoMsgLyMe As System.Windows.Forms.Panel
    Friend WithEvents plsetcursorposition As System.Windows.Forms.Panel
    Friend WithEvents plShowSaveMsgRebootMsg As System.Windows.Forms.Panel
    Friend WithEvents labClearDisplayRang As System.Windows.Forms.Label
    Friend WithEvents labSetPosition As System.Windows.Forms.Label
    Friend WithEvents labSaveMessagetoLayer As System.Windows.Forms.Label
    Friend WithEvents labForm As System.Windows.Forms.Label
    Friend WithEvents labTo As System.Windows.Forms.Label
    ''' <summary>
    ''' btnDisplayRangeFormTo reads nudDisplayRangeForm as From and this box as To.
    ''' </summary>
    Friend WithEvents nudDisplayRangeTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDisplayRangeForm As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSetCursorPostion As System.Windows.Forms.Button
    Friend WithEvents nudCursorPostion As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSetMsgToLayer As System.Windows.Forms.Button
    Friend WithEvents nudSaveViewMsgToLayer As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnDisplayRangeFormTo As System.Windows.Forms.Button
    Friend WithEvents labMode As System.Windows.Forms.Label
    Friend WithEvents labLayer As System.Windows.Forms.Label
    Friend WithEvents labDisplaySaveDemo As System.Windows.Forms.Label
    Friend WithEvents btnSetDisplayLayerAndMode As System.Windows.Forms.Button
    Friend WithEvents cobDisplayMode As System.Windows.Forms.ComboBox
    Friend WithEvents cobDisplayLayerMsg As System.Windows.Forms.ComboBox
    Friend WithEvents cobRebootShowMsg As System.Windows.Forms.ComboBox
    Friend WithEvents labShowSaveMessageRebootMode As System.Windows.Forms.Label
    Friend WithEvents btnSetRebootShowMsg As System.Windows.Forms.Button
    Friend WithEvents plPeripheralDevice As System.Windows.Forms.Panel
    Friend WithEvents btnSetPerpheralDevice As System.Windows.Forms.Button
    ''' <summary>
    ''' cobPerpheralDevice and cobPeripheralDevice further down are two separate controls that
    ''' differ only in spelling. A rename that merges the spellings makes the two names collide.
    ''' </summary>
    Friend WithEvents cobPerpheralDevice As System.Windows.Forms.ComboBox
    Friend WithEvents plGetSendMsg As System.Windows.Forms.Panel
    Friend WithEvents btnSendMsg As System.Windows.Forms.Button
    Friend WithEvents btnGetMsg As System.Windows.Forms.Button
    ''' <summary>
    ''' btnGetMsg fills this box and btnSendMsg sends from it.
    ''' </summary>
    Friend WithEvents txtBRANOVIKMsg As System.Windows.Forms.TextBox
    Friend WithEvents labGetSendMsg As System.Windows.Forms.Label
    Friend WithEvents btnSwitchtoGroupB As System.Windows.Forms.Button
    Friend WithEvents labStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' Handlers never pass this box to the model, yet the tests read each command's status from it,
    ''' such as Set BaudRate AND Parity SUCCESS.
    ''' </summary>
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents plSwitchGroupBCommand As System.Windows.Forms.Panel
    Friend WithEvents gpCursorJp As System.Windows.Forms.GroupBox
    Friend WithEvents gpOperation As System.Windows.Forms.GroupBox
    Friend WithEvents gpDeliverMsg As System.Windows.Forms.GroupBox
    Friend WithEvents labDispMode As System.Windows.Forms.Label
    Friend WithEvents btnSetDisplayMode As System.Windows.Forms.Button
    ''' <summary>
    ''' cobSelNationCharSet is a different control from cobSelNationCode above, and each has its own
    ''' Set button.
    ''' </summary>
    Friend WithEvents cobSelNationCharSet As System.Windows.Forms.ComboBox
    Friend WithEvents cobSelDisplayMode As System.Windows.Forms.ComboBox
    Friend WithEvents labBlinkDisplay As System.Windows.Forms.Label
    Friend WithEvents labNationCodeSet As System.Windows.Forms.Label
    Friend WithEvents btnSetBlink As System.Windows.Forms.Button
    Friend WithEvents btnSetExpand As System.Windows.Forms.Button
    Friend WithEvents btnSetNationCharSet As System.Windows.Forms.Button
    Friend WithEvents btnMsgSend As System.Windows.Forms.Button
    ''' <summary>
    ''' SendMsg_A fills this box in the tests, and btnMsgSend sends its text unframed.
    ''' </summary>
    Friend WithEvents txtEPSONMsg As System.Windows.Forms.TextBox
    Friend WithEvents labinMsg As System.Windows.Forms.Label
    Friend WithEvents pbxLine As System.Windows.Forms.PictureBox
    Friend WithEvents btnDisplayCursor As System.Windows.Forms.Button
    Friend WithEvents btnSelfTest As System.Windows.Forms.Button
    Friend WithEvents btnClearScreen As System.Windows.Forms.Button
    Friend WithEvents btnReverseColor As System.Windows.Forms.Button
    Friend WithEvents btnClearCursorLine As System.Windows.Forms.Button
    Friend WithEvents btnIni As System.Windows.Forms.Button
    Friend WithEvents gpCursorPosition As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetCursorScreenRight As System.Windows.Forms.Button
    Friend WithEvents btnSetCursorScreenLeft As System.Windows.Forms.Button
    Friend WithEvents btnSetCursorScreenButton As System.Windows.Forms.Button
    Friend WithEvents btnSetCursorHome As System.Windows.Forms.Button
    ''' <summary>
    ''' btnSetCursorPosition here and btnSetCursorPostion above are separate buttons whose names
    ''' differ by one letter.
    ''' </summary>
    Friend WithEvents btnSetCursorPosition As System.Windows.Forms.Button
    Friend WithEvents labCol As System.Windows.Forms.Label
    Friend WithEvents labRow As System.Windows.Forms.Label
    Friend WithEvents gpCursorMove As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetCursorMoveRight As System.Windows.Forms.Button
    Friend WithEvents btnSetCursorMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnSetCursorMoveLeft As System.Windows.Forms.Button
    Friend WithEvents btnSetCursorMoveUp As System.Windows.Forms.Button
    Friend WithEvents gpPeripheral As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Sends on a selection change once bRunFun is True; group A's cobPerpheralDevice only sends
    ''' through its button.
    ''' </summary>
    Friend WithEvents cobPeripheralDevice As System.Windows.Forms.ComboBox
    Friend WithEvents labdevice As System.Windows.Forms.Label
    Friend WithEvents btnSwitchGroupA As System.Windows.Forms.Button
    Friend WithEvents nudBlink As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudExpand As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCol As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRow As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents labCodePage As System.Windows.Forms.Label
    Friend WithEvents cobSelAscii As System.Windows.Forms.ComboBox
    Friend WithEvents labChrView As System.Windows.Forms.Label
    Friend WithEvents txtBlockSymbol As System.Windows.Forms.TextBox
    Friend WithEvents ckBlock As System.Windows.Forms.CheckBox
    Friend WithEvents btnSendBlockAscii As System.Windows.Forms.Button
    Friend WithEvents txtInputAscii As System.Windows.Forms.TextBox
    Friend WithEvents labinascii As System.Windows.Forms.Label
    Friend WithEvents btnFill As System.Windows.Forms.Button
    ''' <summary>
    ''' txtStart holds the first code in hex and this box the last, which btnFill overwrites before
    ''' filling.
    ''' </summary>
    Friend WithEvents txtFinal As System.Windows.Forms.TextBox
    Friend WithEvents labFinal As System.Windows.Forms.Label
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents startValue As System.Windows.Forms.Label
    Friend WithEvents btncleardsp As System.Windows.Forms.Button
    Friend WithEvents labgigaPeripheralDevice As System.Windows.Forms.Label

End Class
