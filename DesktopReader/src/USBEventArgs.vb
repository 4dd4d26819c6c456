''' <summary>
''' Carried by Reader.USBEvent: the product code (255 when the reader is gone) and its firmware
''' version.
''' </summary>
Public Class USBEventArgs
    Inherits EventArgs

    Public device As Integer
    Public version As String

    Public Sub New(ByVal device As Integer, ByVal version As String)
        Me.device = device
        Me.version = version
    End Sub
End Class
