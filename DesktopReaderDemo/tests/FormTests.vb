''' <summary>
''' The demo's screens on a copy of the sample device (a model 42 reader, a Mifare card and a
''' finger), clicked as a user would.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' The field initializer sets READER_DEVICE before Open creates the form, so the form's reader
    ''' uses this copy.
    ''' </summary>
    Private ReadOnly Device As New SampleDevice
    Private Form As frmMain

    Private Sub Open()
        Form = New frmMain
        ' Show raises Load and creates the window, so whatever the form does while loading has run
        ' before the asserts.
        Form.Show()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' searchAllChildren is True, so controls inside panels and tab pages are found. Single
        ' fails the test when a name is missing or duplicated.
        Return CType(Form.Controls.Find(name, True).Single(), T)
    End Function

    Private Function Label(ByVal name As String) As String
        Return Find(Of Control)(name).Text
    End Function

    Private Sub Click(ByVal tab As String, ByVal button As String)
        ' The tab is selected first because PerformClick raises Click only when the button can be
        ' selected, which means visible and enabled.
        Find(Of TabControl)("TabControl1").SelectedTab = Find(Of TabPage)(tab)
        Find(Of Button)(button).PerformClick()
    End Sub

    <Fact>
    Public Sub Shows_the_reader_and_enables_all_controls_of_model_42()
        Open()
        Assert.Equal("BIOPROX_BIOSMART", Label("lblDevice"))
        Assert.Equal("2.10", Label("lblVersion"))
        ' Model 42 enables every group, flpBioprox included.
        For Each name As String In {"btnGetCardID", "flpMifareRW", "tlpBiometry", "flpBioprox"}
            Assert.True(Find(Of Control)(name).Enabled, name)
        Next
    End Sub

    <Fact>
    Public Sub Enables_card_controls_only_when_a_model_30_reader_comes()
        Device.Remove("reader")
        Open()
        ' With no reader, the label stays empty and the card and biometry controls start disabled.
        Assert.Equal("", Label("lblDevice"))
        For Each name As String In {"btnGetCardID", "flpMifareRW", "tlpBiometry"}
            Assert.False(Find(Of Control)(name).Enabled, name)
        Next
        Device.Write("reader", "30 1 5")
        SampleDevice.PumpUntil(Function() Label("lblDevice") <> "", 5)
        Assert.Equal("BIOPROX", Label("lblDevice"))
        Assert.Equal("1.5", Label("lblVersion"))
        Assert.True(Find(Of Control)("btnGetCardID").Enabled)
        Assert.True(Find(Of Control)("flpMifareRW").Enabled)
        ' Model 30 enables the card controls but leaves biometry disabled.
        Assert.False(Find(Of Control)("tlpBiometry").Enabled)
    End Sub

    <Fact>
    Public Sub Get_card_ID_shows_the_Mifare_card()
        Open()
        Find(Of RadioButton)("rbMifare").Checked = True
        Click("tabCardID", "btnGetCardID")
        Assert.Equal("NoError", Label("lblErrorCode"))
        Assert.Equal("Mifare", Label("lblCardType"))
        Assert.Equal("Classic4K", Label("lblMifareType"))
        ' The same Mifare ID that ReaderTests checks in hex (&H5A = 90, &H9C = 156), shown here in
        ' decimal and separated by commas.
        Assert.Equal("4, 90, 59, 18, 156, 110, 128, 0, 0, 0", Label("lblID"))
        Assert.Equal("4, 90, 59, 18", Label("lblIDConverted"))
        Assert.Equal("56", Label("lblIDSize"))
    End Sub

    <Fact>
    Public Sub Write_block_then_Read_block_shows_the_data()
        Open()
        Find(Of ComboBox)("cboxSector").Text = "5"
        Find(Of ComboBox)("cboxBlock").Text = "2"
        ' OfType returns the panel's combo boxes in order, one per byte of the 16-byte block.
        Dim data = Find(Of FlowLayoutPanel)("flpBlockDataWrite").Controls.OfType(Of ComboBox)().ToList()
        For i As Integer = 0 To 15
            data(i).Text = (i + 100).ToString
        Next
        Click("tabMifare", "btnWriteBlock")
        Assert.Equal("NoError", Label("lblReadBlockResponse"))
        Click("tabMifare", "btnReadBlock")
        Assert.Equal("NoError", Label("lblReadBlockResponse"))
        ' Range(100, 16) joined gives "100, 101, ..., 115", the values written above.
        Assert.Equal(String.Join(", ", Enumerable.Range(100, 16)), Label("txtClassicData"))
    End Sub

    <Fact>
    Public Sub Enrolled_fingers_are_numbered_from_1_for_Verify_and_Find_match()
        Open()
        Click("tabBiometry", "btnGetFinger")
        Device.ChangeFinger()
        Click("tabBiometry", "btnGetFinger")
        ' Each btnGetFinger click enrolls the finger on the scanner, so two clicks give two
        ' enrolled fingers.
        Assert.Equal("2", Label("lblEnrolledFingers"))
        Assert.Equal("Suprema", Label("lblTemplateType"))

        Find(Of ComboBox)("comboFingerToVerify").Text = "1"
        Click("tabBiometry", "btnVerify")
        ' The scanner now holds the second finger, so template 1 does not match and template 2
        ' does. Find match reports 2 as well, since the numbering shown starts at 1.
        Assert.Equal("NoError - Finger DOES NOT MATCH with template 1", Label("lblBiometryResponse"))
        Find(Of ComboBox)("comboFingerToVerify").Text = "2"
        Click("tabBiometry", "btnVerify")
        Assert.Equal("NoError - Finger MATCH with template 2", Label("lblBiometryResponse"))
        Click("tabBiometry", "btnFindMatch")
        Assert.Equal("NoError - Finger MATCH with template 2", Label("lblBiometryResponse"))

        Click("tabBiometry", "btnClearFingers")
        Assert.Equal("0", Label("lblEnrolledFingers"))
        Assert.Empty(Find(Of ComboBox)("comboFingerToVerify").Items)
        ' Clearing resets the count and the list, and disables Verify and Find match until a
        ' finger is enrolled again.
        Assert.False(Find(Of Control)("btnVerify").Enabled)
        Assert.False(Find(Of Control)("btnFindMatch").Enabled)
    End Sub

    <Fact>
    Public Sub Finger_on_the_card_is_written_read_deleted_and_formatted()
        Open()
        Click("tabBiometry", "btnGetFinger")
        ' The template text is kept and the box cleared, so the later equality proves the read
        ' from the card filled it again.
        Dim template As String = Label("txtTemplateArray")
        Click("tabBiometry", "btnWriteFinger")
        Assert.Equal("NoError", Label("lblBiometryResponse"))
        Find(Of TextBox)("txtTemplateArray").Clear()
        Click("tabBiometry", "btnReadFingerFromCard")
        Assert.Equal("NoError", Label("lblBiometryResponse"))
        Assert.Equal(template, Label("txtTemplateArray"))

        Click("tabBiometry", "btnDeleteFingerData")
        Assert.Equal("NoError", Label("lblBiometryResponse"))
        Click("tabBiometry", "btnReadFingerFromCard")
        Assert.Equal("NoFingerData", Label("lblBiometryResponse"))

        Click("tabBiometry", "btnWriteFinger")
        ' The finger is written again first, so the NoFingerData that follows comes from
        ' formatting, not from the earlier delete.
        Click("tabBiometry", "btnFormatFOCCard")
        Assert.Equal("NoError", Label("lblBiometryResponse"))
        Click("tabBiometry", "btnReadFingerFromCard")
        Assert.Equal("NoFingerData", Label("lblBiometryResponse"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed and disposed before the device folder is deleted.
        Form.Close()
        Form.Dispose()
        Device.Dispose()
    End Sub
End Class
