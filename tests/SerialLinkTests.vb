Imports ModBusHandleVB

''' <summary>The Modbus frames that the main window sends and the replies its receive handler accepts.</summary>
Public Class ModbusFrameTests

    ''' <summary>
    ''' Turns space-separated hex pairs into bytes, so "01 03" gives 1 and 3.
    ''' </summary>
    Private Shared Function Hex(ByVal frame As String) As Byte()
        Return frame.Split(" "c).Select(Function(b) Convert.ToByte(b, 16)).ToArray()
    End Function

    <Fact>
    Public Sub RequestFramesCarryTheirCrc()
        Dim tx(256) As Byte
        ' Slave 1, function 3, address 94 = 00 5E and two registers, then the CRC low byte first
        ' as A5 D9; n is the frame length.
        Dim n As Integer = ModBusHandle.MBReadHoldingRegister(1, 94, 2, tx)
        Assert.Equal(Hex("01 03 00 5E 00 02 A5 D9"), tx.Take(n).ToArray())
        ' 16384 is 40 00, and 3282 is 0C D2.
        n = ModBusHandle.MBWriteSingleRegister(1, 16384, 3282, tx)
        Assert.Equal(Hex("01 06 40 00 0C D2 19 57"), tx.Take(n).ToArray())
        ' Two registers are taken from index 1 of the values, so 5 and 258 = 01 02 go out and 9 is
        ' left out; the byte count is 4.
        n = ModBusHandle.MBWriteMultipleRegister(1, 100, 2, tx, New UShort() {9, 5, 258}, 1)
        Assert.Equal(Hex("01 10 00 64 00 02 04 00 05 01 02 64 24"), tx.Take(n).ToArray())
    End Sub

    ''' <summary>
    ''' A whole good reply gives status 1 and function 3. The same reply with a wrong last CRC byte,
    ''' or from slave 2, leaves status 0. An exception reply gives function 83 with code 2.
    ''' </summary>
    <Theory>
    <InlineData("01 03 04 01 99 00 07 6A 22", 1, &H3)>
    <InlineData("01 03 04 01 99 00 07 6A 23", 0, 0)>
    <InlineData("02 03 04 01 99 00 07 59 22", 0, 0)>
    <InlineData("01 83 02 C0 F1", 1, &H83)>
    Public Sub ReceiveHandlerCompletesOnlyAWholeGoodReplyFromItsSlave(ByVal reply As String, ByVal status As Integer, ByVal funcValue As Integer)
        ' A new window, not the default instance; ClrMBVars resets its Modbus variables before the
        ' bytes arrive one at a time.
        Dim main As New RAINBOW_MultiDev.MDIParent1()
        main.ClrMBVars()
        For Each b As Byte In Hex(reply)
            main.MBDataStatus = main.MBHandFunction.ModBusReceiveDataHandle(b, main.MBRxBuf, main.MBSlvAddrVar)
        Next
        Assert.Equal(status, CInt(main.MBDataStatus))
        Assert.Equal(funcValue, CInt(ModBusHandle.MBFuncErrValue))
        ' Register 01 99 = 409 lands at bytes 6 and 7 of the receive buffer.
        If funcValue = &H3 Then Assert.Equal(409, main.MBRxBuf(6) * 256 + main.MBRxBuf(7))
        If funcValue = &H83 Then Assert.Equal(2, CInt(ModBusHandle.MBFuncErrCode))
        main.Dispose()
    End Sub
End Class

''' <summary>
''' The main window's read and write over a real socat link to the device stand-in, which plays
''' slave 1 with registers 94 = 409 and 95 = 7.
''' </summary>
Public Class SerialLinkTests
    Implements IDisposable

    Private ReadOnly slave As String = Path.GetTempFileName()
    Private ReadOnly link As New DeviceLink()
    Private ReadOnly main As RAINBOW_MultiDev.MDIParent1

    Public Sub New()
        ProgramStart.EnsureStarted()
        File.WriteAllLines(slave, {"# test slave", "94 409", "95 7"})
        link.StartStandIn(1, slave)
        main = New RAINBOW_MultiDev.MDIParent1()
        main.MBSerPort.PortName = link.Port
        main.MBSerPort.Open()
        main.ConnectStatus = True
        main.readHold = True
        main.MBTimeOutVar = 300
        main.MBSlvAddrVar = 1
        main.MBNumOfBlckVar = 1
    End Sub

    ''' <summary>
    ''' The port is closed before the link behind it is disposed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        main.MBSerPort.Close()
        main.Dispose()
        link.Dispose()
        File.Delete(slave)
    End Sub

    ''' <summary>
    ''' A status of 1 is a good read and 3 a timeout, as the tests below show.
    ''' </summary>
    Private Function Read(ByVal address As UShort, ByVal words As Byte) As Byte
        main.MBDtAddrVar = address
        main.MBWordOfBlckVar = words
        Return main.ReadHoldingRegister()
    End Function

    <Fact>
    Public Sub ReadHoldingRegisterBringsTheSlavesRegisters()
        Assert.Equal(1, CInt(Read(94, 2)))
        ' 409 = 01 99 and 7 = 00 07, two bytes per register.
        Assert.Equal({1, &H99, 0, 7}, MBVariable.MBRdByteBuf.Take(4).Select(Function(b) CInt(b)).ToArray())
    End Sub

    <Fact>
    Public Sub WriteSingleRegisterStoresTheValueInTheSlave()
        main.MBDtAddrVar = 16384
        main.MBRegisterDataVar = 3282
        Assert.Equal(1, CInt(main.WriteSingleRegister()))
        Assert.Equal(1, CInt(Read(16384, 1)))
        Assert.Equal(3282, MBVariable.MBRdByteBuf(0) * 256 + MBVariable.MBRdByteBuf(1))
    End Sub

    <Fact>
    Public Sub ASlaveNobodyAnswersEndsInTimeout()
        ' No slave 9 is served, so the read ends in timeout.
        main.MBSlvAddrVar = 9
        Assert.Equal(3, CInt(Read(94, 2)))
    End Sub
End Class
