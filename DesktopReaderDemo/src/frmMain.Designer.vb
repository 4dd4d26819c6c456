<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.btnGetCardID = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDevice = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbEM = New System.Windows.Forms.RadioButton()
        Me.rbMifare = New System.Windows.Forms.RadioButton()
        Me.rbHID = New System.Windows.Forms.RadioButton()
        Me.rbAWID = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblErrorCode = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCardType = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMifareType = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblID_Decimal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblIDConverted = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblID_Converted_Decimal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblIDSize = New System.Windows.Forms.Label()
        Me.flpMifareRW = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboxSector = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboxBlock = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rbA = New System.Windows.Forms.RadioButton()
        Me.rbB = New System.Windows.Forms.RadioButton()
        Me.cboxKey0 = New System.Windows.Forms.ComboBox()
        Me.cboxKey1 = New System.Windows.Forms.ComboBox()
        Me.cboxKey2 = New System.Windows.Forms.ComboBox()
        Me.cboxKey3 = New System.Windows.Forms.ComboBox()
        Me.cboxKey4 = New System.Windows.Forms.ComboBox()
        Me.cboxKey5 = New System.Windows.Forms.ComboBox()
        Me.btnReadBlock = New System.Windows.Forms.Button()
        Me.btnWriteBlock = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblReadBlockResponse = New System.Windows.Forms.Label()
        Me.txtClassicData = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblTemplateType = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblQuality = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblBiometryResponse = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblEnrolledFingers = New System.Windows.Forms.Label()
        Me.btnClearFingers = New System.Windows.Forms.Button()
        Me.btnGetFinger = New System.Windows.Forms.Button()
        Me.btnWriteFinger = New System.Windows.Forms.Button()
        Me.btnReadFingerFromCard = New System.Windows.Forms.Button()
        Me.btnDeleteFingerData = New System.Windows.Forms.Button()
        Me.btnFormatFOCCard = New System.Windows.Forms.Button()
        Me.btnVerify = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabCardID = New System.Windows.Forms.TabPage()
        Me.tabMifare = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.flpBlockDataWrite = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tabBiometry = New System.Windows.Forms.TabPage()
        Me.tlpBiometry = New System.Windows.Forms.TableLayoutPanel()
        Me.flpMifareFOC = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.comboTemplateToReadFromCard = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.comboWriteTemplateToCard = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.comboFingerToWriteInCard = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.comboFingerToDeleteFromCard = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.flpBioprox = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.comboSecurityLevel = New System.Windows.Forms.ComboBox()
        Me.checkFastMode = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.comboFingerToVerify = New System.Windows.Forms.ComboBox()
        Me.btnFindMatch = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.comboTimeout = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtTemplateArray = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.flpMifareRW.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabCardID.SuspendLayout()
        Me.tabMifare.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.flpBlockDataWrite.SuspendLayout()
        Me.tabBiometry.SuspendLayout()
        Me.tlpBiometry.SuspendLayout()
        Me.flpMifareFOC.SuspendLayout()
        Me.flpBioprox.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGetCardID
        '
        Me.btnGetCardID.AutoSize = True
        Me.btnGetCardID.Enabled = False
        Me.FlowLayoutPanel2.SetFlowBreak(Me.btnGetCardID, True)
        Me.btnGetCardID.Location = New System.Drawing.Point(4, 4)
        Me.btnGetCardID.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGetCardID.Name = "btnGetCardID"
        Me.btnGetCardID.Size = New System.Drawing.Size(180, 30)
        Me.btnGetCardID.TabIndex = 0
        Me.btnGetCardID.Text = "Get card ID"
        Me.btnGetCardID.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Connected device:"
        '
        'lblDevice
        '
        Me.lblDevice.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblDevice, True)
        Me.lblDevice.ForeColor = System.Drawing.Color.Red
        Me.lblDevice.Location = New System.Drawing.Point(131, 38)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(47, 16)
        Me.lblDevice.TabIndex = 2
        Me.lblDevice.Text = "NONE"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblVersion, True)
        Me.lblVersion.ForeColor = System.Drawing.Color.Red
        Me.lblVersion.Location = New System.Drawing.Point(129, 54)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(25, 16)
        Me.lblVersion.TabIndex = 4
        Me.lblVersion.Text = "0.0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 54)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Firmware Version: "
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.btnGetCardID)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblDevice)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblVersion)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.rbEM)
        Me.FlowLayoutPanel2.Controls.Add(Me.rbMifare)
        Me.FlowLayoutPanel2.Controls.Add(Me.rbHID)
        Me.FlowLayoutPanel2.Controls.Add(Me.rbAWID)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblErrorCode)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblCardType)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblMifareType)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label7)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblID)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblID_Decimal)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblIDConverted)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblID_Converted_Decimal)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblIDSize)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(566, 579)
        Me.FlowLayoutPanel2.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Card type"
        '
        'rbEM
        '
        Me.rbEM.AutoSize = True
        Me.rbEM.Checked = True
        Me.rbEM.Location = New System.Drawing.Point(75, 72)
        Me.rbEM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbEM.Name = "rbEM"
        Me.rbEM.Size = New System.Drawing.Size(74, 20)
        Me.rbEM.TabIndex = 0
        Me.rbEM.TabStop = True
        Me.rbEM.Text = "EM4100"
        Me.rbEM.UseVisualStyleBackColor = True
        '
        'rbMifare
        '
        Me.rbMifare.AutoSize = True
        Me.rbMifare.Location = New System.Drawing.Point(155, 72)
        Me.rbMifare.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbMifare.Name = "rbMifare"
        Me.rbMifare.Size = New System.Drawing.Size(63, 20)
        Me.rbMifare.TabIndex = 1
        Me.rbMifare.Text = "Mifare"
        Me.rbMifare.UseVisualStyleBackColor = True
        '
        'rbHID
        '
        Me.rbHID.AutoSize = True
        Me.rbHID.Location = New System.Drawing.Point(224, 72)
        Me.rbHID.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbHID.Name = "rbHID"
        Me.rbHID.Size = New System.Drawing.Size(49, 20)
        Me.rbHID.TabIndex = 2
        Me.rbHID.Text = "HID"
        Me.rbHID.UseVisualStyleBackColor = True
        '
        'rbAWID
        '
        Me.rbAWID.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.rbAWID, True)
        Me.rbAWID.Location = New System.Drawing.Point(279, 72)
        Me.rbAWID.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbAWID.Name = "rbAWID"
        Me.rbAWID.Size = New System.Drawing.Size(61, 20)
        Me.rbAWID.TabIndex = 3
        Me.rbAWID.Text = "AWID"
        Me.rbAWID.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Response: "
        '
        'lblErrorCode
        '
        Me.lblErrorCode.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblErrorCode, True)
        Me.lblErrorCode.ForeColor = System.Drawing.Color.Red
        Me.lblErrorCode.Location = New System.Drawing.Point(86, 94)
        Me.lblErrorCode.Name = "lblErrorCode"
        Me.lblErrorCode.Size = New System.Drawing.Size(84, 16)
        Me.lblErrorCode.TabIndex = 9
        Me.lblErrorCode.Text = "lblErrorCode"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Card type: "
        '
        'lblCardType
        '
        Me.lblCardType.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblCardType, True)
        Me.lblCardType.ForeColor = System.Drawing.Color.Red
        Me.lblCardType.Location = New System.Drawing.Point(81, 110)
        Me.lblCardType.Name = "lblCardType"
        Me.lblCardType.Size = New System.Drawing.Size(83, 16)
        Me.lblCardType.TabIndex = 11
        Me.lblCardType.Text = "lblCardType"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Mifare type: "
        '
        'lblMifareType
        '
        Me.lblMifareType.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblMifareType, True)
        Me.lblMifareType.ForeColor = System.Drawing.Color.Red
        Me.lblMifareType.Location = New System.Drawing.Point(89, 126)
        Me.lblMifareType.Name = "lblMifareType"
        Me.lblMifareType.Size = New System.Drawing.Size(91, 16)
        Me.lblMifareType.TabIndex = 13
        Me.lblMifareType.Text = "lblMifareType"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "ID Array: LSB > MSB:"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblID, True)
        Me.lblID.ForeColor = System.Drawing.Color.Red
        Me.lblID.Location = New System.Drawing.Point(141, 142)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(35, 16)
        Me.lblID.TabIndex = 15
        Me.lblID.Text = "lblID"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "ID Decimal: "
        '
        'lblID_Decimal
        '
        Me.lblID_Decimal.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblID_Decimal, True)
        Me.lblID_Decimal.ForeColor = System.Drawing.Color.Red
        Me.lblID_Decimal.Location = New System.Drawing.Point(89, 158)
        Me.lblID_Decimal.Name = "lblID_Decimal"
        Me.lblID_Decimal.Size = New System.Drawing.Size(92, 16)
        Me.lblID_Decimal.TabIndex = 20
        Me.lblID_Decimal.Text = "lblID_Decimal"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(269, 16)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "ID Mifare converted 7 to 4 Array LSB > MSB: "
        '
        'lblIDConverted
        '
        Me.lblIDConverted.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblIDConverted, True)
        Me.lblIDConverted.ForeColor = System.Drawing.Color.Red
        Me.lblIDConverted.Location = New System.Drawing.Point(278, 174)
        Me.lblIDConverted.Name = "lblIDConverted"
        Me.lblIDConverted.Size = New System.Drawing.Size(97, 16)
        Me.lblIDConverted.TabIndex = 17
        Me.lblIDConverted.Text = "lblIDConverted"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 190)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Converted Decimal: "
        '
        'lblID_Converted_Decimal
        '
        Me.lblID_Converted_Decimal.AutoSize = True
        Me.FlowLayoutPanel2.SetFlowBreak(Me.lblID_Converted_Decimal, True)
        Me.lblID_Converted_Decimal.ForeColor = System.Drawing.Color.Red
        Me.lblID_Converted_Decimal.Location = New System.Drawing.Point(138, 190)
        Me.lblID_Converted_Decimal.Name = "lblID_Converted_Decimal"
        Me.lblID_Converted_Decimal.Size = New System.Drawing.Size(161, 16)
        Me.lblID_Converted_Decimal.TabIndex = 21
        Me.lblID_Converted_Decimal.Text = "lblID_Converted_Decimal"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 16)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "ID bit size: "
        '
        'lblIDSize
        '
        Me.lblIDSize.AutoSize = True
        Me.lblIDSize.ForeColor = System.Drawing.Color.Red
        Me.lblIDSize.Location = New System.Drawing.Point(80, 206)
        Me.lblIDSize.Name = "lblIDSize"
        Me.lblIDSize.Size = New System.Drawing.Size(61, 16)
        Me.lblIDSize.TabIndex = 23
        Me.lblIDSize.Text = "lblIDSize"
        '
        'flpMifareRW
        '
        Me.flpMifareRW.AutoSize = True
        Me.flpMifareRW.Controls.Add(Me.Label23)
        Me.flpMifareRW.Controls.Add(Me.Label14)
        Me.flpMifareRW.Controls.Add(Me.cboxSector)
        Me.flpMifareRW.Controls.Add(Me.Label16)
        Me.flpMifareRW.Controls.Add(Me.cboxBlock)
        Me.flpMifareRW.Controls.Add(Me.Label15)
        Me.flpMifareRW.Controls.Add(Me.rbA)
        Me.flpMifareRW.Controls.Add(Me.rbB)
        Me.flpMifareRW.Controls.Add(Me.cboxKey0)
        Me.flpMifareRW.Controls.Add(Me.cboxKey1)
        Me.flpMifareRW.Controls.Add(Me.cboxKey2)
        Me.flpMifareRW.Controls.Add(Me.cboxKey3)
        Me.flpMifareRW.Controls.Add(Me.cboxKey4)
        Me.flpMifareRW.Controls.Add(Me.cboxKey5)
        Me.flpMifareRW.Controls.Add(Me.btnReadBlock)
        Me.flpMifareRW.Controls.Add(Me.btnWriteBlock)
        Me.flpMifareRW.Controls.Add(Me.Label17)
        Me.flpMifareRW.Controls.Add(Me.lblReadBlockResponse)
        Me.flpMifareRW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpMifareRW.Enabled = False
        Me.flpMifareRW.Location = New System.Drawing.Point(3, 2)
        Me.flpMifareRW.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.flpMifareRW.Name = "flpMifareRW"
        Me.flpMifareRW.Size = New System.Drawing.Size(672, 167)
        Me.flpMifareRW.TabIndex = 11
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.flpMifareRW.SetFlowBreak(Me.Label23, True)
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(3, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(656, 62)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Warning!!! Depending on the card type, Blocks 3 and 15 contain  passwords and con" & _
    "figuration of the sectors. Do not use this blocks if you are not familiar  with " & _
    "mifare  technology."
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Sector: "
        '
        'cboxSector
        '
        Me.cboxSector.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboxSector.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboxSector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxSector.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSector.FormattingEnabled = True
        Me.cboxSector.Location = New System.Drawing.Point(62, 64)
        Me.cboxSector.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxSector.Name = "cboxSector"
        Me.cboxSector.Size = New System.Drawing.Size(52, 24)
        Me.cboxSector.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(120, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 16)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "   Block: "
        '
        'cboxBlock
        '
        Me.cboxBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpMifareRW.SetFlowBreak(Me.cboxBlock, True)
        Me.cboxBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxBlock.FormattingEnabled = True
        Me.cboxBlock.Location = New System.Drawing.Point(183, 64)
        Me.cboxBlock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxBlock.Name = "cboxBlock"
        Me.cboxBlock.Size = New System.Drawing.Size(49, 24)
        Me.cboxBlock.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(189, 16)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Authentication key LSB > MSB:"
        '
        'rbA
        '
        Me.rbA.AutoSize = True
        Me.rbA.Checked = True
        Me.rbA.Location = New System.Drawing.Point(198, 92)
        Me.rbA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbA.Name = "rbA"
        Me.rbA.Size = New System.Drawing.Size(35, 20)
        Me.rbA.TabIndex = 3
        Me.rbA.TabStop = True
        Me.rbA.Text = "A"
        Me.rbA.UseVisualStyleBackColor = True
        '
        'rbB
        '
        Me.rbB.AutoSize = True
        Me.rbB.Location = New System.Drawing.Point(239, 92)
        Me.rbB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbB.Name = "rbB"
        Me.rbB.Size = New System.Drawing.Size(35, 20)
        Me.rbB.TabIndex = 4
        Me.rbB.Text = "B"
        Me.rbB.UseVisualStyleBackColor = True
        '
        'cboxKey0
        '
        Me.cboxKey0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxKey0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxKey0.FormattingEnabled = True
        Me.cboxKey0.Location = New System.Drawing.Point(280, 92)
        Me.cboxKey0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxKey0.Name = "cboxKey0"
        Me.cboxKey0.Size = New System.Drawing.Size(49, 24)
        Me.cboxKey0.TabIndex = 7
        '
        'cboxKey1
        '
        Me.cboxKey1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxKey1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxKey1.FormattingEnabled = True
        Me.cboxKey1.Location = New System.Drawing.Point(335, 92)
        Me.cboxKey1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxKey1.Name = "cboxKey1"
        Me.cboxKey1.Size = New System.Drawing.Size(49, 24)
        Me.cboxKey1.TabIndex = 8
        '
        'cboxKey2
        '
        Me.cboxKey2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxKey2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxKey2.FormattingEnabled = True
        Me.cboxKey2.Location = New System.Drawing.Point(390, 92)
        Me.cboxKey2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxKey2.Name = "cboxKey2"
        Me.cboxKey2.Size = New System.Drawing.Size(49, 24)
        Me.cboxKey2.TabIndex = 9
        '
        'cboxKey3
        '
        Me.cboxKey3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxKey3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxKey3.FormattingEnabled = True
        Me.cboxKey3.Location = New System.Drawing.Point(445, 92)
        Me.cboxKey3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxKey3.Name = "cboxKey3"
        Me.cboxKey3.Size = New System.Drawing.Size(49, 24)
        Me.cboxKey3.TabIndex = 10
        '
        'cboxKey4
        '
        Me.cboxKey4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxKey4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxKey4.FormattingEnabled = True
        Me.cboxKey4.Location = New System.Drawing.Point(500, 92)
        Me.cboxKey4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxKey4.Name = "cboxKey4"
        Me.cboxKey4.Size = New System.Drawing.Size(49, 24)
        Me.cboxKey4.TabIndex = 11
        '
        'cboxKey5
        '
        Me.cboxKey5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpMifareRW.SetFlowBreak(Me.cboxKey5, True)
        Me.cboxKey5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxKey5.FormattingEnabled = True
        Me.cboxKey5.Location = New System.Drawing.Point(555, 92)
        Me.cboxKey5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboxKey5.Name = "cboxKey5"
        Me.cboxKey5.Size = New System.Drawing.Size(49, 24)
        Me.cboxKey5.TabIndex = 12
        '
        'btnReadBlock
        '
        Me.btnReadBlock.Location = New System.Drawing.Point(3, 120)
        Me.btnReadBlock.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnReadBlock.Name = "btnReadBlock"
        Me.btnReadBlock.Size = New System.Drawing.Size(196, 27)
        Me.btnReadBlock.TabIndex = 10
        Me.btnReadBlock.Text = "Read Block"
        Me.btnReadBlock.UseVisualStyleBackColor = True
        '
        'btnWriteBlock
        '
        Me.flpMifareRW.SetFlowBreak(Me.btnWriteBlock, True)
        Me.btnWriteBlock.Location = New System.Drawing.Point(205, 121)
        Me.btnWriteBlock.Name = "btnWriteBlock"
        Me.btnWriteBlock.Size = New System.Drawing.Size(196, 27)
        Me.btnWriteBlock.TabIndex = 14
        Me.btnWriteBlock.Text = "Write Block"
        Me.btnWriteBlock.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 151)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 16)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Response"
        '
        'lblReadBlockResponse
        '
        Me.lblReadBlockResponse.AutoSize = True
        Me.lblReadBlockResponse.ForeColor = System.Drawing.Color.Red
        Me.lblReadBlockResponse.Location = New System.Drawing.Point(80, 151)
        Me.lblReadBlockResponse.Name = "lblReadBlockResponse"
        Me.lblReadBlockResponse.Size = New System.Drawing.Size(153, 16)
        Me.lblReadBlockResponse.TabIndex = 14
        Me.lblReadBlockResponse.Text = "lblReadBlockResponse"
        '
        'txtClassicData
        '
        Me.txtClassicData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClassicData.Location = New System.Drawing.Point(3, 197)
        Me.txtClassicData.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtClassicData.Multiline = True
        Me.txtClassicData.Name = "txtClassicData"
        Me.txtClassicData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtClassicData.Size = New System.Drawing.Size(672, 380)
        Me.txtClassicData.TabIndex = 12
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.Label19)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblTemplateType)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label22)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblQuality)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label20)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblBiometryResponse)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblEnrolledFingers)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClearFingers)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 35)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(566, 82)
        Me.FlowLayoutPanel1.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(107, 16)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Template Type: "
        '
        'lblTemplateType
        '
        Me.lblTemplateType.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.lblTemplateType, True)
        Me.lblTemplateType.ForeColor = System.Drawing.Color.Red
        Me.lblTemplateType.Location = New System.Drawing.Point(116, 0)
        Me.lblTemplateType.Name = "lblTemplateType"
        Me.lblTemplateType.Size = New System.Drawing.Size(112, 16)
        Me.lblTemplateType.TabIndex = 1
        Me.lblTemplateType.Text = "lblTemplateType"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 16)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "Quality"
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.lblQuality, True)
        Me.lblQuality.ForeColor = System.Drawing.Color.Red
        Me.lblQuality.Location = New System.Drawing.Point(58, 16)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(63, 16)
        Me.lblQuality.TabIndex = 16
        Me.lblQuality.Text = "lblQuality"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 16)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Response"
        '
        'lblBiometryResponse
        '
        Me.lblBiometryResponse.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.lblBiometryResponse, True)
        Me.lblBiometryResponse.ForeColor = System.Drawing.Color.Red
        Me.lblBiometryResponse.Location = New System.Drawing.Point(80, 32)
        Me.lblBiometryResponse.Name = "lblBiometryResponse"
        Me.lblBiometryResponse.Size = New System.Drawing.Size(138, 16)
        Me.lblBiometryResponse.TabIndex = 15
        Me.lblBiometryResponse.Text = "lblBiometryResponse"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Fingers enrolled: "
        '
        'lblEnrolledFingers
        '
        Me.lblEnrolledFingers.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEnrolledFingers.AutoSize = True
        Me.lblEnrolledFingers.Location = New System.Drawing.Point(120, 56)
        Me.lblEnrolledFingers.Name = "lblEnrolledFingers"
        Me.lblEnrolledFingers.Size = New System.Drawing.Size(15, 16)
        Me.lblEnrolledFingers.TabIndex = 28
        Me.lblEnrolledFingers.Text = "0"
        '
        'btnClearFingers
        '
        Me.btnClearFingers.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.btnClearFingers, True)
        Me.btnClearFingers.Location = New System.Drawing.Point(141, 51)
        Me.btnClearFingers.Name = "btnClearFingers"
        Me.btnClearFingers.Size = New System.Drawing.Size(105, 26)
        Me.btnClearFingers.TabIndex = 29
        Me.btnClearFingers.Text = "Clear finger list"
        Me.btnClearFingers.UseVisualStyleBackColor = True
        '
        'btnGetFinger
        '
        Me.btnGetFinger.AutoSize = True
        Me.btnGetFinger.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnGetFinger.Location = New System.Drawing.Point(3, 3)
        Me.btnGetFinger.Name = "btnGetFinger"
        Me.btnGetFinger.Size = New System.Drawing.Size(160, 26)
        Me.btnGetFinger.TabIndex = 16
        Me.btnGetFinger.Tag = "1"
        Me.btnGetFinger.Text = "Enroll finger from reader"
        Me.btnGetFinger.UseVisualStyleBackColor = True
        '
        'btnWriteFinger
        '
        Me.btnWriteFinger.AutoSize = True
        Me.btnWriteFinger.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnWriteFinger.Location = New System.Drawing.Point(3, 67)
        Me.btnWriteFinger.Name = "btnWriteFinger"
        Me.btnWriteFinger.Size = New System.Drawing.Size(49, 26)
        Me.btnWriteFinger.TabIndex = 17
        Me.btnWriteFinger.Text = "Write"
        Me.btnWriteFinger.UseVisualStyleBackColor = True
        '
        'btnReadFingerFromCard
        '
        Me.btnReadFingerFromCard.AutoSize = True
        Me.btnReadFingerFromCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReadFingerFromCard.Location = New System.Drawing.Point(3, 35)
        Me.btnReadFingerFromCard.Name = "btnReadFingerFromCard"
        Me.btnReadFingerFromCard.Size = New System.Drawing.Size(52, 26)
        Me.btnReadFingerFromCard.TabIndex = 18
        Me.btnReadFingerFromCard.Text = "Read"
        Me.btnReadFingerFromCard.UseVisualStyleBackColor = True
        '
        'btnDeleteFingerData
        '
        Me.btnDeleteFingerData.AutoSize = True
        Me.btnDeleteFingerData.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDeleteFingerData.Location = New System.Drawing.Point(3, 99)
        Me.btnDeleteFingerData.Name = "btnDeleteFingerData"
        Me.btnDeleteFingerData.Size = New System.Drawing.Size(58, 26)
        Me.btnDeleteFingerData.TabIndex = 19
        Me.btnDeleteFingerData.Text = "Delete"
        Me.btnDeleteFingerData.UseVisualStyleBackColor = True
        '
        'btnFormatFOCCard
        '
        Me.btnFormatFOCCard.AutoSize = True
        Me.btnFormatFOCCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpMifareFOC.SetFlowBreak(Me.btnFormatFOCCard, True)
        Me.btnFormatFOCCard.Location = New System.Drawing.Point(3, 131)
        Me.btnFormatFOCCard.Name = "btnFormatFOCCard"
        Me.btnFormatFOCCard.Size = New System.Drawing.Size(156, 26)
        Me.btnFormatFOCCard.TabIndex = 20
        Me.btnFormatFOCCard.Text = "Format Fingerprint card"
        Me.btnFormatFOCCard.UseVisualStyleBackColor = True
        '
        'btnVerify
        '
        Me.btnVerify.AutoSize = True
        Me.btnVerify.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnVerify.Enabled = False
        Me.btnVerify.Location = New System.Drawing.Point(3, 83)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(52, 26)
        Me.btnVerify.TabIndex = 21
        Me.btnVerify.Text = "Verify"
        Me.btnVerify.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.tabCardID)
        Me.TabControl1.Controls.Add(Me.tabMifare)
        Me.TabControl1.Controls.Add(Me.tabBiometry)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(692, 617)
        Me.TabControl1.TabIndex = 47
        '
        'tabCardID
        '
        Me.tabCardID.Controls.Add(Me.FlowLayoutPanel2)
        Me.tabCardID.Location = New System.Drawing.Point(4, 28)
        Me.tabCardID.Name = "tabCardID"
        Me.tabCardID.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCardID.Size = New System.Drawing.Size(572, 585)
        Me.tabCardID.TabIndex = 0
        Me.tabCardID.Text = "Card ID"
        Me.tabCardID.UseVisualStyleBackColor = True
        '
        'tabMifare
        '
        Me.tabMifare.Controls.Add(Me.TableLayoutPanel2)
        Me.tabMifare.Location = New System.Drawing.Point(4, 28)
        Me.tabMifare.Name = "tabMifare"
        Me.tabMifare.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMifare.Size = New System.Drawing.Size(684, 585)
        Me.tabMifare.TabIndex = 1
        Me.tabMifare.Text = "Read/Write Mifare Classic"
        Me.tabMifare.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.flpMifareRW, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtClassicData, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.flpBlockDataWrite, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(678, 579)
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'flpBlockDataWrite
        '
        Me.flpBlockDataWrite.AutoSize = True
        Me.flpBlockDataWrite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpBlockDataWrite.Controls.Add(Me.Label33)
        Me.flpBlockDataWrite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBlockDataWrite.Location = New System.Drawing.Point(3, 174)
        Me.flpBlockDataWrite.Name = "flpBlockDataWrite"
        Me.flpBlockDataWrite.Size = New System.Drawing.Size(672, 18)
        Me.flpBlockDataWrite.TabIndex = 13
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.flpBlockDataWrite.SetFlowBreak(Me.Label33, True)
        Me.Label33.Location = New System.Drawing.Point(3, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(113, 16)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Data to be written:"
        '
        'tabBiometry
        '
        Me.tabBiometry.Controls.Add(Me.tlpBiometry)
        Me.tabBiometry.Location = New System.Drawing.Point(4, 28)
        Me.tabBiometry.Name = "tabBiometry"
        Me.tabBiometry.Size = New System.Drawing.Size(572, 585)
        Me.tabBiometry.TabIndex = 2
        Me.tabBiometry.Text = "Biometry"
        Me.tabBiometry.UseVisualStyleBackColor = True
        '
        'tlpBiometry
        '
        Me.tlpBiometry.ColumnCount = 1
        Me.tlpBiometry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 572.0!))
        Me.tlpBiometry.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.tlpBiometry.Controls.Add(Me.flpMifareFOC, 0, 4)
        Me.tlpBiometry.Controls.Add(Me.flpBioprox, 0, 3)
        Me.tlpBiometry.Controls.Add(Me.btnGetFinger, 0, 0)
        Me.tlpBiometry.Controls.Add(Me.txtTemplateArray, 0, 2)
        Me.tlpBiometry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBiometry.Enabled = False
        Me.tlpBiometry.Location = New System.Drawing.Point(0, 0)
        Me.tlpBiometry.Name = "tlpBiometry"
        Me.tlpBiometry.RowCount = 5
        Me.tlpBiometry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpBiometry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpBiometry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpBiometry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpBiometry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpBiometry.Size = New System.Drawing.Size(572, 585)
        Me.tlpBiometry.TabIndex = 0
        '
        'flpMifareFOC
        '
        Me.flpMifareFOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpMifareFOC.Controls.Add(Me.Label32)
        Me.flpMifareFOC.Controls.Add(Me.btnReadFingerFromCard)
        Me.flpMifareFOC.Controls.Add(Me.Label18)
        Me.flpMifareFOC.Controls.Add(Me.comboTemplateToReadFromCard)
        Me.flpMifareFOC.Controls.Add(Me.Label24)
        Me.flpMifareFOC.Controls.Add(Me.btnWriteFinger)
        Me.flpMifareFOC.Controls.Add(Me.Label25)
        Me.flpMifareFOC.Controls.Add(Me.comboWriteTemplateToCard)
        Me.flpMifareFOC.Controls.Add(Me.Label26)
        Me.flpMifareFOC.Controls.Add(Me.comboFingerToWriteInCard)
        Me.flpMifareFOC.Controls.Add(Me.btnDeleteFingerData)
        Me.flpMifareFOC.Controls.Add(Me.Label27)
        Me.flpMifareFOC.Controls.Add(Me.comboFingerToDeleteFromCard)
        Me.flpMifareFOC.Controls.Add(Me.Label28)
        Me.flpMifareFOC.Controls.Add(Me.btnFormatFOCCard)
        Me.flpMifareFOC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpMifareFOC.Location = New System.Drawing.Point(3, 395)
        Me.flpMifareFOC.Name = "flpMifareFOC"
        Me.flpMifareFOC.Size = New System.Drawing.Size(566, 187)
        Me.flpMifareFOC.TabIndex = 18
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpMifareFOC.SetFlowBreak(Me.Label32, True)
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(163, 18)
        Me.Label32.TabIndex = 43
        Me.Label32.Text = "Mifare card with fingerprint"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(61, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 16)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "finger"
        '
        'comboTemplateToReadFromCard
        '
        Me.comboTemplateToReadFromCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTemplateToReadFromCard.FormattingEnabled = True
        Me.comboTemplateToReadFromCard.Items.AddRange(New Object() {"1", "2"})
        Me.comboTemplateToReadFromCard.Location = New System.Drawing.Point(108, 35)
        Me.comboTemplateToReadFromCard.Name = "comboTemplateToReadFromCard"
        Me.comboTemplateToReadFromCard.Size = New System.Drawing.Size(36, 24)
        Me.comboTemplateToReadFromCard.TabIndex = 34
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.flpMifareFOC.SetFlowBreak(Me.Label24, True)
        Me.Label24.Location = New System.Drawing.Point(150, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 16)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "from card"
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(58, 72)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 16)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "template"
        '
        'comboWriteTemplateToCard
        '
        Me.comboWriteTemplateToCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboWriteTemplateToCard.FormattingEnabled = True
        Me.comboWriteTemplateToCard.Location = New System.Drawing.Point(124, 67)
        Me.comboWriteTemplateToCard.Name = "comboWriteTemplateToCard"
        Me.comboWriteTemplateToCard.Size = New System.Drawing.Size(36, 24)
        Me.comboWriteTemplateToCard.TabIndex = 37
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(166, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(103, 16)
        Me.Label26.TabIndex = 38
        Me.Label26.Text = "to card as finger"
        '
        'comboFingerToWriteInCard
        '
        Me.comboFingerToWriteInCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpMifareFOC.SetFlowBreak(Me.comboFingerToWriteInCard, True)
        Me.comboFingerToWriteInCard.FormattingEnabled = True
        Me.comboFingerToWriteInCard.Items.AddRange(New Object() {"1", "2"})
        Me.comboFingerToWriteInCard.Location = New System.Drawing.Point(275, 67)
        Me.comboFingerToWriteInCard.Name = "comboFingerToWriteInCard"
        Me.comboFingerToWriteInCard.Size = New System.Drawing.Size(36, 24)
        Me.comboFingerToWriteInCard.TabIndex = 39
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(67, 104)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 16)
        Me.Label27.TabIndex = 40
        Me.Label27.Text = "finger"
        '
        'comboFingerToDeleteFromCard
        '
        Me.comboFingerToDeleteFromCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFingerToDeleteFromCard.FormattingEnabled = True
        Me.comboFingerToDeleteFromCard.Items.AddRange(New Object() {"1", "2"})
        Me.comboFingerToDeleteFromCard.Location = New System.Drawing.Point(114, 99)
        Me.comboFingerToDeleteFromCard.Name = "comboFingerToDeleteFromCard"
        Me.comboFingerToDeleteFromCard.Size = New System.Drawing.Size(36, 24)
        Me.comboFingerToDeleteFromCard.TabIndex = 41
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
        Me.flpMifareFOC.SetFlowBreak(Me.Label28, True)
        Me.Label28.Location = New System.Drawing.Point(156, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 16)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "from card"
        '
        'flpBioprox
        '
        Me.flpBioprox.AutoSize = True
        Me.flpBioprox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpBioprox.Controls.Add(Me.Label31)
        Me.flpBioprox.Controls.Add(Me.Label21)
        Me.flpBioprox.Controls.Add(Me.comboSecurityLevel)
        Me.flpBioprox.Controls.Add(Me.checkFastMode)
        Me.flpBioprox.Controls.Add(Me.btnVerify)
        Me.flpBioprox.Controls.Add(Me.Label13)
        Me.flpBioprox.Controls.Add(Me.comboFingerToVerify)
        Me.flpBioprox.Controls.Add(Me.btnFindMatch)
        Me.flpBioprox.Controls.Add(Me.Label29)
        Me.flpBioprox.Controls.Add(Me.comboTimeout)
        Me.flpBioprox.Controls.Add(Me.Label30)
        Me.flpBioprox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpBioprox.Location = New System.Drawing.Point(3, 243)
        Me.flpBioprox.Name = "flpBioprox"
        Me.flpBioprox.Size = New System.Drawing.Size(566, 146)
        Me.flpBioprox.TabIndex = 19
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpBioprox.SetFlowBreak(Me.Label31, True)
        Me.Label31.Location = New System.Drawing.Point(3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 18)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "BIOPROX Biometry"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(143, 16)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Matching security level"
        '
        'comboSecurityLevel
        '
        Me.comboSecurityLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpBioprox.SetFlowBreak(Me.comboSecurityLevel, True)
        Me.comboSecurityLevel.FormattingEnabled = True
        Me.comboSecurityLevel.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
        Me.comboSecurityLevel.Location = New System.Drawing.Point(152, 21)
        Me.comboSecurityLevel.Name = "comboSecurityLevel"
        Me.comboSecurityLevel.Size = New System.Drawing.Size(36, 24)
        Me.comboSecurityLevel.TabIndex = 44
        '
        'checkFastMode
        '
        Me.checkFastMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkFastMode.AutoSize = True
        Me.checkFastMode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkFastMode.Checked = True
        Me.checkFastMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.flpBioprox.SetFlowBreak(Me.checkFastMode, True)
        Me.checkFastMode.Location = New System.Drawing.Point(3, 54)
        Me.checkFastMode.Name = "checkFastMode"
        Me.checkFastMode.Size = New System.Drawing.Size(148, 20)
        Me.checkFastMode.TabIndex = 45
        Me.checkFastMode.Text = "Fast mode matching"
        Me.checkFastMode.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(61, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 16)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "live finger with template"
        '
        'comboFingerToVerify
        '
        Me.comboFingerToVerify.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFingerToVerify.Enabled = False
        Me.flpBioprox.SetFlowBreak(Me.comboFingerToVerify, True)
        Me.comboFingerToVerify.FormattingEnabled = True
        Me.comboFingerToVerify.Location = New System.Drawing.Point(212, 83)
        Me.comboFingerToVerify.Name = "comboFingerToVerify"
        Me.comboFingerToVerify.Size = New System.Drawing.Size(53, 24)
        Me.comboFingerToVerify.TabIndex = 32
        '
        'btnFindMatch
        '
        Me.btnFindMatch.AutoSize = True
        Me.btnFindMatch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFindMatch.Enabled = False
        Me.btnFindMatch.Location = New System.Drawing.Point(3, 115)
        Me.btnFindMatch.Name = "btnFindMatch"
        Me.btnFindMatch.Size = New System.Drawing.Size(83, 26)
        Me.btnFindMatch.TabIndex = 46
        Me.btnFindMatch.Text = "Find match"
        Me.btnFindMatch.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(92, 120)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(93, 16)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "with timeout of "
        '
        'comboTimeout
        '
        Me.comboTimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTimeout.FormattingEnabled = True
        Me.comboTimeout.Items.AddRange(New Object() {"1000", "3000", "5000", "10000"})
        Me.comboTimeout.Location = New System.Drawing.Point(191, 115)
        Me.comboTimeout.Name = "comboTimeout"
        Me.comboTimeout.Size = New System.Drawing.Size(74, 24)
        Me.comboTimeout.TabIndex = 48
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label30.AutoSize = True
        Me.flpBioprox.SetFlowBreak(Me.Label30, True)
        Me.Label30.Location = New System.Drawing.Point(271, 120)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 16)
        Me.Label30.TabIndex = 49
        Me.Label30.Text = "miliseconds"
        '
        'txtTemplateArray
        '
        Me.txtTemplateArray.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTemplateArray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTemplateArray.Location = New System.Drawing.Point(3, 123)
        Me.txtTemplateArray.Multiline = True
        Me.txtTemplateArray.Name = "txtTemplateArray"
        Me.txtTemplateArray.ReadOnly = True
        Me.txtTemplateArray.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTemplateArray.Size = New System.Drawing.Size(566, 114)
        Me.txtTemplateArray.TabIndex = 20
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 617)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "Desktop reader demo"
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.flpMifareRW.ResumeLayout(False)
        Me.flpMifareRW.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabCardID.ResumeLayout(False)
        Me.tabCardID.PerformLayout()
        Me.tabMifare.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.flpBlockDataWrite.ResumeLayout(False)
        Me.flpBlockDataWrite.PerformLayout()
        Me.tabBiometry.ResumeLayout(False)
        Me.tlpBiometry.ResumeLayout(False)
        Me.tlpBiometry.PerformLayout()
        Me.flpMifareFOC.ResumeLayout(False)
        Me.flpMifareFOC.PerformLayout()
        Me.flpBioprox.ResumeLayout(False)
        Me.flpBioprox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGetCardID As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDevice As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbEM As System.Windows.Forms.RadioButton
    Friend WithEvents rbMifare As System.Windows.Forms.RadioButton
    Friend WithEvents rbHID As System.Windows.Forms.RadioButton
    Friend WithEvents rbAWID As System.Windows.Forms.RadioButton
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblErrorCode As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCardType As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblMifareType As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblIDConverted As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblID_Decimal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblID_Converted_Decimal As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblIDSize As System.Windows.Forms.Label
    Friend WithEvents btnReadBlock As System.Windows.Forms.Button
    Friend WithEvents flpMifareRW As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboxSector As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboxBlock As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents rbA As System.Windows.Forms.RadioButton
    Friend WithEvents rbB As System.Windows.Forms.RadioButton
    Friend WithEvents txtClassicData As System.Windows.Forms.TextBox
    Friend WithEvents cboxKey0 As System.Windows.Forms.ComboBox
    Friend WithEvents cboxKey1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboxKey2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboxKey3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboxKey4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboxKey5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblReadBlockResponse As System.Windows.Forms.Label
    Friend WithEvents btnWriteBlock As System.Windows.Forms.Button
    Friend WithEvents btnGetFinger As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblTemplateType As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblBiometryResponse As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents btnWriteFinger As System.Windows.Forms.Button
    Friend WithEvents btnReadFingerFromCard As System.Windows.Forms.Button
    Friend WithEvents btnDeleteFingerData As System.Windows.Forms.Button
    Friend WithEvents btnFormatFOCCard As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabCardID As System.Windows.Forms.TabPage
    Friend WithEvents tabMifare As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabBiometry As System.Windows.Forms.TabPage
    Friend WithEvents tlpBiometry As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flpMifareFOC As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents flpBlockDataWrite As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblEnrolledFingers As System.Windows.Forms.Label
    Friend WithEvents btnClearFingers As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents comboFingerToVerify As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents comboTemplateToReadFromCard As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents comboWriteTemplateToCard As System.Windows.Forms.ComboBox
    Friend WithEvents comboFingerToWriteInCard As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents comboFingerToDeleteFromCard As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents comboSecurityLevel As System.Windows.Forms.ComboBox
    Friend WithEvents checkFastMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindMatch As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents comboTimeout As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents flpBioprox As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTemplateArray As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label

End Class
