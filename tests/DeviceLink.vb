''' <summary>
''' A socat link of two pseudo-terminals: the program's end is Port (a /dev/ttyUSB name is one
''' SerialPort.GetPortNames lists; making it needs root), the device stand-in plays the other end.
''' </summary>
Public Class DeviceLink
    Implements IDisposable

    Public ReadOnly Port As String
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly socat As Process
    Private standIn As Process

    ' Port Nothing puts the program's end in the link's own folder.
    Public Sub New(Optional ByVal port As String = Nothing)
        Me.Port = If(port, Path.Combine(dir, "prog"))
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Me.Port & " pty,raw,echo=0,link=" & dir & "/dev")
        While Not File.Exists(Path.Combine(dir, "dev"))
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Starts the device stand-in playing the slave at address with the registers of a file
    ' (a name alone is one of stubs/DeviceStandIn/samples); returns once it listens.
    Public Sub StartStandIn(ByVal address As Integer, ByVal registers As String)
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "DeviceStandIn"))
        standIn = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(root, "bin", "Debug", "net48", "DeviceStandIn.exe") & """ " & dir & "/dev " & address & "=""" & Path.Combine(root, "samples", registers) & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        standIn.StandardOutput.ReadLine()
    End Sub

    Public Sub StopStandIn()
        If standIn IsNot Nothing AndAlso Not standIn.HasExited Then standIn.Kill()
        standIn?.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopStandIn()
        socat.Kill()
        socat.WaitForExit()
        ' A killed socat leaves its links behind.
        File.Delete(Port)
        Directory.Delete(dir, True)
    End Sub
End Class
