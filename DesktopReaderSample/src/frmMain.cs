/*
 * Drives a USB card and fingerprint reader through one Reader object created in frmMain_Load. Load
 * fills the sector, block, key and write-data combo boxes, subscribes to the reader's USBEvent,
 * and enables tabs and panels by device type through EnableControl. Each button handler clears the
 * result labels, reads its parameters from combo box text, makes one reader call and shows the
 * returned code by its enum name. Enrolled fingerprint templates build up in
 * listEnrolledTemplates, and the 1-based numbers in the write and verify combos are positions in
 * that list, so the list and those combos must change together. The form unsubscribes from the
 * reader and disposes it on closing.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using DesktopReader;

namespace DesktopReaderSample
{
	public partial class frmMain : Form
	{
		/// <summary>
		/// Created in frmMain_Load and set to null in frmMain_FormClosing. Only the two settings
		/// handlers check it for null before use.
		/// </summary>
		private Reader USBReader;
        /// <summary>
        /// The six key-byte combos in order, so listcboxKey[i] gives key byte i, with cboxKey0 as
        /// byte 0.
        /// </summary>
        List<ComboBox> listcboxKey=new List<ComboBox>();
        /// <summary>
        /// One combo per byte of a 16-byte block, created at load and placed in flpBlockDataWrite;
        /// index i becomes blockdata[i] in btnWriteBlock_Click.
        /// </summary>
        ComboBox[] arrcboxWriteData = new ComboBox[16];
        /// <summary>
        /// Templates in enrollment order. Position plus one is the number shown in
        /// comboWriteTemplateToCard and comboFingerToVerify, and the number FindMatch results are
        /// shown as.
        /// </summary>
        List<byte[]> listEnrolledTemplates = new List<byte[]>();
		public frmMain()
		{
			InitializeComponent();
		}

		private void frmMain_Load(object sender, EventArgs e)
		{
			// Empties the designer placeholder texts, such as "lblErrorCode", in the result
			// labels.
			subClearText();

            // Offers sectors 0 to 39 and blocks 0 to 15. Any chosen value goes to the reader as a
            // byte, so the reader decides whether the pair is valid for the card.
            for (int i = 0; i < 40; i++)
            {
                cboxSector.Items.Add(i.ToString());
            }
            cboxSector.Text = "0";

            for (int i = 0; i < 16; i++)
            {
                cboxBlock.Items.Add(i.ToString());
            }
            cboxBlock.Text = "0";

            listcboxKey.Add(cboxKey0); 
            listcboxKey.Add(cboxKey1); 
            listcboxKey.Add(cboxKey2); 
            listcboxKey.Add(cboxKey3); 
            listcboxKey.Add(cboxKey4); 
            listcboxKey.Add(cboxKey5);
            // Each key combo offers 0 to 255 and starts at 255, so the default key is six bytes of
            // 255.
            foreach (ComboBox cboxX in listcboxKey)
            {
                for (int i = 0; i < 256; i++)
                {
                    cboxX.Items.Add(i.ToString());
                }
                cboxX.Text = "255";
            }

            // These combos are added after Label33, which has a flow break, so they line up below
            // it in flpBlockDataWrite.
            for (int i = 0; i < 16; i++)
            {
                arrcboxWriteData[i] = new ComboBox();
                arrcboxWriteData[i].Width = 45;
                arrcboxWriteData[i].DropDownStyle=ComboBoxStyle.DropDownList;
                flpBlockDataWrite.Controls.Add(arrcboxWriteData[i]);
                arrcboxWriteData[i].Visible = true;
                for (int j = 0; j < 256; j++)
                {
                    arrcboxWriteData[i].Items.Add(j.ToString());
                }
                // Setting Text on a DropDownList combo only selects an existing item, so this must
                // come after the Items loop above.
                arrcboxWriteData[i].Text="0";

            }

            // Selecting "4" here raises comboSecurityLevel_SelectedIndexChanged while USBReader is
            // still null, so that level is not sent to the reader from this line.
            comboSecurityLevel.Text = "4";
            comboTemplateToReadFromCard.Text = "1";
            comboFingerToWriteInCard.Text = "1";
            comboFingerToDeleteFromCard.Text = "1";
            comboTimeout.Text = "3000";
            USBReader = new Reader();
            // The subscription is made before the first EnableControl call, so later device
            // changes reported through USBEvent also update the controls.
            USBReader.USBEvent += USBEventHandler;
            Text = "USB reader dll demo: " + Application.ProductVersion + " Desktopr reader Dll version: " + USBReader.GetType().Assembly.GetName().Version.ToString();
            // Enables controls for whatever device the reader reports at startup; an unrecognised
            // value disables them all.
            EnableControl(USBReader.AttachedDevice);
            lblVersion.Text = USBReader.AttachedDeviceVersion;
		}

		private void frmMain_FormClosing(System.Object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			// Unsubscribing before Dispose stops USBEventHandler from being called on a reader
			// this form has let go.
			USBReader.USBEvent -= USBEventHandler;
			USBReader.Dispose();
			USBReader = null;
		}

		private void btnGetCardID_Click(System.Object sender, System.EventArgs e)
		{
            // The button is re-enabled after the try/catch, so a failed read still leaves it
            // usable. An exception's message is shown.
            btnGetCardID.Enabled = false;
			try
			{
				subClearText();
				// EM4100 is the default. Each radio button below can override it, and because the
				// four buttons share one panel, at most one is checked.
				byte cardtype = (byte)Constants.CardTypes.EM4100;

				if (rbMifare.Checked) cardtype = (byte)Constants.CardTypes.Mifare;
				if (rbHID.Checked) cardtype = (byte)Constants.CardTypes.HID;
				if (rbAWID.Checked) cardtype = (byte)Constants.CardTypes.AWID;

				Constants.ReadIDResault result = USBReader.ReadCardID(cardtype);

				// The error name is always shown, but the card fields are filled only on NoError
				// and otherwise stay empty from subClearText.
				lblErrorCode.Text = Enum.GetName(typeof(Constants.ErrorCodes), result.ErrorCode);
				if (result.ErrorCode == (int)Constants.ErrorCodes.NoError) {

					lblCardType.Text = Enum.GetName(typeof(Constants.CardTypes), result.CardType);
					// The Mifare type is shown only for Mifare cards; for any other type
					// lblMifareType stays empty.
					if (result.CardType == (int)Constants.CardTypes.Mifare) {
						lblMifareType.Text = Enum.GetName(typeof(Constants.MifareTypes), result.MifareType);
					}
					// Each byte is shown in decimal, in array order, separated by commas; for
					// example {4, 160, 12} becomes "4, 160, 12".
					lblID.Text = string.Join(", ", Array.ConvertAll(result.ID, b => Convert.ToString(b)));
					lblID_Decimal.Text = ByteToDecimal(result.ID).ToString();

					lblIDConverted.Text = string.Join(", ", Array.ConvertAll(result.IDConverted7to4, b => Convert.ToString(b)));
					// Reads the first four bytes of IDConverted7to4 as one UInt32 in machine byte
					// order. With bytes 1, 0, 0, 0 on a little-endian machine this shows 1. An
					// array shorter than four bytes throws, and the catch below shows the error.
					lblID_Converted_Decimal.Text = BitConverter.ToUInt32(result.IDConverted7to4, 0).ToString();
					lblIDSize.Text = result.UIDLength.ToString();
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
            btnGetCardID.Enabled = true;
		}

		private void btnReadBlock_Click(System.Object sender, System.EventArgs e)
		{
            // This disables the whole Mifare tab while the call runs. The finally block enables it
            // again, also when a conversion or the reader throws.
            TableLayoutPanel2.Enabled = false;
            try
            {
                subClearText();

                byte keytype = (byte)Constants.MifareKeyType.KeyA;
                if (rbB.Checked) keytype = (byte)Constants.MifareKeyType.KeyB;

                byte[] key= new byte[6];
                for (int i = 0; i < 6; i++)
                {
                    // The key combos are DropDownList lists of 0 to 255, so their text always
                    // converts to a byte.
                    key[i]=Convert.ToByte(listcboxKey[i].Text);
                }

                Constants.ReadBlockResault result = USBReader.ReadMifareClassicBlock(keytype, key, Convert.ToByte(cboxSector.Text), Convert.ToByte(cboxBlock.Text));

                lblReadBlockResponse.Text=Enum.GetName(typeof(Constants.ErrorCodes), result.ErrorCode);
                if (result.ErrorCode == (int) Constants.ErrorCodes.NoError)
                {

                    txtClassicData.Text = string.Join(", ", Array.ConvertAll(result.BlockData, b => Convert.ToString(b)));

                }
            }
            finally
            {
                TableLayoutPanel2.Enabled = true;
            }
        }

        private void btnWriteBlock_Click(System.Object sender, System.EventArgs e)
        {
            // Only the two block buttons are disabled here. With no catch, an exception still goes
            // up to the caller after the finally block has re-enabled them.
            btnReadBlock.Enabled = false;
            btnWriteBlock.Enabled = false;
            try
            {
                subClearText();

                byte keytype = (byte)Constants.MifareKeyType.KeyA;
                if (rbB.Checked) keytype = (byte)Constants.MifareKeyType.KeyB;

                byte[] key = new byte[6];
                for (int i = 0; i < 6; i++)
                {
                    key[i] = Convert.ToByte(listcboxKey[i].Text);
                }

                // The 16 data bytes come from arrcboxWriteData in order, so block byte i is the
                // value of combo i.
                byte[] blockdata= new byte[16];
                for (int i = 0; i < 16; i++)
                {
                    blockdata[i] = Convert.ToByte(arrcboxWriteData[i].Text);
                }

                int result = USBReader.WriteMifareClassicBlock(keytype, key, Convert.ToByte(cboxSector.Text), Convert.ToByte(cboxBlock.Text), blockdata);

                lblReadBlockResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result);
            }
            finally
            {
                btnReadBlock.Enabled = true;
                btnWriteBlock.Enabled = true;
            }
        }

        private void btnGetFinger_Click(System.Object sender, System.EventArgs e)
        {
            // Disables the whole biometry panel while the reader waits for a finger. It is
            // re-enabled after the try/catch.
            tlpBiometry.Enabled = false;

            try
            {
                subClearText();
                txtTemplateArray.Clear();

                Constants.FingerData result = USBReader.GetFingerTemlate();

                lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result.ErrorCode);
                if (result.ErrorCode== (int) Constants.ErrorCodes.NoError)
                {
                    txtTemplateArray.Text=string.Join(", ", Array.ConvertAll(result.Template, b => Convert.ToString(b)));
                    // The template's number is the list count after adding it. For example, a
                    // third enrollment adds "3" to comboWriteTemplateToCard and selects it.
                    listEnrolledTemplates.Add(result.Template);
                    lblEnrolledFingers.Text = listEnrolledTemplates.Count.ToString();
                    comboWriteTemplateToCard.Items.Add(lblEnrolledFingers.Text);
                    comboWriteTemplateToCard.Text = lblEnrolledFingers.Text;
                    btnWriteFinger.Enabled = true;
                    comboWriteTemplateToCard.Enabled = true;
                    // Only templates whose TemplateType is 100 are added to comboFingerToVerify
                    // and enable Verify and Find match. Other templates are labelled "DP" and can
                    // only be written to a card.
                    if(result.TemplateType==100)
                    {
                        lblTemplateType.Text = "Suprema";
                        lblQuality.Text = result.Quality.ToString()+" %";
                        comboFingerToVerify.Enabled=true;
                        comboFingerToVerify.Items.Add(lblEnrolledFingers.Text);
                        comboFingerToVerify.Text = lblEnrolledFingers.Text;
                        btnVerify.Enabled = true;
                        btnFindMatch.Enabled = true;
                    } else{
                        lblTemplateType.Text = "DP";
                    }
                    
                }

            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }

            tlpBiometry.Enabled = true;
        }

        private void btnWriteFinger_Click(System.Object sender, System.EventArgs e)
        {
            tlpBiometry.Enabled = false;
            
            try
            {
                subClearText();

                // Template numbers in the combo are 1-based positions in listEnrolledTemplates,
                // hence the minus one. The card slot number is passed through as typed.
                int result = USBReader.WriteFingerTemplateToCard(Convert.ToByte(comboFingerToWriteInCard.Text), listEnrolledTemplates[Convert.ToInt32(comboWriteTemplateToCard.Text) - 1]);

                lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result);

            }
            catch(Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
            tlpBiometry.Enabled = true;
        }

        private void btnReadFingerFromCard_Click(System.Object sender, System.EventArgs e)
        {
            tlpBiometry.Enabled = false;
            try
            {
                subClearText();
                lblBiometryResponse.Text = "";

                // The card slot comes from comboTemplateToReadFromCard, which holds "1" or "2".
                // The template read is displayed but is not added to listEnrolledTemplates.
                Constants.FingerData result = USBReader.ReadFingerFromCard(Convert.ToByte(comboTemplateToReadFromCard.Text));

                lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result.ErrorCode);

                if (result.ErrorCode == (int)Constants.ErrorCodes.NoError)
                {
                    txtTemplateArray.Text = string.Join(", ", Array.ConvertAll(result.Template, b => Convert.ToString(b)));
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
            tlpBiometry.Enabled = true;
        }

        private void btnDeleteFingerData_Click(System.Object sender, System.EventArgs e)
        {
            tlpBiometry.Enabled = false;
            subClearText();

            // Deletes the card slot chosen in comboFingerToDeleteFromCard ("1" or "2") and shows
            // the returned code by name.
            int result = USBReader.DeleteFingerData(Convert.ToByte(comboFingerToDeleteFromCard.Text));
            lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result);
            
            tlpBiometry.Enabled = true;
        }

        private void btnFormatFOCCard_Click(System.Object sender, System.EventArgs e)
        {
            tlpBiometry.Enabled = false;
            subClearText();
            // Unlike delete, this call takes no slot number. Its int result is shown by ErrorCodes
            // name.
            int result = USBReader.UninstallFingerprintFromCard();
            lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result);
            tlpBiometry.Enabled = true;
        }

        private void btnVerify_Click(System.Object sender, System.EventArgs e)
        {
            tlpBiometry.Enabled = false;

            try
            {
                subClearText();
                byte[] template;
                // Captures a live finger first. If the capture fails, the error is shown, the
                // panel is re-enabled here and the method returns, because the return skips the
                // final enable line.
                Constants.FingerData result = USBReader.GetFingerTemlate();

                if (result.ErrorCode == (int)Constants.ErrorCodes.NoError)
                {
                    template = result.Template;
                }
                else
                {
                    lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result.ErrorCode);
                    tlpBiometry.Enabled = true;
                    return;
                }

                // The selected number is a 1-based index into listEnrolledTemplates. Only
                // templates of type 100 are added to comboFingerToVerify, but the numbers it holds
                // are counts over all enrolled templates, so they still point at the right list
                // entry.
                Constants.MatchResault matchResult = USBReader.CompareTemplates(listEnrolledTemplates[Convert.ToInt32(comboFingerToVerify.Text) - 1], template, Convert.ToInt32(comboSecurityLevel.Text));

                // Comparison results are named from MatchErrorCodes, a different enum from the
                // ErrorCodes used for the capture step.
                lblBiometryResponse.Text = Enum.GetName(typeof(Constants.MatchErrorCodes), matchResult.ErrorCode);
                if (matchResult.ErrorCode == (int)Constants.MatchErrorCodes.NoError)
                {
                    if (matchResult.Match)
                    {
                        lblBiometryResponse.Text += " - Finger MATCH with template " + comboFingerToVerify.Text;
                    }
                    else
                    {
                        lblBiometryResponse.Text += " - Finger DOES NOT MATCH with template " + comboFingerToVerify.Text;
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
            tlpBiometry.Enabled = true;
        }

        private void btnClearFingers_Click(System.Object sender, System.EventArgs e)
        {
            // The combos, the list and the count label are reset together so that combo numbers
            // keep matching list positions. The next enrollment starts again at "1".
            comboFingerToVerify.Items.Clear(); comboFingerToVerify.Enabled = false;
            comboWriteTemplateToCard.Items.Clear(); comboWriteTemplateToCard.Enabled=false;
            listEnrolledTemplates.Clear();
            lblEnrolledFingers.Text = "0";
            btnVerify.Enabled = false;
            btnFindMatch.Enabled = false;
        }

        private void comboSecurityLevel_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            if (USBReader != null) USBReader.SecurityLevel = Convert.ToInt32(comboSecurityLevel.Text);
        }

        private void checkFastMode_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            if (USBReader != null) USBReader.FastMode = checkFastMode.Checked;
        }

        private void btnFindMatch_Click(System.Object sender, System.EventArgs e)
        {
            tlpBiometry.Enabled = false;

            try
            {
                subClearText();
                byte[] template;
                // Captures a live finger first; on failure it shows the capture error, re-enables
                // the panel and returns early, as in btnVerify_Click.
                Constants.FingerData result = USBReader.GetFingerTemlate();

                if (result.ErrorCode == (int)Constants.ErrorCodes.NoError)
                {
                    template = result.Template;
                }
                else
                {
                    lblBiometryResponse.Text = Enum.GetName(typeof(Constants.ErrorCodes), result.ErrorCode);
                    tlpBiometry.Enabled = true;
                    return;
                }

                // Passes every enrolled template, including those not of type 100, with the
                // timeout in milliseconds from comboTimeout (1000 to 10000).
                Constants.FindMatchResault findmatchResult = USBReader.FindMatch(template, listEnrolledTemplates.ToArray(), Convert.ToInt32(comboTimeout.Text));

                lblBiometryResponse.Text = Enum.GetName(typeof(Constants.MatchErrorCodes), findmatchResult.ErrorCode);
                if (findmatchResult.ErrorCode == (int)Constants.MatchErrorCodes.NoError)
                {
                    // MatchIndex is 0-based and -1 means no match; for example, index 2 is
                    // reported as template 3, the same number the combos use.
                    if (findmatchResult.MatchIndex > -1)
                    {
                        lblBiometryResponse.Text += " - Finger MATCH with template " + (findmatchResult.MatchIndex + 1).ToString();
                    }
                    else
                    {
                        lblBiometryResponse.Text += " - Finger  MATCH NOT FOUND";
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
            tlpBiometry.Enabled = true;
        }

        /// <summary>
        /// Clears the result labels of all three tabs. lblEnrolledFingers and txtTemplateArray are
        /// left as they are.
        /// </summary>
        private void subClearText()
        {
            lblErrorCode.Text = "";
            lblCardType.Text = "";
            lblMifareType.Text = "";
            lblID.Text = "";
            lblID_Decimal.Text = "";
            lblIDConverted.Text = "";
            lblID_Converted_Decimal.Text = "";
            lblIDSize.Text = "";
        
            lblReadBlockResponse.Text = "";

            lblTemplateType.Text = "";
            lblQuality.Text = "";
            lblBiometryResponse.Text = "";
        }

		/// <summary>
		/// Maps the reported device to its Constants.Devices name and then enables features by
		/// device type. BIOPROX_BIO gets the biometry panel without the flpBioprox matching
		/// section, and BIOPROX_BIOSMART gets both. BIOPROX_SMART and BIOPROX disable the whole
		/// biometry panel, which also disables the flpBioprox inside it. Any other value disables
		/// card ID, Mifare read/write and biometry.
		/// </summary>
		private void EnableControl(int readertype)
		{
			lblDevice.Text = Enum.GetName(typeof(Constants.Devices), readertype);
			switch(readertype) {
				case (int)Constants.Devices.BIOPROX_BIO:
					btnGetCardID.Enabled = true;
					flpMifareRW.Enabled = true;
					tlpBiometry.Enabled = true;
					flpBioprox.Enabled = false;
					break;
				case (int)Constants.Devices.BIOPROX_BIOSMART:
					btnGetCardID.Enabled = true;
					flpMifareRW.Enabled = true;
					tlpBiometry.Enabled = true;
					flpBioprox.Enabled = true;
					break;
				case (int)Constants.Devices.BIOPROX_SMART:
					btnGetCardID.Enabled = true;
					flpMifareRW.Enabled = true;
					tlpBiometry.Enabled = false;
					break;
				case (int)Constants.Devices.BIOPROX:
					btnGetCardID.Enabled = true;
					flpMifareRW.Enabled = true;
					tlpBiometry.Enabled = false;
					break;
				default:
					btnGetCardID.Enabled = false;
					flpMifareRW.Enabled = false;
    				tlpBiometry.Enabled = false;
					break;
			}
		}

        /// <summary>
        /// Turns an ID byte array into a decimal by treating it as a 96-bit integer.
        /// </summary>
        private decimal ByteToDecimal(byte[] bytes)
        {
            //reset array lenght to 16 bytes
            Array.Resize(ref bytes, 16);
            // The four ints are the low, middle and high 32 bits plus the flags word that
            // decimal(int[]) expects. Bytes 12 to 15 become the flags, and they are zero for IDs
            // of up to 12 bytes. For example, ID {1, 2} on a little-endian machine gives low = 513
            // and shows as 513. Non-zero flag bytes make the decimal constructor throw, and the
            // caller's catch shows that error.
            int[] parts = new int[4];
            for (int i = 0; i <= 15; i += 4)
            {
                parts[i / 4] = BitConverter.ToInt32(bytes, i);
            }
            return new decimal(parts);
        }

		private void USBEventHandler(object sender, USBEventArgs e)
		{
            // Runs on each reader USBEvent and re-applies EnableControl with the newly reported
            // device, so attaching or removing a reader updates the tabs.
            lblVersion.Text = e.version;
            EnableControl(e.device);
		}
	}
}
