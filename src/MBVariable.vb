' Holds the shared Modbus settings. These are inclusive min/max/default limits for slave address,
' data address, block size and count, register values, poll time and timeout. It also holds the
' Modbus function codes used in requests, and a global receive buffer with its indexes.
Imports System
Imports System.Collections.Generic
Imports System.Net.Mail
Imports System.IO.Ports
Imports ModBusHandleVB


Module MBVariable
    ''' <summary>
    ''' Rainbow+ ve Rainbow Imza
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SoftOwner
        Norbetec
        Belbenix
    End Enum


    ''' <summary>
    ''' Dictionary for Modbus Device List Combobox
    ''' </summary>
    ''' <remarks></remarks>
    Public DeviceListDict As New Dictionary(Of Integer, String)

    Public Const RcvBytesThr As Byte = 1


    ''' <summary>
    ''' Slave addresses 1 to 247 are the Modbus unicast range, and 0 is the broadcast address.
    ''' </summary>
    Public Const MBSlvAddrMax As Byte = 247
    Public Const MBSlvAddrMin As Byte = 0
    Public Const MBSlvAddrDef As Byte = 1


    Public Const MBDtAddrMax As UShort = 65535
    Public Const MBDtAddrMin As UShort = 0
    Public Const MBDtAddrDef As UShort = 0

    ''' <summary>
    ''' Each register is two bytes, so the default block of 64 words occupies 128 bytes of received
    ''' data.
    ''' </summary>
    Public Const MBWordOfBlckMax As Byte = 123
    Public Const MBWordOfBlckMin As Byte = 1
    Public Const MBWordOfBlckDef As Byte = 64

    Public Const MBNumOfBlckMax As Byte = 255
    Public Const MBNumOfBlckMin As Byte = 1
    Public Const MBNumOfBlckDef As Byte = 1

    ''' <summary>For setting value MbWordOfBlock(xxx) register data max range.</summary>
    ''' <remarks></remarks>
    Public Const MBRegisterDataMax As UShort = 65535
    ''' <summary>For setting value MbWordOfBlock(xxx) register data min range.</summary>
    ''' <remarks></remarks>
    Public Const MBRegisterDataMin As UShort = 0

    Public Const MBRegisterDataDef As UShort = 0

    Public Const MBPollTimeMax As UShort = 10000 '10 s max
    Public Const MBPollTimeMin As UShort = 100 '100ms min
    Public Const MBPollTimeDef As UShort = 1000 '1 s default

    ''' <summary>
    ''' The default timeout equals its minimum, 1000 ms.
    ''' </summary>
    Public Const MBTimeOutMax As UShort = 10000
    Public Const MBTimeOutMin As UShort = 1000
    Public Const MBTimeOutDef As UShort = 1000

    Public Const RqstTryVal As Byte = 1
    ''' <summary>
    ''' These are standard Modbus function codes: 3 reads holding registers, 16 writes multiple
    ''' registers and 6 writes a single register.
    ''' </summary>
    Public Const RqstTypRdHldReg As Byte = 3
    Public Const RqstTypWrMulReg As Byte = 16
    Public Const RqstTypWrSingReg As Byte = 6

    ''' <summary>
    ''' Holding registers are numbered from 40001 by Modbus convention, so data address 0
    ''' corresponds to register 40001.
    ''' </summary>
    Public Const MBFirstRegister As Integer = 40001
    Public scanIntSerial As Integer


    Public MBRdRegBufIx As Integer = 0
    Public MBRdByteBufIx As Integer = 0
    ''' <summary>
    ''' The upper bound 1024*16-1 gives 16384 bytes, indexed 0 to 16383.
    ''' </summary>
    Public MBRdByteBuf(1024 * 16 - 1) As Byte
 
    Public form1Counter As Integer = 1

    ''' <summary>
    ''' This is False by default, so exceptions caught in forms such as LanguageForm stay silent
    ''' unless it is set.
    ''' </summary>
    Public ExpMsgEnable As Boolean = False


End Module
