' Drives a USB HID card and fingerprint reader from a Windows form and compares fingerprint
' templates through the matcher library. Each public command fills outputReportBuffer from index 1
' with report ID, length, command type, parameters and a trailing checksum, then calls
' ReadAndWriteToDevice. That call writes the report and starts an asynchronous read whose callback
' fills inputReportBuffer and sets CommunicationSuccess, while the caller polls that flag with
' DoEvents until a tick deadline. Device discovery, removal notifications and the retry timer keep
' myDeviceDetected and the three file handles in step. Only one command can be in flight at a
' time, because every command shares the same two buffers and flags.
Imports System.Threading
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices
Imports Suprema

Partial Public Class Reader
    ''' <summary>
    ''' 384 bytes is the full template: 8 packets of 48 bytes, indexed 0 to 7 in the device
    ''' protocol.
    ''' </summary>
    Const MAX_TEMPLATE_SIZE As Integer = 384

#Region "Public properties and functions"
    ' --------- Public Properties -------------
    Private _AttachedDevice As Integer = 255
    Public ReadOnly Property AttachedDevice As Integer
        Get
            Return _AttachedDevice
        End Get
    End Property
    ''' <summary>
    ''' Holds "major.minor" from the product-code reply. It is reset to "" when the device is
    ''' removed.
    ''' </summary>
    Private _AttachedDeviceVersion As String = "0"
    Public ReadOnly Property AttachedDeviceVersion As String
        Get
            Return _AttachedDeviceVersion
        End Get
    End Property

    ''' <summary>
    ''' Default level 4, and the value is mirrored into Matcher so both always agree after a
    ''' successful set.
    ''' </summary>
    Private _SecurityLevel As Integer = 4
    Public Property SecurityLevel As Integer
        Get
            Return _SecurityLevel
        End Get
        Set(ByVal value As Integer)
            ' Only 1 to 7 are accepted. Any other value is ignored silently, leaving both the
            ' field and Matcher unchanged.
            If value > 0 And value < 8 Then
                _SecurityLevel = value
                Matcher.SecurityLevel = value
            End If
        End Set
    End Property

    Private _FastMode As Boolean = True
    Public Property FastMode As Boolean
        Get
            Return _FastMode
        End Get
        Set(ByVal value As Boolean)
            _FastMode = value
            Matcher.FastMode = value
        End Set
    End Property

    ' --------- Event of normal USB  -----------
    Public Event USBEvent(ByVal sender As Object, ByVal e As USBEventArgs)

    ' --------  Public constructor  --------
    Public Sub New()
        ' Startup runs after InitializeComponent so the form exists before the HID helper is
        ' rebuilt. The direct tick call performs the first device search at once instead of
        ' waiting for the timer.
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Startup()
        ' Initialize the components of the USB device.

        tmrFindHid_Tick(Nothing, Nothing)
    End Sub

    ' ------  Public fuctions  -------
    Public Function ReadCardID(ByVal CardType As Byte) As ReadIDResault
        ' Reply layout used below: byte 2 is the length or an error code above 64, byte 4 is the
        ' card type, byte 5 is the UID length in bytes, and the ID bytes start at 7 or later. When
        ' no reply arrives, the result is returned as constructed.
        Dim retVal As New ReadIDResault
        Try
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = 6 'command lenght 6 bytes
            outputReportBuffer(3) = &H7 'command type -> read ID
            outputReportBuffer(4) = CardType 'Card type -> card type to be read
            outputReportBuffer(5) = 0 'Reserved for future use
            ' The checksum covers bytes 1 to length-1 and is stored at index length. Example with
            ' CardType 2: 1+6+7+2+0 = 16, so byte 6 becomes &H10.
            outputReportBuffer(6) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)

            ' The flag is cleared before sending so that an earlier reply cannot be taken for this
            ' one. The deadline is 2 seconds (lngEventWaitTime) from the moment the send returns.
            CommunicationSuccess = False
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + lngEventWaitTime
            Do
                Thread.Sleep(0)
                ' DoEvents keeps the form pumping messages while waiting, which lets device-change
                ' messages and the timer run. CommunicationSuccess is set by GetInputReportData on
                ' another thread.
                System.Windows.Forms.Application.DoEvents()
                If CommunicationSuccess Then Exit Do
            Loop While Now.Ticks <= lngEventTimer
            If CommunicationSuccess Then
                ' A reply's length byte never exceeds 64, so anything larger in that position is
                ' treated as an error code and passed through unchanged.
                If inputReportBuffer(2) > 64 Then
                    retVal.ErrorCode = inputReportBuffer(2)
                Else
                    retVal.ErrorCode = ErrorCodes.NoError
                    retVal.CardType = inputReportBuffer(4)
                    retVal.IDConverted7to4 = New Byte(3) {}
                    ' The UID length is reported in bits, so 4 bytes gives 32. The HID branch
                    ' below replaces this value.
                    retVal.UIDLength = 8 * inputReportBuffer(5)
                    retVal.ID = New Byte(9) {}
                    Select Case retVal.CardType
                        Case ReadIDCardTypes.ctUnknown
                        Case ReadIDCardTypes.ctDESFire
                            Array.Copy(inputReportBuffer, 7, retVal.ID, 0, 4)
                        Case ReadIDCardTypes.ctHID
                            Array.Copy(inputReportBuffer, 12, retVal.ID, 0, 6)
                            retVal.UIDLength = 37
                            ' When bit &H20 of ID(4) is set, the length is found from the highest
                            ' set bit of a 10-bit field. Example: ID(3)=0 and ID(4)=&H21 give
                            ' &H2100>>1 = &H1080, masked to &H80, shifted to 64; shifting again
                            ' reaches 0 at i=32, so UIDLength = 32. With that field at 0 the
                            ' result is 26, and it can never exceed 35. When the bit is clear, the
                            ' length stays 37.
                            If (retVal.ID(4) And &H20) > 0 Then
                                Dim ID As Integer = (retVal.ID(3) + (CInt(retVal.ID(4)) << 8)) >> 1
                                ID = ID And &H7FF
                                ID >>= 1
                                For i As Integer = 26 To 36
                                    ID >>= 1
                                    If ID = 0 Then
                                        retVal.UIDLength = i
                                        Exit For
                                    End If
                                Next i

                            End If
                        Case ReadIDCardTypes.ctISO14443B
                            Array.Copy(inputReportBuffer, 7, retVal.ID, 0, 5)
                        Case ReadIDCardTypes.ctEM4100, ReadIDCardTypes.ctAWID
                            ' Byte 5 gives the number of ID bytes to copy. A count above 10
                            ' overflows retVal.ID, and the Catch turns that into
                            ' ErrorCodes.Exception.
                            Array.Copy(inputReportBuffer, 7, retVal.ID, 0, inputReportBuffer(5))
                        Case ReadIDCardTypes.ctMifare
                            retVal.MifareType = inputReportBuffer(6)
                            ' Two views of the same card are returned: 4 bytes from offset 7 into
                            ' IDConverted7to4, and 10 bytes from offset 11 into ID.
                            Array.Copy(inputReportBuffer, 7, retVal.IDConverted7to4, 0, 4)
                            Array.Copy(inputReportBuffer, 11, retVal.ID, 0, 10)
                    End Select

                End If
            End If
        Catch ex As Exception
            retVal.ErrorCode = ErrorCodes.Exception
        End Try
        Return retVal
    End Function
    Public Function ReadMifareClassicBlock(ByVal KeyType As Byte, ByVal key() As Byte, ByVal Sector As Byte, ByVal block As Byte) As ReadBlockResault
        Dim retVal As New ReadBlockResault
        Try
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = 15 'command lenght 15 bytes
            outputReportBuffer(3) = &H10 'command type
            outputReportBuffer(4) = 0 ' reserved for future use - 0
            outputReportBuffer(5) = KeyType ' key "A" or key "B"
            ' The key must hold at least 6 bytes, otherwise ConstrainedCopy throws and the result
            ' carries ErrorCodes.Exception. The key fills bytes 6 to 11.
            Array.ConstrainedCopy(key, 0, outputReportBuffer, 6, 6) ' set the key for reading
            outputReportBuffer(12) = Sector 'Sector to be read
            outputReportBuffer(13) = block 'Block to be read ( 0-3)
            outputReportBuffer(14) = 0 ' reserved for future use - 0

            outputReportBuffer(15) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)

            CommunicationSuccess = False
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + lngEventWaitTime
            Do
                Thread.Sleep(0)
                System.Windows.Forms.Application.DoEvents()
                If CommunicationSuccess Then Exit Do

            Loop While Now.Ticks <= lngEventTimer
            If CommunicationSuccess Then
                If inputReportBuffer(2) > 64 Then
                    retVal.ErrorCode = inputReportBuffer(2)
                Else
                    retVal.ErrorCode = ErrorCodes.NoError
                    retVal.BlockData = New Byte(15) {}
                    ' On success the 16 block bytes follow the 4-byte reply header, starting at
                    ' index 4.
                    Array.Copy(inputReportBuffer, 4, retVal.BlockData, 0, 16)
                End If
            End If
        Catch ex As Exception
            retVal.ErrorCode = ErrorCodes.Exception
        End Try
        Return retVal
    End Function
    Public Function WriteMifareClassicBlock(ByVal KeyType As Byte, ByVal key() As Byte, ByVal Sector As Byte, ByVal block As Byte, ByVal Data() As Byte) As Integer
        Dim retVal As Integer
        Try
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = 31 'command lenght 31 bytes
            outputReportBuffer(3) = &H11 'command type
            outputReportBuffer(4) = 0 'Reserved for future use 
            outputReportBuffer(5) = KeyType ' Key "A" or Key "B"
            Array.ConstrainedCopy(key, 0, outputReportBuffer, 6, 6) ' set the key for writing
            outputReportBuffer(12) = Sector 'Sector to be written
            outputReportBuffer(13) = block 'Block to be written ( 0-3)
            outputReportBuffer(14) = 0 'Reserved for future use 
            ' Data must supply at least 16 bytes, which occupy bytes 15 to 30 ahead of the
            ' checksum at 31.
            Array.ConstrainedCopy(Data, 0, outputReportBuffer, 15, 16)
            outputReportBuffer(31) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)

            CommunicationSuccess = False
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + lngEventWaitTime
            Do
                Thread.Sleep(0)
                System.Windows.Forms.Application.DoEvents()
                If CommunicationSuccess Then Exit Do

            Loop While Now.Ticks <= lngEventTimer
            If CommunicationSuccess Then
                ' The device's status byte is returned as is, so a non-zero value here is a device
                ' error code rather than a length.
                retVal = inputReportBuffer(2)
            Else
                retVal = ErrorCodes.NoAnswer
            End If
        Catch ex As Exception
            retVal = ErrorCodes.Exception
        End Try
        Return retVal
    End Function
    Public Function GetFingerTemlate() As FingerData
        Dim retVal As New FingerData

        ' NoAnswer is preset so that a scan with no usable reply reports that code without further
        ' assignment.
        retVal.ErrorCode = ErrorCodes.NoAnswer
        Try
            ' gintUSBWaitTime bounds each overlapped read in ReadInputReport at 31 s so the user
            ' has time to place a finger. The field is shared, so this longer wait also applies to
            ' later reads until another method sets it.
            gintUSBWaitTime = 31000
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = 6 'command lenght 6 bytes
            outputReportBuffer(3) = &H20 'command type
            outputReportBuffer(4) = &H0 'sub command (start scanning)
            outputReportBuffer(5) = &H0 'package counter 
            outputReportBuffer(6) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)

            CommunicationSuccess = False
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + lngEventWaitTime

            Do
                Thread.Sleep(0)
                System.Windows.Forms.Application.DoEvents()
                If CommunicationSuccess Then Exit Do
            Loop While Now.Ticks <= lngEventTimer
            ReDim retVal.Template(MAX_TEMPLATE_SIZE - 1)
            ' Each iteration handles one reply. A reply needs length &H36 and command &H20, with
            ' its packet index in byte 5 and 48 template bytes from byte 6. For index 3, bytes
            ' land at 144 to 191 of Template.
            Do While CommunicationSuccess
                CommunicationSuccess = False
                Select Case inputReportBuffer(2)
                    Case &H36 'answer length 54 bytes
                        ' A reply with another command type is not answered. Unless another report
                        ' arrives before the current deadline, the loop ends and the result keeps
                        ' NoAnswer.
                        If inputReportBuffer(3) <> &H20 Then Exit Select 'command type

                        Array.ConstrainedCopy(inputReportBuffer, 6, retVal.Template, inputReportBuffer(5) * 48, 48)
                        retVal.Quality = inputReportBuffer(4)
                        ' Quality &HC9 is copied into TemplateType, and every other quality value
                        ' maps to &H64. The last packet's value wins.
                        If retVal.Quality = &HC9 Then
                            retVal.TemplateType = &HC9
                        Else
                            retVal.TemplateType = &H64
                        End If
                        ' Packets 0 to 6 each trigger a request for the next index. Packet 7
                        ' completes the 384-byte template, and the method returns NoError.
                        If inputReportBuffer(5) < 7 Then
                            outputReportBuffer(1) = &H1 'report ID
                            outputReportBuffer(2) = &H6 'command lenght 6 bytes
                            outputReportBuffer(3) = &H20 'command type
                            outputReportBuffer(4) = &H0 'sub command type
                            outputReportBuffer(5) = inputReportBuffer(5) + 1 'Package counter
                            outputReportBuffer(6) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)

                            ReadAndWriteToDevice(True)
                            lngEventTimer = Now.Ticks + lngEventWaitTime
                        Else
                            retVal.ErrorCode = ErrorCodes.NoError
                            Exit Do
                        End If
                    ' On a busy status the device is not written again. Only a new read is
                    ' started, with the wait stretched to 31 s on both the read and the polling
                    ' deadline.
                    Case ErrorCodes.DeviceBusy ' Device is buisy!
                        gintUSBWaitTime = 31000
                        ReadAndWriteToDevice(False)
                        lngEventTimer = Now.Ticks + 31 * glngSekundaTick
                    Case Else  'ERROR 
                        retVal.ErrorCode = inputReportBuffer(2)
                        Exit Do
                End Select
                ' This inner wait serves every branch that started a new read. If it times out,
                ' CommunicationSuccess stays False and the outer loop ends.
                Do
                    Thread.Sleep(0)
                    System.Windows.Forms.Application.DoEvents()
                    If CommunicationSuccess Then Exit Do
                Loop While Now.Ticks <= lngEventTimer
            Loop
        Catch ex As Exception
            retVal.ErrorCode = ErrorCodes.Exception
        End Try

        Return retVal
    End Function
    Public Function WriteFingerTemplateToCard(ByVal FingerNumber As Byte, ByVal Template() As Byte) As Integer
        Try
            Dim fingerSector As Byte

            ' The template goes out as 8 packets of 48 bytes each, so Template must hold at least
            ' 384 bytes or ConstrainedCopy throws. The first non-NoError reply or timeout stops
            ' the transfer and is returned.
            For fingerSector = 0 To 7
                outputReportBuffer(1) = &H1 'report ID
                outputReportBuffer(2) = &H36 'command lenght 54 bytes
                outputReportBuffer(3) = &H9 'command type
                outputReportBuffer(4) = FingerNumber
                outputReportBuffer(5) = fingerSector
                Array.ConstrainedCopy(Template, 48 * fingerSector, outputReportBuffer, 6, 48)
                ' For length &H36 the checksum covers bytes 1 to 53, that is the header plus all
                ' 48 data bytes, and is written at index 54.
                outputReportBuffer(54) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)
                CommunicationSuccess = False
                ReadAndWriteToDevice(True)
                lngEventTimer = Now.Ticks + lngEventWaitTime

                Do
                    Thread.Sleep(0)
                    Application.DoEvents()
                    If CommunicationSuccess Then Exit Do
                Loop While Now.Ticks <= lngEventTimer
                If CommunicationSuccess Then
                    If inputReportBuffer(2) <> ErrorCodes.NoError Then
                        'Error occured
                        Return inputReportBuffer(2)
                    End If

                Else
                    Return ErrorCodes.NoAnswer
                End If

            Next fingerSector

        Catch ex As Exception
            Return ErrorCodes.Exception
        End Try
        Return ErrorCodes.NoError
    End Function
    Public Function ReadFingerFromCard(ByVal FingerNumber As Byte) As FingerData
        Dim retVal As New FingerData
        Dim ScanCounter As Byte

        retVal.ErrorCode = ErrorCodes.NoAnswer
        Try
            ReDim retVal.Template(MAX_TEMPLATE_SIZE - 1)
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = &H6 'command lenght 6 bytes
            outputReportBuffer(3) = &HA 'command type
            outputReportBuffer(4) = FingerNumber
            ' Bytes 1 to 4 stay fixed across the loop. Only the sector number and checksum change
            ' for each of the 8 requests.
            For ScanCounter = 0 To 7
                outputReportBuffer(5) = ScanCounter 'Finger sector
                outputReportBuffer(6) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)
                CommunicationSuccess = False
                ReadAndWriteToDevice(True)
                lngEventTimer = Now.Ticks + lngEventWaitTime

                Do
                    Thread.Sleep(0)
                    Application.DoEvents()
                    If CommunicationSuccess Then Exit Do
                Loop While Now.Ticks <= lngEventTimer
                If CommunicationSuccess Then
                    ' Each reply must be a 54-byte data packet echoing the requested sector.
                    ' Otherwise its status byte becomes the error and reading stops.
                    If inputReportBuffer(2) <> &H36 Or ScanCounter <> inputReportBuffer(5) Then
                        'Something wrong
                        retVal.ErrorCode = inputReportBuffer(2)
                        Exit For
                    End If
                    Array.ConstrainedCopy(inputReportBuffer, 6, retVal.Template, ScanCounter * 48, 48)
                    ' NoError is set only once sector 7 has arrived, so any early exit leaves
                    ' NoAnswer or the device code in ErrorCode.
                    If ScanCounter = 7 Then
                        retVal.ErrorCode = ErrorCodes.NoError 'Template is Ok
                    End If
                Else
                    ' A timeout ends the read with the preset NoAnswer, and the sectors already
                    ' copied remain in Template.
                    Exit For
                End If
            Next ScanCounter
        Catch ex As Exception
            retVal.ErrorCode = ErrorCodes.Exception
        End Try
        Return retVal
    End Function
    Public Function DeleteFingerData(ByVal FingerNumber As Byte) As Integer
        Dim retVal As Integer
        Try
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = &H5 'command lenght 5 bytes
            outputReportBuffer(3) = &HD 'command type
            outputReportBuffer(4) = FingerNumber
            ' For length 5 the checksum sums bytes 1 to 4, including FingerNumber, and is stored
            ' at index 5.
            outputReportBuffer(5) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)
            CommunicationSuccess = False
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + lngEventWaitTime

            Do
                Thread.Sleep(0)
                Application.DoEvents()
                If CommunicationSuccess Then Exit Do

            Loop While Now.Ticks <= lngEventTimer
            If CommunicationSuccess Then
                retVal = inputReportBuffer(2)
            Else
                retVal = ErrorCodes.NoAnswer
            End If
        Catch ex As Exception
            retVal = ErrorCodes.Exception
        End Try

        Return retVal
    End Function
    Public Function UninstallFingerprintFromCard() As Integer
        Dim retVal As Integer
        Try
            ' This command uses a different report ID from every other command here. The checksum
            ' still includes it, covering bytes 1 to 11.
            outputReportBuffer(1) = &HED 'report ID
            outputReportBuffer(2) = &HC 'command length 12 bytes
            outputReportBuffer(3) = &HE 'command type
            outputReportBuffer(4) = 1 '(1-quick delete, 0-overwrite the data with random numbers and then delete fingerprints)
            outputReportBuffer(5) = 96  ' command for 2 trial limit change "0110 00xx", xx = trial limit ( 00 - 3 point 01 - 1 point 10 - 2 points 11 - guess mode )
            outputReportBuffer(6) = &HFF 'dummy bytes (6 - 11 )
            outputReportBuffer(7) = &HFF
            outputReportBuffer(8) = &HFF
            outputReportBuffer(9) = &HFF
            outputReportBuffer(10) = &HFF
            outputReportBuffer(11) = &HFF
            outputReportBuffer(12) = CalcChecksum(outputReportBuffer(2) - 1, outputReportBuffer)
            CommunicationSuccess = False
            ' Both limits are raised together: the overlapped read may wait 20 s, and the polling
            ' deadline is 21 ticks-seconds so it outlasts the read.
            gintUSBWaitTime = 20000 'deleeting takes much more time
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + 21 * glngSekundaTick ' wait 21 sec for answer - deleeting takes much more time

            Do
                Thread.Sleep(0)
                Application.DoEvents()
                If CommunicationSuccess Then Exit Do

            Loop While Now.Ticks <= lngEventTimer
            If CommunicationSuccess Then
                retVal = inputReportBuffer(2)
            Else
                retVal = ErrorCodes.NoAnswer
            End If
        Catch ex As Exception
            retVal = ErrorCodes.Exception
        End Try

        Return retVal
    End Function

    ' ----------- Biometry functions  ----------
    Public Function CompareTemplates(ByVal Template1() As Byte, ByVal Template2() As Byte, ByVal SecurityLevel As Integer) As MatchResault
        Dim retval As New MatchResault
        Try
            Dim matched As Boolean
            ' Both templates are passed with the fixed size 384. Verify's return value becomes
            ' ErrorCode, and the match flag comes back through the ByRef argument.
            retval.ErrorCode = Matcher.Verify(Template1, MAX_TEMPLATE_SIZE, Template2, MAX_TEMPLATE_SIZE, matched)

            retval.Match = matched
        Catch ex As Exception
            retval.ErrorCode = MatchErrorCodes.Exception
        End Try
        Return retval
    End Function
    Public Function FindMatch(ByVal Template1() As Byte, ByVal Template2Array As Byte()(), ByVal Timeout As Integer) As FindMatchResault
        Dim retVal As New FindMatchResault
        Try
            Dim templateSizes() As Integer
            ' One size entry of 384 is built per candidate, because Identify takes a parallel size
            ' array. An empty candidate list yields an empty size array.
            Dim count As Integer = Template2Array.Count
            Dim matchIndex As Integer

            ReDim templateSizes(count - 1)
            For i As Integer = 0 To count - 1
                templateSizes(i) = MAX_TEMPLATE_SIZE
            Next
            ' Timeout is passed through unchanged. The index of the matching candidate comes back
            ' through matchIndex and is copied into the result even when ErrorCode reports a
            ' failure.
            retVal.ErrorCode = Matcher.Identify(Template1, MAX_TEMPLATE_SIZE, Template2Array, templateSizes, count, Timeout, matchIndex)

            retVal.MatchIndex = matchIndex
        Catch ex As Exception
            retVal.ErrorCode = MatchErrorCodes.Exception
        End Try

        Return retVal
    End Function

    ' -----------  Not for end-user  -------------
    Public Function CalcChecksum(ByVal intSize As Integer, ByVal arrByte() As Byte) As Byte
        ' The sum is taken over indices 1 to intSize and only its low byte is kept. With at most
        ' 64 bytes of 255 the sum is 16320, which fits in a UShort. Example: 300 gives &H2C.
        Dim Sum As UShort = 0
        For i As Integer = 1 To intSize
            Sum += arrByte(i)
        Next i
        Return CByte(Sum And &HFF)
    End Function
