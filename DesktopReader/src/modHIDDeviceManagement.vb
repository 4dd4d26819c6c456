Imports System.Runtime.InteropServices

''' <summary>
''' The window messages of device arrival and removal.
''' </summary>
Public Module DeviceManagementDeclarations
    ''' <summary>
    ''' WM_DEVICECHANGE carries the kind of event in wParam; DBT_DEVICEREMOVECOMPLETE is the value
    ''' sent after a device is gone, and lParam then points to a DEV_BROADCAST header.
    ''' </summary>
    Public Const WM_DEVICECHANGE As Integer = &H219
    Public Const DBT_DEVICEREMOVECOMPLETE As Integer = &H8004
End Module

''' <summary>
''' Finds HID devices through setupapi and registers a window for their notifications
''' (user32).
''' </summary>
Public Class modHIDDeviceManagement
    ''' <summary>
    ''' Marks the broadcast as DEV_BROADCAST_DEVICEINTERFACE; it is written into the notification
    ''' filter and checked again in DeviceNameMatch.
    ''' </summary>
    Private Const DBT_DEVTYP_DEVICEINTERFACE As Integer = 5
    Private Const DEVICE_NOTIFY_WINDOW_HANDLE As Integer = 0
    ''' <summary>
    ''' DIGCF_PRESENT keeps only devices that are attached now, and DIGCF_DEVICEINTERFACE makes the
    ''' GUID an interface class rather than a setup class.
    ''' </summary>
    Private Const DIGCF_PRESENT As Integer = &H2
    Private Const DIGCF_DEVICEINTERFACE As Integer = &H10
    ''' <summary>
    ''' Offset of dbcc_name in DEV_BROADCAST_DEVICEINTERFACE.
    ''' </summary>
    Private Const DBCC_NAME_OFFSET As Integer = 28

    ''' <summary>
    ''' The layout has to match the native one. Because Reserved is an IntPtr, the size is 28 bytes
    ''' in a 32-bit process (4+16+4+4) and 32 in a 64-bit one (24 padded to 8, then 8), so cbSize is
    ''' computed with Marshal.SizeOf rather than being fixed.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure SP_DEVICE_INTERFACE_DATA
        Public cbSize As Integer
        Public InterfaceClassGuid As Guid
        Public Flags As Integer
        Public Reserved As IntPtr
    End Structure

    ''' <summary>
    ''' The four fixed fields take 4+4+4+16 = 28 bytes, so dbcc_name falls at 28, the same offset
    ''' that DBCC_NAME_OFFSET uses.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure DEV_BROADCAST_DEVICEINTERFACE
        Public dbcc_size As Integer
        Public dbcc_devicetype As Integer
        Public dbcc_reserved As Integer
        Public dbcc_classguid As Guid
        ''' <summary>
        ''' This is only the first character of the variable-length name. The filter leaves it zero,
        ''' while a real notification continues the UTF-16 path from here.
        ''' </summary>
        Public dbcc_name As Short
    End Structure

    ''' <summary>
    ''' Fills devicePathName with the paths of the present interfaces of the class myGuid, at
    ''' most as many as it holds. True when there is at least one.
    ''' </summary>
    Public Function FindDeviceFromGuid(ByVal myGuid As Guid, ByRef devicePathName() As String) As Boolean
        Dim deviceFound As Boolean = False
        Dim memberIndex As Integer = 0
        Dim deviceInterfaceData As New SP_DEVICE_INTERFACE_DATA
        deviceInterfaceData.cbSize = Marshal.SizeOf(deviceInterfaceData)
        ' The set returned here has to be freed with SetupDiDestroyDeviceInfoList. If it is
        ' invalid, the first enumeration call fails, the loop never runs and the function returns
        ' False.
        Dim deviceInfoSet As IntPtr = SetupDiGetClassDevs(myGuid, Nothing, IntPtr.Zero, DIGCF_PRESENT Or DIGCF_DEVICEINTERFACE)

        ' The loop ends at the first index the enumeration reports as past the end, or once the
        ' array is full. An array of 20 receives at most 20 paths, and an empty array returns
        ' False without enumerating anything.
        Do While memberIndex < devicePathName.Length AndAlso SetupDiEnumDeviceInterfaces(deviceInfoSet, IntPtr.Zero, myGuid, memberIndex, deviceInterfaceData)
            ' The first call only asks for the size of SP_DEVICE_INTERFACE_DETAIL_DATA.
            Dim bufferSize As Integer
            ' This call is expected to fail for lack of a buffer. Its False result is ignored, and
            ' only bufferSize is used.
            SetupDiGetDeviceInterfaceDetail(deviceInfoSet, deviceInterfaceData, IntPtr.Zero, 0, bufferSize, IntPtr.Zero)
            Dim detailDataBuffer As IntPtr = Marshal.AllocHGlobal(bufferSize)
            ' Its cbSize is 8 in a 64-bit process and 6 in a 32-bit one; the path follows at 4.
            Marshal.WriteInt32(detailDataBuffer, If(IntPtr.Size = 8, 8, 6))
            ' bufferSize goes in both as the buffer's size and as the RequiredSize output.
            If SetupDiGetDeviceInterfaceDetail(deviceInfoSet, deviceInterfaceData, detailDataBuffer, bufferSize, bufferSize, IntPtr.Zero) Then
                ' The path starts after the DWORD cbSize and is read as UTF-16 up to its
                ' terminating null.
                devicePathName(memberIndex) = Marshal.PtrToStringUni(New IntPtr(detailDataBuffer.ToInt64 + 4))
                deviceFound = True
            End If
            ' The buffer is freed on each pass, whether or not the detail call succeeded.
            Marshal.FreeHGlobal(detailDataBuffer)
            ' memberIndex is both the enumeration index and the array index. If a detail call
            ' fails, that slot stays Nothing while later paths keep their own positions.
            memberIndex += 1
        Loop
        SetupDiDestroyDeviceInfoList(deviceInfoSet)
        Return deviceFound
    End Function

    ''' <summary>
    ''' Asks for WM_DEVICECHANGE messages about the interfaces of classGuid to go to formHandle.
    ''' </summary>
    Public Function RegisterForDeviceNotifications(ByVal devicePathName As String, ByVal formHandle As IntPtr, ByVal classGuid As Guid, ByRef deviceNotificationHandle As IntPtr) As Boolean
        ' The filter selects only by interface class; which device a message is about is decided
        ' later by DeviceNameMatch.
        Dim devBroadcastDeviceInterface As New DEV_BROADCAST_DEVICEINTERFACE
        Dim size As Integer = Marshal.SizeOf(devBroadcastDeviceInterface)
        devBroadcastDeviceInterface.dbcc_size = size
        devBroadcastDeviceInterface.dbcc_devicetype = DBT_DEVTYP_DEVICEINTERFACE
        devBroadcastDeviceInterface.dbcc_classguid = classGuid
        Dim devBroadcastDeviceInterfaceBuffer As IntPtr = Marshal.AllocHGlobal(size)
        Marshal.StructureToPtr(devBroadcastDeviceInterface, devBroadcastDeviceInterfaceBuffer, False)
        ' A zero handle means registration failed, and the return value reports exactly that. A
        ' nonzero one is what StopReceivingDeviceNotifications takes.
        deviceNotificationHandle = RegisterDeviceNotification(formHandle, devBroadcastDeviceInterfaceBuffer, DEVICE_NOTIFY_WINDOW_HANDLE)
        Marshal.FreeHGlobal(devBroadcastDeviceInterfaceBuffer)
        Return deviceNotificationHandle <> IntPtr.Zero
    End Function

    Public Sub StopReceivingDeviceNotifications(ByVal deviceNotificationHandle As IntPtr)
        UnregisterDeviceNotification(deviceNotificationHandle)
    End Sub

    ''' <summary>
    ''' True when the WM_DEVICECHANGE message m is about the device interface at mydevicePathName.
    ''' </summary>
    Public Function DeviceNameMatch(ByVal m As Message, ByVal mydevicePathName As String) As Boolean
        ' Offset 4 is dbcc_devicetype. Broadcasts of any other type have no interface name at
        ' offset 28, so they are rejected before reading it.
        If Marshal.ReadInt32(m.LParam, 4) <> DBT_DEVTYP_DEVICEINTERFACE Then Return False
        Dim deviceNameString As String = Marshal.PtrToStringUni(New IntPtr(m.LParam.ToInt64 + DBCC_NAME_OFFSET))
        ' The comparison ignores case, so a notification path that differs only in letter case
        ' still counts as the same device.
        Return String.Compare(deviceNameString, mydevicePathName, True) = 0
    End Function

    ''' <summary>
    ''' ClassGuid is ByRef so that the native function receives a pointer to the GUID.
    ''' </summary>
    <DllImport("setupapi.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function SetupDiGetClassDevs(ByRef ClassGuid As Guid, ByVal Enumerator As String, ByVal hwndParent As IntPtr, ByVal Flags As Integer) As IntPtr
    End Function

    <DllImport("setupapi.dll", SetLastError:=True)>
    Private Shared Function SetupDiEnumDeviceInterfaces(ByVal DeviceInfoSet As IntPtr, ByVal DeviceInfoData As IntPtr, ByRef InterfaceClassGuid As Guid, ByVal MemberIndex As Integer, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Boolean
    End Function

    ''' <summary>
    ''' The detail buffer is an IntPtr, so the same declaration serves both the size query
    ''' (IntPtr.Zero, 0) and the real call.
    ''' </summary>
    <DllImport("setupapi.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function SetupDiGetDeviceInterfaceDetail(ByVal DeviceInfoSet As IntPtr, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, ByVal DeviceInterfaceDetailData As IntPtr, ByVal DeviceInterfaceDetailDataSize As Integer, ByRef RequiredSize As Integer, ByVal DeviceInfoData As IntPtr) As Boolean
    End Function

    <DllImport("setupapi.dll", SetLastError:=True)>
    Private Shared Function SetupDiDestroyDeviceInfoList(ByVal DeviceInfoSet As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function RegisterDeviceNotification(ByVal hRecipient As IntPtr, ByVal NotificationFilter As IntPtr, ByVal Flags As Integer) As IntPtr
    End Function

    <DllImport("user32.dll", SetLastError:=True)>
    Private Shared Function UnregisterDeviceNotification(ByVal Handle As IntPtr) As Boolean
    End Function
End Class
