/*
 * Runs a diagnostic panel for PCIELM4 boards through the PCIELM4_DLL calls: loading the form
 * starts the driver, lists each board and picks the first one, which configures both analog
 * outputs and fills the analog input channel list. ACTIVE starts a timer that polls the 16 digital
 * inputs into coloured boxes and lets the 16 output checkboxes write the whole output port on each
 * click. Channel 0 analog output writes a DC value or starts a 500-point sine waveform until Stop,
 * while channel 1 writes DC only. Trigger polls a block of analog input samples, converts them,
 * lists them and draws them. The handlers share form fields: wBoardNo is overwritten by several of
 * them, and fRangeMax/fRangeMin set by the channel and range combos feed the input conversion, the
 * plot and the sine codes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Collections;

namespace DIO
{





	public class frm_Diag : System.Windows.Forms.Form
	{
        /// <summary>
        /// One entry per possible board, filled by PCIELM4_GetCardInfo at load and indexed by the
        /// board combo's SelectedIndex, so the combo index must equal the board number.
        /// </summary>
        private PCIELM4_Ns.PCIELM4_DLL.PCIELM4_CARD_INFO[] sCardInfo = new PCIELM4_Ns.PCIELM4_DLL.PCIELM4_CARD_INFO[PCIELM4_Ns.PCIELM4_DLL.MAX_BOARD_NUMBER];
		private PCIELM4_Ns.PCIELM4_DLL.PCIELM4_DEVICE_INFO[] sDevInfo = new PCIELM4_Ns.PCIELM4_DLL.PCIELM4_DEVICE_INFO[PCIELM4_Ns.PCIELM4_DLL.MAX_BOARD_NUMBER];
				
		ushort wTotalBoards;
		ushort wRtn;
		/// <summary>
		/// Board number used by every driver call, refreshed from the combo in several handlers;
		/// the DI timer and the AO handlers use whatever value was stored last.
		/// </summary>
		ushort wBoardNo;
		/// <summary>
		/// Number of input samples per trigger, kept between 1 and lBuf.Length (1000) by
		/// tbxDataNum_TextChanged.
		/// </summary>
		uint dwDataNum;
		ushort wChannel;
		ushort wConfig;
		uint lAIRate;
		/// <summary>
		/// Display gain: 1000 for load-cell channels 0 to 3 and 1 for the rest; every plotted
		/// sample is multiplied by it.
		/// </summary>
		ushort iGain;
		/// <summary>
		/// Current input range limits, set by the range and channel combos; also read by the hex
		/// sine code as its output scale.
		/// </summary>
		float fRangeMax, fRangeMin;

		// ArrayList Group
		
		ArrayList mpbo=new System.Collections.ArrayList();
		ArrayList mpbi=new System.Collections.ArrayList();
	 	/// <summary>
	 	/// Holds the two Y-axis textboxes: index 0 is the top limit and index 1 the bottom limit.
	 	/// </summary>
	 	ArrayList YScale=new ArrayList();

		float[] YS=new float[2];

		/// <summary>
		/// Raw sample buffer (hex mode) and converted samples; their length of 1000 is the cap on
		/// dwDataNum.
		/// </summary>
		uint[] lBuf=new uint[1000];
		double[]fBuf=new double[1000];

		public frm_Diag()
		{

			InitializeComponent();
		}


		#region Windows Forms Designer generated code

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		private System.ComponentModel.IContainer components;
		internal System.Windows.Forms.GroupBox frmAI;
		internal System.Windows.Forms.Button cmdSaveAutozeroVal;
		internal System.Windows.Forms.TextBox tbxAutoZeroVal;
		internal System.Windows.Forms.CheckBox chkAutoZeroEnable;
		internal System.Windows.Forms.GroupBox frmADType;
		internal System.Windows.Forms.RadioButton optAIFloat;
		internal System.Windows.Forms.RadioButton optAIHex;
		internal System.Windows.Forms.TextBox yscale1;
		internal System.Windows.Forms.TextBox yscale0;
		internal System.Windows.Forms.Label Label5;
		internal System.Windows.Forms.Label Label3;
		internal System.Windows.Forms.Button cmdAITrigger;
		internal System.Windows.Forms.ListBox List1;
		internal System.Windows.Forms.PictureBox pbxDisplay;
		internal System.Windows.Forms.Label Label1;
		internal System.Windows.Forms.ComboBox cbxAICfgCode;
		internal System.Windows.Forms.ComboBox cbxAICh;
		internal System.Windows.Forms.ComboBox cbxAIRate;
		internal System.Windows.Forms.TextBox tbxDataNum;
		internal System.Windows.Forms.GroupBox frmAO;
		internal System.Windows.Forms.GroupBox group123;
		internal System.Windows.Forms.Button cmdAOCH1;
		internal System.Windows.Forms.GroupBox GroupBox3;
		internal System.Windows.Forms.RadioButton optDA1Vol;
		internal System.Windows.Forms.RadioButton optDA1hex;
		internal System.Windows.Forms.Label lblDACH1Type;
		internal System.Windows.Forms.TextBox tbxAOCH1Val;
		internal System.Windows.Forms.GroupBox Frame2;
		internal System.Windows.Forms.Button cmdAOStop;
		internal System.Windows.Forms.Button cmdAOCH0;
		internal System.Windows.Forms.GroupBox GroupBox2;
		internal System.Windows.Forms.RadioButton optSin;
		internal System.Windows.Forms.RadioButton optDC;
		internal System.Windows.Forms.GroupBox frmDatatype;
		internal System.Windows.Forms.RadioButton optDAVol;
		internal System.Windows.Forms.RadioButton optDAhex;
		internal System.Windows.Forms.Label Label4;
		internal System.Windows.Forms.TextBox tbxAOfreq;
		internal System.Windows.Forms.Label lblDACH0Type;
		internal System.Windows.Forms.TextBox tbxAOCH0Val;
		internal System.Windows.Forms.GroupBox gbxIO;
		internal System.Windows.Forms.PictureBox pbin16;
		internal System.Windows.Forms.PictureBox pbin15;
		internal System.Windows.Forms.PictureBox pbin14;
		internal System.Windows.Forms.PictureBox pbin13;
		internal System.Windows.Forms.PictureBox pbin12;
		internal System.Windows.Forms.PictureBox pbin11;
		internal System.Windows.Forms.PictureBox pbin10;
		internal System.Windows.Forms.PictureBox pbin9;
		internal System.Windows.Forms.PictureBox pbin8;
		internal System.Windows.Forms.PictureBox pbin7;
		internal System.Windows.Forms.PictureBox pbin6;
		internal System.Windows.Forms.PictureBox pbin5;
		internal System.Windows.Forms.PictureBox pbin4;
		internal System.Windows.Forms.PictureBox pbin3;
		internal System.Windows.Forms.PictureBox pbin2;
		internal System.Windows.Forms.PictureBox pbin1;
		internal System.Windows.Forms.Button cmdActive;
		internal System.Windows.Forms.GroupBox GroupBox1;
		internal System.Windows.Forms.Label Label2;
		internal System.Windows.Forms.ComboBox cbxBoardNo;
		internal System.Windows.Forms.Button cmdExit;
		internal System.Windows.Forms.CheckBox cbout16;
		internal System.Windows.Forms.CheckBox cbout15;
		internal System.Windows.Forms.CheckBox cbout14;
		internal System.Windows.Forms.CheckBox cbout13;
		internal System.Windows.Forms.CheckBox cbout12;
		internal System.Windows.Forms.CheckBox cbout11;
		internal System.Windows.Forms.CheckBox cbout10;
		internal System.Windows.Forms.CheckBox cbout9;
		internal System.Windows.Forms.CheckBox cbout8;
		internal System.Windows.Forms.CheckBox cbout7;
		internal System.Windows.Forms.CheckBox cbout6;
		internal System.Windows.Forms.CheckBox cbout5;
		internal System.Windows.Forms.CheckBox cbout4;
		internal System.Windows.Forms.CheckBox cbout3;
		internal System.Windows.Forms.CheckBox cbout2;
		internal System.Windows.Forms.CheckBox cbout1;
		/// <summary>
		/// No Interval is set in the designer, so the DI poll runs at the Timer default of 100 ms.
		/// </summary>
		private System.Windows.Forms.Timer tmrDI;

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.frmAI = new System.Windows.Forms.GroupBox();
			this.cmdSaveAutozeroVal = new System.Windows.Forms.Button();
			this.tbxAutoZeroVal = new System.Windows.Forms.TextBox();
			this.chkAutoZeroEnable = new System.Windows.Forms.CheckBox();
			this.frmADType = new System.Windows.Forms.GroupBox();
			this.optAIFloat = new System.Windows.Forms.RadioButton();
			this.optAIHex = new System.Windows.Forms.RadioButton();
			this.yscale1 = new System.Windows.Forms.TextBox();
			this.yscale0 = new System.Windows.Forms.TextBox();
			this.Label5 = new System.Windows.Forms.Label();
			this.Label3 = new System.Windows.Forms.Label();
			this.cmdAITrigger = new System.Windows.Forms.Button();
			this.List1 = new System.Windows.Forms.ListBox();
			this.pbxDisplay = new System.Windows.Forms.PictureBox();
			this.Label1 = new System.Windows.Forms.Label();
			this.cbxAICfgCode = new System.Windows.Forms.ComboBox();
			this.cbxAICh = new System.Windows.Forms.ComboBox();
			this.cbxAIRate = new System.Windows.Forms.ComboBox();
			this.tbxDataNum = new System.Windows.Forms.TextBox();
			this.frmAO = new System.Windows.Forms.GroupBox();
			this.group123 = new System.Windows.Forms.GroupBox();
			this.cmdAOCH1 = new System.Windows.Forms.Button();
			this.GroupBox3 = new System.Windows.Forms.GroupBox();
			this.optDA1Vol = new System.Windows.Forms.RadioButton();
			this.optDA1hex = new System.Windows.Forms.RadioButton();
			this.lblDACH1Type = new System.Windows.Forms.Label();
			this.tbxAOCH1Val = new System.Windows.Forms.TextBox();
			this.Frame2 = new System.Windows.Forms.GroupBox();
			this.cmdAOStop = new System.Windows.Forms.Button();
			this.cmdAOCH0 = new System.Windows.Forms.Button();
			this.GroupBox2 = new System.Windows.Forms.GroupBox();
			this.optSin = new System.Windows.Forms.RadioButton();
			this.optDC = new System.Windows.Forms.RadioButton();
			this.frmDatatype = new System.Windows.Forms.GroupBox();
			this.optDAVol = new System.Windows.Forms.RadioButton();
			this.optDAhex = new System.Windows.Forms.RadioButton();
			this.Label4 = new System.Windows.Forms.Label();
			this.tbxAOfreq = new System.Windows.Forms.TextBox();
			this.lblDACH0Type = new System.Windows.Forms.Label();
			this.tbxAOCH0Val = new System.Windows.Forms.TextBox();
			this.gbxIO = new System.Windows.Forms.GroupBox();
			this.cbout16 = new System.Windows.Forms.CheckBox();
			this.cbout15 = new System.Windows.Forms.CheckBox();
			this.cbout14 = new System.Windows.Forms.CheckBox();
			this.cbout13 = new System.Windows.Forms.CheckBox();
			this.cbout12 = new System.Windows.Forms.CheckBox();
			this.cbout1 = new System.Windows.Forms.CheckBox();
			this.cbout11 = new System.Windows.Forms.CheckBox();
			this.cbout10 = new System.Windows.Forms.CheckBox();
			this.cbout9 = new System.Windows.Forms.CheckBox();
			this.cbout8 = new System.Windows.Forms.CheckBox();
			this.cbout7 = new System.Windows.Forms.CheckBox();
			this.cbout6 = new System.Windows.Forms.CheckBox();
			this.cbout5 = new System.Windows.Forms.CheckBox();
			this.cbout4 = new System.Windows.Forms.CheckBox();
			this.cbout3 = new System.Windows.Forms.CheckBox();
			this.cbout2 = new System.Windows.Forms.CheckBox();
			this.pbin16 = new System.Windows.Forms.PictureBox();
			this.pbin15 = new System.Windows.Forms.PictureBox();
			this.pbin14 = new System.Windows.Forms.PictureBox();
			this.pbin13 = new System.Windows.Forms.PictureBox();
			this.pbin12 = new System.Windows.Forms.PictureBox();
			this.pbin11 = new System.Windows.Forms.PictureBox();
			this.pbin10 = new System.Windows.Forms.PictureBox();
			this.pbin9 = new System.Windows.Forms.PictureBox();
			this.pbin8 = new System.Windows.Forms.PictureBox();
			this.pbin7 = new System.Windows.Forms.PictureBox();
			this.pbin6 = new System.Windows.Forms.PictureBox();
			this.pbin5 = new System.Windows.Forms.PictureBox();
			this.pbin4 = new System.Windows.Forms.PictureBox();
			this.pbin3 = new System.Windows.Forms.PictureBox();
			this.pbin2 = new System.Windows.Forms.PictureBox();
			this.pbin1 = new System.Windows.Forms.PictureBox();
			this.cmdActive = new System.Windows.Forms.Button();
			this.GroupBox1 = new System.Windows.Forms.GroupBox();
			this.Label2 = new System.Windows.Forms.Label();
			this.cbxBoardNo = new System.Windows.Forms.ComboBox();
			this.cmdExit = new System.Windows.Forms.Button();
			this.tmrDI = new System.Windows.Forms.Timer(this.components);
			this.frmAI.SuspendLayout();
			this.frmADType.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbxDisplay)).BeginInit();
			this.frmAO.SuspendLayout();
			this.group123.SuspendLayout();
			this.GroupBox3.SuspendLayout();
			this.Frame2.SuspendLayout();
			this.GroupBox2.SuspendLayout();
			this.frmDatatype.SuspendLayout();
			this.gbxIO.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbin16)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin15)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin14)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin13)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin12)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin11)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin10)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin9)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin8)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin7)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin6)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin5)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin4)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin3)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin1)).BeginInit();
			this.GroupBox1.SuspendLayout();
			this.SuspendLayout();
			// 
			// frmAI
			// 
			this.frmAI.Controls.Add(this.cmdSaveAutozeroVal);
			this.frmAI.Controls.Add(this.tbxAutoZeroVal);
			this.frmAI.Controls.Add(this.chkAutoZeroEnable);
			this.frmAI.Controls.Add(this.frmADType);
			this.frmAI.Controls.Add(this.yscale1);
			this.frmAI.Controls.Add(this.yscale0);
			this.frmAI.Controls.Add(this.Label5);
			this.frmAI.Controls.Add(this.Label3);
			this.frmAI.Controls.Add(this.cmdAITrigger);
			this.frmAI.Controls.Add(this.List1);
			this.frmAI.Controls.Add(this.pbxDisplay);
			this.frmAI.Controls.Add(this.Label1);
			this.frmAI.Controls.Add(this.cbxAICfgCode);
			this.frmAI.Controls.Add(this.cbxAICh);
			this.frmAI.Controls.Add(this.cbxAIRate);
			this.frmAI.Controls.Add(this.tbxDataNum);
			this.frmAI.Location = new System.Drawing.Point(7, 177);
			this.frmAI.Name = "frmAI";
			this.frmAI.Size = new System.Drawing.Size(710, 204);
			this.frmAI.TabIndex = 19;
			this.frmAI.TabStop = false;
			this.frmAI.Text = "Analog Input";
			// 
			// cmdSaveAutozeroVal
			// 
			this.cmdSaveAutozeroVal.Location = new System.Drawing.Point(411, 173);
			this.cmdSaveAutozeroVal.Name = "cmdSaveAutozeroVal";
			this.cmdSaveAutozeroVal.Size = new System.Drawing.Size(118, 29);
			this.cmdSaveAutozeroVal.TabIndex = 22;
			this.cmdSaveAutozeroVal.Text = "SAVE AutoZero";
			this.cmdSaveAutozeroVal.UseVisualStyleBackColor = true;
			this.cmdSaveAutozeroVal.Click += new System.EventHandler(this.cmdSaveAutozeroVal_Click);
			// 
			// tbxAutoZeroVal
			// 
			this.tbxAutoZeroVal.BackColor = System.Drawing.Color.Aquamarine;
			this.tbxAutoZeroVal.Location = new System.Drawing.Point(311, 177);
			this.tbxAutoZeroVal.Name = "tbxAutoZeroVal";
			this.tbxAutoZeroVal.Size = new System.Drawing.Size(94, 22);
			this.tbxAutoZeroVal.TabIndex = 21;
			this.tbxAutoZeroVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// chkAutoZeroEnable
			// 
			this.chkAutoZeroEnable.AutoSize = true;
			this.chkAutoZeroEnable.Location = new System.Drawing.Point(10, 181);
			this.chkAutoZeroEnable.Name = "chkAutoZeroEnable";
			this.chkAutoZeroEnable.Size = new System.Drawing.Size(231, 16);
			this.chkAutoZeroEnable.TabIndex = 20;
			this.chkAutoZeroEnable.Text = "Enable AutoZero Mode(Only for Load Cell)";
			this.chkAutoZeroEnable.UseVisualStyleBackColor = true;
			this.chkAutoZeroEnable.CheckedChanged += new System.EventHandler(this.chkAutoZeroEnable_CheckedChanged);
			// 
			// frmADType
			// 
			this.frmADType.Controls.Add(this.optAIFloat);
			this.frmADType.Controls.Add(this.optAIHex);
			this.frmADType.Location = new System.Drawing.Point(6, 49);
			this.frmADType.Name = "frmADType";
			this.frmADType.Size = new System.Drawing.Size(70, 67);
			this.frmADType.TabIndex = 19;
			this.frmADType.TabStop = false;
			this.frmADType.Text = "DataType";
			// 
			// optAIFloat
			// 
			this.optAIFloat.AutoSize = true;
			this.optAIFloat.Checked = true;
			this.optAIFloat.Location = new System.Drawing.Point(8, 38);
			this.optAIFloat.Name = "optAIFloat";
			this.optAIFloat.Size = new System.Drawing.Size(59, 16);
			this.optAIFloat.TabIndex = 3;
			this.optAIFloat.TabStop = true;
			this.optAIFloat.Text = "Voltage";
			this.optAIFloat.UseVisualStyleBackColor = true;
			// 
			// optAIHex
			// 
			this.optAIHex.AutoSize = true;
			this.optAIHex.Location = new System.Drawing.Point(8, 20);
			this.optAIHex.Name = "optAIHex";
			this.optAIHex.Size = new System.Drawing.Size(46, 16);
			this.optAIHex.TabIndex = 2;
			this.optAIHex.Text = "HEX";
			this.optAIHex.UseVisualStyleBackColor = true;
			this.optAIHex.CheckedChanged += new System.EventHandler(this.optAIHex_CheckedChanged);
			// 
			// yscale1
			// 
			this.yscale1.BackColor = System.Drawing.Color.Aquamarine;
			this.yscale1.Location = new System.Drawing.Point(6, 122);
			this.yscale1.Name = "yscale1";
			this.yscale1.Size = new System.Drawing.Size(70, 22);
			this.yscale1.TabIndex = 18;
			this.yscale1.Text = "-5";
			this.yscale1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// yscale0
			// 
			this.yscale0.BackColor = System.Drawing.Color.Aquamarine;
			this.yscale0.Location = new System.Drawing.Point(6, 21);
			this.yscale0.Name = "yscale0";
			this.yscale0.Size = new System.Drawing.Size(70, 22);
			this.yscale0.TabIndex = 17;
			this.yscale0.Text = "5";
			this.yscale0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// Label5
			// 
			this.Label5.AutoSize = true;
			this.Label5.Location = new System.Drawing.Point(10, 154);
			this.Label5.Name = "Label5";
			this.Label5.Size = new System.Drawing.Size(44, 12);
			this.Label5.TabIndex = 16;
			this.Label5.Text = "Channel";
			// 
			// Label3
			// 
			this.Label3.AutoSize = true;
			this.Label3.Location = new System.Drawing.Point(179, 154);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(26, 12);
			this.Label3.TabIndex = 15;
			this.Label3.Text = "Rate";
			// 
			// cmdAITrigger
			// 
			this.cmdAITrigger.Location = new System.Drawing.Point(544, 146);
			this.cmdAITrigger.Name = "cmdAITrigger";
			this.cmdAITrigger.Size = new System.Drawing.Size(159, 27);
			this.cmdAITrigger.TabIndex = 14;
			this.cmdAITrigger.Text = "&Trigger";
			this.cmdAITrigger.UseVisualStyleBackColor = true;
			this.cmdAITrigger.Click += new System.EventHandler(this.cmdAITrigger_Click);
			// 
			// List1
			// 
			this.List1.FormattingEnabled = true;
			this.List1.ItemHeight = 12;
			this.List1.Location = new System.Drawing.Point(545, 15);
			this.List1.Name = "List1";
			this.List1.Size = new System.Drawing.Size(159, 124);
			this.List1.TabIndex = 12;
			// 
			// pbxDisplay
			// 
			this.pbxDisplay.BackColor = System.Drawing.Color.LemonChiffon;
			this.pbxDisplay.Location = new System.Drawing.Point(105, 16);
			this.pbxDisplay.Name = "pbxDisplay";
			this.pbxDisplay.Size = new System.Drawing.Size(433, 128);
			this.pbxDisplay.TabIndex = 13;
			this.pbxDisplay.TabStop = false;
			// 
			// Label1
			// 
			this.Label1.AutoSize = true;
			this.Label1.Location = new System.Drawing.Point(309, 153);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(35, 12);
			this.Label1.TabIndex = 7;
			this.Label1.Text = "Range";
			// 
			// cbxAICfgCode
			// 
			this.cbxAICfgCode.FormattingEnabled = true;
			this.cbxAICfgCode.Items.AddRange(new object[] {
			"00:Bipolar +/-   10.0000(V)",
			"01:Bipolar +/-     5.0000(V)",
			"02:Bipolar +/-     2.5000(V)",
			"03:Bipolar +/-     1.2500(V)",
			"04:Bipolar +/-       227(mV)"});
			this.cbxAICfgCode.Location = new System.Drawing.Point(349, 149);
			this.cbxAICfgCode.Name = "cbxAICfgCode";
			this.cbxAICfgCode.Size = new System.Drawing.Size(122, 20);
			this.cbxAICfgCode.TabIndex = 6;
			this.cbxAICfgCode.Text = "cbxAICfgCode";
			this.cbxAICfgCode.SelectedIndexChanged += new System.EventHandler(this.cbxAICfgCode_SelectedIndexChanged);
			// 
			// cbxAICh
			// 
			this.cbxAICh.FormattingEnabled = true;
			this.cbxAICh.Location = new System.Drawing.Point(58, 150);
			this.cbxAICh.Name = "cbxAICh";
			this.cbxAICh.Size = new System.Drawing.Size(115, 20);
			this.cbxAICh.TabIndex = 4;
			this.cbxAICh.Text = "cbxAICh";
			this.cbxAICh.SelectedIndexChanged += new System.EventHandler(this.cbxAICh_SelectedIndexChanged);
			// 
			// cbxAIRate
			// 
			this.cbxAIRate.FormattingEnabled = true;
			this.cbxAIRate.Items.AddRange(new object[] {
			"0: 15000 Hz",
			"1:   7500 Hz",
			"2:   3750 Hz",
			"3:   1000 Hz",
			"4:     500 Hz",
			"5:       30 Hz",
			"6:       15 Hz"});
			this.cbxAIRate.Location = new System.Drawing.Point(212, 150);
			this.cbxAIRate.Name = "cbxAIRate";
			this.cbxAIRate.Size = new System.Drawing.Size(91, 20);
			this.cbxAIRate.TabIndex = 5;
			this.cbxAIRate.Text = "--Set Rate--";
			this.cbxAIRate.SelectedIndexChanged += new System.EventHandler(this.cbxAIRate_SelectedIndexChanged);
			// 
			// tbxDataNum
			// 
			this.tbxDataNum.BackColor = System.Drawing.Color.Aquamarine;
			this.tbxDataNum.Location = new System.Drawing.Point(482, 149);
			this.tbxDataNum.Name = "tbxDataNum";
			this.tbxDataNum.Size = new System.Drawing.Size(56, 22);
			this.tbxDataNum.TabIndex = 2;
			this.tbxDataNum.Text = "100";
			this.tbxDataNum.TextChanged += new System.EventHandler(this.tbxDataNum_TextChanged);
			// 
			// frmAO
			// 
			this.frmAO.Controls.Add(this.group123);
			this.frmAO.Controls.Add(this.Frame2);
			this.frmAO.Location = new System.Drawing.Point(440, 8);
			this.frmAO.Name = "frmAO";
			this.frmAO.Size = new System.Drawing.Size(279, 169);
			this.frmAO.TabIndex = 18;
			this.frmAO.TabStop = false;
			this.frmAO.Text = "Analog Output";
			// 
			// group123
			// 
			this.group123.Controls.Add(this.cmdAOCH1);
			this.group123.Controls.Add(this.GroupBox3);
			this.group123.Controls.Add(this.lblDACH1Type);
			this.group123.Controls.Add(this.tbxAOCH1Val);
			this.group123.Location = new System.Drawing.Point(6, 100);
			this.group123.Name = "group123";
			this.group123.Size = new System.Drawing.Size(265, 63);
			this.group123.TabIndex = 1;
			this.group123.TabStop = false;
			this.group123.Text = "Channel 1";
			// 
			// cmdAOCH1
			// 
			this.cmdAOCH1.Location = new System.Drawing.Point(180, 23);
			this.cmdAOCH1.Name = "cmdAOCH1";
			this.cmdAOCH1.Size = new System.Drawing.Size(74, 26);
			this.cmdAOCH1.TabIndex = 16;
			this.cmdAOCH1.Text = "Output DC";
			this.cmdAOCH1.UseVisualStyleBackColor = true;
			this.cmdAOCH1.Click += new System.EventHandler(this.cmdAOCH1_Click);
			// 
			// GroupBox3
			// 
			this.GroupBox3.Controls.Add(this.optDA1Vol);
			this.GroupBox3.Controls.Add(this.optDA1hex);
			this.GroupBox3.Location = new System.Drawing.Point(106, 8);
			this.GroupBox3.Name = "GroupBox3";
			this.GroupBox3.Size = new System.Drawing.Size(68, 49);
			this.GroupBox3.TabIndex = 13;
			this.GroupBox3.TabStop = false;
			// 
			// optDA1Vol
			// 
			this.optDA1Vol.AutoSize = true;
			this.optDA1Vol.Location = new System.Drawing.Point(6, 29);
			this.optDA1Vol.Name = "optDA1Vol";
			this.optDA1Vol.Size = new System.Drawing.Size(59, 16);
			this.optDA1Vol.TabIndex = 1;
			this.optDA1Vol.Text = "Voltage";
			this.optDA1Vol.UseVisualStyleBackColor = true;
			this.optDA1Vol.CheckedChanged += new System.EventHandler(this.optDA1Vol_CheckedChanged);
			// 
			// optDA1hex
			// 
			this.optDA1hex.AutoSize = true;
			this.optDA1hex.Checked = true;
			this.optDA1hex.Location = new System.Drawing.Point(6, 11);
			this.optDA1hex.Name = "optDA1hex";
			this.optDA1hex.Size = new System.Drawing.Size(46, 16);
			this.optDA1hex.TabIndex = 0;
			this.optDA1hex.TabStop = true;
			this.optDA1hex.Text = "HEX";
			this.optDA1hex.UseVisualStyleBackColor = true;
			this.optDA1hex.CheckedChanged += new System.EventHandler(this.optDA1hex_CheckedChanged);
			// 
			// lblDACH1Type
			// 
			this.lblDACH1Type.AutoSize = true;
			this.lblDACH1Type.Location = new System.Drawing.Point(71, 30);
			this.lblDACH1Type.Name = "lblDACH1Type";
			this.lblDACH1Type.Size = new System.Drawing.Size(28, 12);
			this.lblDACH1Type.TabIndex = 15;
			this.lblDACH1Type.Text = "HEX";
			// 
			// tbxAOCH1Val
			// 
			this.tbxAOCH1Val.BackColor = System.Drawing.Color.Aquamarine;
			this.tbxAOCH1Val.Location = new System.Drawing.Point(10, 25);
			this.tbxAOCH1Val.Name = "tbxAOCH1Val";
			this.tbxAOCH1Val.Size = new System.Drawing.Size(56, 22);
			this.tbxAOCH1Val.TabIndex = 14;
			this.tbxAOCH1Val.Text = "0";
			this.tbxAOCH1Val.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// Frame2
			// 
			this.Frame2.Controls.Add(this.cmdAOStop);
			this.Frame2.Controls.Add(this.cmdAOCH0);
			this.Frame2.Controls.Add(this.GroupBox2);
			this.Frame2.Controls.Add(this.frmDatatype);
			this.Frame2.Controls.Add(this.Label4);
			this.Frame2.Controls.Add(this.tbxAOfreq);
			this.Frame2.Controls.Add(this.lblDACH0Type);
			this.Frame2.Controls.Add(this.tbxAOCH0Val);
			this.Frame2.Location = new System.Drawing.Point(6, 14);
			this.Frame2.Name = "Frame2";
			this.Frame2.Size = new System.Drawing.Size(265, 82);
			this.Frame2.TabIndex = 0;
			this.Frame2.TabStop = false;
			this.Frame2.Text = "Channel 0";
			// 
			// cmdAOStop
			// 
			this.cmdAOStop.Location = new System.Drawing.Point(179, 59);
			this.cmdAOStop.Name = "cmdAOStop";
			this.cmdAOStop.Size = new System.Drawing.Size(74, 21);
			this.cmdAOStop.TabIndex = 15;
			this.cmdAOStop.Text = "Stop";
			this.cmdAOStop.UseVisualStyleBackColor = true;
			this.cmdAOStop.Click += new System.EventHandler(this.cmdAOStop_Click);
			// 
			// cmdAOCH0
			// 
			this.cmdAOCH0.Location = new System.Drawing.Point(105, 59);
			this.cmdAOCH0.Name = "cmdAOCH0";
			this.cmdAOCH0.Size = new System.Drawing.Size(68, 21);
			this.cmdAOCH0.TabIndex = 14;
			this.cmdAOCH0.Text = "Output";
			this.cmdAOCH0.UseVisualStyleBackColor = true;
			this.cmdAOCH0.Click += new System.EventHandler(this.cmdAOCH0_Click);
			// 
			// GroupBox2
			// 
			this.GroupBox2.Controls.Add(this.optSin);
			this.GroupBox2.Controls.Add(this.optDC);
			this.GroupBox2.Location = new System.Drawing.Point(179, 9);
			this.GroupBox2.Name = "GroupBox2";
			this.GroupBox2.Size = new System.Drawing.Size(75, 49);
			this.GroupBox2.TabIndex = 13;
			this.GroupBox2.TabStop = false;
			// 
			// optSin
			// 
			this.optSin.AutoSize = true;
			this.optSin.Location = new System.Drawing.Point(6, 29);
			this.optSin.Name = "optSin";
			this.optSin.Size = new System.Drawing.Size(68, 16);
			this.optSin.TabIndex = 1;
			this.optSin.Text = "Sin Wave";
			this.optSin.UseVisualStyleBackColor = true;
			this.optSin.CheckedChanged += new System.EventHandler(this.optSin_CheckedChanged);
			// 
			// optDC
			// 
			this.optDC.AutoSize = true;
			this.optDC.Checked = true;
			this.optDC.Location = new System.Drawing.Point(6, 11);
			this.optDC.Name = "optDC";
			this.optDC.Size = new System.Drawing.Size(39, 16);
			this.optDC.TabIndex = 0;
			this.optDC.TabStop = true;
			this.optDC.Text = "DC";
			this.optDC.UseVisualStyleBackColor = true;
			this.optDC.CheckedChanged += new System.EventHandler(this.optDC_CheckedChanged);
			// 
			// frmDatatype
			// 
			this.frmDatatype.Controls.Add(this.optDAVol);
			this.frmDatatype.Controls.Add(this.optDAhex);
			this.frmDatatype.Location = new System.Drawing.Point(105, 9);
			this.frmDatatype.Name = "frmDatatype";
			this.frmDatatype.Size = new System.Drawing.Size(68, 49);
			this.frmDatatype.TabIndex = 12;
			this.frmDatatype.TabStop = false;
			// 
			// optDAVol
			// 
			this.optDAVol.AutoSize = true;
			this.optDAVol.Location = new System.Drawing.Point(6, 29);
			this.optDAVol.Name = "optDAVol";
			this.optDAVol.Size = new System.Drawing.Size(59, 16);
			this.optDAVol.TabIndex = 1;
			this.optDAVol.Text = "Voltage";
			this.optDAVol.UseVisualStyleBackColor = true;
			this.optDAVol.CheckedChanged += new System.EventHandler(this.optDAVol_CheckedChanged);
			// 
			// optDAhex
			// 
			this.optDAhex.AutoSize = true;
			this.optDAhex.Checked = true;
			this.optDAhex.Location = new System.Drawing.Point(6, 11);
			this.optDAhex.Name = "optDAhex";
			this.optDAhex.Size = new System.Drawing.Size(46, 16);
			this.optDAhex.TabIndex = 0;
			this.optDAhex.TabStop = true;
			this.optDAhex.Text = "HEX";
			this.optDAhex.UseVisualStyleBackColor = true;
			this.optDAhex.CheckedChanged += new System.EventHandler(this.optDAhex_CheckedChanged);
			// 
			// Label4
			// 
			this.Label4.AutoSize = true;
			this.Label4.Location = new System.Drawing.Point(72, 46);
			this.Label4.Name = "Label4";
			this.Label4.Size = new System.Drawing.Size(18, 12);
			this.Label4.TabIndex = 11;
			this.Label4.Text = "Hz";
			// 
			// tbxAOfreq
			// 
			this.tbxAOfreq.Location = new System.Drawing.Point(10, 43);
			this.tbxAOfreq.Name = "tbxAOfreq";
			this.tbxAOfreq.Size = new System.Drawing.Size(56, 22);
			this.tbxAOfreq.TabIndex = 10;
			this.tbxAOfreq.Text = "10";
			this.tbxAOfreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// lblDACH0Type
			// 
			this.lblDACH0Type.AutoSize = true;
			this.lblDACH0Type.Location = new System.Drawing.Point(71, 20);
			this.lblDACH0Type.Name = "lblDACH0Type";
			this.lblDACH0Type.Size = new System.Drawing.Size(28, 12);
			this.lblDACH0Type.TabIndex = 9;
			this.lblDACH0Type.Text = "HEX";
			// 
			// tbxAOCH0Val
			// 
			this.tbxAOCH0Val.BackColor = System.Drawing.Color.Aquamarine;
			this.tbxAOCH0Val.Location = new System.Drawing.Point(10, 15);
			this.tbxAOCH0Val.Name = "tbxAOCH0Val";
			this.tbxAOCH0Val.Size = new System.Drawing.Size(56, 22);
			this.tbxAOCH0Val.TabIndex = 3;
			this.tbxAOCH0Val.Text = "0";
			this.tbxAOCH0Val.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			// 
			// gbxIO
			// 
			this.gbxIO.Controls.Add(this.cbout16);
			this.gbxIO.Controls.Add(this.cbout15);
			this.gbxIO.Controls.Add(this.cbout14);
			this.gbxIO.Controls.Add(this.cbout13);
			this.gbxIO.Controls.Add(this.cbout12);
			this.gbxIO.Controls.Add(this.cbout1);
			this.gbxIO.Controls.Add(this.cbout11);
			this.gbxIO.Controls.Add(this.cbout10);
			this.gbxIO.Controls.Add(this.cbout9);
			this.gbxIO.Controls.Add(this.cbout8);
			this.gbxIO.Controls.Add(this.cbout7);
			this.gbxIO.Controls.Add(this.cbout6);
			this.gbxIO.Controls.Add(this.cbout5);
			this.gbxIO.Controls.Add(this.cbout4);
			this.gbxIO.Controls.Add(this.cbout3);
			this.gbxIO.Controls.Add(this.cbout2);
			this.gbxIO.Controls.Add(this.pbin16);
			this.gbxIO.Controls.Add(this.pbin15);
			this.gbxIO.Controls.Add(this.pbin14);
			this.gbxIO.Controls.Add(this.pbin13);
			this.gbxIO.Controls.Add(this.pbin12);
			this.gbxIO.Controls.Add(this.pbin11);
			this.gbxIO.Controls.Add(this.pbin10);
			this.gbxIO.Controls.Add(this.pbin9);
			this.gbxIO.Controls.Add(this.pbin8);
			this.gbxIO.Controls.Add(this.pbin7);
			this.gbxIO.Controls.Add(this.pbin6);
			this.gbxIO.Controls.Add(this.pbin5);
			this.gbxIO.Controls.Add(this.pbin4);
			this.gbxIO.Controls.Add(this.pbin3);
			this.gbxIO.Controls.Add(this.pbin2);
			this.gbxIO.Controls.Add(this.pbin1);
			this.gbxIO.Controls.Add(this.cmdActive);
			this.gbxIO.Location = new System.Drawing.Point(7, 69);
			this.gbxIO.Name = "gbxIO";
			this.gbxIO.Size = new System.Drawing.Size(427, 108);
			this.gbxIO.TabIndex = 17;
			this.gbxIO.TabStop = false;
			this.gbxIO.Text = "Digit Input / Output ";
			// 
			// cbout16
			// 
			this.cbout16.AutoSize = true;
			this.cbout16.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout16.Location = new System.Drawing.Point(401, 12);
			this.cbout16.Name = "cbout16";
			this.cbout16.Size = new System.Drawing.Size(21, 30);
			this.cbout16.TabIndex = 33;
			this.cbout16.Text = "15";
			this.cbout16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout16.UseVisualStyleBackColor = true;
			// 
			// cbout15
			// 
			this.cbout15.AutoSize = true;
			this.cbout15.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout15.Location = new System.Drawing.Point(375, 11);
			this.cbout15.Name = "cbout15";
			this.cbout15.Size = new System.Drawing.Size(21, 30);
			this.cbout15.TabIndex = 32;
			this.cbout15.Text = "14";
			this.cbout15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout15.UseVisualStyleBackColor = true;
			// 
			// cbout14
			// 
			this.cbout14.AutoSize = true;
			this.cbout14.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout14.Location = new System.Drawing.Point(349, 11);
			this.cbout14.Name = "cbout14";
			this.cbout14.Size = new System.Drawing.Size(21, 30);
			this.cbout14.TabIndex = 31;
			this.cbout14.Text = "13";
			this.cbout14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout14.UseVisualStyleBackColor = true;
			// 
			// cbout13
			// 
			this.cbout13.AutoSize = true;
			this.cbout13.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout13.Location = new System.Drawing.Point(323, 11);
			this.cbout13.Name = "cbout13";
			this.cbout13.Size = new System.Drawing.Size(21, 30);
			this.cbout13.TabIndex = 30;
			this.cbout13.Text = "12";
			this.cbout13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout13.UseVisualStyleBackColor = true;
			// 
			// cbout12
			// 
			this.cbout12.AutoSize = true;
			this.cbout12.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout12.Location = new System.Drawing.Point(297, 12);
			this.cbout12.Name = "cbout12";
			this.cbout12.Size = new System.Drawing.Size(21, 30);
			this.cbout12.TabIndex = 29;
			this.cbout12.Text = "11";
			this.cbout12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout12.UseVisualStyleBackColor = true;
			// 
			// cbout1
			// 
			this.cbout1.AutoSize = true;
			this.cbout1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout1.Location = new System.Drawing.Point(15, 12);
			this.cbout1.Name = "cbout1";
			this.cbout1.Size = new System.Drawing.Size(15, 30);
			this.cbout1.TabIndex = 3;
			this.cbout1.Text = "0";
			this.cbout1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout1.UseVisualStyleBackColor = true;
			// 
			// cbout11
			// 
			this.cbout11.AutoSize = true;
			this.cbout11.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout11.Location = new System.Drawing.Point(271, 12);
			this.cbout11.Name = "cbout11";
			this.cbout11.Size = new System.Drawing.Size(21, 30);
			this.cbout11.TabIndex = 28;
			this.cbout11.Text = "10";
			this.cbout11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout11.UseVisualStyleBackColor = true;
			// 
			// cbout10
			// 
			this.cbout10.AutoSize = true;
			this.cbout10.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout10.Location = new System.Drawing.Point(249, 12);
			this.cbout10.Name = "cbout10";
			this.cbout10.Size = new System.Drawing.Size(15, 30);
			this.cbout10.TabIndex = 27;
			this.cbout10.Text = "9";
			this.cbout10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout10.UseVisualStyleBackColor = true;
			// 
			// cbout9
			// 
			this.cbout9.AutoSize = true;
			this.cbout9.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout9.Location = new System.Drawing.Point(223, 12);
			this.cbout9.Name = "cbout9";
			this.cbout9.Size = new System.Drawing.Size(15, 30);
			this.cbout9.TabIndex = 26;
			this.cbout9.Text = "8";
			this.cbout9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout9.UseVisualStyleBackColor = true;
			// 
			// cbout8
			// 
			this.cbout8.AutoSize = true;
			this.cbout8.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout8.Location = new System.Drawing.Point(198, 12);
			this.cbout8.Name = "cbout8";
			this.cbout8.Size = new System.Drawing.Size(15, 30);
			this.cbout8.TabIndex = 25;
			this.cbout8.Text = "7";
			this.cbout8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout8.UseVisualStyleBackColor = true;
			// 
			// cbout7
			// 
			this.cbout7.AutoSize = true;
			this.cbout7.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout7.Location = new System.Drawing.Point(172, 12);
			this.cbout7.Name = "cbout7";
			this.cbout7.Size = new System.Drawing.Size(15, 30);
			this.cbout7.TabIndex = 24;
			this.cbout7.Text = "6";
			this.cbout7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout7.UseVisualStyleBackColor = true;
			// 
			// cbout6
			// 
			this.cbout6.AutoSize = true;
			this.cbout6.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout6.Location = new System.Drawing.Point(145, 12);
			this.cbout6.Name = "cbout6";
			this.cbout6.Size = new System.Drawing.Size(15, 30);
			this.cbout6.TabIndex = 23;
			this.cbout6.Text = "5";
			this.cbout6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout6.UseVisualStyleBackColor = true;
			// 
			// cbout5
			// 
			this.cbout5.AutoSize = true;
			this.cbout5.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout5.Location = new System.Drawing.Point(119, 12);
			this.cbout5.Name = "cbout5";
			this.cbout5.Size = new System.Drawing.Size(15, 30);
			this.cbout5.TabIndex = 22;
			this.cbout5.Text = "4";
			this.cbout5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout5.UseVisualStyleBackColor = true;
			// 
			// cbout4
			// 
			this.cbout4.AutoSize = true;
			this.cbout4.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout4.Location = new System.Drawing.Point(94, 13);
			this.cbout4.Name = "cbout4";
			this.cbout4.Size = new System.Drawing.Size(15, 30);
			this.cbout4.TabIndex = 21;
			this.cbout4.Text = "3";
			this.cbout4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout4.UseVisualStyleBackColor = true;
			// 
			// cbout3
			// 
			this.cbout3.AutoSize = true;
			this.cbout3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout3.Location = new System.Drawing.Point(68, 13);
			this.cbout3.Name = "cbout3";
			this.cbout3.Size = new System.Drawing.Size(15, 30);
			this.cbout3.TabIndex = 20;
			this.cbout3.Text = "2";
			this.cbout3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout3.UseVisualStyleBackColor = true;
			// 
			// cbout2
			// 
			this.cbout2.AutoSize = true;
			this.cbout2.CheckAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.cbout2.Location = new System.Drawing.Point(41, 13);
			this.cbout2.Name = "cbout2";
			this.cbout2.Size = new System.Drawing.Size(15, 30);
			this.cbout2.TabIndex = 19;
			this.cbout2.Text = "1";
			this.cbout2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.cbout2.UseVisualStyleBackColor = true;
			// 
			// pbin16
			// 
			this.pbin16.Location = new System.Drawing.Point(401, 47);
			this.pbin16.Name = "pbin16";
			this.pbin16.Size = new System.Drawing.Size(20, 20);
			this.pbin16.TabIndex = 18;
			this.pbin16.TabStop = false;
			// 
			// pbin15
			// 
			this.pbin15.Location = new System.Drawing.Point(375, 47);
			this.pbin15.Name = "pbin15";
			this.pbin15.Size = new System.Drawing.Size(20, 20);
			this.pbin15.TabIndex = 17;
			this.pbin15.TabStop = false;
			// 
			// pbin14
			// 
			this.pbin14.Location = new System.Drawing.Point(349, 47);
			this.pbin14.Name = "pbin14";
			this.pbin14.Size = new System.Drawing.Size(20, 20);
			this.pbin14.TabIndex = 16;
			this.pbin14.TabStop = false;
			// 
			// pbin13
			// 
			this.pbin13.Location = new System.Drawing.Point(323, 47);
			this.pbin13.Name = "pbin13";
			this.pbin13.Size = new System.Drawing.Size(20, 20);
			this.pbin13.TabIndex = 15;
			this.pbin13.TabStop = false;
			// 
			// pbin12
			// 
			this.pbin12.Location = new System.Drawing.Point(297, 47);
			this.pbin12.Name = "pbin12";
			this.pbin12.Size = new System.Drawing.Size(20, 20);
			this.pbin12.TabIndex = 14;
			this.pbin12.TabStop = false;
			// 
			// pbin11
			// 
			this.pbin11.Location = new System.Drawing.Point(271, 47);
			this.pbin11.Name = "pbin11";
			this.pbin11.Size = new System.Drawing.Size(20, 20);
			this.pbin11.TabIndex = 13;
			this.pbin11.TabStop = false;
			// 
			// pbin10
			// 
			this.pbin10.Location = new System.Drawing.Point(245, 47);
			this.pbin10.Name = "pbin10";
			this.pbin10.Size = new System.Drawing.Size(20, 20);
			this.pbin10.TabIndex = 12;
			this.pbin10.TabStop = false;
			// 
			// pbin9
			// 
			this.pbin9.Location = new System.Drawing.Point(220, 47);
			this.pbin9.Name = "pbin9";
			this.pbin9.Size = new System.Drawing.Size(20, 20);
			this.pbin9.TabIndex = 11;
			this.pbin9.TabStop = false;
			// 
			// pbin8
			// 
			this.pbin8.Location = new System.Drawing.Point(194, 47);
			this.pbin8.Name = "pbin8";
			this.pbin8.Size = new System.Drawing.Size(20, 20);
			this.pbin8.TabIndex = 10;
			this.pbin8.TabStop = false;
			// 
			// pbin7
			// 
			this.pbin7.Location = new System.Drawing.Point(168, 47);
			this.pbin7.Name = "pbin7";
			this.pbin7.Size = new System.Drawing.Size(20, 20);
			this.pbin7.TabIndex = 9;
			this.pbin7.TabStop = false;
			// 
			// pbin6
			// 
			this.pbin6.Location = new System.Drawing.Point(142, 47);
			this.pbin6.Name = "pbin6";
			this.pbin6.Size = new System.Drawing.Size(20, 20);
			this.pbin6.TabIndex = 8;
			this.pbin6.TabStop = false;
			// 
			// pbin5
			// 
			this.pbin5.Location = new System.Drawing.Point(116, 47);
			this.pbin5.Name = "pbin5";
			this.pbin5.Size = new System.Drawing.Size(20, 20);
			this.pbin5.TabIndex = 7;
			this.pbin5.TabStop = false;
			// 
			// pbin4
			// 
			this.pbin4.Location = new System.Drawing.Point(90, 47);
			this.pbin4.Name = "pbin4";
			this.pbin4.Size = new System.Drawing.Size(20, 20);
			this.pbin4.TabIndex = 6;
			this.pbin4.TabStop = false;
			// 
			// pbin3
			// 
			this.pbin3.Location = new System.Drawing.Point(64, 47);
			this.pbin3.Name = "pbin3";
			this.pbin3.Size = new System.Drawing.Size(20, 20);
			this.pbin3.TabIndex = 5;
			this.pbin3.TabStop = false;
			// 
			// pbin2
			// 
			this.pbin2.Location = new System.Drawing.Point(38, 47);
			this.pbin2.Name = "pbin2";
			this.pbin2.Size = new System.Drawing.Size(20, 20);
			this.pbin2.TabIndex = 4;
			this.pbin2.TabStop = false;
			// 
			// pbin1
			// 
			this.pbin1.Location = new System.Drawing.Point(12, 47);
			this.pbin1.Name = "pbin1";
			this.pbin1.Size = new System.Drawing.Size(20, 20);
			this.pbin1.TabIndex = 2;
			this.pbin1.TabStop = false;
			// 
			// cmdActive
			// 
			this.cmdActive.Location = new System.Drawing.Point(6, 73);
			this.cmdActive.Name = "cmdActive";
			this.cmdActive.Size = new System.Drawing.Size(415, 29);
			this.cmdActive.TabIndex = 1;
			this.cmdActive.Text = "&ACTIVE";
			this.cmdActive.UseVisualStyleBackColor = true;
			this.cmdActive.Click += new System.EventHandler(this.cmdActive_Click);
			// 
			// GroupBox1
			// 
			this.GroupBox1.Controls.Add(this.Label2);
			this.GroupBox1.Controls.Add(this.cbxBoardNo);
			this.GroupBox1.Location = new System.Drawing.Point(7, 8);
			this.GroupBox1.Name = "GroupBox1";
			this.GroupBox1.Size = new System.Drawing.Size(235, 55);
			this.GroupBox1.TabIndex = 16;
			this.GroupBox1.TabStop = false;
			this.GroupBox1.Text = "Select Board";
			// 
			// Label2
			// 
			this.Label2.AutoSize = true;
			this.Label2.Location = new System.Drawing.Point(10, 26);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(34, 12);
			this.Label2.TabIndex = 8;
			this.Label2.Text = "Board";
			// 
			// cbxBoardNo
			// 
			this.cbxBoardNo.BackColor = System.Drawing.Color.Aquamarine;
			this.cbxBoardNo.FormattingEnabled = true;
			this.cbxBoardNo.Location = new System.Drawing.Point(58, 21);
			this.cbxBoardNo.Name = "cbxBoardNo";
			this.cbxBoardNo.Size = new System.Drawing.Size(162, 20);
			this.cbxBoardNo.TabIndex = 3;
			this.cbxBoardNo.Text = "-----Select Board-----";
			this.cbxBoardNo.SelectedIndexChanged += new System.EventHandler(this.cbxBoardNo_SelectedIndexChanged);
			// 
			// cmdExit
			// 
			this.cmdExit.Location = new System.Drawing.Point(252, 15);
			this.cmdExit.Name = "cmdExit";
			this.cmdExit.Size = new System.Drawing.Size(182, 47);
			this.cmdExit.TabIndex = 15;
			this.cmdExit.Text = "&EXIT";
			this.cmdExit.UseVisualStyleBackColor = true;
			this.cmdExit.Click += new System.EventHandler(this.cmdExit_Click);
			// 
			// tmrDI
			// 
			this.tmrDI.Tick += new System.EventHandler(this.tmrDI_Tick);
			// 
			// frm_Diag
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(723, 385);
			this.Controls.Add(this.frmAI);
			this.Controls.Add(this.frmAO);
			this.Controls.Add(this.gbxIO);
			this.Controls.Add(this.GroupBox1);
			this.Controls.Add(this.cmdExit);
			this.Name = "frm_Diag";
			this.Text = "UniDAQ Digital I/O By Card ID With Same Card Demo";
			this.Load += new System.EventHandler(this.frm_Diag_Load);
			this.frmAI.ResumeLayout(false);
			this.frmAI.PerformLayout();
			this.frmADType.ResumeLayout(false);
			this.frmADType.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbxDisplay)).EndInit();
			this.frmAO.ResumeLayout(false);
			this.group123.ResumeLayout(false);
			this.group123.PerformLayout();
			this.GroupBox3.ResumeLayout(false);
			this.GroupBox3.PerformLayout();
			this.Frame2.ResumeLayout(false);
			this.Frame2.PerformLayout();
			this.GroupBox2.ResumeLayout(false);
			this.GroupBox2.PerformLayout();
			this.frmDatatype.ResumeLayout(false);
			this.frmDatatype.PerformLayout();
			this.gbxIO.ResumeLayout(false);
			this.gbxIO.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.pbin16)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin15)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin14)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin13)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin12)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin11)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin10)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin9)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin8)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin7)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin6)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin5)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin4)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin3)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.pbin1)).EndInit();
			this.GroupBox1.ResumeLayout(false);
			this.GroupBox1.PerformLayout();
			this.ResumeLayout(false);
		}

		#endregion
		
		private void frm_Diag_Load(object sender, System.EventArgs e)
		{
			
			byte[] sBuf=new byte[20];	// Store Card name temporary
			
			// Throws a format exception if the textbox text is not a number; the designer default
			// of "100" always parses.
			dwDataNum =Convert.ToUInt16(tbxDataNum.Text); 

			// A failed driver start closes the form at once, so no other handler can reach the
			// driver.
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_DriverInit(ref wTotalBoards); 	//PCIE_Driver Init
			if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				
				MessageBox.Show("Driver Initial Error!!Error Code:"+Convert.ToString(wRtn));
				Close();
				return ;
			}
	
			for(ushort i=0;i<wTotalBoards;i++)
			{
				// The item is added even when the card query fails, which keeps combo index equal
				// to board number; the name is the whole 20-byte buffer decoded as ASCII.
				wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_GetCardInfo(i, ref	sDevInfo[i], ref sCardInfo[i], sBuf);
				if (wRtn != 0) 
				{
					MessageBox.Show("Get Card Information Err");
				}
				cbxBoardNo.Items.Add(i+" "+System.Text.Encoding.ASCII.GetString(sBuf));
			}


			mpbo=controlArray.ControlArrayUtils.getControlArray(gbxIO, "cbout","");
			mpbi=controlArray.ControlArrayUtils.getControlArray(gbxIO, "pbin","");
			YScale=controlArray.ControlArrayUtils.getControlArray(frmAI, "yscale","");
				
			// Inputs start grey and outputs disabled until ACTIVE is pressed; each output checkbox
			// gets the shared click handler here, not in the designer.
			for (int i=1;i<=16;i++)
			{
				((PictureBox)mpbi[i]).BackColor=System.Drawing.Color.Gray;
				((PictureBox)mpbi[i]).Enabled =false;
				((CheckBox)mpbo[i]).Enabled =false;

				((CheckBox)mpbo[i]).Click +=new EventHandler(mpbo_Click);
			}
	
			if (cbxBoardNo.Items.Count > 0)
			{
				// Setting the index raises cbxBoardNo_SelectedIndexChanged, which fills the
				// channel list and configures the outputs; with no boards nothing is selected.
				cbxBoardNo.SelectedIndex=0;
			}

		}

		private void mpbo_Click(object sender, System.EventArgs e)
		{
			wBoardNo=(ushort)cbxBoardNo.SelectedIndex ;
			uint lPortValue=0; 

			// Rebuilds the full 16-bit port value from every checkbox, so each write sets all
			// outputs at once; e.g. boxes 1 and 3 checked give 1 | 4 = 5.
			for (int i=1;i<=16;i++)
			{
				if (((CheckBox)mpbo[i]).Checked ) 
				{	
					lPortValue=lPortValue |(1u<<(i-1));
				}
			}	
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_WriteDO(wBoardNo,lPortValue);
		}

		private void cbxBoardNo_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			
			wBoardNo=(ushort)cbxBoardNo.SelectedIndex ;
			// The title changes to the combo text plus the card ID from the stored card info.
			this.Text=cbxBoardNo.Text +" Motor Card Diag[ID:"+Convert.ToString(sCardInfo[wBoardNo].CardID)+"]" ;
			cbxAICh.Items.Clear();

			if (sCardInfo[wBoardNo].wAIChannels >0)
			{
				// Channels 0 to 3 are labelled as load-cell inputs and the rest as general inputs,
				// matching the SelectedIndex < 4 tests in the AI handlers.
				for (ushort i=0;i<=sCardInfo[wBoardNo].wAIChannels-1;i++)  
				{
					if (i < 4)
					{
						cbxAICh.Items.Add("CH" + Convert.ToString(i)+"[Load Cell]");
					}
					else
					{
						cbxAICh.Items.Add("CH" + Convert.ToString(i)+"[General]");
					}						
				}
		
				// Index 4 is the first general channel, so this line needs the card to report at
				// least five channels. Selecting it runs cbxAICh_SelectedIndexChanged, then the
				// rate is set to index 6 (15 Hz) and the range to index 1 (±5 V).
				cbxAICh.SelectedIndex =4;
				cbxAIRate.SelectedIndex =6;
				cbxAICfgCode.SelectedIndex=1;
			}

            // Both output channels are set to the ±10 V range whenever a board is chosen.
            wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAO(wBoardNo, 0, 0, PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AO_BI_10V);
			if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("Config AO0 Error Error Code:"+Convert.ToString(wRtn));
			}
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAO(wBoardNo,1,0,PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AO_BI_10V);
			if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("Config AO1 Error Error Code:"+Convert.ToString(wRtn));
			}
		
		}

		private void cmdExit_Click(object sender, System.EventArgs e)
		{
				
			// Exit is disabled while DI polling runs, so the driver is only closed once the timer
			// has stopped.
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_DriverClose();

			if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("Driver Close Error Code : "+Convert.ToString(wRtn));
			}
			Close();
		}

		private void cmdActive_Click(object sender, System.EventArgs e)
		{
			wBoardNo=(ushort)cbxBoardNo.SelectedIndex ;
			wChannel=(ushort)cbxAICh.SelectedIndex ;
			wConfig=(ushort)cbxAICfgCode.SelectedIndex ;

				// The button text holds the on/off state: ACTIVE starts the timer and unlocks the
				// outputs, and STOP reverses both.
				if (cmdActive.Text =="&ACTIVE")
				{
					cmdActive.Text="&STOP";
					cmdExit.Enabled =false;
				
					tmrDI.Enabled=true;
				
					for (ushort i=1;i<=16;i++)
					{
						((CheckBox)mpbo[i]).Enabled=true;
					}
				
				}
				else
				{
					cmdActive.Text="&ACTIVE";
					cmdExit.Enabled=true;
					tmrDI.Enabled=false;

					for (ushort i=1;i<=16;i++)
					{
						((CheckBox)mpbo[i]).Enabled=false;
					}
				}

		}

		private void tmrDI_Tick(object sender, System.EventArgs e)
		{

			uint lPortValue=0;

			// Reads the board stored in wBoardNo when ACTIVE was pressed or by the last handler
			// that changed it.
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ReadDI(wBoardNo,ref lPortValue);
			if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				// A read error stops the polling, so one message box is shown; STOP and ACTIVE restart it.
				tmrDI.Enabled=false;
				MessageBox.Show("Read DI port Error!!!");
			}


			// Bit i-1 drives box i; e.g. a port value of 5 turns boxes 1 and 3 red and leaves the
			// others grey. After a read error the value is still 0, so every box turns grey.
			for (ushort i=1;i<=16;i++)
			{
				if ((lPortValue&(uint)(Math.Pow(2.0,(i-1))))==0)
				{
					((PictureBox)mpbi[i]).BackColor=System.Drawing.Color.Gray;
				}
				else
				{
					 ((PictureBox)mpbi[i]).BackColor=System.Drawing.Color.Red;
				}
			}


		}

		private void optDAhex_CheckedChanged(object sender, System.EventArgs e)
		{
			lblDACH0Type.Text ="HEX";
		}

		private void optDAVol_CheckedChanged(object sender, System.EventArgs e)
		{
			lblDACH0Type.Text ="V";
			optSin.Enabled =true;
		}

		private void optDC_CheckedChanged(object sender, System.EventArgs e)
		{
			// The button text doubles as the mode flag: cmdAOCH0_Click and cmdAOStop_Click test
			// for "Active" to lock and unlock the option buttons.
			cmdAOCH0.Text="Output DC"; 
			cmdAOStop.Enabled=false;
		}

		private void optSin_CheckedChanged(object sender, System.EventArgs e)
		{
			cmdAOCH0.Text="Active"; 
			cmdAOStop.Enabled=false;
		}

		private void cmdAOCH0_Click(object sender, System.EventArgs e)
		{

			uint j, ndatacount;
			float [] fAnalOutVol=new float[512];
			uint [] lAnalOut=new uint[512];


			// In sine mode the option buttons stay locked until Stop, so the waveform settings
			// cannot change while it runs.
			if (cmdAOCH0.Text=="Active")
				{
					optDC.Enabled=false;
					optDAVol.Enabled=false;
					optSin.Enabled=false;
					optDAhex.Enabled =false;
				}

            // Channel 0 is set back to ±10 V before every output.
            wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAO(wBoardNo, 0, 0, PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AO_BI_10V);
			
            if (wRtn != (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("Config AO0 Error Error Code:"+Convert.ToString(wRtn));
			}
			List1.Items.Clear(); 
			
			if (optDC.Checked )
			{					
				if (optDAhex.Checked) 
				{
					// Hex mode sends the textbox value as a raw code parsed in base 16; voltage
					// mode sends it as a float in volts.
					wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_WriteAOVoltageH(wBoardNo,0, Convert.ToUInt32(tbxAOCH0Val.Text,16));
				}
				else
				{
					wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_WriteAOVoltage(wBoardNo,0, Convert.ToSingle(tbxAOCH0Val.Text));
				}

				if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
				{
					MessageBox.Show("Write AO Error Error Code:"+Convert.ToString(wRtn));
				}
			}
			else 		//Case Sin wave
			{

				cmdAOStop.Enabled =true;
				cmdAOCH0.Enabled =false;


				// Each waveform is 500 points, and 6.28318/500 per step covers one full sine
				// period.
				ndatacount=500; //output data point
				if (optDAhex.Checked)
				{

					// Convert.ToInt32 with base 16 returns a negative value for codes with the top
					// bit set, such as "FFFFFFFF" giving -1; adding 65536 brings that case back to
					// 65535.
					int  nStartData = Convert.ToInt32(tbxAOCH0Val.Text ,16);
					if (nStartData < 0)
					{
						nStartData = nStartData + 65536;
					}
					for (j=0;j<=ndatacount-1;j++)
					{
						// The code sets the amplitude within fRangeMin..fRangeMax, which here come
						// from the input range combo. With ±5 and code FFFF the amplitude is 5 V;
						// at j=0 the value is 0 V, giving code 32767.5 rounded to 32768, and at
						// j=125 it is 5 V, giving 65535.
						fAnalOutVol[j]=(float)((nStartData/65535.0 *(fRangeMax-fRangeMin) + fRangeMin)*Math.Sin(6.28318/ndatacount*j ));
						lAnalOut[j]=Convert.ToUInt32((fAnalOutVol[j]-fRangeMin)/(fRangeMax-fRangeMin)*65535f);
						List1.Items.Add(Convert.ToString(j)+" "+ Convert.ToString(lAnalOut[j],16));
					}


					// The sample rate is the frequency times 500; e.g. 10 Hz gives 5000 points per
					// second. The same buffer is passed for both channel arguments.
					wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_StartAOVoltageALLH(wBoardNo,Convert.ToSingle(tbxAOfreq.Text)*ndatacount,ndatacount,0,lAnalOut,lAnalOut);

				}
				else
				{
					for (j=0;j<=ndatacount-1;j++)
					{
						// Voltage mode uses the textbox value directly as the peak in volts.
						fAnalOutVol[j]=(float)(Convert.ToSingle(tbxAOCH0Val.Text)*Math.Sin(6.28318/ndatacount*j ));
						List1.Items.Add(Convert.ToString(j) +" " + Convert.ToString(fAnalOutVol[j]));
					}
					wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_StartAOVoltageALL(wBoardNo, Convert.ToSingle(tbxAOfreq.Text)*ndatacount,ndatacount,0,fAnalOutVol,fAnalOutVol);
				}

				if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
				{
					// If the start fails, Output is re-enabled and Stop disabled.
					cmdAOStop.Enabled =false;
					cmdAOCH0.Enabled =true;

					MessageBox.Show("Write AO Error Error Code:"+Convert.ToString(wRtn));
				}
			}
			

		}

		private void cmdAOStop_Click(object sender, System.EventArgs e)
		{
			// Stops the waveform and re-enables Output; the option buttons are unlocked only if
			// they were locked for sine mode.
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_StopAOALL(wBoardNo);
			cmdAOCH0.Enabled =true;
			if (cmdAOCH0.Text=="Active")
			{
				optDC.Enabled=true;
				optDAVol.Enabled=true;
				optSin.Enabled=true;
				optDAhex.Enabled =true;
			}
		}

		private void optDA1hex_CheckedChanged(object sender, System.EventArgs e)
		{
			lblDACH1Type.Text ="HEX";
		}

		private void optDA1Vol_CheckedChanged(object sender, System.EventArgs e)
		{
			lblDACH1Type.Text ="V";
		}

		private void cmdAOCH1_Click(object sender, System.EventArgs e)
		{

            // Channel 1 writes DC only and is set to ±10 V before each write.
            wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAO(wBoardNo, 1, 0, PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AO_BI_10V);
			if (wRtn != (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("Config AO1 Error Error Code:"+Convert.ToString(wRtn));
			}
			
			if (optDA1hex.Checked) 
			{
				wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_WriteAOVoltageH(wBoardNo,1, Convert.ToUInt32(tbxAOCH1Val.Text ,16));
			}
			else
			{
				wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_WriteAOVoltage(wBoardNo,1, Convert.ToSingle(tbxAOCH1Val.Text));
			}

			if (wRtn != (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("Write AO Error Error Code:"+Convert.ToString(wRtn));
			}
		}

		private void optAIHex_CheckedChanged(object sender, System.EventArgs e)
		{
			// The hex limits are labels only; PlotData parses these textboxes only when Voltage is
			// checked.
			if (optAIHex.Checked)
			{
				((TextBox)YScale[0]).Text = "0x7FFFFF";
				((TextBox)YScale[1]).Text = "0x800000";
			}
			else
			{
				((TextBox)YScale[0]).Text = string.Format("{0:0.000}",fRangeMax*1.1);
				((TextBox)YScale[1]).Text = string.Format("{0:0.000}",fRangeMin*1.1);
			}
		}

		private void cbxAICfgCode_SelectedIndexChanged(object sender, System.EventArgs e)
		{

			switch (cbxAICfgCode.SelectedIndex )
			{

				// Each index matches an item of cbxAICfgCode; index 4 is ±227.3 in millivolts.
				case 0:
					fRangeMax=10.0f;
					fRangeMin=-10.0f;
					break;
				case 1:
					fRangeMax=5.0f;
					fRangeMin=-5.0f;
					break;
				case 2:
					fRangeMax=2.5f;
					fRangeMin=-2.5f;
					break;
				case 3:
					fRangeMax=1.25f;
					fRangeMin=-1.25f;
					break;
				case 4:
					fRangeMax=227.3f;
					fRangeMin=-227.3f;
					break;
			}
			// The Y scale is the range plus a 10% margin; e.g. ±5 gives 5.500 and -5.500.
			YS[0]=(float)(fRangeMax*1.1);
			((TextBox)YScale[0]).Text=string.Format("{0:0.000}",fRangeMax*1.1);
			YS[1]=(float)(fRangeMin*1.1);
			((TextBox)YScale[1]).Text=string.Format("{0:0.000}",fRangeMin*1.1);

			// This resets the Voltage button label, so a load-cell channel must relabel it to "mV"
			// after selecting a range.
			optAIFloat.Text ="V";
			
		}
	

		private void cbxAIRate_SelectedIndexChanged(object sender, System.EventArgs e)
		{

			// Maps the combo index to the driver's rate constant; with no selection lAIRate keeps
			// its last value.
			switch (cbxAIRate.SelectedIndex )
			{

				case 0:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_15000;
					break;
				case 1:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_7500;
					break;
				case 2:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_3750;
					break;
				case 3:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_1000;
					break;
				case 4:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_500;
					break;
				case 5:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_30;
					break;
				case 6:
					lAIRate=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AIRATE_15;
					break;
			}
			

		}

		private void cbxAICh_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// A SelectedIndex of -1 (no selection) also takes the load-cell branch.
			if(cbxAICh.SelectedIndex<4)
			{
					cbxAICfgCode.Enabled =false;
					iGain=1000;
					// 0.2273 × 1000 gives ±227.3, matching range index 4.
					fRangeMax=(float)(0.2273 * iGain);
					fRangeMin=(float)(-0.2273 * iGain);
					((TextBox)YScale[0]).Text=string.Format("{0:0.000}",fRangeMax*1.1);
					((TextBox)YScale[1]).Text=string.Format("{0:0.000}",fRangeMin*1.1);					
					YS[0]=fRangeMax;
					YS[1]=fRangeMin;	


					chkAutoZeroEnable.Visible =true;
					tbxAutoZeroVal.Visible =true;
					cmdSaveAutozeroVal.Visible =true;


					// Setting 0 and then 4 makes sure the range handler runs for index 4 even if
					// it was already selected. That handler then overwrites fRangeMax, fRangeMin
					// and the 1.1-scaled YS values set above.
					cbxAICfgCode.SelectedIndex=0;
					cbxAICfgCode.SelectedIndex=4;
					optAIFloat.Text="mV";
			}
			else
			{

				iGain=1;

				chkAutoZeroEnable.Visible =false;
				tbxAutoZeroVal.Visible =false;
				cmdSaveAutozeroVal.Visible =false;


				cbxAICfgCode.Enabled =true;
				cbxAICfgCode.SelectedIndex=1;
				optAIFloat.Text="V";

				// Stepping 1 → 0 → 1 makes sure the range handler runs last for index 1 (±5 V),
				// even if index 1 was already selected.
				cbxAICfgCode.SelectedIndex=0;
				cbxAICfgCode.SelectedIndex=1;
			}
		}

		private void tbxDataNum_TextChanged(object sender, System.EventArgs e)
		{
			ushort wNum;
			// Text that is not a number, or is 0 or over 1000, leaves the previous sample count
			// unchanged.
			if (ushort.TryParse(tbxDataNum.Text, out wNum) && wNum > 0 && wNum <= lBuf.Length)
			{
				dwDataNum = wNum;
			}
		}

		private void chkAutoZeroEnable_CheckedChanged(object sender, System.EventArgs e)
		{
			if (chkAutoZeroEnable.Checked)
			{
                // The last argument is 1 to enable and 0 to disable auto-zero on the selected
                // channel.
                wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAIAutoZero(wBoardNo, (ushort)cbxAICh.SelectedIndex, 1);
			}
			else
			{
                wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAIAutoZero(wBoardNo, (ushort)cbxAICh.SelectedIndex, 0); 
			}
		}

		private void cmdSaveAutozeroVal_Click(object sender, System.EventArgs e)
		{
			
			
			// The value is the hex text in tbxAutoZeroVal, which a hex-mode trigger fills with the
			// first raw sample. It is saved with the current rate, and auto-zero is enabled again
			// afterwards if the box is checked.
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_SaveAIAutoZeroVal(wBoardNo,(ushort)cbxAICh.SelectedIndex,lAIRate,Convert.ToUInt32(tbxAutoZeroVal.Text,16) );


			if (chkAutoZeroEnable.Checked)
			{
                wRtn = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAIAutoZero(wBoardNo, (ushort)cbxAICh.SelectedIndex, 1);
			}
		}

		private void cmdAITrigger_Click(object sender, System.EventArgs e)
		{


			ushort i;
			Graphics g =pbxDisplay.CreateGraphics();

			wBoardNo=(ushort)cbxBoardNo.SelectedIndex ;
			wChannel=(ushort)cbxAICh.SelectedIndex ;
			wConfig=(ushort)cbxAICfgCode.SelectedIndex ;

			// Range indices 0 to 3 are passed as the config code unchanged, and only index 4 is
			// replaced by the driver's 227 mV constant.
			if (wConfig == 4) 
			{
				wConfig = PCIELM4_Ns.PCIELM4_DLL.PCIELM4_AI_BI_227MV;
			}

			// Trigger stays disabled until the block is read and drawn.
			cmdAITrigger.Enabled =false;

			List1.Items.Clear();
			wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_ConfigAI(wBoardNo,0,0,0,0,0);
		     
			if (optAIHex.Checked)
			{
				
				wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_PollingAIH(wBoardNo,wChannel,wConfig,lAIRate,dwDataNum,lBuf);
				for (i=0;i<=dwDataNum-1;i++)
				{

					// Raw samples are 24-bit two's complement: codes below 0x800000 are positive,
					// and the rest have 2^24 subtracted. With ±5, 0x400000 gives 5 ×
					// 4194304/8388607 ≈ 2.5 and 0xC00000 gives ≈ -2.5.
					if ((lBuf[i]>=0)&&(lBuf[i]<0x800000))
					{
						fBuf[i] = (fRangeMax-fRangeMin)/2.0*((double)lBuf[i]/8388607);
					}
					else
					{
						fBuf[i] = (fRangeMax-fRangeMin)/2.0*(((double)lBuf[i]-16777216)/8388607);
					}

					// For load-cell channels this division is cancelled by the ×iGain (1000)
					// applied below, so hex values end in the range's own units.
					if (cbxAICh.SelectedIndex < 4)  // load cell
					{
						fBuf[i] = fBuf[i]/1000;
					}
				}
			}
			else
			{
				wRtn=PCIELM4_Ns.PCIELM4_DLL.PCIELM4_PollingAI(wBoardNo,wChannel,wConfig,lAIRate,dwDataNum,fBuf);
			}
			if (wRtn!= (ushort)PCIELM4_Ns.PCIELM4_DLL.ERROR_CODE.NoError)
			{
				MessageBox.Show("AD Polling Error|!Error Code:"+Convert.ToString(wRtn));
				cmdAITrigger.Enabled =true;
				g.Dispose();
				return;
			}

			// Float-mode samples from the driver are scaled here by iGain, which is ×1000 for
			// load-cell channels.
			fBuf[0]=fBuf[0]*iGain;

			if (optAIHex.Checked)
			{
 				List1.Items.Add("000"+"  " +"&H"+Convert.ToString(lBuf[0], 16));

				// The first raw sample becomes the auto-zero value offered to SAVE AutoZero.
				tbxAutoZeroVal.Text =Convert.ToString(lBuf[0], 16);

			}
			else
			{
				List1.Items.Add("000" + "  "+string.Format("{0:00.000}",fBuf[0]));
			}

			for (i=1;i<=dwDataNum-1;i++)
			{	
				fBuf[i]=fBuf[i]*iGain;
			
				if (optAIHex.Checked)
				{
					List1.Items.Add(string.Format("{0:000}",i) +"  "  +"&H"+Convert.ToString(lBuf[i], 16));	
				}
				else
				{
					List1.Items.Add(string.Format("{0:000}",i) +"  " +string.Format("{0:00.000}",fBuf[i]));	
				}
			}	
			
			// A single point cannot form a line, so the display is only cleared.
			if (dwDataNum>1) 
			{ 
				PlotData(g); 
			}
			else 
			{ 
				pbxDisplay.Refresh(); 
			}

            // Lets queued paint and input messages run before Trigger is enabled again.
            System.Windows.Forms.Application.DoEvents();

			cmdAITrigger.Enabled =true;
			g.Dispose();
    
            
		}

		void PlotData(Graphics g)
		{
			Pen redPen = new Pen(Color.Red);
			PointF[] tPoint=new PointF[dwDataNum];
			PointF[] gPoint=new PointF[dwDataNum];

			float mX, mY, mYmax, mYmin;

			mYmax=0;
			mYmin=0;

			// These default limits are used only when Voltage is unchecked; index 4 uses 250.03,
			// about 227.3 × 1.1.
			switch (cbxAICfgCode.SelectedIndex )
			{

				case 0:
					mYmax=10;
					mYmin=-10;
					break;
				case 1:
					mYmax=5;
					mYmin=-5;
					break;
				case 2:
					mYmax=2.5f;
					mYmin=-2.5f;
					break;
				case 3:
					mYmax=1.25f;
					mYmin=-1.25f;
					break;
				case 4:
					mYmax=250.03001f;
					mYmin=-250.03001f;
					break;
			}

			for (int i = tPoint.GetLowerBound(0);i <= tPoint.GetUpperBound(0) ; i++)
			{
				tPoint[i].X = i;
				tPoint[i].Y =(float) fBuf[i];
			}
				
			// Spreads the samples across the width; e.g. 433 px for 100 samples gives 4.33 px per
			// sample.
			mX = (float)pbxDisplay.Width / tPoint.Length;
				
            if (optAIFloat.Checked)
            {
                mYmax = Convert.ToSingle(((TextBox)YScale[0]).Text);
                mYmin = Convert.ToSingle(((TextBox)YScale[1]).Text);
                // 97% of the height is mapped onto the Y span; e.g. height 128 and limits ±5.5
                // give 124.16/11 ≈ 11.29 px per unit.
                mY = (float)(pbxDisplay.Height * 0.97) / (mYmax - mYmin);
            }
            else
            {
                mY = (float)(pbxDisplay.Height * 0.97) / (mYmax - mYmin);
            }

			for (int i = tPoint.GetLowerBound(0);i <= tPoint.GetUpperBound(0);i++)
			{
				gPoint[i].X = tPoint[i].X*mX;   
                if (optAIFloat.Checked)
                {
                    // The top limit maps to y = 0 and values grow downward; e.g. 0 V within ±5.5
                    // lands at 5.5 × 11.29 ≈ 62 px.
                    gPoint[i].Y = (Convert.ToSingle(((TextBox)YScale[0]).Text) - tPoint[i].Y) * mY;
                }
                else
                {
                    gPoint[i].Y = (mYmax - tPoint[i].Y) * mY;
                }
			}
		
			// Refresh repaints the box first and wipes the old trace; the new trace is drawn
			// straight onto the control and disappears at the next repaint.
			pbxDisplay.Refresh();
			g.DrawLines(redPen,gPoint);
			redPen.Dispose();
		}

    
	}

}
