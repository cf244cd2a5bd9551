' Stand-in for three members of System.IO.Ports.SerialPort that fail under Mono on Linux, compiled
' into the program. Mono's ReceivedBytesThreshold throws NotImplementedException, its DataReceived
' is never raised, and its Open fails on a pseudo-terminal (such as the socat link to the device
' stand-in) with "Inappropriate ioctl for device", because Mono's SerialPortStream constructor
' always sets DTR and RTS through modem-line ioctls that a pty lacks. This class keeps the
' threshold, raises DataReceived from a background poll and opens the port through Mono's own
' native helpers, setting DTR and RTS only where the line has them. Every other member is Mono's
' own. It lives in the global namespace, so the main windows' "New SerialPort" and
' "Handles MBSerPort.DataReceived" find it before their Imports System.IO.Ports.
Namespace Global

    Public Class SerialPort
        Inherits System.IO.Ports.SerialPort

        <Runtime.InteropServices.DllImport("MonoPosixHelper", SetLastError:=True)>
        Private Shared Function open_serial(ByVal portName As String) As Integer
        End Function

        <Runtime.InteropServices.DllImport("MonoPosixHelper", SetLastError:=True)>
        Private Shared Function set_attributes(ByVal fd As Integer, ByVal baudRate As Integer, ByVal parity As IO.Ports.Parity, ByVal dataBits As Integer, ByVal stopBits As IO.Ports.StopBits, ByVal handshake As IO.Ports.Handshake) As Boolean
        End Function

        <Runtime.InteropServices.DllImport("MonoPosixHelper", SetLastError:=True)>
        Private Shared Function set_signal(ByVal fd As Integer, ByVal signal As Integer, ByVal value As Boolean) As Integer
        End Function

        Private Const AnyInstance As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Private poller As Threading.Thread

        Public Shadows Property ReceivedBytesThreshold As Integer = 1

        Public Shadows Event DataReceived As IO.Ports.SerialDataReceivedEventHandler

        ''' <summary>
        ''' Does what Mono's Open does, but builds its SerialPortStream without the constructor, whose
        ''' DTR/RTS ioctls fail on a pty, then starts the poll that raises DataReceived.
        ''' </summary>
        Public Shadows Sub Open()
            If IsOpen Then Throw New InvalidOperationException("Port is already open")
            Dim baseType As Type = GetType(System.IO.Ports.SerialPort)
            Dim streamType As Type = baseType.Assembly.GetType("System.IO.Ports.SerialPortStream")
            Dim fd As Integer = open_serial(PortName)
            If fd = -1 Then Throw New IO.IOException(PortName & ": cannot open (errno " & Runtime.InteropServices.Marshal.GetLastWin32Error() & ")")
            If Not set_attributes(fd, BaudRate, Parity, DataBits, StopBits, Handshake) Then Throw New IO.IOException(PortName & ": cannot set attributes (errno " & Runtime.InteropServices.Marshal.GetLastWin32Error() & ")")
            set_signal(fd, 8, DtrEnable)     ' SerialSignal.Dtr; fails harmlessly on a pty
            set_signal(fd, 16, RtsEnable)    ' SerialSignal.Rts
            Dim stream As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(streamType)
            streamType.GetField("fd", AnyInstance).SetValue(stream, fd)
            streamType.GetField("read_timeout", AnyInstance).SetValue(stream, ReadTimeout)
            streamType.GetField("write_timeout", AnyInstance).SetValue(stream, WriteTimeout)
            baseType.GetField("stream", AnyInstance).SetValue(Me, stream)
            baseType.GetField("is_open", AnyInstance).SetValue(Me, True)
            poller = New Threading.Thread(AddressOf Poll) With {.IsBackground = True}
            poller.Start()
        End Sub

        ' Raises DataReceived while at least ReceivedBytesThreshold bytes wait, until the port is
        ' closed or opened again (which starts a new poll).
        Private Sub Poll()
            Dim args As IO.Ports.SerialDataReceivedEventArgs = CType(GetType(IO.Ports.SerialDataReceivedEventArgs).GetConstructors(AnyInstance)(0).Invoke({IO.Ports.SerialData.Chars}), IO.Ports.SerialDataReceivedEventArgs)
            While IsOpen AndAlso poller Is Threading.Thread.CurrentThread
                Try
                    If BytesToRead >= ReceivedBytesThreshold Then RaiseEvent DataReceived(Me, args)
                Catch ex As Exception
                End Try
                Threading.Thread.Sleep(1)
            End While
        End Sub
    End Class

End Namespace
