Namespace PCIELM4_IO_Diag
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Diag
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdActive = New System.Windows.Forms.Button
        Me.tbxDataNum = New System.Windows.Forms.TextBox
        Me.cbxBoardNo = New System.Windows.Forms.ComboBox
        Me.cbxAICh = New System.Windows.Forms.ComboBox
        Me.cbxAIRate = New System.Windows.Forms.ComboBox
        Me.cbxAICfgCode = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tmrDI = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gbxIO = New System.Windows.Forms.GroupBox
        Me.cbOut16 = New System.Windows.Forms.CheckBox
        Me.cbOut15 = New System.Windows.Forms.CheckBox
        Me.cbOut14 = New System.Windows.Forms.CheckBox
        Me.cbOut13 = New System.Windows.Forms.CheckBox
        Me.cbOut12 = New System.Windows.Forms.CheckBox
        Me.cbOut11 = New System.Windows.Forms.CheckBox
        Me.cbOut10 = New System.Windows.Forms.CheckBox
        Me.cbOut9 = New System.Windows.Forms.CheckBox
        Me.cbOut8 = New System.Windows.Forms.CheckBox
        Me.cbOut7 = New System.Windows.Forms.CheckBox
        Me.cbOut6 = New System.Windows.Forms.CheckBox
        Me.cbOut5 = New System.Windows.Forms.CheckBox
        Me.cbOut4 = New System.Windows.Forms.CheckBox
        Me.cbOut3 = New System.Windows.Forms.CheckBox
        Me.cbOut2 = New System.Windows.Forms.CheckBox
        Me.pbIn16 = New System.Windows.Forms.PictureBox
        Me.pbIn15 = New System.Windows.Forms.PictureBox
        Me.pbIn14 = New System.Windows.Forms.PictureBox
        Me.pbIn13 = New System.Windows.Forms.PictureBox
        Me.pbIn12 = New System.Windows.Forms.PictureBox
        Me.pbIn11 = New System.Windows.Forms.PictureBox
        Me.pbIn10 = New System.Windows.Forms.PictureBox
        Me.pbIn9 = New System.Windows.Forms.PictureBox
        Me.pbIn8 = New System.Windows.Forms.PictureBox
        Me.pbIn7 = New System.Windows.Forms.PictureBox
        Me.pbIn6 = New System.Windows.Forms.PictureBox
        Me.pbIn5 = New System.Windows.Forms.PictureBox
        Me.pbIn4 = New System.Windows.Forms.PictureBox
        Me.pbIn3 = New System.Windows.Forms.PictureBox
        Me.pbIn2 = New System.Windows.Forms.PictureBox
        Me.cbOut1 = New System.Windows.Forms.CheckBox
        Me.pbIn1 = New System.Windows.Forms.PictureBox
        Me.frmAO = New System.Windows.Forms.GroupBox
        Me.group123 = New System.Windows.Forms.GroupBox
        Me.cmdAOCH1 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optDA1Vol = New System.Windows.Forms.RadioButton
        Me.optDA1hex = New System.Windows.Forms.RadioButton
        Me.lblDACH1Type = New System.Windows.Forms.Label
        Me.tbxAOCH1Val = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cmdAOStop = New System.Windows.Forms.Button
        Me.cmdAOCH0 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optSin = New System.Windows.Forms.RadioButton
        Me.optDC = New System.Windows.Forms.RadioButton
        Me.frmDatatype = New System.Windows.Forms.GroupBox
        Me.optDAVol = New System.Windows.Forms.RadioButton
        Me.optDAhex = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbxAOfreq = New System.Windows.Forms.TextBox
        Me.lblDACH0Type = New System.Windows.Forms.Label
        Me.tbxAOCH0Val = New System.Windows.Forms.TextBox
        Me.List1 = New System.Windows.Forms.ListBox
        Me.pbxDisplay = New System.Windows.Forms.PictureBox
        Me.frmAI = New System.Windows.Forms.GroupBox
        Me.cmdSaveAutozeroVal = New System.Windows.Forms.Button
        Me.tbxAutoZeroVal = New System.Windows.Forms.TextBox
        Me.chkAutoZeroEnable = New System.Windows.Forms.CheckBox
        Me.frmADType = New System.Windows.Forms.GroupBox
        Me.optAIFloat = New System.Windows.Forms.RadioButton
        Me.optAIHex = New System.Windows.Forms.RadioButton
        Me.YScale1 = New System.Windows.Forms.TextBox
        Me.YScale0 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdAITrigger = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.gbxIO.SuspendLayout()
        CType(Me.pbIn16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIn1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAO.SuspendLayout()
        Me.group123.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.frmDatatype.SuspendLayout()
        CType(Me.pbxDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAI.SuspendLayout()
        Me.frmADType.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(257, 19)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(182, 47)
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "&EXIT"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdActive
        '
        Me.cmdActive.Location = New System.Drawing.Point(6, 73)
        Me.cmdActive.Name = "cmdActive"
        Me.cmdActive.Size = New System.Drawing.Size(415, 29)
        Me.cmdActive.TabIndex = 1
        Me.cmdActive.Text = "&ACTIVE"
        Me.cmdActive.UseVisualStyleBackColor = True
        '
        'tbxDataNum
        '
        Me.tbxDataNum.BackColor = System.Drawing.Color.Aquamarine
        Me.tbxDataNum.Location = New System.Drawing.Point(482, 149)
        Me.tbxDataNum.Name = "tbxDataNum"
        Me.tbxDataNum.Size = New System.Drawing.Size(56, 22)
        Me.tbxDataNum.TabIndex = 2
        Me.tbxDataNum.Text = "100"
        '
        'cbxBoardNo
        '
        Me.cbxBoardNo.BackColor = System.Drawing.Color.Aquamarine
        Me.cbxBoardNo.FormattingEnabled = True
        Me.cbxBoardNo.Location = New System.Drawing.Point(58, 21)
        Me.cbxBoardNo.Name = "cbxBoardNo"
        Me.cbxBoardNo.Size = New System.Drawing.Size(162, 20)
        Me.cbxBoardNo.TabIndex = 3
        Me.cbxBoardNo.Text = "-----Select Board-----"
        '
        'cbxAICh
        '
        Me.cbxAICh.FormattingEnabled = True
        Me.cbxAICh.Location = New System.Drawing.Point(58, 150)
        Me.cbxAICh.Name = "cbxAICh"
        Me.cbxAICh.Size = New System.Drawing.Size(115, 20)
        Me.cbxAICh.TabIndex = 4
        Me.cbxAICh.Text = "cbxAICh"
        '
        'cbxAIRate
        '
        Me.cbxAIRate.FormattingEnabled = True
        Me.cbxAIRate.Items.AddRange(New Object() {"0: 15000 Hz", "1:   7500 Hz", "2:   3750 Hz", "3:   1000 Hz", "4:     500 Hz", "5:       30 Hz", "6:       15 Hz"})
        Me.cbxAIRate.Location = New System.Drawing.Point(212, 150)
        Me.cbxAIRate.Name = "cbxAIRate"
        Me.cbxAIRate.Size = New System.Drawing.Size(91, 20)
        Me.cbxAIRate.TabIndex = 5
        Me.cbxAIRate.Text = "--Set Rate--"
        '
        'cbxAICfgCode
        '
        Me.cbxAICfgCode.FormattingEnabled = True
        Me.cbxAICfgCode.Items.AddRange(New Object() {"00:Bipolar +/-   10.0000(V)", "01:Bipolar +/-     5.0000(V)", "02:Bipolar +/-     2.5000(V)", "03:Bipolar +/-     1.2500(V)", "04:Bipolar +/-       227(mV)"})
        Me.cbxAICfgCode.Location = New System.Drawing.Point(349, 149)
        Me.cbxAICfgCode.Name = "cbxAICfgCode"
        Me.cbxAICfgCode.Size = New System.Drawing.Size(122, 20)
        Me.cbxAICfgCode.TabIndex = 6
        Me.cbxAICfgCode.Text = "cbxAICfgCode"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(309, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Range"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Board"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbxBoardNo)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 55)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Board"
        '
        'gbxIO
        '
        Me.gbxIO.Controls.Add(Me.cbOut16)
        Me.gbxIO.Controls.Add(Me.cbOut15)
        Me.gbxIO.Controls.Add(Me.cbOut14)
        Me.gbxIO.Controls.Add(Me.cbOut13)
        Me.gbxIO.Controls.Add(Me.cbOut12)
        Me.gbxIO.Controls.Add(Me.cbOut11)
        Me.gbxIO.Controls.Add(Me.cbOut10)
        Me.gbxIO.Controls.Add(Me.cbOut9)
        Me.gbxIO.Controls.Add(Me.cbOut8)
        Me.gbxIO.Controls.Add(Me.cbOut7)
        Me.gbxIO.Controls.Add(Me.cbOut6)
        Me.gbxIO.Controls.Add(Me.cbOut5)
        Me.gbxIO.Controls.Add(Me.cbOut4)
        Me.gbxIO.Controls.Add(Me.cbOut3)
        Me.gbxIO.Controls.Add(Me.cbOut2)
        Me.gbxIO.Controls.Add(Me.pbIn16)
        Me.gbxIO.Controls.Add(Me.pbIn15)
        Me.gbxIO.Controls.Add(Me.pbIn14)
        Me.gbxIO.Controls.Add(Me.pbIn13)
        Me.gbxIO.Controls.Add(Me.pbIn12)
        Me.gbxIO.Controls.Add(Me.pbIn11)
        Me.gbxIO.Controls.Add(Me.pbIn10)
        Me.gbxIO.Controls.Add(Me.pbIn9)
        Me.gbxIO.Controls.Add(Me.pbIn8)
        Me.gbxIO.Controls.Add(Me.pbIn7)
        Me.gbxIO.Controls.Add(Me.pbIn6)
        Me.gbxIO.Controls.Add(Me.pbIn5)
        Me.gbxIO.Controls.Add(Me.pbIn4)
        Me.gbxIO.Controls.Add(Me.pbIn3)
        Me.gbxIO.Controls.Add(Me.pbIn2)
        Me.gbxIO.Controls.Add(Me.cbOut1)
        Me.gbxIO.Controls.Add(Me.pbIn1)
        Me.gbxIO.Controls.Add(Me.cmdActive)
        Me.gbxIO.Location = New System.Drawing.Point(12, 73)
        Me.gbxIO.Name = "gbxIO"
        Me.gbxIO.Size = New System.Drawing.Size(427, 108)
        Me.gbxIO.TabIndex = 10
        Me.gbxIO.TabStop = False
        Me.gbxIO.Text = "Digit Input / Output "
        '
        'cbOut16
        '
        Me.cbOut16.AutoSize = True
        Me.cbOut16.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut16.Location = New System.Drawing.Point(401, 12)
        Me.cbOut16.Name = "cbOut16"
        Me.cbOut16.Size = New System.Drawing.Size(21, 30)
        Me.cbOut16.TabIndex = 33
        Me.cbOut16.Text = "15"
        Me.cbOut16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut16.UseVisualStyleBackColor = True
        '
        'cbOut15
        '
        Me.cbOut15.AutoSize = True
        Me.cbOut15.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut15.Location = New System.Drawing.Point(375, 11)
        Me.cbOut15.Name = "cbOut15"
        Me.cbOut15.Size = New System.Drawing.Size(21, 30)
        Me.cbOut15.TabIndex = 32
        Me.cbOut15.Text = "14"
        Me.cbOut15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut15.UseVisualStyleBackColor = True
        '
        'cbOut14
        '
        Me.cbOut14.AutoSize = True
        Me.cbOut14.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut14.Location = New System.Drawing.Point(349, 11)
        Me.cbOut14.Name = "cbOut14"
        Me.cbOut14.Size = New System.Drawing.Size(21, 30)
        Me.cbOut14.TabIndex = 31
        Me.cbOut14.Text = "13"
        Me.cbOut14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut14.UseVisualStyleBackColor = True
        '
        'cbOut13
        '
        Me.cbOut13.AutoSize = True
        Me.cbOut13.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut13.Location = New System.Drawing.Point(323, 11)
        Me.cbOut13.Name = "cbOut13"
        Me.cbOut13.Size = New System.Drawing.Size(21, 30)
        Me.cbOut13.TabIndex = 30
        Me.cbOut13.Text = "12"
        Me.cbOut13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut13.UseVisualStyleBackColor = True
        '
        'cbOut12
        '
        Me.cbOut12.AutoSize = True
        Me.cbOut12.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut12.Location = New System.Drawing.Point(297, 12)
        Me.cbOut12.Name = "cbOut12"
        Me.cbOut12.Size = New System.Drawing.Size(21, 30)
        Me.cbOut12.TabIndex = 29
        Me.cbOut12.Text = "11"
        Me.cbOut12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut12.UseVisualStyleBackColor = True
        '
        'cbOut11
        '
        Me.cbOut11.AutoSize = True
        Me.cbOut11.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut11.Location = New System.Drawing.Point(271, 12)
        Me.cbOut11.Name = "cbOut11"
        Me.cbOut11.Size = New System.Drawing.Size(21, 30)
        Me.cbOut11.TabIndex = 28
        Me.cbOut11.Text = "10"
        Me.cbOut11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut11.UseVisualStyleBackColor = True
        '
        'cbOut10
        '
        Me.cbOut10.AutoSize = True
        Me.cbOut10.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut10.Location = New System.Drawing.Point(249, 12)
        Me.cbOut10.Name = "cbOut10"
        Me.cbOut10.Size = New System.Drawing.Size(15, 30)
        Me.cbOut10.TabIndex = 27
        Me.cbOut10.Text = "9"
        Me.cbOut10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut10.UseVisualStyleBackColor = True
        '
        'cbOut9
        '
        Me.cbOut9.AutoSize = True
        Me.cbOut9.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut9.Location = New System.Drawing.Point(223, 12)
        Me.cbOut9.Name = "cbOut9"
        Me.cbOut9.Size = New System.Drawing.Size(15, 30)
        Me.cbOut9.TabIndex = 26
        Me.cbOut9.Text = "8"
        Me.cbOut9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut9.UseVisualStyleBackColor = True
        '
        'cbOut8
        '
        Me.cbOut8.AutoSize = True
        Me.cbOut8.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut8.Location = New System.Drawing.Point(198, 12)
        Me.cbOut8.Name = "cbOut8"
        Me.cbOut8.Size = New System.Drawing.Size(15, 30)
        Me.cbOut8.TabIndex = 25
        Me.cbOut8.Text = "7"
        Me.cbOut8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut8.UseVisualStyleBackColor = True
        '
        'cbOut7
        '
        Me.cbOut7.AutoSize = True
        Me.cbOut7.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut7.Location = New System.Drawing.Point(172, 12)
        Me.cbOut7.Name = "cbOut7"
        Me.cbOut7.Size = New System.Drawing.Size(15, 30)
        Me.cbOut7.TabIndex = 24
        Me.cbOut7.Text = "6"
        Me.cbOut7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut7.UseVisualStyleBackColor = True
        '
        'cbOut6
        '
        Me.cbOut6.AutoSize = True
        Me.cbOut6.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut6.Location = New System.Drawing.Point(145, 12)
        Me.cbOut6.Name = "cbOut6"
        Me.cbOut6.Size = New System.Drawing.Size(15, 30)
        Me.cbOut6.TabIndex = 23
        Me.cbOut6.Text = "5"
        Me.cbOut6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut6.UseVisualStyleBackColor = True
        '
        'cbOut5
        '
        Me.cbOut5.AutoSize = True
        Me.cbOut5.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut5.Location = New System.Drawing.Point(119, 12)
        Me.cbOut5.Name = "cbOut5"
        Me.cbOut5.Size = New System.Drawing.Size(15, 30)
        Me.cbOut5.TabIndex = 22
        Me.cbOut5.Text = "4"
        Me.cbOut5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut5.UseVisualStyleBackColor = True
        '
        'cbOut4
        '
        Me.cbOut4.AutoSize = True
        Me.cbOut4.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut4.Location = New System.Drawing.Point(94, 13)
        Me.cbOut4.Name = "cbOut4"
        Me.cbOut4.Size = New System.Drawing.Size(15, 30)
        Me.cbOut4.TabIndex = 21
        Me.cbOut4.Text = "3"
        Me.cbOut4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut4.UseVisualStyleBackColor = True
        '
        'cbOut3
        '
        Me.cbOut3.AutoSize = True
        Me.cbOut3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut3.Location = New System.Drawing.Point(68, 13)
        Me.cbOut3.Name = "cbOut3"
        Me.cbOut3.Size = New System.Drawing.Size(15, 30)
        Me.cbOut3.TabIndex = 20
        Me.cbOut3.Text = "2"
        Me.cbOut3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut3.UseVisualStyleBackColor = True
        '
        'cbOut2
        '
        Me.cbOut2.AutoSize = True
        Me.cbOut2.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut2.Location = New System.Drawing.Point(41, 13)
        Me.cbOut2.Name = "cbOut2"
        Me.cbOut2.Size = New System.Drawing.Size(15, 30)
        Me.cbOut2.TabIndex = 19
        Me.cbOut2.Text = "1"
        Me.cbOut2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut2.UseVisualStyleBackColor = True
        '
        'pbIn16
        '
        Me.pbIn16.Location = New System.Drawing.Point(401, 47)
        Me.pbIn16.Name = "pbIn16"
        Me.pbIn16.Size = New System.Drawing.Size(20, 20)
        Me.pbIn16.TabIndex = 18
        Me.pbIn16.TabStop = False
        '
        'pbIn15
        '
        Me.pbIn15.Location = New System.Drawing.Point(375, 47)
        Me.pbIn15.Name = "pbIn15"
        Me.pbIn15.Size = New System.Drawing.Size(20, 20)
        Me.pbIn15.TabIndex = 17
        Me.pbIn15.TabStop = False
        '
        'pbIn14
        '
        Me.pbIn14.Location = New System.Drawing.Point(349, 47)
        Me.pbIn14.Name = "pbIn14"
        Me.pbIn14.Size = New System.Drawing.Size(20, 20)
        Me.pbIn14.TabIndex = 16
        Me.pbIn14.TabStop = False
        '
        'pbIn13
        '
        Me.pbIn13.Location = New System.Drawing.Point(323, 47)
        Me.pbIn13.Name = "pbIn13"
        Me.pbIn13.Size = New System.Drawing.Size(20, 20)
        Me.pbIn13.TabIndex = 15
        Me.pbIn13.TabStop = False
        '
        'pbIn12
        '
        Me.pbIn12.Location = New System.Drawing.Point(297, 47)
        Me.pbIn12.Name = "pbIn12"
        Me.pbIn12.Size = New System.Drawing.Size(20, 20)
        Me.pbIn12.TabIndex = 14
        Me.pbIn12.TabStop = False
        '
        'pbIn11
        '
        Me.pbIn11.Location = New System.Drawing.Point(271, 47)
        Me.pbIn11.Name = "pbIn11"
        Me.pbIn11.Size = New System.Drawing.Size(20, 20)
        Me.pbIn11.TabIndex = 13
        Me.pbIn11.TabStop = False
        '
        'pbIn10
        '
        Me.pbIn10.Location = New System.Drawing.Point(245, 47)
        Me.pbIn10.Name = "pbIn10"
        Me.pbIn10.Size = New System.Drawing.Size(20, 20)
        Me.pbIn10.TabIndex = 12
        Me.pbIn10.TabStop = False
        '
        'pbIn9
        '
        Me.pbIn9.Location = New System.Drawing.Point(220, 47)
        Me.pbIn9.Name = "pbIn9"
        Me.pbIn9.Size = New System.Drawing.Size(20, 20)
        Me.pbIn9.TabIndex = 11
        Me.pbIn9.TabStop = False
        '
        'pbIn8
        '
        Me.pbIn8.Location = New System.Drawing.Point(194, 47)
        Me.pbIn8.Name = "pbIn8"
        Me.pbIn8.Size = New System.Drawing.Size(20, 20)
        Me.pbIn8.TabIndex = 10
        Me.pbIn8.TabStop = False
        '
        'pbIn7
        '
        Me.pbIn7.Location = New System.Drawing.Point(168, 47)
        Me.pbIn7.Name = "pbIn7"
        Me.pbIn7.Size = New System.Drawing.Size(20, 20)
        Me.pbIn7.TabIndex = 9
        Me.pbIn7.TabStop = False
        '
        'pbIn6
        '
        Me.pbIn6.Location = New System.Drawing.Point(142, 47)
        Me.pbIn6.Name = "pbIn6"
        Me.pbIn6.Size = New System.Drawing.Size(20, 20)
        Me.pbIn6.TabIndex = 8
        Me.pbIn6.TabStop = False
        '
        'pbIn5
        '
        Me.pbIn5.Location = New System.Drawing.Point(116, 47)
        Me.pbIn5.Name = "pbIn5"
        Me.pbIn5.Size = New System.Drawing.Size(20, 20)
        Me.pbIn5.TabIndex = 7
        Me.pbIn5.TabStop = False
        '
        'pbIn4
        '
        Me.pbIn4.Location = New System.Drawing.Point(90, 47)
        Me.pbIn4.Name = "pbIn4"
        Me.pbIn4.Size = New System.Drawing.Size(20, 20)
        Me.pbIn4.TabIndex = 6
        Me.pbIn4.TabStop = False
        '
        'pbIn3
        '
        Me.pbIn3.Location = New System.Drawing.Point(64, 47)
        Me.pbIn3.Name = "pbIn3"
        Me.pbIn3.Size = New System.Drawing.Size(20, 20)
        Me.pbIn3.TabIndex = 5
        Me.pbIn3.TabStop = False
        '
        'pbIn2
        '
        Me.pbIn2.Location = New System.Drawing.Point(38, 47)
        Me.pbIn2.Name = "pbIn2"
        Me.pbIn2.Size = New System.Drawing.Size(20, 20)
        Me.pbIn2.TabIndex = 4
        Me.pbIn2.TabStop = False
        '
        'cbOut1
        '
        Me.cbOut1.AutoSize = True
        Me.cbOut1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cbOut1.Location = New System.Drawing.Point(15, 13)
        Me.cbOut1.Name = "cbOut1"
        Me.cbOut1.Size = New System.Drawing.Size(15, 30)
        Me.cbOut1.TabIndex = 3
        Me.cbOut1.Text = "0"
        Me.cbOut1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbOut1.UseVisualStyleBackColor = True
        '
        'pbIn1
        '
        Me.pbIn1.Location = New System.Drawing.Point(12, 47)
        Me.pbIn1.Name = "pbIn1"
        Me.pbIn1.Size = New System.Drawing.Size(20, 20)
        Me.pbIn1.TabIndex = 2
        Me.pbIn1.TabStop = False
        '
        'frmAO
        '
        Me.frmAO.Controls.Add(Me.group123)
        Me.frmAO.Controls.Add(Me.Frame2)
        Me.frmAO.Location = New System.Drawing.Point(445, 12)
        Me.frmAO.Name = "frmAO"
        Me.frmAO.Size = New System.Drawing.Size(279, 169)
        Me.frmAO.TabIndex = 11
        Me.frmAO.TabStop = False
        Me.frmAO.Text = "Analog Output"
        '
        'group123
        '
        Me.group123.Controls.Add(Me.cmdAOCH1)
        Me.group123.Controls.Add(Me.GroupBox3)
        Me.group123.Controls.Add(Me.lblDACH1Type)
        Me.group123.Controls.Add(Me.tbxAOCH1Val)
        Me.group123.Location = New System.Drawing.Point(6, 100)
        Me.group123.Name = "group123"
        Me.group123.Size = New System.Drawing.Size(265, 63)
        Me.group123.TabIndex = 1
        Me.group123.TabStop = False
        Me.group123.Text = "Channel 1"
        '
        'cmdAOCH1
        '
        Me.cmdAOCH1.Location = New System.Drawing.Point(180, 23)
        Me.cmdAOCH1.Name = "cmdAOCH1"
        Me.cmdAOCH1.Size = New System.Drawing.Size(74, 26)
        Me.cmdAOCH1.TabIndex = 16
        Me.cmdAOCH1.Text = "Output DC"
        Me.cmdAOCH1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optDA1Vol)
        Me.GroupBox3.Controls.Add(Me.optDA1hex)
        Me.GroupBox3.Location = New System.Drawing.Point(106, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(68, 49)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        '
        'optDA1Vol
        '
        Me.optDA1Vol.AutoSize = True
        Me.optDA1Vol.Location = New System.Drawing.Point(6, 29)
        Me.optDA1Vol.Name = "optDA1Vol"
        Me.optDA1Vol.Size = New System.Drawing.Size(59, 16)
        Me.optDA1Vol.TabIndex = 1
        Me.optDA1Vol.Text = "Voltage"
        Me.optDA1Vol.UseVisualStyleBackColor = True
        '
        'optDA1hex
        '
        Me.optDA1hex.AutoSize = True
        Me.optDA1hex.Checked = True
        Me.optDA1hex.Location = New System.Drawing.Point(6, 11)
        Me.optDA1hex.Name = "optDA1hex"
        Me.optDA1hex.Size = New System.Drawing.Size(46, 16)
        Me.optDA1hex.TabIndex = 0
        Me.optDA1hex.TabStop = True
        Me.optDA1hex.Text = "HEX"
        Me.optDA1hex.UseVisualStyleBackColor = True
        '
        'lblDACH1Type
        '
        Me.lblDACH1Type.AutoSize = True
        Me.lblDACH1Type.Location = New System.Drawing.Point(71, 30)
        Me.lblDACH1Type.Name = "lblDACH1Type"
        Me.lblDACH1Type.Size = New System.Drawing.Size(28, 12)
        Me.lblDACH1Type.TabIndex = 15
        Me.lblDACH1Type.Text = "HEX"
        '
        'tbxAOCH1Val
        '
        Me.tbxAOCH1Val.BackColor = System.Drawing.Color.Aquamarine
        Me.tbxAOCH1Val.Location = New System.Drawing.Point(10, 25)
        Me.tbxAOCH1Val.Name = "tbxAOCH1Val"
        Me.tbxAOCH1Val.Size = New System.Drawing.Size(56, 22)
        Me.tbxAOCH1Val.TabIndex = 14
        Me.tbxAOCH1Val.Text = "0"
        Me.tbxAOCH1Val.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.cmdAOStop)
        Me.Frame2.Controls.Add(Me.cmdAOCH0)
        Me.Frame2.Controls.Add(Me.GroupBox2)
        Me.Frame2.Controls.Add(Me.frmDatatype)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.tbxAOfreq)
        Me.Frame2.Controls.Add(Me.lblDACH0Type)
        Me.Frame2.Controls.Add(Me.tbxAOCH0Val)
        Me.Frame2.Location = New System.Drawing.Point(6, 14)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(265, 82)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Channel 0"
        '
        'cmdAOStop
        '
        Me.cmdAOStop.Location = New System.Drawing.Point(179, 59)
        Me.cmdAOStop.Name = "cmdAOStop"
        Me.cmdAOStop.Size = New System.Drawing.Size(74, 21)
        Me.cmdAOStop.TabIndex = 15
        Me.cmdAOStop.Text = "Stop"
        Me.cmdAOStop.UseVisualStyleBackColor = True
        '
        'cmdAOCH0
        '
        Me.cmdAOCH0.Location = New System.Drawing.Point(105, 59)
        Me.cmdAOCH0.Name = "cmdAOCH0"
        Me.cmdAOCH0.Size = New System.Drawing.Size(68, 21)
        Me.cmdAOCH0.TabIndex = 14
        Me.cmdAOCH0.Text = "Output"
        Me.cmdAOCH0.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optSin)
        Me.GroupBox2.Controls.Add(Me.optDC)
        Me.GroupBox2.Location = New System.Drawing.Point(179, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(75, 49)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        '
        'optSin
        '
        Me.optSin.AutoSize = True
        Me.optSin.Location = New System.Drawing.Point(6, 29)
        Me.optSin.Name = "optSin"
        Me.optSin.Size = New System.Drawing.Size(68, 16)
        Me.optSin.TabIndex = 1
        Me.optSin.Text = "Sin Wave"
        Me.optSin.UseVisualStyleBackColor = True
        '
        'optDC
        '
        Me.optDC.AutoSize = True
        Me.optDC.Checked = True
        Me.optDC.Location = New System.Drawing.Point(6, 11)
        Me.optDC.Name = "optDC"
        Me.optDC.Size = New System.Drawing.Size(39, 16)
        Me.optDC.TabIndex = 0
        Me.optDC.TabStop = True
        Me.optDC.Text = "DC"
        Me.optDC.UseVisualStyleBackColor = True
        '
        'frmDatatype
        '
        Me.frmDatatype.Controls.Add(Me.optDAVol)
        Me.frmDatatype.Controls.Add(Me.optDAhex)
        Me.frmDatatype.Location = New System.Drawing.Point(105, 9)
        Me.frmDatatype.Name = "frmDatatype"
        Me.frmDatatype.Size = New System.Drawing.Size(68, 49)
        Me.frmDatatype.TabIndex = 12
        Me.frmDatatype.TabStop = False
        '
        'optDAVol
        '
        Me.optDAVol.AutoSize = True
        Me.optDAVol.Location = New System.Drawing.Point(6, 29)
        Me.optDAVol.Name = "optDAVol"
        Me.optDAVol.Size = New System.Drawing.Size(59, 16)
        Me.optDAVol.TabIndex = 1
        Me.optDAVol.Text = "Voltage"
        Me.optDAVol.UseVisualStyleBackColor = True
        '
        'optDAhex
        '
        Me.optDAhex.AutoSize = True
        Me.optDAhex.Checked = True
        Me.optDAhex.Location = New System.Drawing.Point(6, 11)
        Me.optDAhex.Name = "optDAhex"
        Me.optDAhex.Size = New System.Drawing.Size(46, 16)
        Me.optDAhex.TabIndex = 0
        Me.optDAhex.TabStop = True
        Me.optDAhex.Text = "HEX"
        Me.optDAhex.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(72, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Hz"
        '
        'tbxAOfreq
        '
        Me.tbxAOfreq.Location = New System.Drawing.Point(10, 43)
        Me.tbxAOfreq.Name = "tbxAOfreq"
        Me.tbxAOfreq.Size = New System.Drawing.Size(56, 22)
        Me.tbxAOfreq.TabIndex = 10
        Me.tbxAOfreq.Text = "10"
        Me.tbxAOfreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDACH0Type
        '
        Me.lblDACH0Type.AutoSize = True
        Me.lblDACH0Type.Location = New System.Drawing.Point(71, 20)
        Me.lblDACH0Type.Name = "lblDACH0Type"
        Me.lblDACH0Type.Size = New System.Drawing.Size(28, 12)
        Me.lblDACH0Type.TabIndex = 9
        Me.lblDACH0Type.Text = "HEX"
        '
        'tbxAOCH0Val
        '
        Me.tbxAOCH0Val.BackColor = System.Drawing.Color.Aquamarine
        Me.tbxAOCH0Val.Location = New System.Drawing.Point(10, 15)
        Me.tbxAOCH0Val.Name = "tbxAOCH0Val"
        Me.tbxAOCH0Val.Size = New System.Drawing.Size(56, 22)
        Me.tbxAOCH0Val.TabIndex = 3
        Me.tbxAOCH0Val.Text = "0"
        Me.tbxAOCH0Val.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'List1
        '
        Me.List1.FormattingEnabled = True
        Me.List1.ItemHeight = 12
        Me.List1.Location = New System.Drawing.Point(545, 15)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(159, 124)
        Me.List1.TabIndex = 12
        '
        'pbxDisplay
        '
        Me.pbxDisplay.BackColor = System.Drawing.Color.LemonChiffon
        Me.pbxDisplay.Location = New System.Drawing.Point(105, 16)
        Me.pbxDisplay.Name = "pbxDisplay"
        Me.pbxDisplay.Size = New System.Drawing.Size(433, 128)
        Me.pbxDisplay.TabIndex = 13
        Me.pbxDisplay.TabStop = False
        '
        'frmAI
        '
        Me.frmAI.Controls.Add(Me.cmdSaveAutozeroVal)
        Me.frmAI.Controls.Add(Me.tbxAutoZeroVal)
        Me.frmAI.Controls.Add(Me.chkAutoZeroEnable)
        Me.frmAI.Controls.Add(Me.frmADType)
        Me.frmAI.Controls.Add(Me.YScale1)
        Me.frmAI.Controls.Add(Me.YScale0)
        Me.frmAI.Controls.Add(Me.Label5)
        Me.frmAI.Controls.Add(Me.Label3)
        Me.frmAI.Controls.Add(Me.cmdAITrigger)
        Me.frmAI.Controls.Add(Me.List1)
        Me.frmAI.Controls.Add(Me.pbxDisplay)
        Me.frmAI.Controls.Add(Me.Label1)
        Me.frmAI.Controls.Add(Me.cbxAICfgCode)
        Me.frmAI.Controls.Add(Me.cbxAICh)
        Me.frmAI.Controls.Add(Me.cbxAIRate)
        Me.frmAI.Controls.Add(Me.tbxDataNum)
        Me.frmAI.Location = New System.Drawing.Point(12, 181)
        Me.frmAI.Name = "frmAI"
        Me.frmAI.Size = New System.Drawing.Size(710, 204)
        Me.frmAI.TabIndex = 14
        Me.frmAI.TabStop = False
        Me.frmAI.Text = "Analog Input"
        '
        'cmdSaveAutozeroVal
        '
        Me.cmdSaveAutozeroVal.Location = New System.Drawing.Point(411, 173)
        Me.cmdSaveAutozeroVal.Name = "cmdSaveAutozeroVal"
        Me.cmdSaveAutozeroVal.Size = New System.Drawing.Size(118, 29)
        Me.cmdSaveAutozeroVal.TabIndex = 22
        Me.cmdSaveAutozeroVal.Text = "SAVE AutoZero"
        Me.cmdSaveAutozeroVal.UseVisualStyleBackColor = True
        '
        'tbxAutoZeroVal
        '
        Me.tbxAutoZeroVal.BackColor = System.Drawing.Color.Aquamarine
        Me.tbxAutoZeroVal.Location = New System.Drawing.Point(311, 177)
        Me.tbxAutoZeroVal.Name = "tbxAutoZeroVal"
        Me.tbxAutoZeroVal.Size = New System.Drawing.Size(94, 22)
        Me.tbxAutoZeroVal.TabIndex = 21
        Me.tbxAutoZeroVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAutoZeroEnable
        '
        Me.chkAutoZeroEnable.AutoSize = True
        Me.chkAutoZeroEnable.Location = New System.Drawing.Point(10, 181)
        Me.chkAutoZeroEnable.Name = "chkAutoZeroEnable"
        Me.chkAutoZeroEnable.Size = New System.Drawing.Size(231, 16)
        Me.chkAutoZeroEnable.TabIndex = 20
        Me.chkAutoZeroEnable.Text = "Enable AutoZero Mode(Only for Load Cell)"
        Me.chkAutoZeroEnable.UseVisualStyleBackColor = True
        '
        'frmADType
        '
        Me.frmADType.Controls.Add(Me.optAIFloat)
        Me.frmADType.Controls.Add(Me.optAIHex)
        Me.frmADType.Location = New System.Drawing.Point(6, 49)
        Me.frmADType.Name = "frmADType"
        Me.frmADType.Size = New System.Drawing.Size(70, 67)
        Me.frmADType.TabIndex = 19
        Me.frmADType.TabStop = False
        Me.frmADType.Text = "DataType"
        '
        'optAIFloat
        '
        Me.optAIFloat.AutoSize = True
        Me.optAIFloat.Checked = True
        Me.optAIFloat.Location = New System.Drawing.Point(8, 38)
        Me.optAIFloat.Name = "optAIFloat"
        Me.optAIFloat.Size = New System.Drawing.Size(59, 16)
        Me.optAIFloat.TabIndex = 3
        Me.optAIFloat.TabStop = True
        Me.optAIFloat.Text = "Voltage"
        Me.optAIFloat.UseVisualStyleBackColor = True
        '
        'optAIHex
        '
        Me.optAIHex.AutoSize = True
        Me.optAIHex.Location = New System.Drawing.Point(8, 20)
        Me.optAIHex.Name = "optAIHex"
        Me.optAIHex.Size = New System.Drawing.Size(46, 16)
        Me.optAIHex.TabIndex = 2
        Me.optAIHex.Text = "HEX"
        Me.optAIHex.UseVisualStyleBackColor = True
        '
        'YScale1
        '
        Me.YScale1.BackColor = System.Drawing.Color.Aquamarine
        Me.YScale1.Location = New System.Drawing.Point(6, 122)
        Me.YScale1.Name = "YScale1"
        Me.YScale1.Size = New System.Drawing.Size(70, 22)
        Me.YScale1.TabIndex = 18
        Me.YScale1.Text = "-5"
        Me.YScale1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'YScale0
        '
        Me.YScale0.BackColor = System.Drawing.Color.Aquamarine
        Me.YScale0.Location = New System.Drawing.Point(6, 21)
        Me.YScale0.Name = "YScale0"
        Me.YScale0.Size = New System.Drawing.Size(70, 22)
        Me.YScale0.TabIndex = 17
        Me.YScale0.Text = "5"
        Me.YScale0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Channel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(179, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 12)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Rate"
        '
        'cmdAITrigger
        '
        Me.cmdAITrigger.Location = New System.Drawing.Point(544, 146)
        Me.cmdAITrigger.Name = "cmdAITrigger"
        Me.cmdAITrigger.Size = New System.Drawing.Size(159, 27)
        Me.cmdAITrigger.TabIndex = 14
        Me.cmdAITrigger.Text = "&Trigger"
        Me.cmdAITrigger.UseVisualStyleBackColor = True
        '
        'frm_Diag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 391)
        Me.Controls.Add(Me.frmAI)
        Me.Controls.Add(Me.frmAO)
        Me.Controls.Add(Me.gbxIO)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdExit)
        Me.Name = "frm_Diag"
        Me.Text = "UniDAQ Digital I/O By Card ID With Same Card Demo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbxIO.ResumeLayout(False)
        Me.gbxIO.PerformLayout()
        CType(Me.pbIn16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIn1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAO.ResumeLayout(False)
        Me.group123.ResumeLayout(False)
        Me.group123.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.frmDatatype.ResumeLayout(False)
        Me.frmDatatype.PerformLayout()
        CType(Me.pbxDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAI.ResumeLayout(False)
        Me.frmAI.PerformLayout()
        Me.frmADType.ResumeLayout(False)
        Me.frmADType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdActive As System.Windows.Forms.Button
    Friend WithEvents tbxDataNum As System.Windows.Forms.TextBox
    Friend WithEvents cbxBoardNo As System.Windows.Forms.ComboBox
    Friend WithEvents cbxAICh As System.Windows.Forms.ComboBox
    Friend WithEvents cbxAIRate As System.Windows.Forms.ComboBox
    Friend WithEvents cbxAICfgCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tmrDI As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbxIO As System.Windows.Forms.GroupBox
    Friend WithEvents pbIn1 As System.Windows.Forms.PictureBox
    Friend WithEvents cbOut1 As System.Windows.Forms.CheckBox
    Friend WithEvents pbIn3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn16 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn15 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn14 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn13 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn12 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn11 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn10 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn8 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn6 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn5 As System.Windows.Forms.PictureBox
    Friend WithEvents pbIn4 As System.Windows.Forms.PictureBox
    Friend WithEvents cbOut2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut16 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut15 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut14 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut13 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut12 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut10 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOut9 As System.Windows.Forms.CheckBox
    Friend WithEvents frmAO As System.Windows.Forms.GroupBox
    Friend WithEvents group123 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbxAOfreq As System.Windows.Forms.TextBox
    Friend WithEvents lblDACH0Type As System.Windows.Forms.Label
    Friend WithEvents tbxAOCH0Val As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents frmDatatype As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optSin As System.Windows.Forms.RadioButton
    Friend WithEvents optDC As System.Windows.Forms.RadioButton
    Friend WithEvents optDAVol As System.Windows.Forms.RadioButton
    Friend WithEvents optDAhex As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optDA1Vol As System.Windows.Forms.RadioButton
    Friend WithEvents optDA1hex As System.Windows.Forms.RadioButton
    Friend WithEvents lblDACH1Type As System.Windows.Forms.Label
    Friend WithEvents tbxAOCH1Val As System.Windows.Forms.TextBox
    Friend WithEvents cmdAOCH1 As System.Windows.Forms.Button
    Friend WithEvents cmdAOStop As System.Windows.Forms.Button
    Friend WithEvents cmdAOCH0 As System.Windows.Forms.Button
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents pbxDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents frmAI As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAITrigger As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frmADType As System.Windows.Forms.GroupBox
    Friend WithEvents YScale1 As System.Windows.Forms.TextBox
    Friend WithEvents YScale0 As System.Windows.Forms.TextBox
    Friend WithEvents optAIFloat As System.Windows.Forms.RadioButton
    Friend WithEvents optAIHex As System.Windows.Forms.RadioButton
    Friend WithEvents tbxAutoZeroVal As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoZeroEnable As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSaveAutozeroVal As System.Windows.Forms.Button
End Class
End Namespace
