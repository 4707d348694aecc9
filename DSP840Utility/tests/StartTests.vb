<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub LoadNamesTheTabsAndFillsTheSettingsAndTheAsciiGrid()
        ' With no saved port, the combo falls back to the first port the program lists, which is
        ' the pty link.
        Using program As New ProgramLine(savePort:=False)
            Dim f = program.Form
            Assert.Equal({"Setting", "Main(BRANOVIK)", "Adv.(EPSON)", "Send by ASCII"}, f.MainFunctionTabPage.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
            Assert.Equal(PtyDisplay.LinkPath, f.cobComportSetting.Text)
            Assert.Equal({"38400", "19200", "9600", "4800", "2400", "1200", "600"}, f.cobBaudRateSetting.Items.Cast(Of String))
            Assert.Equal("19200", f.cobBaudRateSetting.Text)
            Assert.Equal({"N,8,1", "O,7,1", "E,7,1"}, f.cobTransportSetting.Items.Cast(Of String))
            Assert.Equal("N,8,1", f.cobTransportSetting.Text)
            Dim codeButtons = f.Send_by_ASCII_TabPage.Controls.OfType(Of Button).Where(Function(b) b.Name = "").ToList()
            ' The unnamed buttons must carry every code from 0 to 255 exactly once.
            Assert.Equal(Enumerable.Range(0, 256), codeButtons.Select(Function(b) b.TabIndex).OrderBy(Function(i) i))
        End Using
    End Sub

    ''' <summary>The start's steps for the port combo, on a machine whose port list is empty.</summary>
    Private Class NoPortsModel
        Inherits DSP840_Utility.DSPModelNameSpace.DSPModel
        ''' <summary>
        ''' The form's caption is passed as the model's second argument.
        ''' </summary>
        Public Sub New(ByVal form As DSP840_Utility.frmMain)
            MyBase.New(form, form.Text)
        End Sub
        ''' <summary>
        ''' Runs the start's combo steps directly with an empty port list, then reads the saved user
        ''' settings, of which none exist here.
        ''' </summary>
        Public Sub FillPorts()
            iniComboBox(m_MainForm.cobComportSetting, New String() {})
            ReadUserInfo()
        End Sub
    End Class

    <Fact>
    Public Sub NoSerialPortsLeaveThePortUnchosen()
        Using program As New ProgramLine(savePort:=False)
            Dim model As New NoPortsModel(program.Form)
            model.FillPorts()
            Assert.Equal("", program.Form.cobComportSetting.Text)
            ' An empty port name is passed on; the test passes as long as the call returns without
            ' throwing.
            model.ChangeCOMPort(program.Form.cobComportSetting.Text)
        End Using
    End Sub
End Class