#End Region

#Region "Privates below"
    ' ------- Privates ------- 
    Private deviceNotificationHandle As IntPtr
    ''' <summary>
    ''' Set to True only when the read handle cannot be opened during discovery.
    ''' </summary>
    Private exclusiveAccess As Boolean
    ''' <summary>
    ''' This handle is opened with no access rights and is used only for attribute and capability
    ''' queries.
    ''' </summary>
    Private hidHandle As SafeFileHandle
    Private hidUsage As String
    Private myDeviceDetected As Boolean
    Private myDevicePathName As String
    ''' <summary>
    ''' Opened for overlapped reads, it serves only ReadInputReport. writeHandle serves the
    ''' synchronous WriteFile.
    ''' </summary>
    Private readHandle As SafeFileHandle
    Private writeHandle As SafeFileHandle
    ''' <summary>
    ''' Both buffers have 65 elements (0 to 64). The command builders start at index 1 and never
    ''' write element 0, which stays 0 and is sent with every report.
    ''' </summary>
    Private inputReportBuffer(64) As Byte
    Private outputReportBuffer(64) As Byte
    Private MyDeviceManagement As New modHIDDeviceManagement
    Private hidUSBCSN As New modHid
    ''' <summary>
    ''' Written by the async read callback and polled by the command methods. It means a full report
    ''' has arrived for the latest read.
    ''' </summary>
    Private CommunicationSuccess As Boolean
    Private lngEventTimer As Long
    ''' <summary>
    ''' DateTime ticks are 100 ns, so 10,000,000 ticks make one second. All polling deadlines are
    ''' computed from Now.Ticks in these units.
    ''' </summary>
    Private glngSekundaTick As Long = 10000000
    Private lngEventWaitTime As Long = 2 * glngSekundaTick
    Private Matcher As Suprema.UFMatcher = New Suprema.UFMatcher


#End Region

#Region "functions(Used not for end-user)"
    ''' <summary>
    ''' The ByRef parameters let EndInvoke copy the read's results back into the caller's fields
    ''' once the asynchronous call ends.
    ''' </summary>
    Private Delegate Sub ReadInputReportDelegate(ByVal hidHandle As SafeFileHandle, ByVal readHandle As SafeFileHandle, ByVal writeHandle As SafeFileHandle, ByRef myDeviceDetected As Boolean, ByRef readBuffer() As Byte, ByRef success As Boolean)
    Private Function fnGetProductCode() As Integer
        Dim retVal As Integer
        Try
            outputReportBuffer(1) = &H1 'report ID
            outputReportBuffer(2) = &H4 'command lenght 4 bytes
            outputReportBuffer(3) = &H1 'command type
            ' This request carries no checksum byte, unlike the other commands.
            outputReportBuffer(4) = &H6 'request device and embedded firmware version

            CommunicationSuccess = False
            ReadAndWriteToDevice(True)
            lngEventTimer = Now.Ticks + lngEventWaitTime

            Do
                Thread.Sleep(0)
                System.Windows.Forms.Application.DoEvents()
                If CommunicationSuccess Then Exit Do

            Loop While Now.Ticks <= lngEventTimer
            If CommunicationSuccess Then
                ' Byte 3 must be 1 before the reply counts. The product code is in byte 4 and the
                ' version bytes are in 5 and 6, so bytes 2 and 10 give "2.10". Any other outcome
                ' returns 255.
                If inputReportBuffer(3) = 1 Then

                    _AttachedDeviceVersion = inputReportBuffer(5).ToString & "." & inputReportBuffer(6).ToString
                    Return inputReportBuffer(4)
                End If
            End If

        Catch ex As Exception
            retVal = 255
        End Try
        Return 255
    End Function
    Private Function FindTheHid() As Integer
        ' At most 128 device paths are examined.
        Dim DevicePathName As String() = New String(127) {}
        Dim hidGuid As Guid
        Dim idProduct As Integer = &HF9B7 'Identify w macro 
        Dim idVendor As Integer = &H4D8 'Identify w macro 
        Try


            ' A repeated search first closes the handles and the notification of the last one.
            Shutdown()
            _AttachedDevice = 255
            myDeviceDetected = False
            modHid.HidD_GetHidGuid(hidGuid)
            If MyDeviceManagement.FindDeviceFromGuid(hidGuid, DevicePathName) Then
                Dim memberIndex As Integer = 0

                Do
                    ' Each HID path is opened with zero access only to read its attributes. A
                    ' handle that does not match is closed again, while a matching one is kept as
                    ' hidHandle.
                    hidHandle = HID_FileIO.SafeNativeMethods.CreateFile(DevicePathName(memberIndex), 0, HID_FileIO.FILE_SHARE_READ Or HID_FileIO.FILE_SHARE_WRITE, IntPtr.Zero, HID_FileIO.OPEN_EXISTING, 0, 0)
                    If Not (hidHandle.IsInvalid) Then
                        ' Size must be set before HidD_GetAttributes so the native call knows the
                        ' structure length.
                        hidUSBCSN.DeviceAttributes.Size = Marshal.SizeOf(hidUSBCSN.DeviceAttributes)
                        'Is this the device we're looking for? Obtain this
                        'information via the HIDP_ATTRIBUTES structure
                        If (modHid.HidD_GetAttributes(hidHandle, hidUSBCSN.DeviceAttributes)) Then
                            ' Find out if the device matches the one we're looking for, check Vendor ID, Product ID
                            If hidUSBCSN.DeviceAttributes.VendorID = idVendor And hidUSBCSN.DeviceAttributes.ProductID = idProduct Then
                                ' Yes, it is our device
                                myDeviceDetected = True
                                myDevicePathName = DevicePathName(memberIndex)
                            Else
                                'Not the device we're looking for in this instance
                                hidHandle.Close()
                            End If
                        Else
                            hidHandle.Close()
                        End If
                    End If
                    ' Scanning stops at the first match or after all 128 entries.
                    memberIndex += 1
                Loop Until (myDeviceDetected Or memberIndex = DevicePathName.Length)
            End If
            '************************************************************************************
            ' Here is reaction if device is found, or attached 
            '

            If myDeviceDetected Then
                ' **************************************************************************************
                ' *****  Register device for arrival and removal notifications of the device  *********

                'Notifications use the DEV_BROADCAST_DEVICEINTERFACE message that is sent to WM_DEVICECHANGE.

                Dim success As Boolean = MyDeviceManagement.RegisterForDeviceNotifications(myDevicePathName, Me.Handle, hidGuid, deviceNotificationHandle)

                'Learn the capabilities of the device.

                hidUSBCSN.Capabilities = hidUSBCSN.GetDeviceCapabilities(hidHandle)

                ' Get the Usage and Usage Page for the device.
                ' Don't expect all devices to implement this request.
                If success Then
                    hidUsage = hidUSBCSN.GetHidUsage(hidUSBCSN.Capabilities)

                    'We now have a good USB HID device.

                    ' **************************************************************************************
                    ' *****  Get a handle to the device by using CreateFile ****
                    readHandle = HID_FileIO.SafeNativeMethods.CreateFile(myDevicePathName, GENERIC_READ, HID_FileIO.FILE_SHARE_READ Or HID_FileIO.FILE_SHARE_WRITE, IntPtr.Zero, HID_FileIO.OPEN_EXISTING, HID_FileIO.FILE_FLAG_OVERLAPPED, 0)
                    '   The returned handle is flagged as Overlapped for asynchronous read and write operations;
                    '   follow the SDK example for asynchronous IO.
                    'This handle is used to read input reports
                    If readHandle.IsInvalid Then
                        ' A read handle that cannot be opened leaves the write handle unopened and
                        ' the queue unflushed. The product-code query below still runs.
                        exclusiveAccess = True
                    Else
                        'Get another handle to use for writing output reports.
                        'The next call fails if access is already granted in exclusive mode to another application.
                        writeHandle = HID_FileIO.SafeNativeMethods.CreateFile(myDevicePathName, GENERIC_WRITE, HID_FileIO.FILE_SHARE_READ Or HID_FileIO.FILE_SHARE_WRITE, IntPtr.Zero, HID_FileIO.OPEN_EXISTING, 0, 0)

                        ' **************************************************************************************
                        'Flush any waiting reports in the input buffer.
                        hidUSBCSN.FlushQueue(readHandle)
                    End If
                End If
                '************************************************************************************
                _AttachedDevice = fnGetProductCode()

            End If
            ' ******************************************************************

        Catch ex As Exception 'An error is occured
            ' Exceptions are shown in a message box, and the method still returns the current
            ' _AttachedDevice value.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try


        Return _AttachedDevice
    End Function
#End Region
    'To detect nonstandard events, override the inherited WndProc method.

    Private Sub frmUSB_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Shutdown()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Each handle is closed only if it exists and is still valid. Calling this twice, or before
    ''' discovery, is therefore harmless to the handles.
    ''' </summary>
    Private Sub Shutdown() 'Close open handles and deregister for device notificaitons before closing the form
        Try
            If (Not (hidHandle) Is Nothing) Then
                If (Not (hidHandle.IsInvalid)) Then
                    hidHandle.Close()
                End If
            End If
            If (Not (readHandle) Is Nothing) Then
                If (Not (readHandle.IsInvalid)) Then
                    readHandle.Close()
                End If
            End If
            If (Not (writeHandle) Is Nothing) Then
                If (Not (writeHandle.IsInvalid)) Then
                    writeHandle.Close()
                End If
            End If
            MyDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try
    End Sub

    Private Sub Startup() 'Initialize form controls and variables on loading the form
        Try

            ' Initialize non-form components.  To save system resources, create these only when
            '   needed, and dispose of them when no longer needed.
            hidUSBCSN = New modHid()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        Try
            ' Only device-change messages are inspected. Every message, including those, is still
            ' passed on to the base WndProc.
            If m.Msg = WM_DEVICECHANGE Then
                OnDeviceChange(m)
            End If
            MyBase.WndProc(m)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)

        End Try

    End Sub

    Friend Sub OnDeviceChange(ByVal m As Message)
        Try
            ' Only removal of the device at myDevicePathName is acted on. Arrivals and other
            ' devices are ignored here, and finding a device again is left to the timer.
            If (m.WParam.ToInt32 = DBT_DEVICEREMOVECOMPLETE) Then

                If MyDeviceManagement.DeviceNameMatch(m, myDevicePathName) Then
                    myDeviceDetected = False
                    If (Not (hidHandle) Is Nothing) Then
                        If (Not (hidHandle.IsInvalid)) Then
                            hidHandle.Close()
                        End If
                    End If
                    If (Not (readHandle) Is Nothing) Then
                        If (Not (readHandle.IsInvalid)) Then
                            readHandle.Close()
                        End If
                    End If
                    If (Not (writeHandle) Is Nothing) Then
                        If (Not (writeHandle.IsInvalid)) Then
                            writeHandle.Close()
                        End If
                    End If
                    MyDeviceManagement.StopReceivingDeviceNotifications(deviceNotificationHandle)
                    _AttachedDevice = 255
                    _AttachedDeviceVersion = ""
                    ' Listeners receive the same 255 and "" values that the properties now report.
                    RaiseEvent USBEvent(Me, New USBEventArgs(255, ""))

                    ' Re-enabling the timer starts periodic searches until FindTheHid finds a
                    ' device again.
                    tmrFindHid.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try


    End Sub

    Private Sub ReadAndWriteToDevice(ByVal blnWrite As Boolean) 'Main program routine (find device and do reading and writing)
        Try
            ' FindTheHid returns the product code. A device that was opened but gave no answer to
            ' the product code query (255) therefore also counts as not detected here.
            ' The search sends its own query through outputReportBuffer, so the caller's command
            ' is put back afterwards and the query's reply does not count as its answer.
            If Not myDeviceDetected Then
                ' The buffer array is cloned and then swapped back in, because FindTheHid's query
                ' overwrites outputReportBuffer and would otherwise replace the pending command.
                Dim command() As Byte = CType(outputReportBuffer.Clone(), Byte())
                myDeviceDetected = (FindTheHid() <> 255)
                outputReportBuffer = command
                CommunicationSuccess = False
            End If

            If myDeviceDetected Then

                ' Reached only with a device present. Otherwise nothing is sent, and the caller's
                ' wait loop simply times out.
                ExchangeInputAndOutputReports(blnWrite)

            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)


        End Try
    End Sub

#Region "Input report and output report"

    Private Sub GetInputReportData(ByVal ar As IAsyncResult)
        Dim success As Boolean
        Dim target As ReadInputReportDelegate
        Try
            ' The delegate passed as AsyncState in ExchangeInputAndOutputReports is recovered here
            ' so EndInvoke can be called on the same instance.
            target = CType(ar.AsyncState, ReadInputReportDelegate)
            ' EndInvoke writes the read's ByRef results into the fields myDeviceDetected and
            ' inputReportBuffer. This runs on the async call's thread, not the UI thread.
            target.EndInvoke(myDeviceDetected, inputReportBuffer, success, ar)
            If ar.IsCompleted And success Then
                CommunicationSuccess = True
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Writes outputReportBuffer when blnWrite is set, then starts the read of the reply, which
    ''' ends in GetInputReportData.
    ''' </summary>
    Private Sub ExchangeInputAndOutputReports(ByVal blnWrite As Boolean)
        Dim success As Boolean
        If blnWrite Then
            Dim numberOfBytesWritten As Integer
            ' The write is synchronous, with no OVERLAPPED structure, and its result is not
            ' checked. The whole 65-byte buffer is sent.
            HID_FileIO.SafeNativeMethods.WriteFile(writeHandle, outputReportBuffer, outputReportBuffer.Length, numberOfBytesWritten, IntPtr.Zero)
        End If
        Dim readReport As New ReadInputReportDelegate(AddressOf ReadInputReport)
        ' The ByRef arguments given to BeginInvoke are not updated by the call. Results reach the
        ' fields only through EndInvoke in GetInputReportData.
        readReport.BeginInvoke(hidHandle, readHandle, writeHandle, myDeviceDetected, inputReportBuffer, success, AddressOf GetInputReportData, readReport)
    End Sub

    ''' <summary>
    ''' Reads one input report into readBuffer through an overlapped ReadFile, waiting at most
    ''' gintUSBWaitTime ms. A read that cannot even start marks the device as gone.
    ''' </summary>
    Private Sub ReadInputReport(ByVal hidHandle As SafeFileHandle, ByVal readHandle As SafeFileHandle, ByVal writeHandle As SafeFileHandle, ByRef myDeviceDetected As Boolean, ByRef readBuffer() As Byte, ByRef success As Boolean)
        ' The auto-reset event starts unsignalled and is signalled by the system when the
        ' overlapped read completes.
        Dim eventObject As IntPtr = HID_FileIO.SafeNativeMethods.CreateEvent(IntPtr.Zero, False, False, Nothing)
        Dim hidOverlapped As New NativeOverlapped
        hidOverlapped.EventHandle = eventObject
        ' The OVERLAPPED structure and the read buffer sit in unmanaged memory so they cannot move
        ' while the read is pending. Both are freed at the end on every path.
        Dim nonManagedOverlapped As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(hidOverlapped))
        Marshal.StructureToPtr(hidOverlapped, nonManagedOverlapped, False)
        Dim nonManagedBuffer As IntPtr = Marshal.AllocHGlobal(readBuffer.Length)
        Dim numberOfBytesRead As Integer

        ' An immediate success skips the wait and copies the data straight away.
        success = HID_FileIO.SafeNativeMethods.ReadFile(readHandle, nonManagedBuffer, readBuffer.Length, numberOfBytesRead, nonManagedOverlapped)
        If Not success Then
            If Marshal.GetLastWin32Error() = ERROR_IO_PENDING Then
                ' The wait is bounded by gintUSBWaitTime in ms. On timeout the pending read is
                ' cancelled so the freed buffers are not written later.
                success = (HID_FileIO.SafeNativeMethods.WaitForSingleObject(eventObject, gintUSBWaitTime) = WAIT_OBJECT_0)
                If Not success Then HID_FileIO.SafeNativeMethods.CancelIo(readHandle)
            Else
                ' Any failure other than ERROR_IO_PENDING is taken as the device having gone away.
                ' This forces a fresh search on the next command.
                myDeviceDetected = False
            End If
        End If
        ' The managed buffer is overwritten only on success, so a failed read leaves the previous
        ' reply in place.
        If success Then Marshal.Copy(nonManagedBuffer, readBuffer, 0, readBuffer.Length)

        Marshal.FreeHGlobal(nonManagedBuffer)
        Marshal.FreeHGlobal(nonManagedOverlapped)
        HID_FileIO.SafeNativeMethods.CloseHandle(eventObject)
    End Sub

#End Region

    Private Sub tmrFindHid_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFindHid.Tick
        ' The timer is stopped during the search so a tick raised by DoEvents inside
        ' fnGetProductCode cannot start a second, overlapping search.
        tmrFindHid.Enabled = False

        Try
            ' The timer stays on only while no device is found, so searches repeat at the timer's
            ' interval. On success listeners receive the product code and version.
            tmrFindHid.Enabled = (FindTheHid() = 255)
            If Not tmrFindHid.Enabled Then
                RaiseEvent USBEvent(Me, New USBEventArgs(_AttachedDevice, _AttachedDeviceVersion))
            End If

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ex.Message)
        End Try

    End Sub

End Class
