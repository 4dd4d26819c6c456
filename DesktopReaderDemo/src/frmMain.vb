Imports DesktopReader

Public Class frmMain
    Dim USBReader As Reader
    ''' <summary>
    ''' The order of the list matters: entry i supplies key byte i.
    ''' </summary>
    Dim listcboxKey As New List(Of ComboBox)
    ''' <summary>
    ''' One combo per byte of a 16-byte MIFARE Classic block.
    ''' </summary>
    Dim arrcboxWriteData(15) As ComboBox
    ''' <summary>
    ''' Templates are kept in memory only. A template's displayed number is its list index + 1.
    ''' </summary>
    Dim listEnrolledTemplates As New List(Of Byte())


    ''' <summary>
    ''' Form load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set visible to 0 - the results labels
        subClearText()

        'for 40 sectors (0 - 39) add values to the sector comboBox
        For i = 0 To 39
            ' Sectors 0 to 39 cover a 4K card. Blocks 0 to 15 are offered for every sector, but
            ' only sectors 32 to 39 of a 4K card have 16 blocks. The others have 4.
            cboxSector.Items.Add(i.ToString)
        Next
        'Set the selected value
        cboxSector.Text = "0"

        'for 16 blocks (0 - 15) add values to the block comboBox
        For i = 0 To 15
            cboxBlock.Items.Add(i.ToString)
        Next
        'Set the selected value
        cboxBlock.Text = "0"

        listcboxKey.Add(cboxKey0)
        listcboxKey.Add(cboxKey1)
        listcboxKey.Add(cboxKey2)
        listcboxKey.Add(cboxKey3)
        listcboxKey.Add(cboxKey4)
        listcboxKey.Add(cboxKey5)

        'fill the authentication keys comboxes with values 0 - 255
        For Each cb As System.Windows.Forms.ComboBox In listcboxKey
            For i As Integer = 0 To 255
                cb.Items.Add(i.ToString)
            Next
            ' All six key bytes default to 255, the MIFARE factory key FF FF FF FF FF FF.
            cb.Text = "255"
        Next


        For j As Integer = 0 To 15
            arrcboxWriteData(j) = New ComboBox
            arrcboxWriteData(j).Width = 45
            ' DropDownList keeps Text to one of the listed 0 to 255 values, so the conversion into
            ' WriteData cannot overflow.
            arrcboxWriteData(j).DropDownStyle = ComboBoxStyle.DropDownList
            ' Added after Label33, whose flow break puts these combos on the next row. Array index
            ' j becomes data byte j.
            flpBlockDataWrite.Controls.Add(arrcboxWriteData(j))

            arrcboxWriteData(j).Visible = True

            For i As Integer = 0 To 255
                arrcboxWriteData(j).Items.Add(i.ToString)
            Next
            arrcboxWriteData(j).Text = "0"
        Next

        'Set the value to the combo controls
        comboSecurityLevel.Text = "4"
        ' The card holds two finger slots, numbered 1 and 2.
        comboTemplateToReadFromCard.Text = "1"
        comboFingerToWriteInCard.Text = "1"
        comboFingerToDeleteFromCard.Text = "1"
        ' The default timeout is 3000 ms. It must be one of the listed items for the drop-down
        ' list to select it.
        comboTimeout.Text = "3000"


        'Creates new reader instance
        USBReader = New Reader

        'Add USB reader event handler delegate
        AddHandler USBReader.USBEvent, AddressOf USBEventHandler

        'Show form version and dll version in the form title.
        Me.Text = "USB reader dll demo: " & My.Application.Info.Version.ToString & _
                    " Desktopr reader Dll version: " & USBReader.GetType.Assembly.GetName.Version.ToString

        'Show the attached USB reader
        EnableControl(USBReader.AttachedDevice)

        'Show firmware version of the atached USB reader
        lblVersion.Text = USBReader.AttachedDeviceVersion

    End Sub

    ''' <summary>
    ''' Form closing
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'END Usb reader connection
        RemoveHandler USBReader.USBEvent, AddressOf USBEventHandler
        ' The handler is removed first, so no event can reach the form's labels while the reader
        ' is being disposed.
        USBReader.Dispose()
        USBReader = Nothing
    End Sub


    ''' <summary>
    ''' Button get card ID click. Resalt is EM Id, HID ID or Mifare ID.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGetCardID_Click(sender As Object, e As EventArgs) Handles btnGetCardID.Click
        ' Disabled for the whole blocking call so it cannot be clicked twice. The Catch shows
        ' the error and makes sure the button is enabled again even if the call throws.
        btnGetCardID.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()

            ' The values are single bit flags: EM 1, Mifare 2, HID 4, AWID 8. The radio buttons
            ' are exclusive, so only one of the overrides below applies.
            Dim CardType As Byte = Constants.CardTypes.EM4100
            If rbMifare.Checked = True Then CardType = Constants.CardTypes.Mifare
            If rbHID.Checked = True Then CardType = Constants.CardTypes.HID
            If rbAWID.Checked = True Then CardType = Constants.CardTypes.AWID

            'Make read card ID query and show result in lblResault label
            Dim res As Constants.ReadIDResault = USBReader.ReadCardID(CardType)
            ' Enum.GetName returns Nothing for a code with no matching name, so the label is left
            ' blank.
            lblErrorCode.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res.ErrorCode)
            ' For ReadCardID, 255 means success. The match calls use a different enum, where 0
            ' means success.
            If res.ErrorCode = Constants.ErrorCodes.NoError Then
                lblCardType.Text = [Enum].GetName(GetType(Constants.CardTypes), res.CardType)
                ' Only a Mifare card reports a Mifare subtype.
                If res.CardType = Constants.CardTypes.Mifare Then
                    lblMifareType.Text = [Enum].GetName(GetType(Constants.MifareTypes), res.MifareType)
                End If
                lblID.Text = Join(Array.ConvertAll(Of Byte, String)(res.ID, AddressOf ConvertByteToString), ", ")
                lblID_Decimal.Text = ByteToDecimal(res.ID).ToString
                lblIDConverted.Text = Join(Array.ConvertAll(Of Byte, String)(res.IDConverted7to4, AddressOf ConvertByteToString), ", ")
                ' Reads the first four converted bytes little-endian, so the array must hold at
                ' least 4 bytes. Example: {1, 2, 3, 4} shows as 67305985.
                lblID_Converted_Decimal.Text = BitConverter.ToUInt32(res.IDConverted7to4, 0).ToString
                lblIDSize.Text = res.UIDLength.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        btnGetCardID.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads selected mifare card block.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReadBlock_Click(sender As Object, e As EventArgs) Handles btnReadBlock.Click

        'Freeze controls
        TableLayoutPanel2.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()


            'Set Key A or Key B
            Dim AuthKey As Byte = Constants.MifareKeyType.KeyA
            If rbB.Checked = True Then AuthKey = Constants.MifareKeyType.KeyB
            'Create array with key values
            Dim Key(5) As Byte
            For i As Integer = 0 To 5
                ' Implicit string to byte conversion. The key combos are drop-down lists of 0 to 255,
                ' so the text always fits a byte. Key(0) is the LSB, following the order of
                ' listcboxKey.
                Key(i) = listcboxKey.Item(i).Text
            Next

            'Read selected mifare card block.
            Dim res As Constants.ReadBlockResault = USBReader.ReadMifareClassicBlock(AuthKey, _
                                                                                  Key, _
                                                                                  cboxSector.Text, _
                                                                                  cboxBlock.Text)
            lblReadBlockResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res.ErrorCode)
            If res.ErrorCode = Constants.ErrorCodes.NoError Then
                txtClassicData.Text = Join(Array.ConvertAll(Of Byte, String)(res.BlockData, AddressOf ConvertByteToString), ", ")
            End If
        Finally
            'UnFreeze controls, also when a call throws
            TableLayoutPanel2.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes block data (for now 16 bytes only) to the selected mifare card block.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnWriteBlock_Click(sender As Object, e As EventArgs) Handles btnWriteBlock.Click
        'Freeze controls
        btnReadBlock.Enabled = False
        btnWriteBlock.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()

            'Set Key A or Key B
            Dim AuthKey As Byte = Constants.MifareKeyType.KeyA
            If rbB.Checked = True Then AuthKey = Constants.MifareKeyType.KeyB
            'Create array with key values
            Dim Key(5) As Byte
            For i As Integer = 0 To 5
                Key(i) = listcboxKey.Item(i).Text
            Next

            'Create array with the data to be written
            Dim WriteData(15) As Byte
            For j As Integer = 0 To 15
                WriteData(j) = arrcboxWriteData(j).Text
            Next

            'Write data in selected mifare card block.
            Dim res As Integer = USBReader.WriteMifareClassicBlock(AuthKey, _
                                                                   Key, _
                                                                   cboxSector.Text, _
                                                                   cboxBlock.Text, _
                                                                   WriteData)
            lblReadBlockResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res)
        Finally
            'UnFreeze controls, also when a call throws
            btnReadBlock.Enabled = True
            btnWriteBlock.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' Gets biometric template from live finger on the scanner.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnGetFinger_Click(sender As Object, e As EventArgs) Handles btnGetFinger.Click
        ' Locks every biometry control while the scanner waits for a finger.
        tlpBiometry.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()
            txtTemplateArray.Clear()
            'Reads finger enroll template
            Dim res As Constants.FingerData = USBReader.GetFingerTemlate()
            lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res.ErrorCode)
            If res.ErrorCode = Constants.ErrorCodes.NoError Then
                txtTemplateArray.Text = Join(Array.ConvertAll(Of Byte, String)(res.Template, AddressOf ConvertByteToString), ", ")
                'Add the finger to the enrolled list
                listEnrolledTemplates.Add(res.Template)
                lblEnrolledFingers.Text = listEnrolledTemplates.Count.ToString
                ' The item text is the new list count. This keeps every combo entry equal to its
                ' template's list position + 1, which the Write, Verify and Find match handlers
                ' rely on when they subtract 1.
                comboWriteTemplateToCard.Items.Add(lblEnrolledFingers.Text)
                comboWriteTemplateToCard.Text = lblEnrolledFingers.Text

                btnWriteFinger.Enabled = True

                ' Verify and Find match are enabled only for type 100. A DP template still takes a
                ' list slot, so the Verify numbers can skip it. Its value - 1 still indexes the
                ' list correctly.
                If res.TemplateType = 100 Then
                    lblTemplateType.Text = "Suprema"
                    lblQuality.Text = res.Quality.ToString & " %"
                    comboFingerToVerify.Enabled = True
                    comboFingerToVerify.Items.Add(lblEnrolledFingers.Text)
                    comboFingerToVerify.Text = lblEnrolledFingers.Text
                    btnVerify.Enabled = True
                    btnFindMatch.Enabled = True
                    comboWriteTemplateToCard.Enabled = True
                Else
                    lblTemplateType.Text = "DP"
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        tlpBiometry.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes finger template on the mifare card.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnWriteFinger_Click(sender As Object, e As EventArgs) Handles btnWriteFinger.Click
        tlpBiometry.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()
            'Writes the selected enrolled template to the card as the selected finger.
            Dim res As Integer = USBReader.WriteFingerTemplateToCard(comboFingerToWriteInCard.Text, _
                                                              listEnrolledTemplates.Item(CInt(comboWriteTemplateToCard.Text) - 1))
            lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        tlpBiometry.Enabled = True
    End Sub


    ''' <summary>
    ''' Reads finger template from the mifare card. 
    ''' The bioprox biometric template should be stored as finger one on the card.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReadFingerFromCard_Click(sender As Object, e As EventArgs) Handles btnReadFingerFromCard.Click
        tlpBiometry.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()
            lblBiometryResponse.Text = ""
            'Reads selected finger data from the card.
            Dim res As Constants.FingerData = USBReader.ReadFingerFromCard(comboTemplateToReadFromCard.Text)
            lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res.ErrorCode)
            If res.ErrorCode = Constants.ErrorCodes.NoError Then
                txtTemplateArray.Text = Join(Array.ConvertAll(Of Byte, String)(res.Template, AddressOf ConvertByteToString), ", ")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        tlpBiometry.Enabled = True
    End Sub

    ''' <summary>
    ''' Deleets fingerprint tamplate from the card.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDeleteFingerData_Click(sender As Object, e As EventArgs) Handles btnDeleteFingerData.Click
        tlpBiometry.Enabled = False
        'Set visible to 0 - the results labels
        subClearText()
        'Deletes selected finger data from the card.
        Dim res As Integer = USBReader.DeleteFingerData(comboFingerToDeleteFromCard.Text)
        lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res)
        tlpBiometry.Enabled = True
    End Sub

    ''' <summary>
    ''' Removes fingerprint data from the header block of the card
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFormatFOCCard_Click(sender As Object, e As EventArgs) Handles btnFormatFOCCard.Click
        tlpBiometry.Enabled = False
        'Set visible to 0 - the results labels
        subClearText()
        'Removes fingerprint data from the card.
        Dim res As Integer = USBReader.UninstallFingerprintFromCard()
        lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), res)
        tlpBiometry.Enabled = True
    End Sub

    ''' <summary>
    ''' Verifies is the live finger on the biometry scanner matching the selected template
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnVerify_Click(sender As Object, e As EventArgs) Handles btnVerify.Click
        tlpBiometry.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()
            Dim LiveTemplate() As Byte
            'Reads live finger enroll data from the biometric scanner.
            Dim fd As Constants.FingerData = USBReader.GetFingerTemlate()
            If fd.ErrorCode = Constants.ErrorCodes.NoError Then
                LiveTemplate = fd.Template
            Else
                lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), fd.ErrorCode)
                ' The early exit skips the re-enable at the end of the method, so the panel is
                ' unlocked here.
                tlpBiometry.Enabled = True
                Exit Sub
            End If

            'Compares selected from the combo box template to the live finger enroll.
            Dim res As Constants.MatchResault = USBReader.CompareTemplates(listEnrolledTemplates.Item(CInt(comboFingerToVerify.Text) - 1), LiveTemplate, 3)
            lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.MatchErrorCodes), res.ErrorCode)
            If res.ErrorCode = Constants.MatchErrorCodes.NoError Then
                If res.Match = True Then
                    lblBiometryResponse.Text &= " - Finger MATCH with template " & comboFingerToVerify.Text
                Else
                    lblBiometryResponse.Text &= " - Finger DOES NOT MATCH with template " & comboFingerToVerify.Text
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        tlpBiometry.Enabled = True
    End Sub

    ''' <summary>
    ''' Deleetes all biometry templates from the memory
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnClearFingers_Click(sender As Object, e As EventArgs) Handles btnClearFingers.Click
        ' The combos are cleared together with the list, so numbering starts again at 1 and stays
        ' equal to list position + 1.
        comboFingerToVerify.Items.Clear()
        comboFingerToVerify.Enabled = False
        comboWriteTemplateToCard.Items.Clear()
        comboWriteTemplateToCard.Enabled = False
        listEnrolledTemplates.Clear()
        lblEnrolledFingers.Text = "0"
        btnVerify.Enabled = False
        btnFindMatch.Enabled = False
    End Sub

    ''' <summary>
    ''' Suprema biometry matching security level.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub comboSecurityLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboSecurityLevel.SelectedIndexChanged
        ' This fires during load when the default "4" is set, before the reader exists. That
        ' initial value is therefore not passed to the reader.
        If USBReader IsNot Nothing Then
            USBReader.SecurityLevel = CInt(comboSecurityLevel.Text)
        End If
    End Sub

    ''' <summary>
    ''' Suprema biometric matching mode. Bioproc uses fast mode.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub checkFastMode_CheckedChanged(sender As Object, e As EventArgs) Handles checkFastMode.CheckedChanged
        ' CheckedChanged can fire while the designer sets Checked = True, before the reader
        ' exists. The reader keeps its own setting until the box is toggled.
        If USBReader IsNot Nothing Then
            USBReader.FastMode = checkFastMode.Checked
        End If
    End Sub



    ''' <summary>
    ''' Test function to find match of the live finger against selected enrolled fingers list.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFindMatch_Click(sender As Object, e As EventArgs) Handles btnFindMatch.Click
        tlpBiometry.Enabled = False
        Try
            'Set visible to 0 - the results labels
            subClearText()
            Dim LiveTemplate() As Byte
            'Reads live finger enroll data from the biometric scanner.
            Dim fd As Constants.FingerData = USBReader.GetFingerTemlate()
            If fd.ErrorCode = Constants.ErrorCodes.NoError Then
                LiveTemplate = fd.Template
            Else
                lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.ErrorCodes), fd.ErrorCode)
                ' Same as in Verify: the exit bypasses the final re-enable.
                tlpBiometry.Enabled = True
                Exit Sub
            End If

            'Find match the live finger template to the selected enrolled finger templates.
            Dim res As Constants.FindMatchResault = USBReader.FindMatch(LiveTemplate, listEnrolledTemplates.ToArray, CInt(comboTimeout.Text))
            lblBiometryResponse.Text = [Enum].GetName(GetType(Constants.MatchErrorCodes), res.ErrorCode)
            If res.ErrorCode = Constants.MatchErrorCodes.NoError Then
                ' MatchIndex is a 0-based list index, and -1 means no match. Adding 1 gives the
                ' number shown in the combos.
                If res.MatchIndex > -1 Then
                    lblBiometryResponse.Text &= " - Finger MATCH with template " & (res.MatchIndex + 1).ToString
                Else
                    lblBiometryResponse.Text &= " - Finger  MATCH NOT FOUND"
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        tlpBiometry.Enabled = True
    End Sub

    ''' <summary>
    ''' Converts a byte value to String
    ''' </summary>
    ''' <param name="b"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertByteToString(ByVal b As Byte) As String
        Return b.ToString
    End Function

    ''' <summary>
    ''' Converts a String value to Byte.
    ''' </summary>
    ''' <param name="S"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ConvertStringToByte(ByVal S As String) As Byte
        ' CByte throws for text that is not numeric or is outside 0 to 255.
        Return CByte(S)
    End Function

    ''' <summary>
    ''' Subroutine to clear the display label text
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subClearText()
        lblErrorCode.Text = ""
        lblCardType.Text = ""
        lblMifareType.Text = ""
        lblID.Text = ""
        lblID_Decimal.Text = ""
        lblIDConverted.Text = ""
        lblID_Converted_Decimal.Text = ""
        lblIDSize.Text = ""
        lblReadBlockResponse.Text = ""
        lblTemplateType.Text = ""
        lblQuality.Text = ""
        lblBiometryResponse.Text = ""
    End Sub
    ''' <summary>
    ''' Subroutine to enable and disable controls
    ''' </summary>
    ''' <remarks></remarks>
    Sub EnableControl(readertype As Integer)

        lblDevice.Text = [Enum].GetName(GetType(Constants.Devices), readertype)
        ' Any code not listed leaves the controls as they were.
        Select Case readertype
            Case Constants.Devices.BIOPROX_BIO
                'BIOPROX Biometry enabled
                btnGetCardID.Enabled = True
                flpMifareRW.Enabled = True
                tlpBiometry.Enabled = True
                'Enrollment is only for Bioprox
                flpBioprox.Enabled = False

            Case Constants.Devices.BIOPROX_BIOSMART
                'BIOPROX Biometry enabled Enrollment enabled
                btnGetCardID.Enabled = True
                flpMifareRW.Enabled = True
                tlpBiometry.Enabled = True
                'Enrollment is only for Bioprox
                flpBioprox.Enabled = True

            Case Constants.Devices.BIOPROX_SMART, Constants.Devices.BIOPROX
                'Readers without biometry
                btnGetCardID.Enabled = True
                flpMifareRW.Enabled = True
                tlpBiometry.Enabled = False

            Case 255
                'No reader
                btnGetCardID.Enabled = False
                flpMifareRW.Enabled = False
                tlpBiometry.Enabled = False


        End Select
    End Sub

    ''' <summary>
    ''' Converts bytes array to Decimal - used only for mifare card ID
    ''' </summary>
    ''' <param name="bytes"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ByteToDecimal(ByVal bytes() As Byte) As Decimal
        'the max Size of a built-in type is Double: 8 bytes << the max Size of a decimal: 16 bytes
        If bytes.Count <> 16 Then
            ' Pads the array with zero bytes so all four reads below stay in range. Longer input
            ' is cut to 17 bytes, and only bytes 0 to 15 are read.
            ReDim Preserve bytes(16)
        End If

        Dim ints(3) As Integer
        For i As Integer = 0 To 15 Step 4
            ' Each group of four bytes is read little-endian, so the first ID byte is the least
            ' significant. This matches the "LSB > MSB" order shown on the form. Example: ID {1,
            ' 2, 3, 4} gives ints(0) = 67305985, and ints(1) to ints(3) = 0.
            ints(i \ 4) = BitConverter.ToInt32(bytes, i)
        Next

        ' ints(3) is the Decimal's scale and sign word, not value bits. Only IDs of up to 12 bytes
        ' give a plain whole number.
        Return New Decimal(ints)
    End Function

#Region "Event handlers"

    Sub USBEventHandler(ByVal sender As Object, ByVal e As USBEventArgs)
        lblVersion.Text = e.version
        ' Enablement is recomputed from the device code carried by the event, the same way as at
        ' load.
        EnableControl(e.device)
    End Sub

#End Region

End Class
