''' <summary>
''' Result structures and the codes of the reader protocol. The library uses the members
''' unqualified, the programs as Constants.X.
''' </summary>
Public Module Constants

    Public Structure ReadIDResault
        Public ErrorCode As Integer
        Public CardType As Integer
        Public MifareType As Integer
        Public ID() As Byte
        Public IDConverted7to4() As Byte
        Public UIDLength As Integer
    End Structure

    Public Structure ReadBlockResault
        Public ErrorCode As Integer
        Public BlockData() As Byte
    End Structure

    Public Structure FingerData
        Public ErrorCode As Integer
        Public Template() As Byte
        Public Quality As Integer
        Public TemplateType As Integer
    End Structure

    Public Structure MatchResault
        Public ErrorCode As Integer
        Public Match As Boolean
    End Structure

    Public Structure FindMatchResault
        Public ErrorCode As Integer
        ''' <summary>
        ''' 0-based index of the matching template, -1 when none matched.
        ''' </summary>
        Public MatchIndex As Integer
    End Structure

    ''' <summary>
    ''' Codes of the reader calls: the status byte of a reply, or 0 and 100 from the library.
    ''' </summary>
    Public Enum ErrorCodes
        NoAnswer = 0
        Exception = 100
        ChecksumError = &HA0
        NoCard = &HA1
        AuthenticationFailed = &HA2
        InvalidAddress = &HA3
        NoFingerData = &HA4
        DeviceBusy = &HB4
        NoError = 255
    End Enum

    Public Enum MatchErrorCodes
        NoError = 0
        Exception = 1
    End Enum

    ''' <summary>
    ''' Card types, as requested from ReadCardID and as its result names them.
    ''' </summary>
    Public Enum CardTypes
        EM4100 = 1
        Mifare = 2
        HID = 4
        AWID = 8
    End Enum

    Public Enum MifareTypes
        Classic1K = 1
        Classic4K = 2
    End Enum

    ''' <summary>
    ''' Product codes of the readers.
    ''' </summary>
    Public Enum Devices
        BIOPROX = 30
        BIOPROX_SMART = 40
        BIOPROX_BIO = 41
        BIOPROX_BIOSMART = 42
    End Enum

    ''' <summary>
    ''' The MIFARE Classic authentication commands for key A and key B.
    ''' </summary>
    Public Enum MifareKeyType
        KeyA = 96
        KeyB = 97
    End Enum

    ''' <summary>
    ''' Card type byte of a read ID reply.
    ''' </summary>
    Public Enum ReadIDCardTypes
        ctUnknown = 0
        ctEM4100 = 1
        ctMifare = 2
        ctHID = 4
        ctAWID = 8
        ctDESFire = 16
        ctISO14443B = 32
    End Enum

End Module
