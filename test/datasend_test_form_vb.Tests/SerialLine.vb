Imports System.IO
Imports System.Threading

' A serial line for one test: a socat pty pair in a folder of its own, whose port end is the
' link COM1 there. Opening it needs the pty ioctl library of stubs/xbee in LD_PRELOAD.
Friend NotInheritable Class SerialLine
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly socat As Process
    Private ReadOnly radio As SerialPort

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Dim info As New ProcessStartInfo("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=radio")
        info.WorkingDirectory = Folder
        info.UseShellExecute = False
        socat = Process.Start(info)
        While Not File.Exists(Port) OrElse Not File.Exists(Path.Combine(Folder, "radio"))
            Thread.Sleep(50)
        End While
        radio = New SerialPort(Path.Combine(Folder, "radio"))
        radio.ReadTimeout = 500
        radio.Open()
    End Sub

    Public ReadOnly Property Port As String
        Get
            Return Path.Combine(Folder, "COM1")
        End Get
    End Property

    ' Every byte that reached the radio end, read until the line stays quiet for ReadTimeout.
    Public Function Received() As Byte()
        Dim bytes As New List(Of Byte)
        Try
            Do
                bytes.Add(CByte(radio.ReadByte()))
            Loop
        Catch ex As TimeoutException
        End Try
        Return bytes.ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        radio.Close()
        socat.Kill()
        socat.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class
