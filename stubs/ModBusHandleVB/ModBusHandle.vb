' Stand-in for the maker's ModBusHandleVB library, which cannot be had: a small Modbus RTU
' master helper with only the members that RAINBOW+ calls. It builds request frames for
' functions 3, 6 and 16 and checks replies byte by byte. The state is Shared, so the main window
' (which imports the class and uses the members unqualified) and the older window (which reaches
' them through MBHandFunction) share one and the same state.
Namespace ModBusHandleVB

    Public Class ModBusHandle

        ''' <summary>Receive state: the number of bytes of the current reply stored so far.</summary>
        Public Shared SRStatus As Integer = 0
        ''' <summary>Function byte of the last complete reply (3, 6, 16, or with &amp;H80 set on an exception).</summary>
        Public Shared MBFuncErrValue As Byte = 0
        ''' <summary>Exception code of the last exception reply.</summary>
        Public Shared MBFuncErrCode As Byte = 0

        Public Shared Function MBReadHoldingRegister(ByVal slave As Byte, ByVal address As Integer, ByVal count As Integer, ByVal txBuf() As Byte) As Byte
            Return FinishFrame(txBuf, slave, 3, address, count, 6)
        End Function

        Public Shared Function MBWriteSingleRegister(ByVal slave As Byte, ByVal address As Integer, ByVal value As Integer, ByVal txBuf() As Byte) As Byte
            Return FinishFrame(txBuf, slave, 6, address, value, 6)
        End Function

        Public Shared Function MBWriteMultipleRegister(ByVal slave As Byte, ByVal address As Integer, ByVal count As Integer, ByVal txBuf() As Byte, ByVal registers() As UShort, ByVal offset As Integer) As Byte
            txBuf(6) = CByte(count * 2)
            For i As Integer = 0 To count - 1
                txBuf(7 + 2 * i) = CByte(registers(offset + i) >> 8)
                txBuf(8 + 2 * i) = CByte(registers(offset + i) And &HFF)
            Next
            Return FinishFrame(txBuf, slave, 16, address, count, 7 + 2 * count)
        End Function

        ' The reply is stored from rxBuf(3) on, so that its register data starts at rxBuf(6), where
        ' every caller reads it.
        Private Const RxStart As Integer = 3

        ''' <summary>
        ''' Takes one received byte. Returns 1 once a whole reply from slaveAddress with a good CRC
        ''' stands in rxBuf (and for every byte after it until SRStatus is set to 0), else 0.
        ''' </summary>
        Public Function ModBusReceiveDataHandle(ByVal rxByte As Byte, ByVal rxBuf() As Byte, ByVal slaveAddress As Byte) As Byte
            If SRStatus > 0 AndAlso SRStatus = FrameLength(rxBuf, SRStatus) Then Return 1
            If SRStatus = 0 AndAlso rxByte <> slaveAddress Then Return 0
            If RxStart + SRStatus >= rxBuf.Length Then
                SRStatus = 0
                Return 0
            End If
            rxBuf(RxStart + SRStatus) = rxByte
            SRStatus += 1
            If SRStatus <> FrameLength(rxBuf, SRStatus) Then Return 0
            Dim crcAt As Integer = RxStart + SRStatus - 2
            If Crc16(rxBuf, RxStart, SRStatus - 2) <> (rxBuf(crcAt) Or (CInt(rxBuf(crcAt + 1)) << 8)) Then
                SRStatus = 0
                Return 0
            End If
            MBFuncErrValue = rxBuf(RxStart + 1)
            If (MBFuncErrValue And &H80) <> 0 Then MBFuncErrCode = rxBuf(RxStart + 2)
            Return 1
        End Function

        ''' <summary>CRC-16 of Modbus RTU (polynomial &amp;HA001, start &amp;HFFFF) over count bytes from buf(first).</summary>
        Public Shared Function Crc16(ByVal buf() As Byte, ByVal first As Integer, ByVal count As Integer) As Integer
            Dim crc As Integer = &HFFFF
            For i As Integer = first To first + count - 1
                crc = crc Xor buf(i)
                For bit As Integer = 1 To 8
                    If (crc And 1) <> 0 Then
                        crc = (crc >> 1) Xor &HA001
                    Else
                        crc >>= 1
                    End If
                Next
            Next
            Return crc
        End Function

        ' Length of the reply whose first received bytes stand in rxBuf from RxStart on, or -1 while it cannot be told yet.
        Private Shared Function FrameLength(ByVal rxBuf() As Byte, ByVal received As Integer) As Integer
            If received < 3 Then Return -1
            If (rxBuf(RxStart + 1) And &H80) <> 0 Then Return 5
            If rxBuf(RxStart + 1) = 3 Then Return 5 + rxBuf(RxStart + 2)
            Return 8
        End Function

        ' Writes slave, function and two big-endian words at the front and the CRC after length bytes.
        Private Shared Function FinishFrame(ByVal txBuf() As Byte, ByVal slave As Byte, ByVal func As Byte, ByVal word1 As Integer, ByVal word2 As Integer, ByVal length As Integer) As Byte
            txBuf(0) = slave
            txBuf(1) = func
            txBuf(2) = CByte((word1 >> 8) And &HFF)
            txBuf(3) = CByte(word1 And &HFF)
            txBuf(4) = CByte((word2 >> 8) And &HFF)
            txBuf(5) = CByte(word2 And &HFF)
            Dim crc As Integer = Crc16(txBuf, 0, length)
            txBuf(length) = CByte(crc And &HFF)
            txBuf(length + 1) = CByte(crc >> 8)
            Return CByte(length + 2)
        End Function
    End Class
End Namespace
