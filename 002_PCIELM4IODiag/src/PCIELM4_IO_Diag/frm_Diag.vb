' Diagnostic form for PCIELM4 boards. It drives the digital outputs, polls the digital inputs,
' writes DC or sine waveforms to two analog outputs, and samples one analog input channel into a
' list and a plotted trace. Loading starts the driver, reads each board's card information into
' arrays and builds the 16 input and output control arrays. It then selects board 0, which
' configures that board. The button, timer and plot handlers read the board, channel and range
' choices kept in form fields, and each driver call stores its status in wRtn, where nonzero means
' failure.
Option Strict Off
Option Explicit On
Namespace PCIELM4_IO_Diag
Public Class frm_Diag

	#Region "--------DIO"
	''' <summary>
	''' Output check boxes and input picture boxes for the 16 DIO lines; the handlers use indices 1
	''' to 16, where box i maps to bit i - 1.
	''' </summary>
	Dim mpbo() As CheckBox
	Dim mpbi() As PictureBox
	#End Region
	#Region "--------INTERFACE"
	''' <summary>
	''' Top and bottom Y-axis labels of the analog plot, at indices 0 and 1.
	''' </summary>
	Dim YScale() As TextBox
    Public wTotalBoards As UInteger
    Dim wRtn As UShort

    Dim wBoardNo As UShort
    Dim wChannel As UShort
    Dim wConfig As UShort

    Dim dwDataNum As UInteger
    ''' <summary>
    ''' YS(0) is the top and YS(1) the bottom of the Y axis, kept at 1.1 times the selected input
    ''' range.
    ''' </summary>
    Dim YS(1) As Single   'Y-axis range

    Dim fRangeMax As Single
    Dim fRangeMin As Single
    ''' <summary>
    ''' Sample buffers of 1000 entries: fBuf holds converted values and lBuf raw codes.
    ''' tbxDataNum_TextChanged keeps dwDataNum within this size.
    ''' </summary>
    Dim fBuf(999) As Double

    Dim lBuf(999) As UInteger
    ''' <summary>
    ''' Shared by every board, so each GetCardInfo call overwrites the model name of the one before.
    ''' </summary>
    Dim sModelName(30) As Byte
    Dim lAIRate As UInteger
    Dim iGain As UShort

	#End Region
    ''' <summary>
    ''' Indexed by board number and filled once at load; the board combo index picks the entry.
    ''' </summary>
    Friend sCardInfo(PCIELM4.MAX_BOARD_NUMBER) As PCIELM4.PCIELM4_CARD_INFO
    Friend sDevInfo(PCIELM4.MAX_BOARD_NUMBER) As PCIELM4.PCIELM4_DEVICE_INFO
    Dim sSelDevInfo As PCIELM4.PCIELM4_DEVICE_INFO
    Dim sSelCardInfo As PCIELM4.PCIELM4_CARD_INFO

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Sub frm_Diag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		dwDataNum = CInt(tbxDataNum.Text)
        wRtn = PCIELM4.PCIELM4_DriverInit(wTotalBoards)
		If wRtn <> 0 Then
            MsgBox("Driver Initial Error!!Error Code:" & Str(wRtn))
            End
		End If

        ' One iteration per board that the driver reports. Item i of the combo is board i, which
        ' lets the handlers use SelectedIndex as the board number.
        For i = 0 To wTotalBoards - 1
            wRtn = PCIELM4.PCIELM4_GetCardInfo(i, sDevInfo(i), sCardInfo(i), sModelName)
            If (wRtn <> 0) Then
                MsgBox("Get Card Information Err")
            End If
            ' The item text is the board number followed by the ASCII decoding of all 31 bytes of
            ' sModelName.
            cbxBoardNo.Items.Add(Str(i) & " " & System.Text.Encoding.ASCII.GetString(sModelName))
        Next
		'-----------add receive
		mpbo = ControlArrayUtils.getControlArray(gbxIO, "cbOut", "").ToArray(GetType(CheckBox))
		mpbi = ControlArrayUtils.getControlArray(gbxIO, "pbIn", "").ToArray(GetType(PictureBox))
		YScale = ControlArrayUtils.getControlArray(frmAI, "YScale", "").ToArray(GetType(TextBox))
		' All 16 inputs start gray, and both sets stay disabled until ACTIVE. Every output box
		' gets SignalOutput, so a click on any box rewrites the whole 16-bit port.
		For i = 1 To 16
			mpbi(i).Image = My.Resources.gray
			mpbi(i).Enabled = False
			mpbi(i).SizeMode = PictureBoxSizeMode.StretchImage
			mpbo(i).Enabled = False
			AddHandler mpbo(i).Click, AddressOf SignalOutput
		Next i

		' Setting the index on the newly filled list raises cbxBoardNo_SelectedIndexChanged. That
		' handler loads the first board's info, fills the channel list and configures both analog
		' outputs.
		cbxBoardNo.SelectedIndex = 0
	End Sub

	''' <summary>
	''' Builds the output word from all 16 check boxes, not only the clicked one, so each write sets
	''' every line. Example: boxes 1 and 3 checked give 1 + 4 = 5.
	''' </summary>
	Private Sub SignalOutput(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim i As UShort
		Dim dwValue As UInteger

		dwValue = 0
		For i = 1 To 16
			If mpbo(i).Checked Then dwValue = dwValue Or (2 ^ (i - 1))
		Next i
		wRtn = PCIELM4.PCIELM4_WriteDO(wBoardNo, dwValue)
		If wRtn <> 0 Then MsgBox("Write DO port Error!!!")
	End Sub

	Private Sub cmdActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActive.Click
		Dim i As UShort
		wBoardNo = cbxBoardNo.SelectedIndex
        wChannel = cbxAICh.SelectedIndex
        wConfig = cbxAICfgCode.SelectedIndex

		' The button caption doubles as the state flag, and the ampersand is the mnemonic marker.
		' Exit stays disabled while the timer polls the inputs.
		If cmdActive.Text = "&ACTIVE" Then
			cmdActive.Text = "&STOP"
			cmdExit.Enabled = False
			tmrDI.Enabled = True
			For i = 1 To 16
				mpbo(i).Enabled = True
			Next i
		Else
			cmdActive.Text = "&ACTIVE"
			cmdExit.Enabled = True
			tmrDI.Enabled = False
			For i = 1 To 16
				mpbo(i).Enabled = False
			Next i
		End If
	End Sub

	Private Sub cbxBoardNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxBoardNo.SelectedIndexChanged
        wBoardNo = cbxBoardNo.SelectedIndex
        ' Copies of the selected board's structures, read for the title and the channel count.
        sSelDevInfo = sDevInfo(cbxBoardNo.SelectedIndex)
        sSelCardInfo = sCardInfo(cbxBoardNo.SelectedIndex)

        Me.Text = cbxBoardNo.Text & " Motor Card Diag[ID:" & sSelCardInfo.CardID & "]"
        cbxAICh.Items.Clear()
        If sSelCardInfo.wAIChannels <> 0 Then
            ' Channels 0 to 3 are labelled as load cells, matching the "index below 4" tests in
            ' cbxAICh_SelectedIndexChanged and cmdAITrigger_Click.
            For i As UShort = 0 To sSelCardInfo.wAIChannels - 1
                If i < 4 Then
                    cbxAICh.Items.Add("CH" & CStr(i) & "[Load Cell]")
                Else
                    cbxAICh.Items.Add("CH" & CStr(i) & "[General]")
                End If
            Next

            ' Index 4 needs at least five channels. Setting it raises
            ' cbxAICh_SelectedIndexChanged, which sets the gain and range; the next two lines then
            ' pick 15 Hz and ±5 V.
            cbxAICh.SelectedIndex = 4
            cbxAIRate.SelectedIndex = 6
            cbxAICfgCode.SelectedIndex = 1
        End If

        ' Both analog outputs are set to the bipolar 10 V range whenever the board changes.
        wRtn = PCIELM4.PCIELM4_ConfigAO(wBoardNo, 0, 0, PCIELM4.PCIELM4_AO_BI_10V)
        If wRtn <> 0 Then
            MsgBox("Config AO0 Error Error Code:0x" & Hex(wRtn))
        End If
        wRtn = PCIELM4.PCIELM4_ConfigAO(wBoardNo, 1, 0, PCIELM4.PCIELM4_AO_BI_10V)
        If wRtn <> 0 Then
            MsgBox("Config AO1 Error Error Code:0x" & Hex(wRtn))
        End If
	End Sub

	Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' After the driver is closed, End stops the process at once.
        wRtn = PCIELM4.PCIELM4_DriverClose()
        If wRtn <> 0 Then
            MsgBox("Driver Close Error Code : " & Str(wRtn))
        End If
		End
	End Sub

	Private Sub tmrDI_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDI.Tick
		Dim i As UShort
		Dim dwValue As UInteger

		wRtn = PCIELM4.PCIELM4_ReadDI(wBoardNo, dwValue)
		' A read error stops the polling, so one message box is shown; STOP and ACTIVE restart it.
		If wRtn <> 0 Then
			tmrDI.Enabled = False
			MsgBox("Read DI port Error!!!")
		End If

        ' Bit i - 1 of the read word lights input i red. Example: &H8001 lights inputs 1 and 16.
        For i = 1 To 16
            If (dwValue And (2 ^ (i - 1))) Then
                mpbi(i).Image = My.Resources.red
            Else
                mpbi(i).Image = My.Resources.gray
            End If
        Next i
	End Sub


	''' <summary>
	''' Reads the caption set by optDC and optSin. In DC mode one value is written to AO0. In sine
	''' mode one period of 500 points is built and started on the board, and the mode options and
	''' this button stay locked until Stop.
	''' </summary>
	Private Sub cmdAOCH0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAOCH0.Click
		Dim lAoCnt As UInteger
		Dim i As UInteger
        Dim longValue As Long
		Dim fAOdata(511) As Single
		Dim lAOdata(511) As UInteger


		If cmdAOCH0.Text = "Active" Then
			optDC.Enabled = False
			optSin.Enabled = False
			optDAhex.Enabled = False
			optDAVol.Enabled = False
		End If
        ' AO0 is reset to ±10 V on every click, before any write.
        wRtn = PCIELM4.PCIELM4_ConfigAO(wBoardNo, 0, 0, PCIELM4.PCIELM4_AO_BI_10V)
		If wRtn <> 0 Then
            MsgBox("Config AO0 Error Error Code:0x" & Hex(wRtn))
		End If

		List1.Items.Clear()

		If optDC.Checked = True Then
			If (optDAhex.Checked = True) Then
                ' CLng with the &h prefix parses the box as hex, and a bad entry throws here.
                wRtn = PCIELM4.PCIELM4_WriteAOVoltageH(wBoardNo, 0, CLng("&h" & tbxAOCH0Val.Text))
            Else
                wRtn = PCIELM4.PCIELM4_WriteAOVoltage(wBoardNo, 0, CSng(tbxAOCH0Val.Text))
            End If
            If wRtn <> 0 Then
                MsgBox("Write AO Error Error Code:0x" & Hex(wRtn))
                Exit Sub
            End If
        Else
            cmdAOStop.Enabled = True
            cmdAOCH0.Enabled = False
            ' One sine period uses 500 of the 512 buffer slots.
            lAoCnt = 500
            If (optDAhex.Checked = True) Then
                longValue = Val("&H" & tbxAOCH0Val.Text)
                ' Val can return a negative number for a hex string with the top bit set. Adding
                ' 65536 moves it back into the 0 to 65535 range.
                If longValue < 0 Then
                    longValue = longValue + 65536
                End If
                For i = 0 To lAoCnt - 1
                    ' The hex value is mapped onto fRangeMin..fRangeMax, the input range set by
                    ' cbxAICfgCode, to give the amplitude, and each point is then turned back into
                    ' a code. At ±5 V, FFFF gives an amplitude of 5. A point of 0 V becomes (0 +
                    ' 5) / 10 * 65535 = 32767.5, which rounds to 32768.
                    fAOdata(i) = (longValue / 65535 * (fRangeMax - fRangeMin) + fRangeMin) * Math.Sin(2 * 3.14159 / lAoCnt * i)
                    lAOdata(i) = ((fAOdata(i) - fRangeMin) / (fRangeMax - fRangeMin) * 65535)
                    List1.Items.Add(CStr(i) & " " & Hex(lAOdata(i)))
                Next i

                ' The rate argument is the entered frequency times 500. So 10 Hz gives 5000 points
                ' per second, and the 500-point period repeats 10 times a second. The same buffer
                ' is passed for both data arguments.
                wRtn = PCIELM4.PCIELM4_StartAOVoltageALLH(wBoardNo, CSng(tbxAOfreq.Text) * lAoCnt, lAoCnt, 0, lAOdata, lAOdata)
            Else
                For i = 0 To lAoCnt - 1
                    ' In voltage mode the entered value is the peak voltage of the sine.
                    fAOdata(i) = CSng(tbxAOCH0Val.Text) * Math.Sin(2 * 3.14159 / lAoCnt * i)
                    List1.Items.Add(CStr(i) & " " & Format(fAOdata(i), "##.000"))
                Next i

                wRtn = PCIELM4.PCIELM4_StartAOVoltageALL(wBoardNo, CSng(tbxAOfreq.Text) * lAoCnt, lAoCnt, 0, fAOdata, fAOdata)
            End If


            ' On a start failure the buttons are restored, but the mode options stay disabled.
            If wRtn <> 0 Then
                cmdAOStop.Enabled = False
                cmdAOCH0.Enabled = True
                MsgBox("Write AO Error Error Code:0x" & Hex(wRtn))
            End If
        End If
	End Sub

	Private Sub optDAhex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDAhex.CheckedChanged
		lblDACH0Type.Text = "HEX"
	End Sub

	Private Sub optDAVol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDAVol.CheckedChanged
		lblDACH0Type.Text = "V"
		' Choosing volts enables the sine option again.
		optSin.Enabled = True
	End Sub

	Private Sub optDA1hex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDA1hex.CheckedChanged
		lblDACH1Type.Text = "HEX"
	End Sub

	Private Sub optDA1Vol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDA1Vol.CheckedChanged
		lblDACH1Type.Text = "V"
	End Sub

	Private Sub optDC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDC.CheckedChanged
		' The caption set here and in optSin_CheckedChanged is the mode flag that cmdAOCH0_Click
		' and cmdAOStop_Click read.
		cmdAOCH0.Text = "Output DC"
		cmdAOStop.Enabled = False
	End Sub

	Private Sub optSin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSin.CheckedChanged
		cmdAOCH0.Text = "Active"
		cmdAOStop.Enabled = False
	End Sub

	Private Sub cmdAOStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAOStop.Click
        wRtn = PCIELM4.PCIELM4_StopAOALL(wBoardNo)
        cmdAOCH0.Enabled = True
        ' The mode options are enabled again only in sine mode, the only mode in which
        ' cmdAOCH0_Click disables them.
        If cmdAOCH0.Text = "Active" Then
            optDC.Enabled = True
            optSin.Enabled = True
            optDAhex.Enabled = True
            optDAVol.Enabled = True
        End If

    End Sub

	Private Sub cmdAOCH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAOCH1.Click

        ' Writes one DC value to AO1, first resetting it to ±10 V; hex text is parsed with CLng
        ' and &h.
        wRtn = PCIELM4.PCIELM4_ConfigAO(wBoardNo, 1, 0, PCIELM4.PCIELM4_AO_BI_10V)
        If wRtn <> 0 Then
            MsgBox("Config AO1 Error Error Code:0x" & Hex(wRtn))
        End If
        If (optDA1hex.Checked = True) Then
            wRtn = PCIELM4.PCIELM4_WriteAOVoltageH(wBoardNo, 1, CLng("&h" & tbxAOCH1Val.Text))
        Else
            wRtn = PCIELM4.PCIELM4_WriteAOVoltage(wBoardNo, 1, CSng(tbxAOCH1Val.Text))
        End If
        If wRtn <> 0 Then
            MsgBox("Write AO Error Error Code:0x" & Hex(wRtn))
        End If
	End Sub

	Private Sub tbxDataNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxDataNum.TextChanged
		' Val gives 0 for non-numeric text, whereas CInt at load throws. A count above the 1000
		' samples that fBuf and lBuf hold is not taken, and the last count stays.
		If Val(tbxDataNum.Text) <= fBuf.Length Then dwDataNum = Val(tbxDataNum.Text)
	End Sub

	Private Sub cbxAIRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAIRate.SelectedIndexChanged
        ' Maps list positions to the driver's rate constants. An index outside 0 to 6 leaves
        ' lAIRate unchanged.
        Select Case cbxAIRate.SelectedIndex
            Case 0 '15000Hz
                lAIRate = PCIELM4.PCIELM4_AIRATE_15000
            Case 1 ' 7500Hz 
                lAIRate = PCIELM4.PCIELM4_AIRATE_7500
            Case 2 ' 3750Hz
                lAIRate = PCIELM4.PCIELM4_AIRATE_3750
            Case 3 ' 1000Hz 
                lAIRate = PCIELM4.PCIELM4_AIRATE_1000
            Case 4 '  500Hz 
                lAIRate = PCIELM4.PCIELM4_AIRATE_500
            Case 5 '   30Hz
                lAIRate = PCIELM4.PCIELM4_AIRATE_30
            Case 6 '   15Hz
                lAIRate = PCIELM4.PCIELM4_AIRATE_15
        End Select
	End Sub

	Private Sub cbxAICfgCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAICfgCode.SelectedIndexChanged

        ' Index 4 is the load cell range used for channels 0 to 3.
        Select Case cbxAICfgCode.SelectedIndex
            Case 0
                fRangeMax = 10
                fRangeMin = -10
            Case 1
                fRangeMax = 5
                fRangeMin = -5
            Case 2
                fRangeMax = 2.5
                fRangeMin = -2.5
            Case 3
                fRangeMax = 1.25
                fRangeMin = -1.25
            Case 4
                fRangeMax = 227.3
                fRangeMin = -227.3
        End Select

		' The axis limits sit 10% beyond the range, so at ±5 V the labels read 5.500 and -5.500.
		YS(0) = fRangeMax * 1.1
		YScale(0).Text = Format(fRangeMax * 1.1, "#0.000")
		YS(1) = fRangeMin * 1.1
		YScale(1).Text = Format(fRangeMin * 1.1, "#0.000")
		optAIFloat.Text = "V"
	End Sub

	Private Sub cbxAICh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAICh.SelectedIndexChanged
        ' Load cell channels get gain 1000, the auto-zero controls and a fixed axis of ±0.2273 *
        ' 1000 * 1.1 = ±250.03. PlotData uses the same limits for range index 4.
        If cbxAICh.SelectedIndex < 4 Then
            cbxAICfgCode.Enabled = False
            iGain = 1000
            fRangeMax = CSng(0.2273 * iGain * 1.1)
            fRangeMin = CSng(-0.2273 * iGain * 1.1)
            YScale(0).Text = Format(fRangeMax, "#0.000")
            YS(0) = fRangeMax
            YScale(1).Text = Format(fRangeMin, "#0.000")
            YS(1) = fRangeMin
            chkAutoZeroEnable.Visible = True
            tbxAutoZeroVal.Visible = True
            cmdSaveAutozeroVal.Visible = True
            ' Assigning the current index raises no event, so setting 0 first makes
            ' SelectedIndexChanged fire for 4 even if 4 was already selected. The same holds for 0
            ' then 1 below.
            cbxAICfgCode.SelectedIndex = 0
            cbxAICfgCode.SelectedIndex = 4
            optAIFloat.Text = "mV"
        Else
            iGain = 1
            chkAutoZeroEnable.Visible = False
            tbxAutoZeroVal.Visible = False
            cmdSaveAutozeroVal.Visible = False
            cbxAICfgCode.Enabled = True
            cbxAICfgCode.SelectedIndex = 1
            optAIFloat.Text = "V"
            cbxAICfgCode.SelectedIndex = 0
            cbxAICfgCode.SelectedIndex = 1
        End If
	End Sub
	''' <summary>
	''' Reads dwDataNum samples from the chosen channel, converts and lists them, and plots them
	''' when there are at least two.
	''' </summary>
	Private Sub cmdAITrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAITrigger.Click
		Dim i As Integer
		Dim g As Graphics = pbxDisplay.CreateGraphics
        wBoardNo = cbxBoardNo.SelectedIndex
        wChannel = cbxAICh.SelectedIndex
        wConfig = cbxAICfgCode.SelectedIndex

		' Range indices 0 to 3 are passed as config codes unchanged, while index 4 maps to the
		' load cell constant.
		If wConfig = 4 Then wConfig = PCIELM4.PCIELM4_AI_BI_227MV

		cmdAITrigger.Enabled = False
		List1.Items.Clear()
		wRtn = PCIELM4.PCIELM4_ConfigAI(wBoardNo, 0, 0, 0, 0, 0)

		' In hex mode the driver returns raw codes into lBuf and the loop converts them. In
		' voltage mode the driver fills fBuf itself.
		If optAIHex.Checked = True Then 'Hex
            wRtn = PCIELM4.PCIELM4_PollingAIH(wBoardNo, wChannel, wConfig, lAIRate, dwDataNum, lBuf)
			For i = 0 To dwDataNum - 1
                ' Raw samples are 24-bit two's complement scaled to the range half-span. At ±5 V,
                ' &H7FFFFF gives 5.0, &H000000 gives 0, and &H800000 gives (8388608 - 16777216) /
                ' 8388607 * 5 = -5.0.
                If (lBuf(i) >= 0) And (lBuf(i) < 2 ^ 23) Then
                    fBuf(i) = (fRangeMax - fRangeMin) / 2 * (lBuf(i) / (2 ^ 23 - 1))
                Else
                    fBuf(i) = (fRangeMax - fRangeMin) / 2 * ((lBuf(i) - 2 ^ 24) / (2 ^ 23 - 1))
                End If
                ' For load cell channels the value is divided by 1000 here and multiplied by iGain
                ' = 1000 below. In hex mode the two steps cancel. In voltage mode only the
                ' multiply applies, which fits the mV label.
                If cbxAICh.SelectedIndex < 4 Then
                    fBuf(i) = (fBuf(i) / 1000)
                End If
			Next i
		Else 'Voltage 
            wRtn = PCIELM4.PCIELM4_PollingAI(wBoardNo, wChannel, wConfig, lAIRate, dwDataNum, fBuf)
		End If

        If wRtn <> 0 Then ' Error
            MsgBox("AD Polling Error|!Error Code:" & Str(wRtn))
            cmdAITrigger.Enabled = True
            g.Dispose()
            Exit Sub
        End If

		' The first sample is handled on its own so its raw code also fills tbxAutoZeroVal, the
		' hex text that cmdSaveAutozeroVal_Click saves.
		fBuf(0) = fBuf(0) * iGain
		If optAIHex.Checked = True Then 'Hex
			List1.Items.Add(Format(0, "000") & " &H" & Hex(lBuf(0)))
			tbxAutoZeroVal.Text = Hex(lBuf(0))
		Else
			List1.Items.Add("000 " & Format(fBuf(0), "00.000"))
		End If
		For i = 1 To dwDataNum - 1
			fBuf(i) = fBuf(i) * iGain
			If optAIHex.Checked = True Then 'Hex
				List1.Items.Add(Format(i, "000") & " &H" & Hex(lBuf(i)))
			Else
				List1.Items.Add(Format(i, "000") & " " & Format(fBuf(i), "00.000"))
			End If
		Next i
        ' DrawLines needs at least two points, so a single sample only clears the display.
        If dwDataNum > 1 Then
            PlotData(g)
        Else
            pbxDisplay.Refresh()
        End If

		System.Windows.Forms.Application.DoEvents()

		cmdAITrigger.Enabled = True
		g.Dispose()
	End Sub
	''' <summary>
	''' Draws fBuf as a red polyline across pbxDisplay. X follows the sample index; Y is scaled
	''' either to the numbers in the axis text boxes or to fixed limits 1.1 times the selected
	''' range.
	''' </summary>
	Private Sub PlotData(ByVal g As Graphics)
		Dim iScale_y, iScale_x As Single
		Dim myPenRed As Pen = New Pen(Color.Red)
		Dim AxisPen As Pen = New Pen(Color.Black)
		Dim data(dwDataNum - 1) As PointF
		Dim Axis(1) As PointF
		Dim trapez() As PointF
		Dim fRangeValueMax, fRangeValueMin As Single
		Dim i As UShort

        Select Case cbxAICfgCode.SelectedIndex
            Case 0
                fRangeValueMax = 11
                fRangeValueMin = -11
            Case 1
                fRangeValueMax = 5.5
                fRangeValueMin = -5.5
            Case 2
                fRangeValueMax = 2.75
                fRangeValueMin = -2.75
            Case 3
                fRangeValueMax = 1.375
                fRangeValueMin = -1.375
            Case 4
                fRangeValueMax = 250.03
                fRangeValueMin = -250.03
        End Select

		For i = data.GetLowerBound(0) To data.GetUpperBound(0)
			data(i).X = i
			data(i).Y = CSng(fBuf(i))
		Next i

		ReDim trapez(data.GetUpperBound(0))
		' Example: with a 500-pixel box and 100 samples, each sample steps 5 pixels.
		iScale_x = pbxDisplay.Width / data.Length

		'Autoscale base on data
		'Decide the min, max of y-axis
        If optAIFloat.Checked Then
            ' Only 97% of the height is used. In float mode the span is read from the axis text
            ' boxes, so non-numeric text there throws.
            iScale_y = CSng(pbxDisplay.Height * 0.97) / (CSng(YScale0.Text) - CSng(YScale1.Text))
        Else
            iScale_y = CSng(pbxDisplay.Height * 0.97) / (fRangeValueMax - fRangeValueMin)
        End If

		For i = data.GetLowerBound(0) To data.GetUpperBound(0) 'Data
			trapez(i).X = data(i).X * iScale_x
            If optAIFloat.Checked Then
                trapez(i).Y = (Convert.ToSingle(YScale0.Text) - data(i).Y) * iScale_y
            Else
                ' Subtracting from the top limit flips the axis so larger values plot higher.
                ' Example: a height of 200 and ±11 give a scale of 194 / 22 ≈ 8.82, and a sample
                ' of 0 lands 11 * 8.82 ≈ 97 pixels from the top.
                trapez(i).Y = (fRangeValueMax - data(i).Y) * iScale_y
            End If
		Next i
		' Refresh repaints the box, clearing the previous trace before the new one is drawn.
		pbxDisplay.Refresh()
		g.DrawLines(myPenRed, trapez) 'Data
		myPenRed.Dispose()
		AxisPen.Dispose()
	End Sub

	Private Sub chkAutoZeroEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoZeroEnable.CheckedChanged
		If chkAutoZeroEnable.Checked = True Then
            ' The flag 1 or 0 turns auto-zero on or off for the selected channel only.
            wRtn = PCIELM4.PCIELM4_ConfigAIAutoZero(wBoardNo, cbxAICh.SelectedIndex, 1)
		Else
            wRtn = PCIELM4.PCIELM4_ConfigAIAutoZero(wBoardNo, cbxAICh.SelectedIndex, 0)
		End If
	End Sub

	Private Sub cmdSaveAutozeroVal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAutozeroVal.Click
        ' The text is parsed as hex, matching what cmdAITrigger_Click writes there from the first
        ' raw sample. If the check box is on, auto-zero is enabled again after the save.
        wRtn = PCIELM4.PCIELM4_SaveAIAutoZeroVal(wBoardNo, cbxAICh.SelectedIndex, lAIRate, CUInt("&h" & tbxAutoZeroVal.Text))
		If chkAutoZeroEnable.Checked = True Then
            wRtn = PCIELM4.PCIELM4_ConfigAIAutoZero(wBoardNo, cbxAICh.SelectedIndex, 1)
		End If
	End Sub

	Private Sub optAIHex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAIHex.CheckedChanged
		If optAIHex.Checked = True Then
			' In hex mode the labels show the largest positive and the most negative 24-bit codes
			' instead of voltages.
			YScale(0).Text = "0x7FFFFF"
			YScale(1).Text = "0x800000"
		Else
			YScale(0).Text = Format(fRangeMax * 1.1, "#0.000")
			YScale(1).Text = Format(fRangeMin * 1.1, "#0.000")
		End If
	End Sub
End Class
End Namespace
