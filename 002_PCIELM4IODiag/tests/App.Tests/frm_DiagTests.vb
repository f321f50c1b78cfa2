Imports PCIELM4_IO_Diag

''' <summary>The jobs of the VB diagnostic form on the PCIELM4 stand-in (one board, card ID 1).</summary>
Public Class frm_DiagTests
    Implements IDisposable

    ''' <summary>
    ''' Not ReadOnly, because one test disposes this form and shows a new one after changing
    ''' PCIELM4_CARD_IDS.
    ''' </summary>
    Private form As frm_Diag

    Public Sub New()
        Show()
    End Sub

    Private Sub Show()
        ' The form reads the board list while it starts, so PCIELM4_CARD_IDS has to be set before
        ' this runs to take effect.
        form = New frm_Diag()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Clearing the variable puts later tests back on the default single board with card ID 1.
        Environment.SetEnvironmentVariable("PCIELM4_CARD_IDS", Nothing)
    End Sub

    Private Function Control(Of T As Control)(name As String) As T
        Return Find(Of T)(form, name)
    End Function

    Private Function Lamp(n As Integer) As Integer
        ' Reads the top-left pixel of lamp n's image as an ARGB integer, which tests compare with
        ' Color.Gray or Color.Red.
        Return CType(Control(Of PictureBox)("pbIn" & n).Image, Bitmap).GetPixel(0, 0).ToArgb()
    End Function

    ''' <summary>Triggers the AI channel in volts or hex and returns the listing.</summary>
    Private Function Trigger(channel As Integer, Optional hex As Boolean = False) As String()
        ' Channel and display format are chosen before the click, and the list is read only after
        ' it. Assert.Empty fails the test if the trigger showed any message box.
        Control(Of ComboBox)("cbxAICh").SelectedIndex = channel
        Control(Of RadioButton)(If(hex, "optAIHex", "optAIFloat")).Checked = True
        Assert.Empty(Click(form, "cmdAITrigger"))
        Return Control(Of ListBox)("List1").Items.Cast(Of String).ToArray()
    End Function

    Private Function OutputDC(channel As Integer, value As String, hex As Boolean) As List(Of String)
        ' Channel 0's controls have no suffix and channel 1's carry "1". For example, channel 1 in
        ' hex uses optDA1hex, tbxAOCH1Val and cmdAOCH1.
        Dim suffix = If(channel = 0, "", "1")
        Control(Of RadioButton)("optDA" & suffix & If(hex, "hex", "Vol")).Checked = True
        Control(Of TextBox)("tbxAOCH" & channel & "Val").Text = value
        Return Click(form, "cmdAOCH" & channel)
    End Function

    <Fact>
    Public Sub StartListsTheBoardWithGreyLampsAndSelectsIt()
        Dim boards = Control(Of ComboBox)("cbxBoardNo")
        ' Skips the first three characters of the board's list text and takes the next eight, the
        ' model name.
        Assert.Equal("PCIE-LM4", Assert.Single(boards.Items).ToString().Substring(3, 8))
        Assert.Equal(0, boards.SelectedIndex)
        For n = 1 To 16
            Assert.Equal(Color.Gray.ToArgb(), Lamp(n))
        Next
    End Sub

    <Fact>
    Public Sub SelectingABoardShowsItsCardIDAndChannels()
        form.Dispose()
        ' Two boards with card IDs 3 and 5, so selecting index 1 must show ID 5 in the title.
        Environment.SetEnvironmentVariable("PCIELM4_CARD_IDS", "3,5")
        Show()
        Control(Of ComboBox)("cbxBoardNo").SelectedIndex = 1
        Assert.EndsWith(" Motor Card Diag[ID:5]", form.Text)
        Dim channels = Control(Of ComboBox)("cbxAICh")
        Assert.Equal("CH3[Load Cell]", channels.Items(3))
        Assert.Equal("CH4[General]", channels.SelectedItem)
        Assert.Equal(6, Control(Of ComboBox)("cbxAIRate").SelectedIndex)
        Assert.Equal(1, Control(Of ComboBox)("cbxAICfgCode").SelectedIndex)
        Assert.Equal(8, channels.Items.Count)
        Control(Of RadioButton)("optSin").Checked = True
        Assert.Empty(OutputDC(0, "2", hex:=False))
        Assert.Empty(Click(form, "cmdAOStop"))
        ' Board 1's AO1 on another range, which the AO1 click sets back.
        PCIELM4.PCIELM4_ConfigAO(1, 1, 0, 0)
        Assert.Empty(OutputDC(1, "A000", hex:=True))
        ' AO1 gets code A000 and is read on AI channel 5 as 2.500 V, the same reading as on the
        ' default range.
        Assert.Equal("000 02.500", Trigger(5)(0))
    End Sub

    <Fact>
    Public Sub ActiveAndStopEnableAndDisableTheDOBoxes()
        Assert.Empty(Click(form, "cmdActive"))
        Assert.True(Control(Of CheckBox)("cbOut16").Enabled)
        Assert.False(Control(Of Button)("cmdExit").Enabled)
        Assert.Empty(Click(form, "cmdActive"))
        Assert.False(Control(Of CheckBox)("cbOut1").Enabled)
        Assert.Equal("&ACTIVE", Control(Of Button)("cmdActive").Text)
    End Sub

    <Fact>
    Public Sub ClickingDOBoxesWritesTheirBits()
        ' The first click enables the DO boxes, so the user clicks below reach the handlers.
        Click(form, "cmdActive")
        Assert.Empty(Messages(Sub() UserClick(Control(Of CheckBox)("cbOut1"))))
        UserClick(Control(Of CheckBox)("cbOut3"))
        Dim word As UInteger
        Assert.Equal(0US, PCIELM4.PCIELM4_ReadDI(0, word))
        ' cbOut1 and cbOut3 set bits 0 and 2, and reading DI gives 1 + 4 = 5.
        Assert.Equal(5UI, word)
    End Sub

    <Fact>
    Public Sub ActiveDIPollingLightsTheLampsOfTheSetBits()
        ' &H8001 sets bits 0 and 15, so lamps 1 and 16 turn red while lamp 2 stays gray.
        PCIELM4.PCIELM4_WriteDO(0, &H8001UI)
        Click(form, "cmdActive")
        ' Lets the form's polling timer run for 400 ms. Messages fails the test if any box appears
        ' meanwhile.
        Assert.Empty(Messages(Sub() Wait(400)))
        Assert.Equal(Color.Red.ToArgb(), Lamp(1))
        Assert.Equal(Color.Gray.ToArgb(), Lamp(2))
        Assert.Equal(Color.Red.ToArgb(), Lamp(16))
    End Sub

    <Fact>
    Public Sub AOChannel0DCWritesVoltsOrHexCode()
        Assert.Empty(OutputDC(0, "1.5", hex:=False))
        ' AO0 is read back on AI channel 4: 1.5 V lists as "000 01.500" and code A000 as "000
        ' 02.500".
        Assert.Equal("000 01.500", Trigger(4)(0))
        Assert.Empty(OutputDC(0, "A000", hex:=True))
        Assert.Equal("000 02.500", Trigger(4)(0))
    End Sub

    <Fact>
    Public Sub AOChannel0SineRunsOnBothChannelsUntilStopped()
        Control(Of RadioButton)("optSin").Checked = True
        Assert.Empty(OutputDC(0, "2", hex:=False))
        Dim points = Control(Of ListBox)("List1").Items
        ' A 500-point sine of amplitude 2 peaks at a quarter period, point 125, which lists 2.000.
        Assert.Equal(500, points.Count)
        Assert.Equal("125 2.000", points(125))
        Assert.False(Control(Of RadioButton)("optDC").Enabled)
        Control(Of ComboBox)("cbxAIRate").SelectedIndex = 3
        ' Substring(4) drops the three-digit index and its space, leaving the volts.
        Dim volts = Trigger(5).Select(Function(line) Double.Parse(line.Substring(4))).ToArray()
        Assert.InRange(volts.Max(), 1.9, 2.0)
        Assert.InRange(volts.Min(), -2.0, -1.9)
        Assert.Empty(Click(form, "cmdAOStop"))
        Assert.True(Control(Of Button)("cmdAOCH0").Enabled)
        Assert.True(Control(Of RadioButton)("optDAhex").Enabled)
        ' After stop, AO0 reads 0 V on channel 4, and the DC controls are enabled again.
        Assert.Equal("000 00.000", Trigger(4)(0))
    End Sub

    <Fact>
    Public Sub AOChannel0SineInHexListsCodes()
        Control(Of RadioButton)("optSin").Checked = True
        Assert.Empty(OutputDC(0, "FFFF", hex:=True))
        ' In hex, the first listed code of the sine is 8000.
        Assert.Equal("0 8000", Control(Of ListBox)("List1").Items(0))
        Assert.True(Control(Of Button)("cmdAOStop").Enabled)
    End Sub

    <Fact>
    Public Sub AOChannel1DCWritesVoltsOrHexCode()
        Assert.Empty(OutputDC(1, "1.5", hex:=False))
        Assert.Equal("000 01.500", Trigger(5)(0))
        Assert.Empty(OutputDC(1, "A000", hex:=True))
        Assert.Equal("000 02.500", Trigger(5)(0))
    End Sub

    <Fact>
    Public Sub AOHexValueOver16BitsShowsWriteAOError()
        ' 1FFFF needs 17 bits, so the write fails with a single error box.
        Assert.StartsWith("Write AO Error", Assert.Single(OutputDC(1, "1FFFF", hex:=True)))
    End Sub

    <Fact>
    Public Sub AISettingsSetUnitsAndYScale()
        Control(Of ComboBox)("cbxAICh").SelectedIndex = 0
        Assert.Equal("mV", Control(Of RadioButton)("optAIFloat").Text)
        Assert.True(Control(Of CheckBox)("chkAutoZeroEnable").Visible)
        Assert.False(Control(Of ComboBox)("cbxAICfgCode").Enabled)
        ' Channel 0 shows mV with a Y scale of 250.030, while channel 6 shows V with -11.000 on
        ' config code 0.
        Assert.Equal("250.030", Control(Of TextBox)("YScale0").Text)
        Control(Of ComboBox)("cbxAICh").SelectedIndex = 6
        Assert.Equal("V", Control(Of RadioButton)("optAIFloat").Text)
        Assert.False(Control(Of CheckBox)("chkAutoZeroEnable").Visible)
        Control(Of ComboBox)("cbxAICfgCode").SelectedIndex = 0
        Assert.Equal("-11.000", Control(Of TextBox)("YScale1").Text)
        Control(Of RadioButton)("optAIHex").Checked = True
        Assert.Equal("0x7FFFFF", Control(Of TextBox)("YScale0").Text)
    End Sub

    <Fact>
    Public Sub AITriggerListsTheSamplesInVoltsMilliVoltsOrHex()
        OutputDC(1, "1.5", hex:=False)
        OutputDC(0, "0.1", hex:=False)
        Control(Of TextBox)("tbxDataNum").Text = "10"
        Assert.Equal(10, Trigger(5).Length)
        ' AO1 at 1.5 V lists as &H266666 in hex, and channel 0 with AO0 at 0.1 V lists 100.000 in
        ' mV.
        Assert.Equal("000 &H266666", Trigger(5, hex:=True)(0))
        Assert.Equal("009 100.000", Trigger(0)(9))
        Control(Of TextBox)("tbxDataNum").Text = "1001"
        ' A count of 1001 is not used: the listing stays at 10 lines, and the trigger button is
        ' enabled again.
        Assert.Equal(10, Trigger(5, hex:=True).Length)
        Assert.True(Control(Of Button)("cmdAITrigger").Enabled)
    End Sub

    <Fact>
    Public Sub AITriggerOfNoSamplesShowsThePollingError()
        Control(Of TextBox)("tbxDataNum").Text = "0"
        ' Zero samples give one polling error box, and the button is still enabled afterwards.
        Assert.StartsWith("AD Polling Error", Assert.Single(Click(form, "cmdAITrigger")))
        Assert.True(Control(Of Button)("cmdAITrigger").Enabled)
    End Sub

    <Fact>
    Public Sub AutoZeroSavesTheShownValueAndSubtractsItWhileEnabled()
        OutputDC(0, "0.1", hex:=False)
        Dim raw = Trigger(0, hex:=True)(0)
        ' After a hex trigger, the auto-zero box holds the shown code without "&H". Saving it
        ' while enabled makes the next reading &H0, and disabling it brings back the raw code.
        Assert.Equal("38633E", Control(Of TextBox)("tbxAutoZeroVal").Text)
        Control(Of CheckBox)("chkAutoZeroEnable").Checked = True
        Assert.Empty(Click(form, "cmdSaveAutozeroVal"))
        Assert.Equal("000 &H0", Trigger(0, hex:=True)(0))
        Control(Of CheckBox)("chkAutoZeroEnable").Checked = False
        Assert.Equal(raw, Trigger(0, hex:=True)(0))
    End Sub

    <Fact>
    Public Sub ExitClosesTheDriverAndEndsTheProgram()
        ' Runs this test assembly under mono as its own process, where ExitRun clicks EXIT. Exit
        ' code 0 within 30 s means EXIT ended the program.
        Dim run = Process.Start(New ProcessStartInfo("mono", """" & New Uri(Assembly.GetExecutingAssembly().CodeBase).LocalPath & """") With {.UseShellExecute = False})
        Assert.True(run.WaitForExit(30000))
        Assert.Equal(0, run.ExitCode)
    End Sub
End Class
