Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

''' <summary>
''' The HID class driver's calls (hid.dll) for one device: its attributes, capabilities and
''' input queue.
''' </summary>
Public Class modHid
    ''' <summary>
    ''' HidD_GetAttributes expects Size to be set to the structure's marshalled size before the
    ''' call.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure HIDD_ATTRIBUTES
        Public Size As Integer
        Public VendorID As UShort
        Public ProductID As UShort
        Public VersionNumber As UShort
    End Structure

    ''' <summary>
    ''' Reserved marshals inline as 17 UShorts (34 bytes), which keeps the counts after it at their
    ''' native offsets; the whole structure is 64 bytes.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure HIDP_CAPS
        Public Usage As UShort
        Public UsagePage As UShort
        ''' <summary>
        ''' HID report lengths include the report ID byte, so a read or write buffer needs this many
        ''' bytes.
        ''' </summary>
        Public InputReportByteLength As UShort
        Public OutputReportByteLength As UShort
        Public FeatureReportByteLength As UShort
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=17)> Public Reserved() As UShort
        Public NumberLinkCollectionNodes As UShort
        Public NumberInputButtonCaps As UShort
        Public NumberInputValueCaps As UShort
        Public NumberInputDataIndices As UShort
        Public NumberOutputButtonCaps As UShort
        Public NumberOutputValueCaps As UShort
        Public NumberOutputDataIndices As UShort
        Public NumberFeatureButtonCaps As UShort
        Public NumberFeatureValueCaps As UShort
        Public NumberFeatureDataIndices As UShort
    End Structure

    Public DeviceAttributes As HIDD_ATTRIBUTES
    Public Capabilities As HIDP_CAPS

    ''' <summary>
    ''' If the preparsed data cannot be obtained, a zeroed HIDP_CAPS is returned, with every report
    ''' length 0. The status that HidP_GetCaps returns is not checked.
    ''' </summary>
    Public Function GetDeviceCapabilities(ByVal hidHandle As SafeFileHandle) As HIDP_CAPS
        Dim preparsedData As IntPtr
        Dim caps As New HIDP_CAPS
        If HidD_GetPreparsedData(hidHandle, preparsedData) Then
            HidP_GetCaps(preparsedData, caps)
            ' The preparsed data is freed only on the branch that obtained it.
            HidD_FreePreparsedData(preparsedData)
        End If
        Return caps
    End Function

    ''' <summary>
    ''' The top-level collection's usage page and usage in hex, e.g. "FF00 0001".
    ''' </summary>
    Public Function GetHidUsage(ByVal caps As HIDP_CAPS) As String
        ' X4 pads each value to four upper-case hex digits, so a usage of 1 becomes 0001.
        Return caps.UsagePage.ToString("X4") & " " & caps.Usage.ToString("X4")
    End Function

    ''' <summary>
    ''' Drops the input reports that are waiting in the driver's buffer.
    ''' </summary>
    Public Function FlushQueue(ByVal hidHandle As SafeFileHandle) As Boolean
        ' False means the driver did not flush the queue.
        Return HidD_FlushQueue(hidHandle)
    End Function

    ''' <summary>
    ''' Gives the GUID of the HID device interface class, the kind of class GUID that
    ''' FindDeviceFromGuid enumerates.
    ''' </summary>
    <DllImport("hid.dll")>
    Public Shared Sub HidD_GetHidGuid(ByRef HidGuid As Guid)
    End Sub

    ''' <summary>
    ''' U1 is needed because the native result is a one-byte BOOLEAN. Without it the default
    ''' four-byte BOOL would also read the undefined upper bytes.
    ''' </summary>
    <DllImport("hid.dll", SetLastError:=True)>
    Public Shared Function HidD_GetAttributes(ByVal HidDeviceObject As SafeFileHandle, ByRef Attributes As HIDD_ATTRIBUTES) As <MarshalAs(UnmanagedType.U1)> Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)>
    Private Shared Function HidD_GetPreparsedData(ByVal HidDeviceObject As SafeFileHandle, ByRef PreparsedData As IntPtr) As <MarshalAs(UnmanagedType.U1)> Boolean
    End Function

    ''' <summary>
    ''' Returns an NTSTATUS as an Integer, not a Boolean.
    ''' </summary>
    <DllImport("hid.dll", SetLastError:=True)>
    Private Shared Function HidP_GetCaps(ByVal PreparsedData As IntPtr, ByRef Capabilities As HIDP_CAPS) As Integer
    End Function

    <DllImport("hid.dll", SetLastError:=True)>
    Private Shared Function HidD_FreePreparsedData(ByVal PreparsedData As IntPtr) As <MarshalAs(UnmanagedType.U1)> Boolean
    End Function

    <DllImport("hid.dll", SetLastError:=True)>
    Private Shared Function HidD_FlushQueue(ByVal HidDeviceObject As SafeFileHandle) As <MarshalAs(UnmanagedType.U1)> Boolean
    End Function
End Class
