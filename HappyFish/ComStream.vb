''' <summary>
''' Reads a portable device's resource stream (an IStream) as a stream of bytes.
''' </summary>
Public Class ComStream
    Implements IDisposable

    Private _stream As PortableDeviceApiLib.IStream

    Public Sub New(ByVal stream As PortableDeviceApiLib.IStream)
        _stream = stream
    End Sub

    ''' <summary>
    ''' Reads up to count bytes into buffer from offset on; returns the number read, 0 at the end.
    ''' </summary>
    Public Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
        Dim chunk(count - 1) As Byte
        Dim bytesRead As UInteger = 0
        _stream.RemoteRead(chunk, CUInt(count), bytesRead)
        Array.Copy(chunk, 0, buffer, offset, CInt(bytesRead))
        Return CInt(bytesRead)
    End Function

    Public Sub Close()
        _stream = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub

End Class
