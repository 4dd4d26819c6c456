namespace DesktopReaderSample
{
    partial class frmMain : System.Windows.Forms.Form
    {
        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.TabControl1 = new System.Windows.Forms.TabControl();
            this.tabCardID = new System.Windows.Forms.TabPage();
            this.FlowLayoutPanel2 = new System.Windows.Forms.FlowLayoutPanel();
            this.btnGetCardID = new System.Windows.Forms.Button();
            this.Label1 = new System.Windows.Forms.Label();
            this.lblDevice = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.lblVersion = new System.Windows.Forms.Label();
            this.Label2 = new System.Windows.Forms.Label();
            this.rbEM = new System.Windows.Forms.RadioButton();
            this.rbMifare = new System.Windows.Forms.RadioButton();
            this.rbHID = new System.Windows.Forms.RadioButton();
            this.rbAWID = new System.Windows.Forms.RadioButton();
            this.Label4 = new System.Windows.Forms.Label();
            this.lblErrorCode = new System.Windows.Forms.Label();
            this.Label5 = new System.Windows.Forms.Label();
            this.lblCardType = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.lblMifareType = new System.Windows.Forms.Label();
            this.Label7 = new System.Windows.Forms.Label();
            this.lblID = new System.Windows.Forms.Label();
            this.Label9 = new System.Windows.Forms.Label();
            this.lblID_Decimal = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.lblIDConverted = new System.Windows.Forms.Label();
            this.Label10 = new System.Windows.Forms.Label();
            this.lblID_Converted_Decimal = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.lblIDSize = new System.Windows.Forms.Label();
            this.tabMifare = new System.Windows.Forms.TabPage();
            this.TableLayoutPanel2 = new System.Windows.Forms.TableLayoutPanel();
            this.flpMifareRW = new System.Windows.Forms.FlowLayoutPanel();
            this.Label23 = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.cboxSector = new System.Windows.Forms.ComboBox();
            this.Label16 = new System.Windows.Forms.Label();
            this.cboxBlock = new System.Windows.Forms.ComboBox();
            this.Label15 = new System.Windows.Forms.Label();
            this.rbA = new System.Windows.Forms.RadioButton();
            this.rbB = new System.Windows.Forms.RadioButton();
            this.cboxKey0 = new System.Windows.Forms.ComboBox();
            this.cboxKey1 = new System.Windows.Forms.ComboBox();
            this.cboxKey2 = new System.Windows.Forms.ComboBox();
            this.cboxKey3 = new System.Windows.Forms.ComboBox();
            this.cboxKey4 = new System.Windows.Forms.ComboBox();
            this.cboxKey5 = new System.Windows.Forms.ComboBox();
            this.btnReadBlock = new System.Windows.Forms.Button();
            this.btnWriteBlock = new System.Windows.Forms.Button();
            this.Label17 = new System.Windows.Forms.Label();
            this.lblReadBlockResponse = new System.Windows.Forms.Label();
            this.txtClassicData = new System.Windows.Forms.TextBox();
            this.flpBlockDataWrite = new System.Windows.Forms.FlowLayoutPanel();
            this.Label33 = new System.Windows.Forms.Label();
            this.tabBiometry = new System.Windows.Forms.TabPage();
            this.tlpBiometry = new System.Windows.Forms.TableLayoutPanel();
            this.FlowLayoutPanel1 = new System.Windows.Forms.FlowLayoutPanel();
            this.Label19 = new System.Windows.Forms.Label();
            this.lblTemplateType = new System.Windows.Forms.Label();
            this.Label22 = new System.Windows.Forms.Label();
            this.lblQuality = new System.Windows.Forms.Label();
            this.Label20 = new System.Windows.Forms.Label();
            this.lblBiometryResponse = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.lblEnrolledFingers = new System.Windows.Forms.Label();
            this.btnClearFingers = new System.Windows.Forms.Button();
            this.flpMifareFOC = new System.Windows.Forms.FlowLayoutPanel();
            this.Label32 = new System.Windows.Forms.Label();
            this.btnReadFingerFromCard = new System.Windows.Forms.Button();
            this.Label18 = new System.Windows.Forms.Label();
            this.comboTemplateToReadFromCard = new System.Windows.Forms.ComboBox();
            this.Label24 = new System.Windows.Forms.Label();
            this.btnWriteFinger = new System.Windows.Forms.Button();
            this.Label25 = new System.Windows.Forms.Label();
            this.comboWriteTemplateToCard = new System.Windows.Forms.ComboBox();
            this.Label26 = new System.Windows.Forms.Label();
            this.comboFingerToWriteInCard = new System.Windows.Forms.ComboBox();
            this.btnDeleteFingerData = new System.Windows.Forms.Button();
            this.Label27 = new System.Windows.Forms.Label();
            this.comboFingerToDeleteFromCard = new System.Windows.Forms.ComboBox();
            this.Label28 = new System.Windows.Forms.Label();
            this.btnFormatFOCCard = new System.Windows.Forms.Button();
            this.flpBioprox = new System.Windows.Forms.FlowLayoutPanel();
            this.Label31 = new System.Windows.Forms.Label();
            this.Label21 = new System.Windows.Forms.Label();
            this.comboSecurityLevel = new System.Windows.Forms.ComboBox();
            this.checkFastMode = new System.Windows.Forms.CheckBox();
            this.btnVerify = new System.Windows.Forms.Button();
            this.Label13 = new System.Windows.Forms.Label();
            this.comboFingerToVerify = new System.Windows.Forms.ComboBox();
            this.btnFindMatch = new System.Windows.Forms.Button();
            this.Label29 = new System.Windows.Forms.Label();
            this.comboTimeout = new System.Windows.Forms.ComboBox();
            this.Label30 = new System.Windows.Forms.Label();
            this.btnGetFinger = new System.Windows.Forms.Button();
            this.txtTemplateArray = new System.Windows.Forms.TextBox();
            this.TabControl1.SuspendLayout();
            this.tabCardID.SuspendLayout();
            this.FlowLayoutPanel2.SuspendLayout();
            this.tabMifare.SuspendLayout();
            this.TableLayoutPanel2.SuspendLayout();
            this.flpMifareRW.SuspendLayout();
            this.flpBlockDataWrite.SuspendLayout();
            this.tabBiometry.SuspendLayout();
            this.tlpBiometry.SuspendLayout();
            this.FlowLayoutPanel1.SuspendLayout();
            this.flpMifareFOC.SuspendLayout();
            this.flpBioprox.SuspendLayout();
            this.SuspendLayout();
            // 
            // TabControl1
            // 
            this.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons;
            this.TabControl1.Controls.Add(this.tabCardID);
            this.TabControl1.Controls.Add(this.tabMifare);
            this.TabControl1.Controls.Add(this.tabBiometry);
            this.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControl1.Location = new System.Drawing.Point(0, 0);
            this.TabControl1.Margin = new System.Windows.Forms.Padding(4);
            this.TabControl1.Name = "TabControl1";
            this.TabControl1.SelectedIndex = 0;
            this.TabControl1.Size = new System.Drawing.Size(767, 674);
            this.TabControl1.TabIndex = 48;
            // 
            // tabCardID
            // 
            this.tabCardID.Controls.Add(this.FlowLayoutPanel2);
            this.tabCardID.Location = new System.Drawing.Point(4, 28);
            this.tabCardID.Margin = new System.Windows.Forms.Padding(4);
            this.tabCardID.Name = "tabCardID";
            this.tabCardID.Padding = new System.Windows.Forms.Padding(4);
            this.tabCardID.Size = new System.Drawing.Size(759, 642);
            this.tabCardID.TabIndex = 0;
            this.tabCardID.Text = "Card ID";
            this.tabCardID.UseVisualStyleBackColor = true;
            // 
            // FlowLayoutPanel2
            // 
            this.FlowLayoutPanel2.AutoSize = true;
            this.FlowLayoutPanel2.Controls.Add(this.btnGetCardID);
            this.FlowLayoutPanel2.Controls.Add(this.Label1);
            this.FlowLayoutPanel2.Controls.Add(this.lblDevice);
            this.FlowLayoutPanel2.Controls.Add(this.Label3);
            this.FlowLayoutPanel2.Controls.Add(this.lblVersion);
            this.FlowLayoutPanel2.Controls.Add(this.Label2);
            this.FlowLayoutPanel2.Controls.Add(this.rbEM);
            this.FlowLayoutPanel2.Controls.Add(this.rbMifare);
            this.FlowLayoutPanel2.Controls.Add(this.rbHID);
            this.FlowLayoutPanel2.Controls.Add(this.rbAWID);
            this.FlowLayoutPanel2.Controls.Add(this.Label4);
            this.FlowLayoutPanel2.Controls.Add(this.lblErrorCode);
            this.FlowLayoutPanel2.Controls.Add(this.Label5);
            this.FlowLayoutPanel2.Controls.Add(this.lblCardType);
            this.FlowLayoutPanel2.Controls.Add(this.Label6);
            this.FlowLayoutPanel2.Controls.Add(this.lblMifareType);
            this.FlowLayoutPanel2.Controls.Add(this.Label7);
            this.FlowLayoutPanel2.Controls.Add(this.lblID);
            this.FlowLayoutPanel2.Controls.Add(this.Label9);
            this.FlowLayoutPanel2.Controls.Add(this.lblID_Decimal);
            this.FlowLayoutPanel2.Controls.Add(this.Label8);
            this.FlowLayoutPanel2.Controls.Add(this.lblIDConverted);
            this.FlowLayoutPanel2.Controls.Add(this.Label10);
            this.FlowLayoutPanel2.Controls.Add(this.lblID_Converted_Decimal);
            this.FlowLayoutPanel2.Controls.Add(this.Label11);
            this.FlowLayoutPanel2.Controls.Add(this.lblIDSize);
            this.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.FlowLayoutPanel2.Location = new System.Drawing.Point(4, 4);
            this.FlowLayoutPanel2.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.FlowLayoutPanel2.Name = "FlowLayoutPanel2";
            this.FlowLayoutPanel2.Size = new System.Drawing.Size(751, 634);
            this.FlowLayoutPanel2.TabIndex = 7;
            // 
            // btnGetCardID
            // 
            this.btnGetCardID.AutoSize = true;
            this.btnGetCardID.Enabled = false;
            this.FlowLayoutPanel2.SetFlowBreak(this.btnGetCardID, true);
            this.btnGetCardID.Location = new System.Drawing.Point(5, 5);
            this.btnGetCardID.Margin = new System.Windows.Forms.Padding(5);
            this.btnGetCardID.Name = "btnGetCardID";
            this.btnGetCardID.Size = new System.Drawing.Size(240, 37);
            this.btnGetCardID.TabIndex = 0;
            this.btnGetCardID.Text = "Get card ID";
            this.btnGetCardID.UseVisualStyleBackColor = true;
            this.btnGetCardID.Click += new System.EventHandler(this.btnGetCardID_Click);
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(5, 47);
            this.Label1.Margin = new System.Windows.Forms.Padding(5, 0, 5, 0);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(120, 16);
            this.Label1.TabIndex = 1;
            this.Label1.Text = "Connected device:";
            // 
            // lblDevice
            // 
            this.lblDevice.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblDevice, true);
            this.lblDevice.ForeColor = System.Drawing.Color.Red;
            this.lblDevice.Location = new System.Drawing.Point(134, 47);
            this.lblDevice.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblDevice.Name = "lblDevice";
            this.lblDevice.Size = new System.Drawing.Size(47, 16);
            this.lblDevice.TabIndex = 2;
            this.lblDevice.Text = "NONE";
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(5, 63);
            this.Label3.Margin = new System.Windows.Forms.Padding(5, 0, 5, 0);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(118, 16);
            this.Label3.TabIndex = 3;
            this.Label3.Text = "Firmware Version: ";
            // 
            // lblVersion
            // 
            this.lblVersion.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblVersion, true);
            this.lblVersion.ForeColor = System.Drawing.Color.Red;
            this.lblVersion.Location = new System.Drawing.Point(132, 63);
            this.lblVersion.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblVersion.Name = "lblVersion";
            this.lblVersion.Size = new System.Drawing.Size(25, 16);
            this.lblVersion.TabIndex = 4;
            this.lblVersion.Text = "0.0";
            // 
            // Label2
            // 
            this.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(4, 83);
            this.Label2.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(66, 16);
            this.Label2.TabIndex = 5;
            this.Label2.Text = "Card type";
            // 
            // rbEM
            // 
            this.rbEM.AutoSize = true;
            this.rbEM.Checked = true;
            this.rbEM.Location = new System.Drawing.Point(78, 81);
            this.rbEM.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.rbEM.Name = "rbEM";
            this.rbEM.Size = new System.Drawing.Size(74, 20);
            this.rbEM.TabIndex = 0;
            this.rbEM.TabStop = true;
            this.rbEM.Text = "EM4100";
            this.rbEM.UseVisualStyleBackColor = true;
            // 
            // rbMifare
            // 
            this.rbMifare.AutoSize = true;
            this.rbMifare.Location = new System.Drawing.Point(160, 81);
            this.rbMifare.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.rbMifare.Name = "rbMifare";
            this.rbMifare.Size = new System.Drawing.Size(63, 20);
            this.rbMifare.TabIndex = 1;
            this.rbMifare.Text = "Mifare";
            this.rbMifare.UseVisualStyleBackColor = true;
            // 
            // rbHID
            // 
            this.rbHID.AutoSize = true;
            this.rbHID.Location = new System.Drawing.Point(231, 81);
            this.rbHID.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.rbHID.Name = "rbHID";
            this.rbHID.Size = new System.Drawing.Size(49, 20);
            this.rbHID.TabIndex = 2;
            this.rbHID.Text = "HID";
            this.rbHID.UseVisualStyleBackColor = true;
            // 
            // rbAWID
            // 
            this.rbAWID.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.rbAWID, true);
            this.rbAWID.Location = new System.Drawing.Point(288, 81);
            this.rbAWID.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.rbAWID.Name = "rbAWID";
            this.rbAWID.Size = new System.Drawing.Size(61, 20);
            this.rbAWID.TabIndex = 3;
            this.rbAWID.Text = "AWID";
            this.rbAWID.UseVisualStyleBackColor = true;
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(4, 103);
            this.Label4.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(77, 16);
            this.Label4.TabIndex = 8;
            this.Label4.Text = "Response: ";
            // 
            // lblErrorCode
            // 
            this.lblErrorCode.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblErrorCode, true);
            this.lblErrorCode.ForeColor = System.Drawing.Color.Red;
            this.lblErrorCode.Location = new System.Drawing.Point(89, 103);
            this.lblErrorCode.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblErrorCode.Name = "lblErrorCode";
            this.lblErrorCode.Size = new System.Drawing.Size(84, 16);
            this.lblErrorCode.TabIndex = 9;
            this.lblErrorCode.Text = "lblErrorCode";
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(4, 119);
            this.Label5.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(72, 16);
            this.Label5.TabIndex = 10;
            this.Label5.Text = "Card type: ";
            // 
            // lblCardType
            // 
            this.lblCardType.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblCardType, true);
            this.lblCardType.ForeColor = System.Drawing.Color.Red;
            this.lblCardType.Location = new System.Drawing.Point(84, 119);
            this.lblCardType.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblCardType.Name = "lblCardType";
            this.lblCardType.Size = new System.Drawing.Size(83, 16);
            this.lblCardType.TabIndex = 11;
            this.lblCardType.Text = "lblCardType";
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(4, 135);
            this.Label6.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(80, 16);
            this.Label6.TabIndex = 12;
            this.Label6.Text = "Mifare type: ";
            // 
            // lblMifareType
            // 
            this.lblMifareType.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblMifareType, true);
            this.lblMifareType.ForeColor = System.Drawing.Color.Red;
            this.lblMifareType.Location = new System.Drawing.Point(92, 135);
            this.lblMifareType.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblMifareType.Name = "lblMifareType";
            this.lblMifareType.Size = new System.Drawing.Size(91, 16);
            this.lblMifareType.TabIndex = 13;
            this.lblMifareType.Text = "lblMifareType";
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(4, 151);
            this.Label7.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(132, 16);
            this.Label7.TabIndex = 14;
            this.Label7.Text = "ID Array LSB > MSB: ";
            // 
            // lblID
            // 
            this.lblID.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblID, true);
            this.lblID.ForeColor = System.Drawing.Color.Red;
            this.lblID.Location = new System.Drawing.Point(144, 151);
            this.lblID.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(35, 16);
            this.lblID.TabIndex = 15;
            this.lblID.Text = "lblID";
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(4, 167);
            this.Label9.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(80, 16);
            this.Label9.TabIndex = 18;
            this.Label9.Text = "ID Decimal: ";
            // 
            // lblID_Decimal
            // 
            this.lblID_Decimal.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblID_Decimal, true);
            this.lblID_Decimal.ForeColor = System.Drawing.Color.Red;
            this.lblID_Decimal.Location = new System.Drawing.Point(92, 167);
            this.lblID_Decimal.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblID_Decimal.Name = "lblID_Decimal";
            this.lblID_Decimal.Size = new System.Drawing.Size(92, 16);
            this.lblID_Decimal.TabIndex = 20;
            this.lblID_Decimal.Text = "lblID_Decimal";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(4, 183);
            this.Label8.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(272, 16);
            this.Label8.TabIndex = 16;
            this.Label8.Text = "ID Mifare converted 7 to 4 Array LSB > MSB:  ";
            // 
            // lblIDConverted
            // 
            this.lblIDConverted.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblIDConverted, true);
            this.lblIDConverted.ForeColor = System.Drawing.Color.Red;
            this.lblIDConverted.Location = new System.Drawing.Point(284, 183);
            this.lblIDConverted.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblIDConverted.Name = "lblIDConverted";
            this.lblIDConverted.Size = new System.Drawing.Size(97, 16);
            this.lblIDConverted.TabIndex = 17;
            this.lblIDConverted.Text = "lblIDConverted";
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(4, 199);
            this.Label10.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(129, 16);
            this.Label10.TabIndex = 19;
            this.Label10.Text = "Converted Decimal: ";
            // 
            // lblID_Converted_Decimal
            // 
            this.lblID_Converted_Decimal.AutoSize = true;
            this.FlowLayoutPanel2.SetFlowBreak(this.lblID_Converted_Decimal, true);
            this.lblID_Converted_Decimal.ForeColor = System.Drawing.Color.Red;
            this.lblID_Converted_Decimal.Location = new System.Drawing.Point(141, 199);
            this.lblID_Converted_Decimal.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblID_Converted_Decimal.Name = "lblID_Converted_Decimal";
            this.lblID_Converted_Decimal.Size = new System.Drawing.Size(161, 16);
            this.lblID_Converted_Decimal.TabIndex = 21;
            this.lblID_Converted_Decimal.Text = "lblID_Converted_Decimal";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(4, 215);
            this.Label11.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(71, 16);
            this.Label11.TabIndex = 22;
            this.Label11.Text = "ID bit size: ";
            // 
            // lblIDSize
            // 
            this.lblIDSize.AutoSize = true;
            this.lblIDSize.ForeColor = System.Drawing.Color.Red;
            this.lblIDSize.Location = new System.Drawing.Point(83, 215);
            this.lblIDSize.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblIDSize.Name = "lblIDSize";
            this.lblIDSize.Size = new System.Drawing.Size(61, 16);
            this.lblIDSize.TabIndex = 23;
            this.lblIDSize.Text = "lblIDSize";
            // 
            // tabMifare
            // 
            this.tabMifare.Controls.Add(this.TableLayoutPanel2);
            this.tabMifare.Location = new System.Drawing.Point(4, 28);
            this.tabMifare.Margin = new System.Windows.Forms.Padding(4);
            this.tabMifare.Name = "tabMifare";
            this.tabMifare.Padding = new System.Windows.Forms.Padding(4);
            this.tabMifare.Size = new System.Drawing.Size(759, 642);
            this.tabMifare.TabIndex = 1;
            this.tabMifare.Text = "Read/Write Mifare Classic";
            this.tabMifare.UseVisualStyleBackColor = true;
            // 
            // TableLayoutPanel2
            // 
            this.TableLayoutPanel2.ColumnCount = 1;
            this.TableLayoutPanel2.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.TableLayoutPanel2.Controls.Add(this.flpMifareRW, 0, 0);
            this.TableLayoutPanel2.Controls.Add(this.txtClassicData, 0, 2);
            this.TableLayoutPanel2.Controls.Add(this.flpBlockDataWrite, 0, 1);
            this.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TableLayoutPanel2.Location = new System.Drawing.Point(4, 4);
            this.TableLayoutPanel2.Margin = new System.Windows.Forms.Padding(4);
            this.TableLayoutPanel2.Name = "TableLayoutPanel2";
            this.TableLayoutPanel2.RowCount = 3;
            this.TableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.TableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.TableLayoutPanel2.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100F));
            this.TableLayoutPanel2.Size = new System.Drawing.Size(751, 634);
            this.TableLayoutPanel2.TabIndex = 12;
            // 
            // flpMifareRW
            // 
            this.flpMifareRW.AutoSize = true;
            this.flpMifareRW.Controls.Add(this.Label23);
            this.flpMifareRW.Controls.Add(this.Label14);
            this.flpMifareRW.Controls.Add(this.cboxSector);
            this.flpMifareRW.Controls.Add(this.Label16);
            this.flpMifareRW.Controls.Add(this.cboxBlock);
            this.flpMifareRW.Controls.Add(this.Label15);
            this.flpMifareRW.Controls.Add(this.rbA);
            this.flpMifareRW.Controls.Add(this.rbB);
            this.flpMifareRW.Controls.Add(this.cboxKey0);
            this.flpMifareRW.Controls.Add(this.cboxKey1);
            this.flpMifareRW.Controls.Add(this.cboxKey2);
            this.flpMifareRW.Controls.Add(this.cboxKey3);
            this.flpMifareRW.Controls.Add(this.cboxKey4);
            this.flpMifareRW.Controls.Add(this.cboxKey5);
            this.flpMifareRW.Controls.Add(this.btnReadBlock);
            this.flpMifareRW.Controls.Add(this.btnWriteBlock);
            this.flpMifareRW.Controls.Add(this.Label17);
            this.flpMifareRW.Controls.Add(this.lblReadBlockResponse);
            this.flpMifareRW.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flpMifareRW.Enabled = false;
            this.flpMifareRW.Location = new System.Drawing.Point(4, 2);
            this.flpMifareRW.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.flpMifareRW.Name = "flpMifareRW";
            this.flpMifareRW.Size = new System.Drawing.Size(743, 175);
            this.flpMifareRW.TabIndex = 11;
            // 
            // Label23
            // 
            this.Label23.AutoSize = true;
            this.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup;
            this.flpMifareRW.SetFlowBreak(this.Label23, true);
            this.Label23.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Label23.ForeColor = System.Drawing.Color.Red;
            this.Label23.Location = new System.Drawing.Point(4, 0);
            this.Label23.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label23.Name = "Label23";
            this.Label23.Size = new System.Drawing.Size(700, 62);
            this.Label23.TabIndex = 15;
            this.Label23.Text = "Warning!!! Depending on the card type, Blocks 3 and 15 contain  passwords and configuration of the sectors. Do not use this blocks if you are not familiar  with mifare  technology.";
            // 
            // Label14
            // 
            this.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label14.AutoSize = true;
            this.Label14.Location = new System.Drawing.Point(4, 68);
            this.Label14.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(53, 16);
            this.Label14.TabIndex = 0;
            this.Label14.Text = "Sector: ";
            // 
            // cboxSector
            // 
            this.cboxSector.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.cboxSector.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.cboxSector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboxSector.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxSector.FormattingEnabled = true;
            this.cboxSector.Location = new System.Drawing.Point(65, 64);
            this.cboxSector.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxSector.Name = "cboxSector";
            this.cboxSector.Size = new System.Drawing.Size(68, 24);
            this.cboxSector.TabIndex = 1;
            // 
            // Label16
            // 
            this.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label16.AutoSize = true;
            this.Label16.Location = new System.Drawing.Point(141, 68);
            this.Label16.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(57, 16);
            this.Label16.TabIndex = 5;
            this.Label16.Text = "   Block: ";
            // 
            // cboxBlock
            // 
            this.cboxBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.flpMifareRW.SetFlowBreak(this.cboxBlock, true);
            this.cboxBlock.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxBlock.FormattingEnabled = true;
            this.cboxBlock.Location = new System.Drawing.Point(206, 64);
            this.cboxBlock.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxBlock.Name = "cboxBlock";
            this.cboxBlock.Size = new System.Drawing.Size(64, 24);
            this.cboxBlock.TabIndex = 6;
            // 
            // Label15
            // 
            this.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(4, 96);
            this.Label15.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(192, 16);
            this.Label15.TabIndex = 2;
            this.Label15.Text = "Authentication key LSB > MSB: ";
            // 
            // rbA
            // 
            this.rbA.AutoSize = true;
            this.rbA.Checked = true;
            this.rbA.Location = new System.Drawing.Point(204, 92);
            this.rbA.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.rbA.Name = "rbA";
            this.rbA.Size = new System.Drawing.Size(35, 20);
            this.rbA.TabIndex = 3;
            this.rbA.TabStop = true;
            this.rbA.Text = "A";
            this.rbA.UseVisualStyleBackColor = true;
            // 
            // rbB
            // 
            this.rbB.AutoSize = true;
            this.rbB.Location = new System.Drawing.Point(247, 92);
            this.rbB.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.rbB.Name = "rbB";
            this.rbB.Size = new System.Drawing.Size(35, 20);
            this.rbB.TabIndex = 4;
            this.rbB.Text = "B";
            this.rbB.UseVisualStyleBackColor = true;
            // 
            // cboxKey0
            // 
            this.cboxKey0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboxKey0.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxKey0.FormattingEnabled = true;
            this.cboxKey0.Location = new System.Drawing.Point(290, 92);
            this.cboxKey0.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxKey0.Name = "cboxKey0";
            this.cboxKey0.Size = new System.Drawing.Size(64, 24);
            this.cboxKey0.TabIndex = 7;
            // 
            // cboxKey1
            // 
            this.cboxKey1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboxKey1.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxKey1.FormattingEnabled = true;
            this.cboxKey1.Location = new System.Drawing.Point(362, 92);
            this.cboxKey1.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxKey1.Name = "cboxKey1";
            this.cboxKey1.Size = new System.Drawing.Size(64, 24);
            this.cboxKey1.TabIndex = 8;
            // 
            // cboxKey2
            // 
            this.cboxKey2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboxKey2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxKey2.FormattingEnabled = true;
            this.cboxKey2.Location = new System.Drawing.Point(434, 92);
            this.cboxKey2.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxKey2.Name = "cboxKey2";
            this.cboxKey2.Size = new System.Drawing.Size(64, 24);
            this.cboxKey2.TabIndex = 9;
            // 
            // cboxKey3
            // 
            this.cboxKey3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboxKey3.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxKey3.FormattingEnabled = true;
            this.cboxKey3.Location = new System.Drawing.Point(506, 92);
            this.cboxKey3.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxKey3.Name = "cboxKey3";
            this.cboxKey3.Size = new System.Drawing.Size(64, 24);
            this.cboxKey3.TabIndex = 10;
            // 
            // cboxKey4
            // 
            this.cboxKey4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboxKey4.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxKey4.FormattingEnabled = true;
            this.cboxKey4.Location = new System.Drawing.Point(578, 92);
            this.cboxKey4.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxKey4.Name = "cboxKey4";
            this.cboxKey4.Size = new System.Drawing.Size(64, 24);
            this.cboxKey4.TabIndex = 11;
            // 
            // cboxKey5
            // 
            this.cboxKey5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.flpMifareRW.SetFlowBreak(this.cboxKey5, true);
            this.cboxKey5.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.cboxKey5.FormattingEnabled = true;
            this.cboxKey5.Location = new System.Drawing.Point(650, 92);
            this.cboxKey5.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.cboxKey5.Name = "cboxKey5";
            this.cboxKey5.Size = new System.Drawing.Size(64, 24);
            this.cboxKey5.TabIndex = 12;
            // 
            // btnReadBlock
            // 
            this.btnReadBlock.Location = new System.Drawing.Point(4, 120);
            this.btnReadBlock.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.btnReadBlock.Name = "btnReadBlock";
            this.btnReadBlock.Size = new System.Drawing.Size(261, 33);
            this.btnReadBlock.TabIndex = 10;
            this.btnReadBlock.Text = "Read Block";
            this.btnReadBlock.UseVisualStyleBackColor = true;
            this.btnReadBlock.Click += new System.EventHandler(this.btnReadBlock_Click);
            // 
            // btnWriteBlock
            // 
            this.flpMifareRW.SetFlowBreak(this.btnWriteBlock, true);
            this.btnWriteBlock.Location = new System.Drawing.Point(273, 122);
            this.btnWriteBlock.Margin = new System.Windows.Forms.Padding(4);
            this.btnWriteBlock.Name = "btnWriteBlock";
            this.btnWriteBlock.Size = new System.Drawing.Size(261, 33);
            this.btnWriteBlock.TabIndex = 14;
            this.btnWriteBlock.Text = "Write Block";
            this.btnWriteBlock.UseVisualStyleBackColor = true;
            this.btnWriteBlock.Click += new System.EventHandler(this.btnWriteBlock_Click);
            // 
            // Label17
            // 
            this.Label17.AutoSize = true;
            this.Label17.Location = new System.Drawing.Point(4, 159);
            this.Label17.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(71, 16);
            this.Label17.TabIndex = 13;
            this.Label17.Text = "Response";
            // 
            // lblReadBlockResponse
            // 
            this.lblReadBlockResponse.AutoSize = true;
            this.lblReadBlockResponse.ForeColor = System.Drawing.Color.Red;
            this.lblReadBlockResponse.Location = new System.Drawing.Point(83, 159);
            this.lblReadBlockResponse.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblReadBlockResponse.Name = "lblReadBlockResponse";
            this.lblReadBlockResponse.Size = new System.Drawing.Size(153, 16);
            this.lblReadBlockResponse.TabIndex = 14;
            this.lblReadBlockResponse.Text = "lblReadBlockResponse";
            // 
            // txtClassicData
            // 
            this.txtClassicData.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtClassicData.Location = new System.Drawing.Point(4, 205);
            this.txtClassicData.Margin = new System.Windows.Forms.Padding(4, 2, 4, 2);
            this.txtClassicData.Multiline = true;
            this.txtClassicData.Name = "txtClassicData";
            this.txtClassicData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtClassicData.Size = new System.Drawing.Size(743, 427);
            this.txtClassicData.TabIndex = 12;
            // 
            // flpBlockDataWrite
            // 
            this.flpBlockDataWrite.AutoSize = true;
            this.flpBlockDataWrite.Controls.Add(this.Label33);
            this.flpBlockDataWrite.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flpBlockDataWrite.Location = new System.Drawing.Point(4, 183);
            this.flpBlockDataWrite.Margin = new System.Windows.Forms.Padding(4);
            this.flpBlockDataWrite.Name = "flpBlockDataWrite";
            this.flpBlockDataWrite.Size = new System.Drawing.Size(743, 16);
            this.flpBlockDataWrite.TabIndex = 13;
            // 
            // Label33
            // 
            this.Label33.AutoSize = true;
            this.flpBlockDataWrite.SetFlowBreak(this.Label33, true);
            this.Label33.Location = new System.Drawing.Point(4, 0);
            this.Label33.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label33.Name = "Label33";
            this.Label33.Size = new System.Drawing.Size(113, 16);
            this.Label33.TabIndex = 1;
            this.Label33.Text = "Data to be written:";
            // 
            // tabBiometry
            // 
            this.tabBiometry.Controls.Add(this.tlpBiometry);
            this.tabBiometry.Location = new System.Drawing.Point(4, 28);
            this.tabBiometry.Margin = new System.Windows.Forms.Padding(4);
            this.tabBiometry.Name = "tabBiometry";
            this.tabBiometry.Size = new System.Drawing.Size(759, 642);
            this.tabBiometry.TabIndex = 2;
            this.tabBiometry.Text = "Biometry";
            this.tabBiometry.UseVisualStyleBackColor = true;
            // 
            // tlpBiometry
            // 
            this.tlpBiometry.ColumnCount = 1;
            this.tlpBiometry.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 763F));
            this.tlpBiometry.Controls.Add(this.FlowLayoutPanel1, 0, 1);
            this.tlpBiometry.Controls.Add(this.flpMifareFOC, 0, 4);
            this.tlpBiometry.Controls.Add(this.flpBioprox, 0, 3);
            this.tlpBiometry.Controls.Add(this.btnGetFinger, 0, 0);
            this.tlpBiometry.Controls.Add(this.txtTemplateArray, 0, 2);
            this.tlpBiometry.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tlpBiometry.Enabled = false;
            this.tlpBiometry.Location = new System.Drawing.Point(0, 0);
            this.tlpBiometry.Margin = new System.Windows.Forms.Padding(4);
            this.tlpBiometry.Name = "tlpBiometry";
            this.tlpBiometry.RowCount = 5;
            this.tlpBiometry.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tlpBiometry.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tlpBiometry.RowStyles.Add(new System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 148F));
            this.tlpBiometry.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tlpBiometry.RowStyles.Add(new System.Windows.Forms.RowStyle());
            this.tlpBiometry.Size = new System.Drawing.Size(759, 642);
            this.tlpBiometry.TabIndex = 0;
            // 
            // FlowLayoutPanel1
            // 
            this.FlowLayoutPanel1.AutoSize = true;
            this.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.FlowLayoutPanel1.Controls.Add(this.Label19);
            this.FlowLayoutPanel1.Controls.Add(this.lblTemplateType);
            this.FlowLayoutPanel1.Controls.Add(this.Label22);
            this.FlowLayoutPanel1.Controls.Add(this.lblQuality);
            this.FlowLayoutPanel1.Controls.Add(this.Label20);
            this.FlowLayoutPanel1.Controls.Add(this.lblBiometryResponse);
            this.FlowLayoutPanel1.Controls.Add(this.Label12);
            this.FlowLayoutPanel1.Controls.Add(this.lblEnrolledFingers);
            this.FlowLayoutPanel1.Controls.Add(this.btnClearFingers);
            this.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.FlowLayoutPanel1.Location = new System.Drawing.Point(4, 38);
            this.FlowLayoutPanel1.Margin = new System.Windows.Forms.Padding(4);
            this.FlowLayoutPanel1.Name = "FlowLayoutPanel1";
            this.FlowLayoutPanel1.Size = new System.Drawing.Size(755, 90);
            this.FlowLayoutPanel1.TabIndex = 17;
            // 
            // Label19
            // 
            this.Label19.AutoSize = true;
            this.Label19.Location = new System.Drawing.Point(4, 0);
            this.Label19.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(107, 16);
            this.Label19.TabIndex = 0;
            this.Label19.Text = "Template Type: ";
            // 
            // lblTemplateType
            // 
            this.lblTemplateType.AutoSize = true;
            this.FlowLayoutPanel1.SetFlowBreak(this.lblTemplateType, true);
            this.lblTemplateType.ForeColor = System.Drawing.Color.Red;
            this.lblTemplateType.Location = new System.Drawing.Point(119, 0);
            this.lblTemplateType.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblTemplateType.Name = "lblTemplateType";
            this.lblTemplateType.Size = new System.Drawing.Size(112, 16);
            this.lblTemplateType.TabIndex = 1;
            this.lblTemplateType.Text = "lblTemplateType";
            // 
            // Label22
            // 
            this.Label22.AutoSize = true;
            this.Label22.Location = new System.Drawing.Point(4, 16);
            this.Label22.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label22.Name = "Label22";
            this.Label22.Size = new System.Drawing.Size(49, 16);
            this.Label22.TabIndex = 17;
            this.Label22.Text = "Quality";
            // 
            // lblQuality
            // 
            this.lblQuality.AutoSize = true;
            this.FlowLayoutPanel1.SetFlowBreak(this.lblQuality, true);
            this.lblQuality.ForeColor = System.Drawing.Color.Red;
            this.lblQuality.Location = new System.Drawing.Point(61, 16);
            this.lblQuality.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblQuality.Name = "lblQuality";
            this.lblQuality.Size = new System.Drawing.Size(63, 16);
            this.lblQuality.TabIndex = 16;
            this.lblQuality.Text = "lblQuality";
            // 
            // Label20
            // 
            this.Label20.AutoSize = true;
            this.Label20.Location = new System.Drawing.Point(4, 32);
            this.Label20.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label20.Name = "Label20";
            this.Label20.Size = new System.Drawing.Size(71, 16);
            this.Label20.TabIndex = 14;
            this.Label20.Text = "Response";
            // 
            // lblBiometryResponse
            // 
            this.lblBiometryResponse.AutoSize = true;
            this.FlowLayoutPanel1.SetFlowBreak(this.lblBiometryResponse, true);
            this.lblBiometryResponse.ForeColor = System.Drawing.Color.Red;
            this.lblBiometryResponse.Location = new System.Drawing.Point(83, 32);
            this.lblBiometryResponse.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblBiometryResponse.Name = "lblBiometryResponse";
            this.lblBiometryResponse.Size = new System.Drawing.Size(138, 16);
            this.lblBiometryResponse.TabIndex = 15;
            this.lblBiometryResponse.Text = "lblBiometryResponse";
            // 
            // Label12
            // 
            this.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(4, 60);
            this.Label12.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(111, 16);
            this.Label12.TabIndex = 27;
            this.Label12.Text = "Fingers enrolled: ";
            // 
            // lblEnrolledFingers
            // 
            this.lblEnrolledFingers.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.lblEnrolledFingers.AutoSize = true;
            this.lblEnrolledFingers.Location = new System.Drawing.Point(123, 60);
            this.lblEnrolledFingers.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblEnrolledFingers.Name = "lblEnrolledFingers";
            this.lblEnrolledFingers.Size = new System.Drawing.Size(15, 16);
            this.lblEnrolledFingers.TabIndex = 28;
            this.lblEnrolledFingers.Text = "0";
            // 
            // btnClearFingers
            // 
            this.btnClearFingers.AutoSize = true;
            this.FlowLayoutPanel1.SetFlowBreak(this.btnClearFingers, true);
            this.btnClearFingers.Location = new System.Drawing.Point(146, 52);
            this.btnClearFingers.Margin = new System.Windows.Forms.Padding(4);
            this.btnClearFingers.Name = "btnClearFingers";
            this.btnClearFingers.Size = new System.Drawing.Size(140, 32);
            this.btnClearFingers.TabIndex = 29;
            this.btnClearFingers.Text = "Clear finger list";
            this.btnClearFingers.UseVisualStyleBackColor = true;
            this.btnClearFingers.Click += new System.EventHandler(this.btnClearFingers_Click);
            // 
            // flpMifareFOC
            // 
            this.flpMifareFOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.flpMifareFOC.Controls.Add(this.Label32);
            this.flpMifareFOC.Controls.Add(this.btnReadFingerFromCard);
            this.flpMifareFOC.Controls.Add(this.Label18);
            this.flpMifareFOC.Controls.Add(this.comboTemplateToReadFromCard);
            this.flpMifareFOC.Controls.Add(this.Label24);
            this.flpMifareFOC.Controls.Add(this.btnWriteFinger);
            this.flpMifareFOC.Controls.Add(this.Label25);
            this.flpMifareFOC.Controls.Add(this.comboWriteTemplateToCard);
            this.flpMifareFOC.Controls.Add(this.Label26);
            this.flpMifareFOC.Controls.Add(this.comboFingerToWriteInCard);
            this.flpMifareFOC.Controls.Add(this.btnDeleteFingerData);
            this.flpMifareFOC.Controls.Add(this.Label27);
            this.flpMifareFOC.Controls.Add(this.comboFingerToDeleteFromCard);
            this.flpMifareFOC.Controls.Add(this.Label28);
            this.flpMifareFOC.Controls.Add(this.btnFormatFOCCard);
            this.flpMifareFOC.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flpMifareFOC.Location = new System.Drawing.Point(4, 446);
            this.flpMifareFOC.Margin = new System.Windows.Forms.Padding(4);
            this.flpMifareFOC.Name = "flpMifareFOC";
            this.flpMifareFOC.Size = new System.Drawing.Size(755, 230);
            this.flpMifareFOC.TabIndex = 18;
            // 
            // Label32
            // 
            this.Label32.AutoSize = true;
            this.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.flpMifareFOC.SetFlowBreak(this.Label32, true);
            this.Label32.Location = new System.Drawing.Point(4, 0);
            this.Label32.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label32.Name = "Label32";
            this.Label32.Size = new System.Drawing.Size(163, 18);
            this.Label32.TabIndex = 43;
            this.Label32.Text = "Mifare card with fingerprint";
            this.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // btnReadFingerFromCard
            // 
            this.btnReadFingerFromCard.AutoSize = true;
            this.btnReadFingerFromCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnReadFingerFromCard.Location = new System.Drawing.Point(4, 38);
            this.btnReadFingerFromCard.Margin = new System.Windows.Forms.Padding(4);
            this.btnReadFingerFromCard.Name = "btnReadFingerFromCard";
            this.btnReadFingerFromCard.Size = new System.Drawing.Size(52, 26);
            this.btnReadFingerFromCard.TabIndex = 18;
            this.btnReadFingerFromCard.Text = "Read";
            this.btnReadFingerFromCard.UseVisualStyleBackColor = true;
            this.btnReadFingerFromCard.Click += new System.EventHandler(this.btnReadFingerFromCard_Click);
            // 
            // Label18
            // 
            this.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label18.AutoSize = true;
            this.Label18.Location = new System.Drawing.Point(64, 43);
            this.Label18.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label18.Name = "Label18";
            this.Label18.Size = new System.Drawing.Size(41, 16);
            this.Label18.TabIndex = 33;
            this.Label18.Text = "finger";
            // 
            // comboTemplateToReadFromCard
            // 
            this.comboTemplateToReadFromCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTemplateToReadFromCard.FormattingEnabled = true;
            this.comboTemplateToReadFromCard.Items.AddRange(new object[] {
            "1",
            "2"});
            this.comboTemplateToReadFromCard.Location = new System.Drawing.Point(113, 38);
            this.comboTemplateToReadFromCard.Margin = new System.Windows.Forms.Padding(4);
            this.comboTemplateToReadFromCard.Name = "comboTemplateToReadFromCard";
            this.comboTemplateToReadFromCard.Size = new System.Drawing.Size(47, 24);
            this.comboTemplateToReadFromCard.TabIndex = 34;
            // 
            // Label24
            // 
            this.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label24.AutoSize = true;
            this.flpMifareFOC.SetFlowBreak(this.Label24, true);
            this.Label24.Location = new System.Drawing.Point(168, 43);
            this.Label24.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label24.Name = "Label24";
            this.Label24.Size = new System.Drawing.Size(64, 16);
            this.Label24.TabIndex = 35;
            this.Label24.Text = "from card";
            // 
            // btnWriteFinger
            // 
            this.btnWriteFinger.AutoSize = true;
            this.btnWriteFinger.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnWriteFinger.Location = new System.Drawing.Point(4, 72);
            this.btnWriteFinger.Margin = new System.Windows.Forms.Padding(4);
            this.btnWriteFinger.Name = "btnWriteFinger";
            this.btnWriteFinger.Size = new System.Drawing.Size(49, 26);
            this.btnWriteFinger.TabIndex = 17;
            this.btnWriteFinger.Text = "Write";
            this.btnWriteFinger.UseVisualStyleBackColor = true;
            this.btnWriteFinger.Click += new System.EventHandler(this.btnWriteFinger_Click);
            // 
            // Label25
            // 
            this.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label25.AutoSize = true;
            this.Label25.Location = new System.Drawing.Point(61, 77);
            this.Label25.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label25.Name = "Label25";
            this.Label25.Size = new System.Drawing.Size(60, 16);
            this.Label25.TabIndex = 36;
            this.Label25.Text = "template";
            // 
            // comboWriteTemplateToCard
            // 
            this.comboWriteTemplateToCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboWriteTemplateToCard.FormattingEnabled = true;
            this.comboWriteTemplateToCard.Location = new System.Drawing.Point(129, 72);
            this.comboWriteTemplateToCard.Margin = new System.Windows.Forms.Padding(4);
            this.comboWriteTemplateToCard.Name = "comboWriteTemplateToCard";
            this.comboWriteTemplateToCard.Size = new System.Drawing.Size(47, 24);
            this.comboWriteTemplateToCard.TabIndex = 37;
            // 
            // Label26
            // 
            this.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label26.AutoSize = true;
            this.Label26.Location = new System.Drawing.Point(184, 77);
            this.Label26.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label26.Name = "Label26";
            this.Label26.Size = new System.Drawing.Size(103, 16);
            this.Label26.TabIndex = 38;
            this.Label26.Text = "to card as finger";
            // 
            // comboFingerToWriteInCard
            // 
            this.comboFingerToWriteInCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.flpMifareFOC.SetFlowBreak(this.comboFingerToWriteInCard, true);
            this.comboFingerToWriteInCard.FormattingEnabled = true;
            this.comboFingerToWriteInCard.Items.AddRange(new object[] {
            "1",
            "2"});
            this.comboFingerToWriteInCard.Location = new System.Drawing.Point(295, 72);
            this.comboFingerToWriteInCard.Margin = new System.Windows.Forms.Padding(4);
            this.comboFingerToWriteInCard.Name = "comboFingerToWriteInCard";
            this.comboFingerToWriteInCard.Size = new System.Drawing.Size(47, 24);
            this.comboFingerToWriteInCard.TabIndex = 39;
            // 
            // btnDeleteFingerData
            // 
            this.btnDeleteFingerData.AutoSize = true;
            this.btnDeleteFingerData.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnDeleteFingerData.Location = new System.Drawing.Point(4, 106);
            this.btnDeleteFingerData.Margin = new System.Windows.Forms.Padding(4);
            this.btnDeleteFingerData.Name = "btnDeleteFingerData";
            this.btnDeleteFingerData.Size = new System.Drawing.Size(58, 26);
            this.btnDeleteFingerData.TabIndex = 19;
            this.btnDeleteFingerData.Text = "Delete";
            this.btnDeleteFingerData.UseVisualStyleBackColor = true;
            this.btnDeleteFingerData.Click += new System.EventHandler(this.btnDeleteFingerData_Click);
            // 
            // Label27
            // 
            this.Label27.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label27.AutoSize = true;
            this.Label27.Location = new System.Drawing.Point(70, 111);
            this.Label27.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label27.Name = "Label27";
            this.Label27.Size = new System.Drawing.Size(41, 16);
            this.Label27.TabIndex = 40;
            this.Label27.Text = "finger";
            // 
            // comboFingerToDeleteFromCard
            // 
            this.comboFingerToDeleteFromCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboFingerToDeleteFromCard.FormattingEnabled = true;
            this.comboFingerToDeleteFromCard.Items.AddRange(new object[] {
            "1",
            "2"});
            this.comboFingerToDeleteFromCard.Location = new System.Drawing.Point(119, 106);
            this.comboFingerToDeleteFromCard.Margin = new System.Windows.Forms.Padding(4);
            this.comboFingerToDeleteFromCard.Name = "comboFingerToDeleteFromCard";
            this.comboFingerToDeleteFromCard.Size = new System.Drawing.Size(47, 24);
            this.comboFingerToDeleteFromCard.TabIndex = 41;
            // 
            // Label28
            // 
            this.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label28.AutoSize = true;
            this.flpMifareFOC.SetFlowBreak(this.Label28, true);
            this.Label28.Location = new System.Drawing.Point(174, 111);
            this.Label28.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label28.Name = "Label28";
            this.Label28.Size = new System.Drawing.Size(64, 16);
            this.Label28.TabIndex = 42;
            this.Label28.Text = "from card";
            // 
            // btnFormatFOCCard
            // 
            this.btnFormatFOCCard.AutoSize = true;
            this.btnFormatFOCCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.flpMifareFOC.SetFlowBreak(this.btnFormatFOCCard, true);
            this.btnFormatFOCCard.Location = new System.Drawing.Point(4, 140);
            this.btnFormatFOCCard.Margin = new System.Windows.Forms.Padding(4);
            this.btnFormatFOCCard.Name = "btnFormatFOCCard";
            this.btnFormatFOCCard.Size = new System.Drawing.Size(156, 26);
            this.btnFormatFOCCard.TabIndex = 20;
            this.btnFormatFOCCard.Text = "Format Fingerprint card";
            this.btnFormatFOCCard.UseVisualStyleBackColor = true;
            this.btnFormatFOCCard.Click += new System.EventHandler(this.btnFormatFOCCard_Click);
            // 
            // flpBioprox
            // 
            this.flpBioprox.AutoSize = true;
            this.flpBioprox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.flpBioprox.Controls.Add(this.Label31);
            this.flpBioprox.Controls.Add(this.Label21);
            this.flpBioprox.Controls.Add(this.comboSecurityLevel);
            this.flpBioprox.Controls.Add(this.checkFastMode);
            this.flpBioprox.Controls.Add(this.btnVerify);
            this.flpBioprox.Controls.Add(this.Label13);
            this.flpBioprox.Controls.Add(this.comboFingerToVerify);
            this.flpBioprox.Controls.Add(this.btnFindMatch);
            this.flpBioprox.Controls.Add(this.Label29);
            this.flpBioprox.Controls.Add(this.comboTimeout);
            this.flpBioprox.Controls.Add(this.Label30);
            this.flpBioprox.Dock = System.Windows.Forms.DockStyle.Fill;
            this.flpBioprox.Location = new System.Drawing.Point(4, 284);
            this.flpBioprox.Margin = new System.Windows.Forms.Padding(4);
            this.flpBioprox.Name = "flpBioprox";
            this.flpBioprox.Size = new System.Drawing.Size(755, 154);
            this.flpBioprox.TabIndex = 19;
            // 
            // Label31
            // 
            this.Label31.AutoSize = true;
            this.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.flpBioprox.SetFlowBreak(this.Label31, true);
            this.Label31.Location = new System.Drawing.Point(4, 0);
            this.Label31.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label31.Name = "Label31";
            this.Label31.Size = new System.Drawing.Size(125, 18);
            this.Label31.TabIndex = 0;
            this.Label31.Text = "BIOPROX Biometry";
            this.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // Label21
            // 
            this.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label21.AutoSize = true;
            this.Label21.Location = new System.Drawing.Point(4, 26);
            this.Label21.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label21.Name = "Label21";
            this.Label21.Size = new System.Drawing.Size(143, 16);
            this.Label21.TabIndex = 43;
            this.Label21.Text = "Matching security level";
            // 
            // comboSecurityLevel
            // 
            this.comboSecurityLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.flpBioprox.SetFlowBreak(this.comboSecurityLevel, true);
            this.comboSecurityLevel.FormattingEnabled = true;
            this.comboSecurityLevel.Items.AddRange(new object[] {
            "1",
            "2",
            "3",
            "4",
            "5",
            "6",
            "7"});
            this.comboSecurityLevel.Location = new System.Drawing.Point(155, 22);
            this.comboSecurityLevel.Margin = new System.Windows.Forms.Padding(4);
            this.comboSecurityLevel.Name = "comboSecurityLevel";
            this.comboSecurityLevel.Size = new System.Drawing.Size(47, 24);
            this.comboSecurityLevel.TabIndex = 44;
            this.comboSecurityLevel.SelectedIndexChanged += new System.EventHandler(this.comboSecurityLevel_SelectedIndexChanged);
            // 
            // checkFastMode
            // 
            this.checkFastMode.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.checkFastMode.AutoSize = true;
            this.checkFastMode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.checkFastMode.Checked = true;
            this.checkFastMode.CheckState = System.Windows.Forms.CheckState.Checked;
            this.flpBioprox.SetFlowBreak(this.checkFastMode, true);
            this.checkFastMode.Location = new System.Drawing.Point(4, 57);
            this.checkFastMode.Margin = new System.Windows.Forms.Padding(4);
            this.checkFastMode.Name = "checkFastMode";
            this.checkFastMode.Size = new System.Drawing.Size(148, 20);
            this.checkFastMode.TabIndex = 45;
            this.checkFastMode.Text = "Fast mode matching";
            this.checkFastMode.UseVisualStyleBackColor = true;
            this.checkFastMode.CheckedChanged += new System.EventHandler(this.checkFastMode_CheckedChanged);
            // 
            // btnVerify
            // 
            this.btnVerify.AutoSize = true;
            this.btnVerify.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnVerify.Enabled = false;
            this.btnVerify.Location = new System.Drawing.Point(4, 88);
            this.btnVerify.Margin = new System.Windows.Forms.Padding(4);
            this.btnVerify.Name = "btnVerify";
            this.btnVerify.Size = new System.Drawing.Size(52, 26);
            this.btnVerify.TabIndex = 21;
            this.btnVerify.Text = "Verify";
            this.btnVerify.UseVisualStyleBackColor = true;
            this.btnVerify.Click += new System.EventHandler(this.btnVerify_Click);
            // 
            // Label13
            // 
            this.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(64, 93);
            this.Label13.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(145, 16);
            this.Label13.TabIndex = 30;
            this.Label13.Text = "live finger with template";
            // 
            // comboFingerToVerify
            // 
            this.comboFingerToVerify.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboFingerToVerify.Enabled = false;
            this.flpBioprox.SetFlowBreak(this.comboFingerToVerify, true);
            this.comboFingerToVerify.FormattingEnabled = true;
            this.comboFingerToVerify.Location = new System.Drawing.Point(217, 88);
            this.comboFingerToVerify.Margin = new System.Windows.Forms.Padding(4);
            this.comboFingerToVerify.Name = "comboFingerToVerify";
            this.comboFingerToVerify.Size = new System.Drawing.Size(69, 24);
            this.comboFingerToVerify.TabIndex = 32;
            // 
            // btnFindMatch
            // 
            this.btnFindMatch.AutoSize = true;
            this.btnFindMatch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnFindMatch.Enabled = false;
            this.btnFindMatch.Location = new System.Drawing.Point(4, 122);
            this.btnFindMatch.Margin = new System.Windows.Forms.Padding(4);
            this.btnFindMatch.Name = "btnFindMatch";
            this.btnFindMatch.Size = new System.Drawing.Size(83, 26);
            this.btnFindMatch.TabIndex = 46;
            this.btnFindMatch.Text = "Find match";
            this.btnFindMatch.UseVisualStyleBackColor = true;
            this.btnFindMatch.Click += new System.EventHandler(this.btnFindMatch_Click);
            // 
            // Label29
            // 
            this.Label29.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label29.AutoSize = true;
            this.Label29.Location = new System.Drawing.Point(95, 127);
            this.Label29.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label29.Name = "Label29";
            this.Label29.Size = new System.Drawing.Size(93, 16);
            this.Label29.TabIndex = 47;
            this.Label29.Text = "with timeout of ";
            // 
            // comboTimeout
            // 
            this.comboTimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTimeout.FormattingEnabled = true;
            this.comboTimeout.Items.AddRange(new object[] {
            "1000",
            "3000",
            "5000",
            "10000"});
            this.comboTimeout.Location = new System.Drawing.Point(196, 122);
            this.comboTimeout.Margin = new System.Windows.Forms.Padding(4);
            this.comboTimeout.Name = "comboTimeout";
            this.comboTimeout.Size = new System.Drawing.Size(97, 24);
            this.comboTimeout.TabIndex = 48;
            // 
            // Label30
            // 
            this.Label30.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.Label30.AutoSize = true;
            this.flpBioprox.SetFlowBreak(this.Label30, true);
            this.Label30.Location = new System.Drawing.Point(301, 127);
            this.Label30.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label30.Name = "Label30";
            this.Label30.Size = new System.Drawing.Size(80, 16);
            this.Label30.TabIndex = 49;
            this.Label30.Text = "miliseconds";
            // 
            // btnGetFinger
            // 
            this.btnGetFinger.AutoSize = true;
            this.btnGetFinger.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
            this.btnGetFinger.Location = new System.Drawing.Point(4, 4);
            this.btnGetFinger.Margin = new System.Windows.Forms.Padding(4);
            this.btnGetFinger.Name = "btnGetFinger";
            this.btnGetFinger.Size = new System.Drawing.Size(160, 26);
            this.btnGetFinger.TabIndex = 16;
            this.btnGetFinger.Tag = "1";
            this.btnGetFinger.Text = "Enroll finger from reader";
            this.btnGetFinger.UseVisualStyleBackColor = true;
            this.btnGetFinger.Click += new System.EventHandler(this.btnGetFinger_Click);
            // 
            // txtTemplateArray
            // 
            this.txtTemplateArray.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtTemplateArray.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTemplateArray.Location = new System.Drawing.Point(4, 136);
            this.txtTemplateArray.Margin = new System.Windows.Forms.Padding(4);
            this.txtTemplateArray.Multiline = true;
            this.txtTemplateArray.Name = "txtTemplateArray";
            this.txtTemplateArray.ReadOnly = true;
            this.txtTemplateArray.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtTemplateArray.Size = new System.Drawing.Size(755, 140);
            this.txtTemplateArray.TabIndex = 20;
            // 
            // frmMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(8F, 16F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(767, 674);
            this.Controls.Add(this.TabControl1);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Margin = new System.Windows.Forms.Padding(4);
            this.Name = "frmMain";
            this.Text = "Desktop reader C# sample";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frmMain_FormClosing);
            this.Load += new System.EventHandler(this.frmMain_Load);
            this.TabControl1.ResumeLayout(false);
            this.tabCardID.ResumeLayout(false);
            this.tabCardID.PerformLayout();
            this.FlowLayoutPanel2.ResumeLayout(false);
            this.FlowLayoutPanel2.PerformLayout();
            this.tabMifare.ResumeLayout(false);
            this.TableLayoutPanel2.ResumeLayout(false);
            this.TableLayoutPanel2.PerformLayout();
            this.flpMifareRW.ResumeLayout(false);
            this.flpMifareRW.PerformLayout();
            this.flpBlockDataWrite.ResumeLayout(false);
            this.flpBlockDataWrite.PerformLayout();
            this.tabBiometry.ResumeLayout(false);
            this.tlpBiometry.ResumeLayout(false);
            this.tlpBiometry.PerformLayout();
            this.FlowLayoutPanel1.ResumeLayout(false);
            this.FlowLayoutPanel1.PerformLayout();
            this.flpMifareFOC.ResumeLayout(false);
            this.flpMifareFOC.PerformLayout();
            this.flpBioprox.ResumeLayout(false);
            this.flpBioprox.PerformLayout();
            this.ResumeLayout(false);

        }

        internal System.Windows.Forms.TabControl TabControl1;
        internal System.Windows.Forms.TabPage tabCardID;
        internal System.Windows.Forms.FlowLayoutPanel FlowLayoutPanel2;
        internal System.Windows.Forms.Button btnGetCardID;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.Label lblDevice;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.Label lblVersion;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.RadioButton rbEM;
        internal System.Windows.Forms.RadioButton rbMifare;
        internal System.Windows.Forms.RadioButton rbHID;
        internal System.Windows.Forms.RadioButton rbAWID;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.Label lblErrorCode;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.Label lblCardType;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.Label lblMifareType;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.Label lblID;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.Label lblID_Decimal;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.Label lblIDConverted;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.Label lblID_Converted_Decimal;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.Label lblIDSize;
        internal System.Windows.Forms.TabPage tabMifare;
        internal System.Windows.Forms.TableLayoutPanel TableLayoutPanel2;
        internal System.Windows.Forms.FlowLayoutPanel flpMifareRW;
        internal System.Windows.Forms.Label Label23;
        internal System.Windows.Forms.Label Label14;
        internal System.Windows.Forms.ComboBox cboxSector;
        internal System.Windows.Forms.Label Label16;
        internal System.Windows.Forms.ComboBox cboxBlock;
        internal System.Windows.Forms.Label Label15;
        internal System.Windows.Forms.RadioButton rbA;
        internal System.Windows.Forms.RadioButton rbB;
        internal System.Windows.Forms.ComboBox cboxKey0;
        internal System.Windows.Forms.ComboBox cboxKey1;
        internal System.Windows.Forms.ComboBox cboxKey2;
        internal System.Windows.Forms.ComboBox cboxKey3;
        internal System.Windows.Forms.ComboBox cboxKey4;
        internal System.Windows.Forms.ComboBox cboxKey5;
        internal System.Windows.Forms.Button btnReadBlock;
        internal System.Windows.Forms.Button btnWriteBlock;
        internal System.Windows.Forms.Label Label17;
        internal System.Windows.Forms.Label lblReadBlockResponse;
        internal System.Windows.Forms.TextBox txtClassicData;
        internal System.Windows.Forms.FlowLayoutPanel flpBlockDataWrite;
        internal System.Windows.Forms.TabPage tabBiometry;
        internal System.Windows.Forms.TableLayoutPanel tlpBiometry;
        internal System.Windows.Forms.FlowLayoutPanel FlowLayoutPanel1;
        internal System.Windows.Forms.Label Label19;
        internal System.Windows.Forms.Label lblTemplateType;
        internal System.Windows.Forms.Label Label22;
        internal System.Windows.Forms.Label lblQuality;
        internal System.Windows.Forms.Label Label20;
        internal System.Windows.Forms.Label lblBiometryResponse;
        internal System.Windows.Forms.FlowLayoutPanel flpMifareFOC;
        internal System.Windows.Forms.Label Label32;
        internal System.Windows.Forms.Button btnReadFingerFromCard;
        internal System.Windows.Forms.Label Label18;
        internal System.Windows.Forms.ComboBox comboTemplateToReadFromCard;
        internal System.Windows.Forms.Label Label24;
        internal System.Windows.Forms.Button btnWriteFinger;
        internal System.Windows.Forms.Label Label25;
        internal System.Windows.Forms.ComboBox comboWriteTemplateToCard;
        internal System.Windows.Forms.Label Label26;
        internal System.Windows.Forms.ComboBox comboFingerToWriteInCard;
        internal System.Windows.Forms.Button btnDeleteFingerData;
        internal System.Windows.Forms.Label Label27;
        internal System.Windows.Forms.ComboBox comboFingerToDeleteFromCard;
        internal System.Windows.Forms.Label Label28;
        internal System.Windows.Forms.Button btnFormatFOCCard;
        internal System.Windows.Forms.FlowLayoutPanel flpBioprox;
        internal System.Windows.Forms.Label Label31;
        internal System.Windows.Forms.Button btnVerify;
        internal System.Windows.Forms.Label Label13;
        internal System.Windows.Forms.ComboBox comboFingerToVerify;
        internal System.Windows.Forms.Button btnGetFinger;
        internal System.Windows.Forms.TextBox txtTemplateArray;
        internal System.Windows.Forms.Label lblEnrolledFingers;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.Button btnClearFingers;
        internal System.Windows.Forms.Label Label21;
        internal System.Windows.Forms.ComboBox comboSecurityLevel;
        internal System.Windows.Forms.CheckBox checkFastMode;
        internal System.Windows.Forms.Button btnFindMatch;
        internal System.Windows.Forms.Label Label29;
        internal System.Windows.Forms.ComboBox comboTimeout;
        internal System.Windows.Forms.Label Label30;
        internal System.Windows.Forms.Label Label33;
    }
}
