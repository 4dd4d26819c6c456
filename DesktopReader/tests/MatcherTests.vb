''' <summary>
''' The matcher calls and CalcChecksum, through Reader as the programs create it. No reader is
''' attached here.
''' </summary>
Public Class MatcherTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test and disposes it afterwards, so each test starts
    ''' with a fresh Reader, with FastMode and SecurityLevel at their defaults.
    ''' </summary>
    Private ReadOnly USBReader As New Reader

    ''' <summary>
    ''' A template whose bytes equal those of template at the given share, spread over even and
    ''' odd positions.
    ''' </summary>
    Private Shared Function Changed(ByVal template() As Byte, ByVal equalPercent As Integer) As Byte()
        ' The input is cloned, so it stays unchanged. A byte is kept when (i Mod 10)*10 <
        ' equalPercent. For 60, positions ending in 0 to 5 are kept and those ending in 6 to 9 are
        ' flipped, so 6 of every 10 bytes are equal. Xor &HFF always changes a byte.
        Dim result() As Byte = CType(template.Clone(), Byte())
        For i As Integer = 0 To result.Length - 1
            If (i Mod 10) * 10 >= equalPercent Then result(i) = CByte(result(i) Xor &HFF)
        Next
        Return result
    End Function

    Private Shared Function Template(ByVal seed As Integer) As Byte()
        ' 384 bytes, the same length GetFingerTemlate captures. A fixed seed makes Template(n)
        ' return the same bytes on every call.
        Dim result(383) As Byte
        Call New Random(seed).NextBytes(result)
        Return result
    End Function

    <Fact>
    Public Sub Verify_matches_the_same_finger_only()
        Dim enrolled() As Byte = Template(1)
        Dim same As MatchResault = USBReader.CompareTemplates(enrolled, CType(enrolled.Clone(), Byte()), 3)
        Dim other As MatchResault = USBReader.CompareTemplates(enrolled, Template(2), 3)
        Assert.Equal(CInt(MatchErrorCodes.NoError), same.ErrorCode)
        Assert.True(same.Match)
        Assert.Equal(CInt(MatchErrorCodes.NoError), other.ErrorCode)
        Assert.False(other.Match)
    End Sub

    <Fact>
    Public Sub FindMatch_gives_the_index_of_the_matching_template_or_minus_one()
        Dim enrolled()() As Byte = {Template(1), Template(2), Template(3)}
        ' MatchIndex is 0-based, so Template(2), the second entry, gives 1.
        Dim found As FindMatchResault = USBReader.FindMatch(Template(2), enrolled, 3000)
        Assert.Equal(CInt(MatchErrorCodes.NoError), found.ErrorCode)
        Assert.Equal(1, found.MatchIndex)
        Assert.Equal(-1, USBReader.FindMatch(Template(4), enrolled, 3000).MatchIndex)
    End Sub

    <Fact>
    Public Sub Match_errors_give_the_exception_code()
        ' A 10-byte template against a 384-byte one comes back as the Exception code rather than
        ' as a thrown exception.
        Assert.Equal(CInt(MatchErrorCodes.Exception), USBReader.CompareTemplates(Template(1), New Byte(9) {}, 3).ErrorCode)
        Assert.Equal(CInt(MatchErrorCodes.Exception), USBReader.FindMatch(Template(1), Nothing, 3000).ErrorCode)
    End Sub

    <Fact>
    Public Sub SecurityLevel_takes_1_to_7_and_ignores_other_values()
        Dim enrolled() As Byte = Template(1)
        ' With 60% equal bytes and FastMode off, the result separates level 3, which accepts, from
        ' level 4, which rejects.
        Dim live() As Byte = Changed(enrolled, 60)
        USBReader.FastMode = False
        USBReader.SecurityLevel = 3
        Assert.True(USBReader.CompareTemplates(enrolled, live, 3).Match)
        USBReader.SecurityLevel = 4
        Assert.False(USBReader.CompareTemplates(enrolled, live, 3).Match)
        ' Values outside 1 to 7 leave the level at 4, the last valid value set.
        For Each ignored As Integer In {0, 8, -1}
            USBReader.SecurityLevel = ignored
            Assert.Equal(4, USBReader.SecurityLevel)
        Next
        ' The ignored values had no effect on matching either: the rejection of level 4 still
        ' holds.
        Assert.False(USBReader.CompareTemplates(enrolled, live, 3).Match)
        USBReader.SecurityLevel = 1
        Assert.Equal(1, USBReader.SecurityLevel)
        USBReader.SecurityLevel = 7
        Assert.Equal(7, USBReader.SecurityLevel)
    End Sub

    <Fact>
    Public Sub FastMode_compares_every_second_byte()
        Dim enrolled() As Byte = Template(1)
        Dim live() As Byte = CType(enrolled.Clone(), Byte())
        ' Only odd positions are flipped, so the even positions still equal the enrolled template.
        For i As Integer = 1 To live.Length - 1 Step 2
            live(i) = CByte(live(i) Xor &HFF)
        Next
        ' FastMode is on for a new Reader, and in that mode flipping only odd bytes still matches.
        Assert.True(USBReader.FastMode)
        Assert.True(USBReader.CompareTemplates(enrolled, live, 3).Match)
        USBReader.FastMode = False
        Assert.False(USBReader.CompareTemplates(enrolled, live, 3).Match)
    End Sub

    <Fact>
    Public Sub CalcChecksum_is_the_low_byte_of_bytes_1_to_size()
        ' Bytes 1 to 5 sum to 1+6+7+2+0 = 16. Byte 0 (99) and byte 6 are outside the range.
        Dim report() As Byte = {99, 1, 6, 7, 2, 0, 0}
        Assert.Equal(CByte(16), USBReader.CalcChecksum(5, report))
        Dim full(64) As Byte
        For i As Integer = 0 To 64
            full(i) = 255
        Next
        ' 64 bytes of 255 sum to 16320, whose low byte is 192. Byte 0 is not counted.
        Assert.Equal(CByte(16320 And &HFF), USBReader.CalcChecksum(64, full))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        USBReader.Dispose()
    End Sub
End Class
