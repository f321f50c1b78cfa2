/*
 * Tests the diagnostic form end to end against the PCIELM4 driver. Each test shows a new form,
 * sets its controls by name and clicks buttons through FormDriver. It then checks the listing,
 * lamps, enabled states and the message boxes shown. Analog outputs are checked by writing AO0 or
 * AO1 and reading them back on AI channels 4 and 5. Digital outputs are read back through ReadDI.
 * PCIELM4_CARD_IDS chooses the boards and is cleared on dispose, so the next test again sees the
 * single default board.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Xunit;
using static DIO.Tests.FormDriver;
using PCIELM4 = PCIELM4_Ns.PCIELM4_DLL;

namespace DIO.Tests
{
	/// <summary>The jobs of the C# diagnostic form on the PCIELM4 stand-in (one board, card ID 1).</summary>
	public class frm_DiagTests : IDisposable
	{
		/// <summary>
		/// xUnit builds a new instance for each test, so each test owns its own shown form.
		/// </summary>
		frm_Diag form;

		public frm_DiagTests()
		{
			Show();
		}

		void Show()
		{
			form = new frm_Diag();
			form.Show();
		}

		public void Dispose()
		{
			form.Dispose();
			// Clearing the variable keeps a multi-board setup from carrying into later tests.
			Environment.SetEnvironmentVariable("PCIELM4_CARD_IDS", null);
		}

		T Control<T>(string name) where T : Control
		{
			return Find<T>(form, name);
		}

		Color Lamp(int n)
		{
			// A lamp's BackColor is its state: the tests expect Gray for a clear input bit and Red
			// for a set one.
			return Control<PictureBox>("pbin" + n).BackColor;
		}

		/// <summary>Triggers the AI channel in volts or hex and returns the listing.</summary>
		string[] Trigger(int channel, bool hex = false)
		{
			Control<ComboBox>("cbxAICh").SelectedIndex = channel;
			Control<RadioButton>(hex ? "optAIHex" : "optAIFloat").Checked = true;
			// A trigger that succeeds shows no message box; the listing is read only after the
			// click returns.
			Assert.Empty(Click(form, "cmdAITrigger"));
			return Control<ListBox>("List1").Items.Cast<string>().ToArray();
		}

		List<string> OutputDC(int channel, string value, bool hex)
		{
			// Channel 0 radios have no suffix (optDAVol, optDAhex), while channel 1 uses optDA1Vol
			// and optDA1hex.
			string suffix = channel == 0 ? "" : "1";
			Control<RadioButton>("optDA" + suffix + (hex ? "hex" : "Vol")).Checked = true;
			Control<TextBox>("tbxAOCH" + channel + "Val").Text = value;
			return Click(form, "cmdAOCH" + channel);
		}

		[Fact]
		public void StartListsTheBoardWithGreyLampsAndSelectsIt()
		{
			var boards = Control<ComboBox>("cbxBoardNo");
			// The single entry starts with board index 0, then the board name.
			Assert.StartsWith("0 PCIE-LM4", Assert.Single(boards.Items.Cast<string>()));
			Assert.Equal(0, boards.SelectedIndex);
			for (int n = 1; n <= 16; n++)
				Assert.Equal(Color.Gray, Lamp(n));
		}

		[Fact]
		public void SelectingABoardShowsItsCardIDAndChannels()
		{
			// The board list is built when the form is created, so the form is recreated after the
			// variable is set. Index 1 is then the board with card ID 5.
			form.Dispose();
			Environment.SetEnvironmentVariable("PCIELM4_CARD_IDS", "3,5");
			Show();
			Control<ComboBox>("cbxBoardNo").SelectedIndex = 1;
			Assert.EndsWith(" Motor Card Diag[ID:5]", form.Text);
			var channels = Control<ComboBox>("cbxAICh");
			Assert.Equal("CH3[Load Cell]", channels.Items[3]);
			Assert.Equal("CH4[General]", channels.SelectedItem);
			// Selecting a board is expected to reset the rate to index 6 and the config code to
			// index 1.
			Assert.Equal(6, Control<ComboBox>("cbxAIRate").SelectedIndex);
			Assert.Equal(1, Control<ComboBox>("cbxAICfgCode").SelectedIndex);
			Assert.Equal(8, channels.Items.Count);
			Control<RadioButton>("optSin").Checked = true;
			Assert.Empty(OutputDC(0, "2", hex: false));
			// The sine started on board 1 is stopped before AO1 is tested.
			Assert.Empty(Click(form, "cmdAOStop"));
			// Board 1's AO1 on another range, which the AO1 click sets back.
			PCIELM4.PCIELM4_ConfigAO(1, 1, 0, 0);
			Assert.Empty(OutputDC(1, "A000", hex: true));
			// AI channel 5 reads back AO1, so hex code A000 is expected to show as 2.500 V.
			Assert.Equal("000  02.500", Trigger(5)[0]);
		}

		[Fact]
		public void ActiveAndStopEnableAndDisableTheDOBoxes()
		{
			Assert.Empty(Click(form, "cmdActive"));
			Assert.True(Control<CheckBox>("cbout16").Enabled);
			// Exit stays disabled while the DO boxes are active.
			Assert.False(Control<Button>("cmdExit").Enabled);
			Assert.Empty(Click(form, "cmdActive"));
			Assert.False(Control<CheckBox>("cbout1").Enabled);
			// A second click deactivates; the ampersand in the text marks the button's access key.
			Assert.Equal("&ACTIVE", Control<Button>("cmdActive").Text);
		}

		[Fact]
		public void ClickingDOBoxesWritesTheirBits()
		{
			Click(form, "cmdActive");
			UserClick(Control<CheckBox>("cbout1"));
			UserClick(Control<CheckBox>("cbout3"));
			uint word = 0;
			Assert.Equal(0, PCIELM4.PCIELM4_ReadDI(0, ref word));
			// Bit 0 from cbout1 plus bit 2 from cbout3 gives 1 + 4 = 5.
			Assert.Equal(5u, word);
		}

		[Fact]
		public void ActiveDIPollingLightsTheLampsOfTheSetBits()
		{
			// 0x8001 sets bits 0 and 15, which should light lamps 1 and 16 and leave lamp 2 grey.
			PCIELM4.PCIELM4_WriteDO(0, 0x8001);
			Click(form, "cmdActive");
			// Polling runs on the form's timer, so Wait pumps messages for 400 ms. No message box
			// may appear during that time.
			Assert.Empty(Messages(() => Wait(400)));
			Assert.Equal(Color.Red, Lamp(1));
			Assert.Equal(Color.Gray, Lamp(2));
			Assert.Equal(Color.Red, Lamp(16));
		}

		[Fact]
		public void AOChannel0DCWritesVoltsOrHexCode()
		{
			Assert.Empty(OutputDC(0, "1.5", hex: false));
			Assert.Equal("000  01.500", Trigger(4)[0]);
			Assert.Empty(OutputDC(0, "A000", hex: true));
			Assert.Equal("000  02.500", Trigger(4)[0]);
		}

		[Fact]
		public void AOChannel0SineRunsOnBothChannelsUntilStopped()
		{
			Control<RadioButton>("optSin").Checked = true;
			Assert.Empty(OutputDC(0, "2", hex: false));
			var points = Control<ListBox>("List1").Items;
			Assert.Equal(500, points.Count);
			// Lines are "index value", and index 125 is the quarter of 500 points where the test
			// expects the 2.0 peak. Substring(4) skips the three-digit index and the space.
			Assert.Equal(2.0, double.Parse(((string)points[125]).Substring(4)), 4);
			// While the sine runs, the DC radio and the AO0 button are disabled until AO Stop.
			Assert.False(Control<RadioButton>("optDC").Enabled);
			Control<ComboBox>("cbxAIRate").SelectedIndex = 3;
			// Substring(5) skips the three-digit index and two spaces. At rate index 3, the
			// samples are expected to reach within 0.1 V of both peaks.
			var volts = Trigger(5).Select(line => double.Parse(line.Substring(5))).ToArray();
			Assert.InRange(volts.Max(), 1.9, 2.0);
			Assert.InRange(volts.Min(), -2.0, -1.9);
			Assert.Empty(Click(form, "cmdAOStop"));
			Assert.True(Control<Button>("cmdAOCH0").Enabled);
			Assert.True(Control<RadioButton>("optDAhex").Enabled);
			// Once stopped, AO0 reads back as 0 V.
			Assert.Equal("000  00.000", Trigger(4)[0]);
		}

		[Fact]
		public void AOChannel0SineInHexListsCodes()
		{
			Control<RadioButton>("optSin").Checked = true;
			Assert.Empty(OutputDC(0, "FFFF", hex: true));
			// A sine in hex lists codes, and the first point is code 8000.
			Assert.Equal("0 8000", Control<ListBox>("List1").Items[0]);
			Assert.False(Control<Button>("cmdAOCH0").Enabled);
		}

		[Fact]
		public void AOChannel1DCWritesVoltsOrHexCode()
		{
			Assert.Empty(OutputDC(1, "1.5", hex: false));
			Assert.Equal("000  01.500", Trigger(5)[0]);
			Assert.Empty(OutputDC(1, "A000", hex: true));
			Assert.Equal("000  02.500", Trigger(5)[0]);
		}

		[Fact]
		public void AOHexValueOver16BitsShowsWriteAOError()
		{
			// 1FFFF needs 17 bits, so the write is expected to fail with exactly one message box.
			Assert.StartsWith("Write AO Error", Assert.Single(OutputDC(1, "1FFFF", hex: true)));
		}

		[Fact]
		public void AISettingsSetUnitsAndYScale()
		{
			Control<ComboBox>("cbxAICh").SelectedIndex = 0;
			// Channel 0 lists in millivolts, shows auto zero and locks the config code; channel 6
			// lists in volts and hides auto zero.
			Assert.Equal("mV", Control<RadioButton>("optAIFloat").Text);
			Assert.True(Control<CheckBox>("chkAutoZeroEnable").Visible);
			Assert.False(Control<ComboBox>("cbxAICfgCode").Enabled);
			Assert.Equal("250.030", Control<TextBox>("yscale0").Text);
			Control<ComboBox>("cbxAICh").SelectedIndex = 6;
			Assert.Equal("V", Control<RadioButton>("optAIFloat").Text);
			Assert.False(Control<CheckBox>("chkAutoZeroEnable").Visible);
			Control<ComboBox>("cbxAICfgCode").SelectedIndex = 0;
			Assert.Equal("-11.000", Control<TextBox>("yscale1").Text);
			Control<RadioButton>("optAIHex").Checked = true;
			// In hex mode the scale shows the top code instead of a voltage.
			Assert.Equal("0x7FFFFF", Control<TextBox>("yscale0").Text);
		}

		[Fact]
		public void AITriggerListsTheSamplesInVoltsMilliVoltsOrHex()
		{
			OutputDC(1, "1.5", hex: false);
			OutputDC(0, "0.1", hex: false);
			Control<TextBox>("tbxDataNum").Text = "10";
			Assert.Equal(10, Trigger(5).Length);
			// Hex samples are listed with an &H prefix.
			Assert.Equal("000  &H266666", Trigger(5, hex: true)[0]);
			// In millivolts, 0.1 V on AO0 shows as 100.000 on channel 0; with 10 samples, the last
			// line has index 009.
			Assert.Equal("009  100.000", Trigger(0)[9]);
			Assert.True(Control<Button>("cmdAITrigger").Enabled);
		}

		[Fact]
		public void DataCountOutside1To1000KeepsThePreviousCount()
		{
			Control<TextBox>("tbxDataNum").Text = "10";
			// Zero, 1001 and non-numeric text are all expected to leave the count at 10.
			foreach (var text in new[] { "0", "1001", "ten" })
			{
				Control<TextBox>("tbxDataNum").Text = text;
				Assert.Equal(10, Trigger(4).Length);
			}
		}

		[Fact]
		public void AutoZeroSavesTheShownValueAndSubtractsItWhileEnabled()
		{
			OutputDC(0, "0.1", hex: false);
			string raw = Trigger(0, hex: true)[0];
			// The trigger fills the auto zero box with the shown hex value, in lower case and
			// without a prefix.
			Assert.Equal("38633e", Control<TextBox>("tbxAutoZeroVal").Text);
			Control<CheckBox>("chkAutoZeroEnable").Checked = true;
			Assert.Empty(Click(form, "cmdSaveAutozeroVal"));
			// With the saved value subtracted, the same input reads &H0, and disabling auto zero
			// restores the raw reading.
			Assert.Equal("000  &H0", Trigger(0, hex: true)[0]);
			Control<CheckBox>("chkAutoZeroEnable").Checked = false;
			Assert.Equal(raw, Trigger(0, hex: true)[0]);
		}

		[Fact]
		public void ExitClosesTheDriverAndTheForm()
		{
			Assert.Empty(Click(form, "cmdExit"));
			Assert.True(form.IsDisposed);
			uint word = 0;
			// After exit, driver calls report PCIELM4_DriverNoOpen.
			Assert.Equal(PCIELM4.PCIELM4_DriverNoOpen, PCIELM4.PCIELM4_ReadDI(0, ref word));
		}
	}
}
