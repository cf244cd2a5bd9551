' Shared state and limits for Modbus polling and register access: counters, buffer indices, a
' device dictionary, a fixed read buffer, and min, max and default values for each setting. Each
' setting is grouped as a Max, Min and Def triple, which keeps defaults inside their ranges.
Imports RAINBOW_MultiDev
Namespace Global.RAINBOW409_MultiDev
Module MBVariable
    Public form1Counter As Integer = 1
    Public scanIntSerial As Integer
    Public Enum SoftOwner
        Norbetec = 0
        Belbenix = &H1
    End Enum

    Public MBRdRegBufIx As Integer = 0
    Public MBRdByteBufIx As Integer = 0
    Public ExpMsgEnable As Boolean = True
    Public DeviceListDict As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Upper bound 16383 gives 16384 bytes.
    ''' </summary>
    Public MBRdByteBuf(16383) As Byte

    Public Const RcvBytesThr As Byte = 1

    ''' <summary>
    ''' Modbus unicast slave addresses run 1 to 247.
    ''' </summary>
    Public Const MBSlvAddrMax As Byte = 247
    Public Const MBSlvAddrMin As Byte = 1
    Public Const MBSlvAddrDef As Byte = 1

    Public Const MBDtAddrMax As UInt16 = 65535
    Public Const MBDtAddrMin As UInt16 = 0
    Public Const MBDtAddrDef As UInt16 = 0

    ''' <summary>
    ''' 123 is the most registers one Modbus Write Multiple Registers request can carry.
    ''' </summary>
    Public Const MBWordOfBlckMax As Byte = 123
    Public Const MBWordOfBlckMin As Byte = 1
    Public Const MBWordOfBlckDef As Byte = 64

    Public Const MBNumOfBlckMax As Byte = 255
    Public Const MBNumOfBlckMin As Byte = 1
    Public Const MBNumOfBlckDef As Byte = 1

    Public Const MBRegisterDataMax As UInt16 = 65535
    Public Const MBRegisterDataMin As UInt16 = 0
    Public Const MBRegisterDataDef As UInt16 = 0

    Public Const MBPollTimeMax As UInt16 = 10000
    Public Const MBPollTimeMin As UInt16 = 100
    Public Const MBPollTimeDef As UInt16 = 1000

    Public Const MBTimeOutMax As UInt16 = 10000
    Public Const MBTimeOutMin As UInt16 = 1000
    Public Const MBTimeOutDef As UInt16 = 1000

    Public Const RqstTryVal As Byte = 1
    ''' <summary>
    ''' Modbus function codes: 3 reads holding registers, 16 writes multiple registers, 6 writes a
    ''' single register.
    ''' </summary>
    Public Const RqstTypRdHldReg As Byte = 3
    Public Const RqstTypWrMulReg As Byte = 16
    Public Const RqstTypWrSingReg As Byte = 6

    ''' <summary>
    ''' In conventional holding-register numbering, data address 0 is register 40001.
    ''' </summary>
    Public Const MBFirstRegister As Integer = 40001
End Module
End Namespace
