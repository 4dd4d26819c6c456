Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

''' <summary>
''' Windows file I/O (kernel32) through which the reader's HID reports pass.
''' </summary>
Public Module HID_FileIO
    ''' <summary>
    ''' With FILE_FLAG_OVERLAPPED a ReadFile or WriteFile on the handle can return False with
    ''' ERROR_IO_PENDING while the transfer goes on; completion is then waited for on an event,
    ''' which is what lets a read be bounded by gintUSBWaitTime.
    ''' </summary>
    Public Const FILE_FLAG_OVERLAPPED As Integer = &H40000000
    Public Const FILE_SHARE_READ As Integer = &H1
    Public Const FILE_SHARE_WRITE As Integer = &H2
    ''' <summary>
    ''' &amp;H80000000 does not fit a positive Integer, so GENERIC_READ is negative here; it still
    ''' reaches CreateFile bit for bit as the DWORD access mask, and Or-ing it with GENERIC_WRITE
    ''' gives read and write access.
    ''' </summary>
    Public Const GENERIC_READ As Integer = &H80000000
    Public Const GENERIC_WRITE As Integer = &H40000000
    Public Const OPEN_EXISTING As Integer = 3
    ''' <summary>
    ''' A last-error value, not a failure: the overlapped operation has started and has not finished
    ''' yet.
    ''' </summary>
    Public Const ERROR_IO_PENDING As Integer = 997
    ''' <summary>
    ''' WaitForSingleObject returns this only when the event was signalled before the timeout; any
    ''' other value, a timeout included, means the report did not arrive in time.
    ''' </summary>
    Public Const WAIT_OBJECT_0 As Integer = 0

    ''' <summary>
    ''' How long a read waits for an input report, in ms. The capture and the card format
    ''' raise it.
    ''' </summary>
    Public gintUSBWaitTime As Integer = 2000

    Public NotInheritable Class SafeNativeMethods
        ''' <summary>
        ''' The handle comes back as a SafeFileHandle, so it is closed when that object is disposed
        ''' or finalized; on failure IsInvalid is True and, since SetLastError is set,
        ''' Marshal.GetLastWin32Error gives the cause.
        ''' </summary>
        <DllImport("kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
        Public Shared Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As SafeFileHandle
        End Function

        <DllImport("kernel32.dll", SetLastError:=True)>
        Public Shared Function WriteFile(ByVal hFile As SafeFileHandle, ByVal lpBuffer() As Byte, ByVal nNumberOfBytesToWrite As Integer, ByRef lpNumberOfBytesWritten As Integer, ByVal lpOverlapped As IntPtr) As Boolean
        End Function

        ''' <summary>
        ''' lpBuffer is a raw pointer rather than a Byte array: for an overlapped read the memory
        ''' has to stay valid and unmoved until the read completes or is cancelled.
        ''' </summary>
        <DllImport("kernel32.dll", SetLastError:=True)>
        Public Shared Function ReadFile(ByVal hFile As SafeFileHandle, ByVal lpBuffer As IntPtr, ByVal nNumberOfBytesToRead As Integer, ByRef lpNumberOfBytesRead As Integer, ByVal lpOverlapped As IntPtr) As Boolean
        End Function

        ''' <summary>
        ''' The event is a plain IntPtr, not a safe handle, so it has to be released with
        ''' CloseHandle; IntPtr.Zero means it could not be created.
        ''' </summary>
        <DllImport("kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
        Public Shared Function CreateEvent(ByVal SecurityAttributes As IntPtr, ByVal bManualReset As Boolean, ByVal bInitialState As Boolean, ByVal lpName As String) As IntPtr
        End Function

        <DllImport("kernel32.dll", SetLastError:=True)>
        Public Shared Function WaitForSingleObject(ByVal hHandle As IntPtr, ByVal dwMilliseconds As Integer) As Integer
        End Function

        ''' <summary>
        ''' CancelIo only cancels the I/O that the calling thread started on this handle.
        ''' </summary>
        <DllImport("kernel32.dll", SetLastError:=True)>
        Public Shared Function CancelIo(ByVal hFile As SafeFileHandle) As Boolean
        End Function

        <DllImport("kernel32.dll", SetLastError:=True)>
        Public Shared Function CloseHandle(ByVal hObject As IntPtr) As Boolean
        End Function
    End Class
End Module
