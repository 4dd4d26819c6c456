''' <summary>
''' A fresh copy of the sample reader device of stubs/ReaderDevice in a folder of its own, which
''' READER_DEVICE names for the device stand-in.
''' </summary>
Public Class SampleDevice
    Implements IDisposable

    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Public Sub New()
        Dim top As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(top, "stubs"))
            top = IO.Path.GetDirectoryName(top)
        Loop
        IO.Directory.CreateDirectory(Folder)
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(top, "stubs", "ReaderDevice", "sample"))
            IO.File.Copy(file, IO.Path.Combine(Folder, IO.Path.GetFileName(file)))
        Next
        Environment.SetEnvironmentVariable("READER_DEVICE", Folder)
    End Sub

    ''' <summary>
    ''' Writes text to one of the device's files: reader, card or finger.
    ''' </summary>
    Public Sub Write(ByVal name As String, ByVal text As String)
        IO.File.WriteAllText(IO.Path.Combine(Folder, name), text)
    End Sub

    Public Sub Remove(ByVal name As String)
        IO.File.Delete(IO.Path.Combine(Folder, name))
    End Sub

    ''' <summary>
    ''' Puts the sample's other finger on the scanner.
    ''' </summary>
    Public Sub ChangeFinger()
        IO.File.Copy(IO.Path.Combine(Folder, "finger2"), IO.Path.Combine(Folder, "finger"), True)
    End Sub

    ''' <summary>
    ''' Runs the message loop until done holds or seconds have passed.
    ''' </summary>
    Public Shared Sub PumpUntil(ByVal done As Func(Of Boolean), ByVal seconds As Integer)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("READER_DEVICE", Nothing)
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
