' Device stand-in: the RAINBOW+ devices are Modbus RTU slaves on a serial line and cannot be had
' here. This console program plays one or more slaves on the device end of a serial link (a socat
' pseudo-terminal pair). Each slave's register memory comes from a text file:
'     mono DeviceStandIn.exe <device-end-path> <slave>=<registerfile> [<slave>=<registerfile> ...]
' A register file holds one "<register> <value>" pair per line (both decimal, 0-65535); blank lines
' and lines starting with # are ignored. Unknown registers read as 0. It answers function 3 from
' memory, stores function 6 and 16 writes and answers them as a slave does, and answers any other
' function with exception 1. Frames for other slave addresses or with a bad CRC get no answer. A
' frame ends at a pause on the line, as in Modbus RTU. It prints one line per request it answers.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Threading
Imports ModBusHandleVB

Module Program

    Private ReadOnly memory As New Dictionary(Of Byte, UShort())
    Private ReadOnly received As New List(Of Byte)
    Private lastByteTime As DateTime

    Sub Main(ByVal args() As String)
        For Each arg As String In args.Skip(1)
            Dim parts() As String = arg.Split("="c)
            Dim registers(65535) As UShort
            For Each line As String In File.ReadAllLines(parts(1))
                Dim pair() As String = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If pair.Length = 0 OrElse pair(0).StartsWith("#") Then Continue For
                registers(CInt(pair(0))) = CUShort(pair(1))
            Next
            memory(CByte(parts(0))) = registers
        Next
        Dim port As New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim reader As New Thread(Sub() ReadPort(port)) With {.IsBackground = True}
        reader.Start()
        Console.WriteLine("device stand-in on " & args(0) & ", slaves " & String.Join(" ", memory.Keys))
        While reader.IsAlive
            Thread.Sleep(2)
            Dim frame() As Byte = Nothing
            SyncLock received
                If received.Count > 0 AndAlso (DateTime.Now - lastByteTime).TotalMilliseconds >= 10 Then
                    frame = received.ToArray()
                    received.Clear()
                End If
            End SyncLock
            If frame IsNot Nothing Then
                Dim reply() As Byte = Answer(frame)
                If reply IsNot Nothing Then
                    port.Write(reply, 0, reply.Length)
                    port.Flush()
                End If
            End If
        End While
    End Sub

    ' Gathers the bytes that arrive; the main loop cuts them into frames at a pause.
    Private Sub ReadPort(ByVal port As FileStream)
        Dim buf(255) As Byte
        Dim n As Integer = port.Read(buf, 0, buf.Length)
        While n > 0
            SyncLock received
                received.AddRange(buf.Take(n))
                lastByteTime = DateTime.Now
            End SyncLock
            n = port.Read(buf, 0, buf.Length)
        End While
    End Sub

    ' The reply to one request frame, or Nothing when no answer is due.
    Private Function Answer(ByVal frame() As Byte) As Byte()
        If frame.Length < 4 Then Return Nothing
        Dim crc As Integer = ModBusHandle.Crc16(frame, 0, frame.Length - 2)
        If crc <> (frame(frame.Length - 2) Or (CInt(frame(frame.Length - 1)) << 8)) Then Return Nothing
        If Not memory.ContainsKey(frame(0)) Then Return Nothing
        Dim slave As Byte = frame(0)
        Dim registers() As UShort = memory(slave)
        Dim address As Integer = Word(frame, 2)
        Dim reply As New List(Of Byte) From {slave, frame(1)}
        Select Case frame(1)
            Case 3
                Dim count As Integer = Word(frame, 4)
                reply.Add(CByte(count * 2))
                For i As Integer = 0 To count - 1
                    reply.Add(CByte(registers(address + i) >> 8))
                    reply.Add(CByte(registers(address + i) And &HFF))
                Next
                Console.WriteLine("slave " & slave & " read " & address & " count " & count)
            Case 6
                registers(address) = CUShort(Word(frame, 4))
                reply.AddRange(frame.Skip(2).Take(4))
                Console.WriteLine("slave " & slave & " write " & address & " = " & registers(address))
            Case 16
                Dim count As Integer = Word(frame, 4)
                Dim values As New List(Of String)
                For i As Integer = 0 To count - 1
                    registers(address + i) = CUShort(Word(frame, 7 + 2 * i))
                    values.Add(CStr(registers(address + i)))
                Next
                reply.AddRange(frame.Skip(2).Take(4))
                Console.WriteLine("slave " & slave & " write " & address & " = " & String.Join(" ", values))
            Case Else
                reply(1) = CByte(frame(1) Or &H80)
                reply.Add(1)
                Console.WriteLine("slave " & slave & " function " & frame(1) & ": exception 1")
        End Select
        Dim out() As Byte = reply.Concat({CByte(0), CByte(0)}).ToArray()
        crc = ModBusHandle.Crc16(out, 0, out.Length - 2)
        out(out.Length - 2) = CByte(crc And &HFF)
        out(out.Length - 1) = CByte(crc >> 8)
        Return out
    End Function

    Private Function Word(ByVal frame() As Byte, ByVal at As Integer) As Integer
        Return (CInt(frame(at)) << 8) Or frame(at + 1)
    End Function

End Module
