Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' The reader's calls through Reader, on the device stand-in with a copy of the sample device: a
''' model 42 reader, a Mifare card and a finger on the scanner.
''' </summary>
Public Class ReaderTests
    Implements IDisposable

    ''' <summary>
    ''' The field initializer copies the device and sets READER_DEVICE before any test body runs, so
    ''' each Reader sees its own fresh copy.
    ''' </summary>
    Private ReadOnly Device As New SampleDevice
    ''' <summary>
    ''' The Reader is created in Attach, not here, so a test can change the device files before the
    ''' Reader looks for the reader.
    ''' </summary>
    Private USBReader As Reader
    ''' <summary>
    ''' Six bytes of 255, the key the sample card accepts for both key A and key B.
    ''' </summary>
    Private ReadOnly FactoryKey() As Byte = {255, 255, 255, 255, 255, 255}
    Private ReadOnly Events As New List(Of USBEventArgs)

    Private Sub Attach()
        USBReader = New Reader
        ' The handler is added after New returns, so Events records only what happens later.
        AddHandler USBReader.USBEvent, Sub(sender, e) Events.Add(e)
    End Sub

    ''' <summary>
    ''' The same captured template goes into both slots, so the delete tests start from two filled
    ''' slots.
    ''' </summary>
    Private Sub AttachWithBothSlotsFilled()
        Attach()
        Dim template() As Byte = USBReader.GetFingerTemlate().Template
        USBReader.WriteFingerTemplateToCard(1, template)
        USBReader.WriteFingerTemplateToCard(2, template)
    End Sub

    <Fact>
    Public Sub New_Reader_finds_the_attached_reader()
        Attach()
        Assert.Equal(CInt(Devices.BIOPROX_BIOSMART), USBReader.AttachedDevice)
        ' The sample reader file gives product 42 and version parts 2 and 10, which are joined as
        ' "2.10".
        Assert.Equal("2.10", USBReader.AttachedDeviceVersion)
    End Sub

    <Fact>
    Public Sub The_timer_finds_a_reader_attached_later()
        Device.Remove("reader")
        Attach()
        Assert.Equal(255, USBReader.AttachedDevice)
        ' Product 41 with version parts 3 and 2, which should arrive as device 41 and version
        ' "3.2".
        Device.Write("reader", "41 3 2")
        ' The event arrives only while messages are pumped, so the loop pumps until it comes or 5
        ' s pass.
        SampleDevice.PumpUntil(Function() Events.Count > 0, 5)
        Assert.Equal(41, Assert.Single(Events).device)
        Assert.Equal("3.2", Events(0).version)
        Assert.Equal(41, USBReader.AttachedDevice)
    End Sub

    <Fact>
    Public Sub Removal_message_raises_USBEvent_255()
        Attach()
        ' The message has to carry the exact path the Reader opened, or DeviceNameMatch rejects
        ' it, so the private field is read by reflection.
        Dim path As String = CStr(GetType(Reader).GetField("myDevicePathName", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(USBReader))
        ' DEV_BROADCAST_DEVICEINTERFACE: size, type 5 (device interface), reserved, class GUID,
        ' then the path at 28.
        Dim broadcast As IntPtr = Marshal.AllocHGlobal(28 + 2 * (path.Length + 1))
        ' dbcc_size is 28 plus the UTF-16 path and its null. A 50-character path gives 28 + 102 =
        ' 130 bytes.
        Marshal.WriteInt32(broadcast, 0, 28 + 2 * (path.Length + 1))
        Marshal.WriteInt32(broadcast, 4, 5)
        ' The null is appended because AllocHGlobal memory is not zeroed, and PtrToStringUni needs
        ' it to stop at the end of the path.
        Dim name() As Char = (path & vbNullChar).ToCharArray()
        Marshal.Copy(name, 0, New IntPtr(broadcast.ToInt64 + 28), name.Length)
        Dim m As Message = Message.Create(USBReader.Handle, WM_DEVICECHANGE, New IntPtr(DBT_DEVICEREMOVECOMPLETE), broadcast)
        ' WndProc is protected, so it is invoked by reflection. It runs synchronously, so the
        ' event is already recorded when the asserts run.
        GetType(Reader).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(USBReader, New Object() {m})
        Marshal.FreeHGlobal(broadcast)

        Assert.Equal(255, Assert.Single(Events).device)
        ' A removal comes with an empty version and product code 255.
        Assert.Equal("", Events(0).version)
        Assert.Equal(255, USBReader.AttachedDevice)
    End Sub

    <Fact>
    Public Sub ReadCardID_reads_the_Mifare_card()
        Attach()
        Dim result As ReadIDResault = USBReader.ReadCardID(CardTypes.Mifare)
        Assert.Equal(CInt(ErrorCodes.NoError), result.ErrorCode)
        Assert.Equal(CInt(CardTypes.Mifare), result.CardType)
        Assert.Equal(CInt(MifareTypes.Classic4K), result.MifareType)
        ' ID is always 10 bytes: the 7-byte UID padded with zeros. IDConverted7to4 keeps its first
        ' four bytes, and 56 is the 7 bytes in bits.
        Assert.Equal(New Byte() {4, &H5A, &H3B, &H12, &H9C, &H6E, &H80, 0, 0, 0}, result.ID)
        Assert.Equal(New Byte() {4, &H5A, &H3B, &H12}, result.IDConverted7to4)
        Assert.Equal(56, result.UIDLength)
    End Sub

    <Fact>
    Public Sub ReadCardID_finds_a_reader_attached_since_and_reads_the_card()
        Device.Remove("reader")
        Attach()
        Device.Write("reader", "42 2 10")
        ' Nothing is pumped after the reader appears, so ReadCardID itself has to find the newly
        ' attached reader.
        Dim result As ReadIDResault = USBReader.ReadCardID(CardTypes.Mifare)
        Assert.Equal(CInt(ErrorCodes.NoError), result.ErrorCode)
        Assert.Equal(CInt(CardTypes.Mifare), result.CardType)
        Assert.Equal(New Byte() {4, &H5A, &H3B, &H12}, result.IDConverted7to4)
    End Sub

    <Fact>
    Public Sub ReadCardID_without_the_requested_card_gives_NoCard()
        Attach()
        ' Asking for EM4100 while the card on the reader is Mifare gives NoCard, the same as
        ' having no card at all.
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.ReadCardID(CardTypes.EM4100).ErrorCode)
        Device.Remove("card")
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.ReadCardID(CardTypes.Mifare).ErrorCode)
    End Sub

    <Fact>
    Public Sub ReadCardID_reads_EM4100_and_AWID_IDs()
        Attach()
        ' Type 1 (EM4100) with five ID bytes 10, 0, 60, 81 and 126, which come back zero-padded to
        ' 10.
        Device.Write("card", "1 0 0x0A 0x00 0x3C 0x51 0x7E")
        Assert.Equal(New Byte() {10, 0, 60, 81, 126, 0, 0, 0, 0, 0}, USBReader.ReadCardID(CardTypes.EM4100).ID)
        Device.Write("card", "8 0 0x21 0x43 0x65 0x07")
        Assert.Equal(New Byte() {&H21, &H43, &H65, 7, 0, 0, 0, 0, 0, 0}, USBReader.ReadCardID(CardTypes.AWID).ID)
    End Sub

    <Fact>
    Public Sub HID_ID_length_is_37_bits_unless_bit_20_of_byte_4_is_set()
        Attach()
        ' The two cards differ only in the &H20 bit of the ID byte at index 4: &H01 gives 37 bits
        ' and &H21 gives 32.
        Device.Write("card", "4 0 0x11 0x22 0x33 0x00 0x01 0x05")
        Dim plain As ReadIDResault = USBReader.ReadCardID(CardTypes.HID)
        Assert.Equal(New Byte() {&H11, &H22, &H33, 0, 1, 5, 0, 0, 0, 0}, plain.ID)
        Assert.Equal(37, plain.UIDLength)
        Device.Write("card", "4 0 0x11 0x22 0x33 0x00 0x21 0x05")
        Assert.Equal(32, USBReader.ReadCardID(CardTypes.HID).UIDLength)
    End Sub

    <Fact>
    Public Sub A_written_block_reads_back()
        Attach()
        Dim data() As Byte = Enumerable.Range(1, 16).Select(Function(i) CByte(i)).ToArray()
        ' Write returns the status byte directly, where 255 is NoError. Sector 33 of a Classic 4K
        ' card has 16 blocks, so block 12 exists. The block is written with key A and read with
        ' key B, both set to the factory key.
        Assert.Equal(255, USBReader.WriteMifareClassicBlock(MifareKeyType.KeyA, FactoryKey, 33, 12, data))
        Dim result As ReadBlockResault = USBReader.ReadMifareClassicBlock(MifareKeyType.KeyB, FactoryKey, 33, 12)
        Assert.Equal(CInt(ErrorCodes.NoError), result.ErrorCode)
        Assert.Equal(data, result.BlockData)
    End Sub

    <Fact>
    Public Sub Block_access_is_refused_with_a_wrong_key_or_a_bad_block()
        Attach()
        Dim wrongKey() As Byte = {1, 2, 3, 4, 5, 6}
        Assert.Equal(CInt(ErrorCodes.AuthenticationFailed), USBReader.ReadMifareClassicBlock(MifareKeyType.KeyA, wrongKey, 1, 0).ErrorCode)
        Assert.Equal(CInt(ErrorCodes.AuthenticationFailed), USBReader.WriteMifareClassicBlock(MifareKeyType.KeyB, wrongKey, 1, 0, New Byte(15) {}))
        ' Sector 1 has only blocks 0 to 3, so block 4 is refused with InvalidAddress.
        Assert.Equal(CInt(ErrorCodes.InvalidAddress), USBReader.ReadMifareClassicBlock(MifareKeyType.KeyA, FactoryKey, 1, 4).ErrorCode)
        ' A two-byte key gives Exception (100), the library's own code, not a status from the
        ' reader.
        Assert.Equal(CInt(ErrorCodes.Exception), USBReader.ReadMifareClassicBlock(MifareKeyType.KeyA, {255, 255}, 1, 0).ErrorCode)
    End Sub

    <Fact>
    Public Sub GetFingerTemlate_captures_the_finger_on_the_scanner()
        Attach()
        Dim first As FingerData = USBReader.GetFingerTemlate()
        Assert.Equal(CInt(ErrorCodes.NoError), first.ErrorCode)
        Assert.Equal(100, first.TemplateType)
        Assert.Equal(384, first.Template.Length)
        ' Capturing the same finger again gives identical bytes.
        Assert.Equal(first.Template, USBReader.GetFingerTemlate().Template)
        Device.ChangeFinger()
        Assert.NotEqual(first.Template, USBReader.GetFingerTemlate().Template)
    End Sub

    <Fact>
    Public Sub A_capture_without_a_finger_waits_until_the_finger_comes()
        Attach()
        Dim expected() As Byte = USBReader.GetFingerTemlate().Template
        Dim finger As String = IO.File.ReadAllText(IO.Path.Combine(Device.Folder, "finger"))
        Device.Remove("finger")
        Dim started As Date = Now
        ' The timer puts the finger back after 1500 ms on a thread-pool thread. The capture has to
        ' keep waiting until then, which the elapsed-time assert checks.
        Using later As New Threading.Timer(Sub(state) Device.Write("finger", finger), Nothing, 1500, Threading.Timeout.Infinite)
            Dim captured As FingerData = USBReader.GetFingerTemlate()
            Assert.True(Now - started >= TimeSpan.FromSeconds(1.5))
            Assert.Equal(CInt(ErrorCodes.NoError), captured.ErrorCode)
            Assert.Equal(expected, captured.Template)
        End Using
    End Sub

    <Fact>
    Public Sub A_template_written_to_the_card_reads_back()
        Attach()
        Dim template() As Byte = USBReader.GetFingerTemlate().Template
        Assert.Equal(255, USBReader.WriteFingerTemplateToCard(2, template))
        Dim result As FingerData = USBReader.ReadFingerFromCard(2)
        Assert.Equal(CInt(ErrorCodes.NoError), result.ErrorCode)
        Assert.Equal(template, result.Template)
        ' Only slot 2 was written, so slot 1 reads as NoFingerData.
        Assert.Equal(CInt(ErrorCodes.NoFingerData), USBReader.ReadFingerFromCard(1).ErrorCode)
    End Sub

    <Fact>
    Public Sub A_deleted_finger_slot_reads_as_empty()
        AttachWithBothSlotsFilled()
        Assert.Equal(255, USBReader.DeleteFingerData(1))
        Assert.Equal(CInt(ErrorCodes.NoFingerData), USBReader.ReadFingerFromCard(1).ErrorCode)
        Assert.Equal(CInt(ErrorCodes.NoError), USBReader.ReadFingerFromCard(2).ErrorCode)
    End Sub

    <Fact>
    Public Sub UninstallFingerprintFromCard_empties_both_slots()
        AttachWithBothSlotsFilled()
        Assert.Equal(255, USBReader.UninstallFingerprintFromCard())
        Assert.Equal(CInt(ErrorCodes.NoFingerData), USBReader.ReadFingerFromCard(1).ErrorCode)
        Assert.Equal(CInt(ErrorCodes.NoFingerData), USBReader.ReadFingerFromCard(2).ErrorCode)
    End Sub

    <Fact>
    Public Sub Card_calls_without_a_card_give_NoCard()
        Attach()
        Device.Remove("card")
        ' Read calls report NoCard in their structure, and the write and delete calls return it
        ' directly.
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.ReadMifareClassicBlock(MifareKeyType.KeyA, FactoryKey, 1, 0).ErrorCode)
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.WriteFingerTemplateToCard(1, New Byte(383) {}))
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.ReadFingerFromCard(1).ErrorCode)
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.DeleteFingerData(1))
        Assert.Equal(CInt(ErrorCodes.NoCard), USBReader.UninstallFingerprintFromCard())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The Reader is disposed before the device folder is deleted.
        USBReader.Dispose()
        Device.Dispose()
    End Sub
End Class
