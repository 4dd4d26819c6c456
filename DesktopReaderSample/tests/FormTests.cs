/*
 * Drives frmMain the way a user would, finding its controls by name, filling them in and clicking
 * its buttons. Each test gets a fresh SampleDevice, whose constructor points READER_DEVICE at a
 * new copy of the sample device. The device therefore exists before Open builds the form. Tests
 * change the device's files to change what the form sees. Dispose closes the form and then deletes
 * the device copy.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace DesktopReaderSample.Tests
{
	/// <summary>
	/// The sample's screens on a copy of the sample device (a model 42 reader, a Mifare card and a
	/// finger), clicked as a user would.
	/// </summary>
	public class FormTests : IDisposable
	{
		readonly SampleDevice Device = new SampleDevice();
		frmMain Form;

		void Open()
		{
			Form = new frmMain();
			Form.Show();
		}

		/// <summary>
		/// Searches nested controls too; Single throws if the name matches no control or more than
		/// one, so a renamed control fails the test here.
		/// </summary>
		T Find<T>(string name) where T : Control { return (T)Form.Controls.Find(name, true).Single(); }

		/// <summary>
		/// Reads the Text of any control, including text boxes such as txtTemplateArray.
		/// </summary>
		string Label(string name) { return Find<Control>(name).Text; }

		void Click(string tab, string button)
		{
			// The tab is selected first so the button's page is showing, because PerformClick does
			// nothing when the button cannot be selected.
			Find<TabControl>("TabControl1").SelectedTab = Find<TabPage>(tab);
			Find<Button>(button).PerformClick();
		}

		[Fact]
		public void Shows_the_reader_and_enables_all_controls_of_model_42()
		{
			Open();
			Assert.Equal("BIOPROX_BIOSMART", Label("lblDevice"));
			Assert.Equal("2.10", Label("lblVersion"));
			foreach (string name in new[] { "btnGetCardID", "flpMifareRW", "tlpBiometry", "flpBioprox" })
				Assert.True(Find<Control>(name).Enabled, name);
		}

		[Fact]
		public void Enables_card_controls_only_when_a_model_40_reader_comes()
		{
			// Without the reader file, the form starts with no device and its card controls
			// disabled.
			Device.Remove("reader");
			Open();
			Assert.Equal("", Label("lblDevice"));
			foreach (string name in new[] { "btnGetCardID", "flpMifareRW", "tlpBiometry" })
				Assert.False(Find<Control>(name).Enabled, name);
			Device.Write("reader", "40 1 5");
			// Pumps messages for up to 5 seconds until the form shows the new reader; if it never
			// does, the asserts below fail.
			SampleDevice.PumpUntil(() => Label("lblDevice") != "", 5);
			Assert.Equal("BIOPROX_SMART", Label("lblDevice"));
			Assert.Equal("1.5", Label("lblVersion"));
			Assert.True(Find<Control>("btnGetCardID").Enabled);
			Assert.True(Find<Control>("flpMifareRW").Enabled);
			Assert.False(Find<Control>("tlpBiometry").Enabled);
		}

		[Fact]
		public void Get_card_ID_shows_the_Mifare_card()
		{
			Open();
			Find<RadioButton>("rbMifare").Checked = true;
			Click("tabCardID", "btnGetCardID");
			Assert.Equal("NoError", Label("lblErrorCode"));
			Assert.Equal("Mifare", Label("lblCardType"));
			Assert.Equal("Classic4K", Label("lblMifareType"));
			Assert.Equal("4, 90, 59, 18, 156, 110, 128, 0, 0, 0", Label("lblID"));
			// The converted ID holds the first four of the ten bytes shown in lblID.
			Assert.Equal("4, 90, 59, 18", Label("lblIDConverted"));
			Assert.Equal("56", Label("lblIDSize"));
		}

		[Fact]
		public void Write_block_then_Read_block_shows_the_data()
		{
			Open();
			Find<ComboBox>("cboxSector").Text = "5";
			Find<ComboBox>("cboxBlock").Text = "2";
			var data = Find<FlowLayoutPanel>("flpBlockDataWrite").Controls.OfType<ComboBox>().ToList();
			for (int i = 0; i < 16; i++) data[i].Text = (i + 100).ToString();
			Click("tabMifare", "btnWriteBlock");
			Assert.Equal("NoError", Label("lblReadBlockResponse"));
			Click("tabMifare", "btnReadBlock");
			Assert.Equal("NoError", Label("lblReadBlockResponse"));
			Assert.Equal(string.Join(", ", Enumerable.Range(100, 16)), Label("txtClassicData"));
		}

		[Fact]
		public void Enrolled_fingers_are_numbered_from_1_for_Verify_and_Find_match()
		{
			Open();
			Click("tabBiometry", "btnGetFinger");
			// A different finger makes the second enrollment distinct: template 1 holds the first
			// finger, and only template 2 matches the current one.
			Device.ChangeFinger();
			Click("tabBiometry", "btnGetFinger");
			Assert.Equal("2", Label("lblEnrolledFingers"));
			Assert.Equal("Suprema", Label("lblTemplateType"));

			Find<ComboBox>("comboFingerToVerify").Text = "1";
			Click("tabBiometry", "btnVerify");
			Assert.Equal("NoError - Finger DOES NOT MATCH with template 1", Label("lblBiometryResponse"));
			Find<ComboBox>("comboFingerToVerify").Text = "2";
			Click("tabBiometry", "btnVerify");
			Assert.Equal("NoError - Finger MATCH with template 2", Label("lblBiometryResponse"));
			Click("tabBiometry", "btnFindMatch");
			Assert.Equal("NoError - Finger MATCH with template 2", Label("lblBiometryResponse"));

			Click("tabBiometry", "btnClearFingers");
			Assert.Equal("0", Label("lblEnrolledFingers"));
			Assert.Empty(Find<ComboBox>("comboFingerToVerify").Items);
			Assert.False(Find<Control>("btnVerify").Enabled);
			Assert.False(Find<Control>("btnFindMatch").Enabled);
		}

		[Fact]
		public void Finger_on_the_card_is_written_read_deleted_and_formatted()
		{
			Open();
			Click("tabBiometry", "btnGetFinger");
			string template = Label("txtTemplateArray");
			Click("tabBiometry", "btnWriteFinger");
			Assert.Equal("NoError", Label("lblBiometryResponse"));
			// Clearing ensures the text can only come back through the read.
			Find<TextBox>("txtTemplateArray").Clear();
			Click("tabBiometry", "btnReadFingerFromCard");
			Assert.Equal("NoError", Label("lblBiometryResponse"));
			Assert.Equal(template, Label("txtTemplateArray"));

			Click("tabBiometry", "btnDeleteFingerData");
			Assert.Equal("NoError", Label("lblBiometryResponse"));
			Click("tabBiometry", "btnReadFingerFromCard");
			Assert.Equal("NoFingerData", Label("lblBiometryResponse"));

			// Writing again gives the format something to erase, so the NoFingerData result shows
			// the format removed it.
			Click("tabBiometry", "btnWriteFinger");
			Click("tabBiometry", "btnFormatFOCCard");
			Assert.Equal("NoError", Label("lblBiometryResponse"));
			Click("tabBiometry", "btnReadFingerFromCard");
			Assert.Equal("NoFingerData", Label("lblBiometryResponse"));
		}

		/// <summary>
		/// Form is set only by Open, so every test must call Open first.
		/// </summary>
		public void Dispose()
		{
			Form.Close();
			Form.Dispose();
			Device.Dispose();
		}
	}
}
