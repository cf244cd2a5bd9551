' Hosts one child window per Modbus device on a shared serial port, polls the devices one per
' timer tick, decodes each reply's register bytes into scaled values for that window, and saves or
' restores the device set as semicolon-separated lines. A device is one index into parallel lists.
' AddDeviceWindow plus a SubRoutineOf* method fills them, or a SubRoutineOf*Load method per config
' line. A read runs Tmr_Poll_Tick, ReadHoldingRegister, ReadHoldingRegOnce and SendRequet, while
' MBSerPort_DataReceived feeds reply bytes to the handler and Tmr_TimeOut ends the wait. Request
' fields and buffers are shared, so they are set before each read.
Imports RAINBOW_MultiDev
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports System.IO.Ports
Imports System.IO
Imports System.Text
Imports ModBusHandleVB

Namespace Global.RAINBOW409_MultiDev
''' <summary>
''' Index i in every per-device list below describes the same device. Every add path appends to all
''' of them in step, so they must keep the same length and order for the index arithmetic in the
''' poll and save code to hold.
''' </summary>
Public Class MDIParent1

    ''' <summary>
    ''' Builds request frames into MBTxBuf and takes reply bytes one at a time. It exposes the
    ''' reply's function code in MBFuncErrValue and an error index in MBFuncErrCode, and the status
    ''' logic below reads both.
    ''' </summary>
    Public MBHandFunction As New ModBusHandle

    ''' <summary>
    ''' One port serves every device. Tmr_Poll_Tick closes it, repoints it with connSerialPort and
    ''' reopens it for each device in turn. WithEvents lets MBSerPort_DataReceived handle its
    ''' DataReceived event.
    ''' </summary>
    Public WithEvents MBSerPort As New SerialPort

    ''' <summary>
    ''' True only while CloseAllToolStripMenuItem_Click is closing the child windows. It is public
    ''' and returns to False once that loop ends.
    ''' </summary>
    Public amIclosingMyself As Boolean = False

    ''' <summary>
    ''' Per-port lists, parallel to each other, with one entry per distinct port name. Each entry
    ''' holds the baud rate index and scan interval of the first device added on that port. The save
    ''' routines take these values for every device on the port.
    ''' </summary>
    Public arrayComPort As New List(Of String)

    Public arrayBaudRate As New List(Of Integer)

    Public arrayScanInterval As New List(Of Integer)

    ''' <summary>
    ''' Current request parameters read by SendRequet and the read functions. They are overwritten
    ''' before each device's read, so they describe only the request in progress.
    ''' </summary>
    Public MBSlvAddrVar As Byte = MBSlvAddrDef

    Public MBDtAddrVar As UInt16 = MBDtAddrDef

    ''' <summary>
    ''' Starts at 100 words per block. SetMBVars and Tmr_Poll_Tick replace it per device.
    ''' </summary>
    Public MBWordOfBlckVar As Byte = System.Convert.ToByte("100")

    Public MBNumOfBlckVar As Byte = MBNumOfBlckDef

    Public MBPollTimeVar As UInt16 = MBPollTimeDef

    Public MBTimeOutVar As UInt16 = MBTimeOutDef

    ''' <summary>
    ''' Set True after each DataReceived event that drains the port without throwing.
    ''' </summary>
    Public DataReceivedSts As Boolean = False


    ''' <summary>
    ''' Last value returned by ModBusReceiveDataHandle. The wait loops treat 0 as still waiting and
    ''' 1 as a finished reply. ClrMBVars resets it to 0 before each request, so an earlier reply's
    ''' status is not seen as this one's.
    ''' </summary>
    Public MBDataStatus As Byte = 0D

    ''' <summary>
    ''' Value sent by a single-register write. Tmr_Poll_Tick loads it from the type 0 window's combo
    ''' box index.
    ''' </summary>
    Public MBRegisterDataVar As UInt16 = MBRegisterDataDef

    ''' <summary>
    ''' Milliseconds per character at the current port settings, rounded to a whole number by
    ''' Convert.ToUInt16. AddDeviceWindow sets it and SendRequet uses it.
    ''' </summary>
    Public OneByteTime As UInt16 = 0.0


    ''' <summary>
    ''' Expected time in milliseconds for a full block reply, computed in SendRequet from
    ''' OneByteTime.
    ''' </summary>
    Public AllRcvByteTime As UInt32 = 0D

    ''' <summary>
    ''' Receive, transmit and spare buffers of 257 bytes each, with bounds 0 to 256. Every reader in
    ''' this class takes register data in a reply from MBRxBuf(6) on.
    ''' </summary>
    Public MBRxBuf(0 To 256) As Byte

    Public MBTxBuf(0 To 256) As Byte

    Public MBWrBuf(0 To 256) As Byte

    ''' <summary>
    ''' Source registers and start offset for a write-multiple request built by SendRequet.
    ''' </summary>
    Public MBWrRegBuf(0 To 4096) As UInt16

    Public MBWrRegOffset As UInt16 = 0

    ''' <summary>
    ''' Message texts indexed by MBFuncErrCode when a reply reports a Modbus error.
    ''' </summary>
    Public MBErrCode(0 To 10) As String

    Public MBBlckReadErr(0 To 64) As String

    ''' <summary>
    ''' Gates every request: while it is False, the Once functions return status 0 without sending.
    ''' It turns True after a successful Open and False after a connection error in
    ''' WriteSingleRegister.
    ''' </summary>
    Public ConnectStatus As Boolean = False


    ''' <summary>
    ''' Returned by OKU_DK40 instead of a decoded array when decoding throws.
    ''' </summary>
    Public addArr As Double()

    ''' <summary>
    ''' Round-robin index into the device lists. Tmr_Poll_Tick increments it before reading, so
    ''' during the read the polled device sits at currentDevCnt - 1, and ReadHoldingRegister relies
    ''' on that for its status label.
    ''' </summary>
    Dim currentDevCnt As Integer = 0

    ''' <summary>
    ''' Per-device lists. The add paths append to them in dialog or file order. totalModBus holds
    ''' slave addresses. totalDeviceType holds a code from 0 to 3: 0 Display409, 1 DisplayDK40, 2
    ''' Display509, 3 DisplayDK30. totalBaudRate holds an index into connSerialPort's rate table.
    ''' </summary>
    Public totalCom As New List(Of String)

    Public totalModBus As New List(Of Byte)

    ''' <summary>
    ''' The ident of each device's window, appended by the SubRoutineOf* methods. The save routines
    ''' match a child window to its device by this value.
    ''' </summary>
    Public totalIdentlist As New List(Of Long)

    Public totalBaudRate As New List(Of Integer)

    Public totalScanInterval As New List(Of Integer)


    Public totalDeviceType As New List(Of Integer)

    Public totalDeviceName As New List(Of String)

    ''' <summary>
    ''' Consecutive failed reads per device, and whether the tenth failure in a row has been
    ''' reached. Tmr_Poll_Tick keeps both.
    ''' </summary>
    Public totalControlCounter As New List(Of Integer)

    Public totalControlBoolean As New List(Of Boolean)

    ''' <summary>
    ''' Menu items under Remove, Record and Edit, one of each per device. They are wired to the
    ''' window's Close, recordFunction and editDeviceFunction.
    ''' </summary>
    Public toolDeviceList As New List(Of ToolStripMenuItem)

    Public toolRecordDeviceList As New List(Of ToolStripMenuItem)

    Public toolEditDeviceList As New List(Of ToolStripMenuItem)

    ''' <summary>
    ''' The device windows stored as Object. Tmr_Poll_Tick casts each entry to the class its type
    ''' code names.
    ''' </summary>
    Public typeDeviceList As New List(Of Object)

    ''' <summary>
    ''' Named system mutex, shared by any process that opens the same name. Tmr_Poll_Tick holds it
    ''' around a device read, and the save routines hold it around a file write.
    ''' </summary>
    Public deleteLock As New System.Threading.Mutex(False, "deletelock")

    ''' <summary>
    ''' Set by Tmr_TimeOut_Tick1 and on exit. The wait loops in ReadHoldingRegOnce and
    ''' WriteSingleRegOnce stop when it turns True.
    ''' </summary>
    Public TimeOutFlag As Boolean = False


    ''' <summary>
    ''' Probe mode used by AddDeviceWindow. It allows three tries per block and stores the identity
    ''' word in tempDevType. It also skips the status label updates that index the device lists with
    ''' currentDevCnt.
    ''' </summary>
    Public readHold As Boolean = False

    ''' <summary>
    ''' Identity word from the last probe. AddDeviceWindow compares it with 409, 40 and 30.
    ''' </summary>
    Dim tempDevType As Integer

    ''' <summary>
    ''' Set True before AddDeviceWindow reopens the add dialog after a rejected device, and False
    ''' once a dialog is accepted.
    ''' </summary>
    Public addDeviceFormControl As Boolean = False

    Public editDeviceFormControl As Boolean = False

    ''' <summary>
    ''' Copies of the add dialog's choices. tempSlcDevice is the device type code that picks both
    ''' the probe and the window class.
    ''' </summary>
    Public tempSlcDevice As Integer

    Public tempModBus As Integer

    Public tempDeviceName As String

    Public tempScanInterval As Integer

    Public tempPort As Integer

    Public tempBaudRate As Integer


    Public editIndex As Integer

    ''' <summary>
    ''' Number of devices that have a window. The dialog path uses it as the new device's index and
    ''' increments it at the end of SubRoutineOf*. The file path increments it first and then uses
    ''' m_ChildFormNumber - 1.
    ''' </summary>
    Public m_ChildFormNumber As Integer

    ''' <summary>
    ''' Path of the startup config file written on exit. lastTimeRainbowDirectory holds the program
    ''' folder it sits in.
    ''' </summary>
    Public lastTimeRainbow As String

    Public lastTimeRainbowDirectory As String

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click

        LayoutMdi(MdiLayout.Cascade)

    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click

        LayoutMdi(MdiLayout.TileVertical)

    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click

        LayoutMdi(MdiLayout.TileHorizontal)

    End Sub

    ''' <summary>
    ''' Closes every device window, then enables or disables the Remove, Edit and Record menus from
    ''' the submenu items left afterwards.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click


        amIclosingMyself = True

        For Each ChildForm As Form In Me.MdiChildren

            ChildForm.Close()

        Next

        amIclosingMyself = False

        ' Runs after the loop, so the menu state reflects the submenus as the closes left them.
        removeDevControl()
        recordDevControl()

    End Sub

    ''' <summary>
    ''' Asks for confirmation. On Yes it writes the startup config when at least one device is
    ''' listed, then closes all windows and the port and stops polling. On No it cancels the close.
    ''' </summary>
    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim dialog As DialogResult
        dialog = MessageBox.Show("Are you sure you want to quit the application ?", _
        "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If dialog = DialogResult.Yes Then


            ' The Remove submenu's item count stands for the device count. With no items, no
            ' config is written and any earlier file stays as it is.
            If Me.RemoveDeviceToolStripMenuItem.DropDownItems.Count <> 0 Then

                Try
                    lastTimeRainbowDirectory = Application.StartupPath
                    lastTimeRainbow = lastTimeRainbowDirectory + "\lastRainbow+.cfg"
                    ' Polling is stopped and the mutex taken before the file is replaced. Both are
                    ' given back on success and in the inner catch below.
                    deleteLock.WaitOne()
                    Tmr_Poll.Enabled = False
                    Dim fsNew As FileStream = Nothing
                    Dim sw As StreamWriter = Nothing
                    Try
                        ' Delete first; FileMode.Create also truncates, so a shorter new file keeps
                        ' none of the old one's end.
                        If (System.IO.File.Exists(lastTimeRainbow)) Then
                            System.IO.File.Delete(lastTimeRainbow)
                        End If
                    Catch expp As Exception
                        MessageBox.Show(expp.Message)
                    End Try

                    Try


                        fsNew = New FileStream(lastTimeRainbow, _
                        FileMode.Create)
                        sw = New StreamWriter(fsNew, Encoding.UTF8)

                        Dim cnt, cnt3 As Integer
                        Dim deviceInterval, devModBus, devDeviceType As Integer
                        Dim devComport, devDeviceName As String
                        Dim iBaudRate As Integer

                        Dim controlIdent As Long

                        ' Writes one line per device in list order, so reloading rebuilds the
                        ' lists in the same order.
                        For cnt = 0 To totalCom.Count - 1

                            Dim lCount As Integer = 0

                            ' cnt3 ends at this device's port in the per-port lists, so the baud
                            ' index and interval come from that port entry, not from totalBaudRate
                            ' or totalScanInterval. Example: two devices on one port with
                            ' intervals 500 and 1000 are both saved with the first one's 500.
                            For cnt3 = 0 To arrayComPort.Count - 1
                                If arrayComPort(cnt3).Equals(totalCom(cnt)) Then
                                    Exit For

                                End If
                            Next
                            devComport = arrayComPort(cnt3)
                            iBaudRate = arrayBaudRate(cnt3)
                            devDeviceName = totalDeviceName(cnt)
                            deviceInterval = arrayScanInterval(cnt3)
                            devModBus = totalModBus(cnt)
                            devDeviceType = totalDeviceType(cnt)

                            ' Searches the open windows for the one whose ident matches this
                            ' device. A device with no matching window writes no line.
                            For Each ChildForm As Form In Me.MdiChildren
                                Dim foundflag As Boolean = False

                                controlIdent = -1L
                                Try
                                    ' Each branch casts to the matching window class to read its
                                    ' ident. controlIdent stays -1 for any other kind of child
                                    ' form, and -1 matches no device.
                                    If TypeOf ChildForm Is DisplayDK40 Then
                                        Dim tempv As DisplayDK40 = ChildForm
                                        controlIdent = tempv.ident
                                        Exit Try

                                    ElseIf TypeOf ChildForm Is DisplayDK30 Then
                                        Dim tempv2 As DisplayDK30 = ChildForm
                                        controlIdent = tempv2.ident
                                        Exit Try

                                    ElseIf TypeOf ChildForm Is Display409 Then
                                        Dim tempv As Display409 = ChildForm
                                        controlIdent = tempv.ident
                                        Exit Try

                                    ElseIf TypeOf ChildForm Is Display509 Then

                                        Dim tempv2 As Display509 = ChildForm
                                        controlIdent = tempv2.ident

                                    End If
                                Catch ex As Exception
                                    If ExpMsgEnable Then
                                        MessageBox.Show("MDI_FormClosing() --> " & vbCrLf & ex.Message, _
                                        "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End If

                                End Try

                                ' Field order 0 to 11 is what the loaders expect: port, baud
                                ' index, device name, interval, slave address, type code, caption,
                                ' left, top, height, width, window state.
                                If controlIdent = totalIdentlist(cnt) Then

                                    sw.WriteLine(devComport & _
                                        ";" & iBaudRate & _
                                        ";" & devDeviceName & _
                                        ";" & deviceInterval & _
                                        ";" & devModBus & _
                                        ";" & devDeviceType & _
                                        ";" & ChildForm.Text & _
                                        ";" & ChildForm.Left & _
                                        ";" & ChildForm.Top & _
                                        ";" & ChildForm.Size.Height & _
                                        ";" & ChildForm.Size.Width & _
                                        ";" & ChildForm.WindowState)
                                End If

                            Next

                        Next
                        ' The mutex is released and polling resumed here. The catch below does the
                        ' same if the write fails partway.
                        sw.Close()
                        fsNew.Close()
                        deleteLock.ReleaseMutex()
                        Tmr_Poll.Enabled = True


                    Catch expp As Exception
                        If Not IsNothing(sw) Then
                            sw.Close()
                            fsNew.Close()

                        End If
                        deleteLock.ReleaseMutex()
                        Tmr_Poll.Enabled = True
                        MessageBox.Show(expp.Message)

                    End Try

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If


            ' Runs after the save attempt, whatever its outcome. Setting TimeOutFlag to True ends
            ' any wait loop still pumping messages.
            Try

                CloseAllToolStripMenuItem.PerformClick()

                MBSerPort.Close()
                Tmr_Poll.Enabled = False
                TimeOutFlag = True

                ' With no background image, the stored image file is deleted. If the delete
                ' throws, for example while the file is in use, it is retried up to five times,
                ' 100 ms apart.
                If IsNothing(BackgroundImage) Then

                    For i2 As Integer = 1 To 5

                        Try
                            File.Delete(Application.StartupPath + "\\background.png")
                            Exit For
                        Catch ex As Exception
                            System.Threading.Thread.Sleep(100)
                        End Try

                    Next
                End If

            Catch exp As Exception

                MsgBox(exp.Message, MsgBoxStyle.Exclamation)

            End Try

        Else
            ' Answering No keeps the application open.
            e.Cancel = True

        End If


    End Sub
    ''' <summary>
    ''' Resets the handler's receive state, the reply status, both frame buffers and the reply's
    ''' function code before each request. Without this, the wait loop could take the previous reply
    ''' for the new one.
    ''' </summary>
    Public Sub ClrMBVars()

        MBHandFunction.SRStatus = 0
        MBDataStatus = 0

        Array.Clear(MBTxBuf, 0, MBTxBuf.Length)
        Array.Clear(MBRxBuf, 0, MBRxBuf.Length)

        MBHandFunction.MBFuncErrValue = 0

    End Sub

    ''' <summary>
    ''' Builds one request frame of the given type from the current MB*Var fields, clears the port's
    ''' buffers and writes the frame. Returns False for an unknown type or a failed write, and shows
    ''' the error in TSSLBL4 and a message box. Returns True once the frame is written.
    ''' </summary>
    Public Function SendRequet(ByVal RqstTyp As Byte) As Boolean

        Dim SndByteCnt As Byte = 0

        ' Each builder fills MBTxBuf and returns the frame length, which bounds the Write below.
        If RqstTyp = RqstTypRdHldReg Then

            SndByteCnt = MBHandFunction.MBReadHoldingRegister(MBSlvAddrVar, _
                                                                MBDtAddrVar, _
                                                                MBWordOfBlckVar, _
                                                                MBTxBuf)

        ElseIf RqstTyp = RqstTypWrMulReg Then

            SndByteCnt = MBHandFunction.MBWriteMultipleRegister(MBSlvAddrVar, _
                                                                  MBDtAddrVar, _
                                                                  MBWordOfBlckVar, _
                                                                  MBTxBuf, _
                                                                  MBWrRegBuf, _
                                                                  MBWrRegOffset)
        ElseIf RqstTyp = RqstTypWrSingReg Then

            SndByteCnt = MBHandFunction.MBWriteSingleRegister(MBSlvAddrVar, _
                                                                  MBDtAddrVar, _
                                                                  MBRegisterDataVar, _
                                                                  MBTxBuf)

        Else

            Return False

        End If

        Try

            ' Bytes left on the line from earlier traffic are dropped first, so the reply parser
            ' starts from this request's reply.
            MBSerPort.DiscardInBuffer()
            MBSerPort.DiscardOutBuffer()
            MBSerPort.Write(MBTxBuf, 0, SndByteCnt)

        Catch ex As Exception
            TSSLBL4.Text = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return False

        End Try

        ' Example: at 9600 baud with 8N1, OneByteTime is 1 ms, so 95 words give 1 * (95 * 2 + 6) =
        ' 196 ms and an interval of 206 ms. The callers then set their own interval before waiting
        ' for the reply.
        AllRcvByteTime = OneByteTime * (MBWordOfBlckVar * 2 + 6)
        Tmr_TimeOut.Interval = Convert.ToUInt32(AllRcvByteTime + 10)

        ''''     Waiting for Time Out     '''

        TimeOutFlag = False
        Tmr_TimeOut.Enabled = True

        While TimeOutFlag

            Application.DoEvents()

            Sleep(5)

        End While

        Return True

    End Function

    ''' <summary>
    ''' Sends one read request and waits until a reply is complete or Tmr_TimeOut fires after
    ''' MBTimeOutVar ms. Returns 0 when not connected, 1 for a reply with function code 3, and 2 for
    ''' a reply with 0x83, the Modbus exception form of that code. Returns 3 for a timeout with no
    ''' reply, 4 for anything else, and 0xFF if sending failed.
    ''' </summary>
    Public Function ReadHoldingRegOnce() As Byte
        Dim MBReadSts As Byte = 0
        Call ClrMBVars()

        If ConnectStatus = True Then

            Dim SendStatus As Boolean = SendRequet(RqstTypRdHldReg)

            If SendStatus = False Then
                Return &HFF
            End If

            Tmr_TimeOut.Interval = MBTimeOutVar
            TimeOutFlag = False
            Tmr_TimeOut.Enabled = True

            ' DoEvents lets the UI thread handle the timeout tick while the serial port's event
            ' thread fills MBRxBuf. The Sleep keeps the loop from running flat out.
            While Not TimeOutFlag And MBDataStatus = 0
                Application.DoEvents()
                Sleep(5)
            End While

            ' Any other combination gives 4, such as a finished reply with another function code.
            If MBHandFunction.MBFuncErrValue = &H3 And MBDataStatus = 1 Then

                MBReadSts = 1                        '''Read Holding Register OK   
            ElseIf MBHandFunction.MBFuncErrValue = &H83 And MBDataStatus = 1 Then

                MBReadSts = 2                       '''Modbus error

            ElseIf TimeOutFlag And MBDataStatus = 0 Then

                MBReadSts = 3                       '''Time Out, No response

            Else

                MBReadSts = 4                       '''Invalid Data

            End If
        Else
            MBReadSts = 0                           '''Device is not connected
        End If

        Return MBReadSts

    End Function

    ''' <summary>
    ''' Reads MBNumOfBlckVar consecutive blocks of MBWordOfBlckVar registers from MBDtAddrVar,
    ''' retrying each block, and appends each good block's bytes to MBRdByteBuf through Inıt_Data.
    ''' It also writes a status text to TSSLbl, which Tmr_Poll_Tick compares with "Data is Ok".
    ''' Returns 1 when every block is read, otherwise the first failing status. On return,
    ''' MBDtAddrVar holds the last block's address.
    ''' </summary>
    Public Function ReadHoldingRegister() As Byte

        Dim readRequest As Integer
        ' 5 is returned only when there is no block; an exception returns 4.
        Dim MBReadSts As Byte = &H5
        Dim RtyCnt, RqstTim As Byte
        Dim RqstCnt As Integer = 0
        Dim DevCnctSts As Boolean = True

        Dim MBReadSts2 As Byte = 0
        Dim errorMessage As String = ""

        Dim MBRegStaVal As UInt16 = 0

        ' Inıt_Data appends from MBRdByteBufIx, so resetting it here makes the first block land at
        ' byte 0 of the cleared buffer.
        MBRdRegBufIx = 0
        MBRdByteBufIx = 0


        Array.Clear(MBRdByteBuf, 0, MBRdByteBuf.Length)

        Try

            MBRegStaVal = MBDtAddrVar

            For readRequest = 1 To MBNumOfBlckVar

                ' Example: start 0, 120 words and 2 blocks give addresses 0 and 120.
                MBDtAddrVar = MBRegStaVal + (readRequest - 1) * MBWordOfBlckVar

                ' Normally RqstTryVal tries per block; in probe mode, three.
                RtyCnt = RqstTryVal                             '''Retry number of reading request

                If readHold = True Then

                    RtyCnt = 3

                End If

                RqstCnt = 0                                     '''Request number of reading
                RqstTim = 0

                DevCnctSts = True

                TSSLbl2.Text = ""
                TSSLbl3.Text = ""
                TSSLBL4.Text = ""

                If Not readHold Then
                    errorMessage = "Wait Response "
                    TSSLbl.Text = errorMessage

                End If

                ' The loop goes on while tries remain and the last status allows another try. It
                ' retries only on 2 (Modbus error) and 3 (timeout); 0, 1, 4 and 0xFF end it at
                ' once. Example with three tries and no reply: three timeouts, then status 3.
                While RtyCnt And DevCnctSts   '''Retry number and Device connection status control

                    MBReadSts2 = ReadHoldingRegOnce()
                    Application.DoEvents()
                    Sleep(10)

                    RtyCnt -= 1
                    RqstTim += 1

                    If MBReadSts2 = &H0 Or MBReadSts2 = &H1 Or MBReadSts2 = &H4 Or MBReadSts2 = &HFF Then

                        DevCnctSts = False

                    End If

                    ' Outside probe mode, the device name is taken at currentDevCnt - 1. That
                    ' index is valid only when this runs from Tmr_Poll_Tick after its increment.
                    If Not readHold Then
                        errorMessage = totalDeviceName(currentDevCnt - 1)
                        TSSLbl2.Text = errorMessage
                    End If

                End While

                ' Only the last attempt's status counts. Any failure returns at once and skips the
                ' remaining blocks.
                Select Case MBReadSts2

                    Case &H0                            '''Device is not connected
                        TSSLbl.Text = "Device Not Connected"
                        MBReadSts = 0
                        Return 0

                    Case &H1                            '''Data is OK

                        ' In probe mode, the single word just read is kept as the device's
                        ' identity.
                        If readHold Then

                            tempDevType = DeviceIdentity()

                        End If


                        errorMessage = "Data is Ok"
                        MBReadSts = 1

                        TSSLbl.Text = errorMessage

                        ' Appends this block's bytes to MBRdByteBuf, and the next block's bytes
                        ' follow them.
                        Inıt_Data(MBRdByteBuf)

                    Case &H2                            '''Modbus Error

                        errorMessage = "Modbus Error : " & MBErrCode(MBHandFunction.MBFuncErrCode)
                        MBReadSts = 2

                        TSSLbl.Text = errorMessage

                        Return 2

                    Case &H3                            '''Time Out, No Response

                        errorMessage = "No Response, Time Out"
                        MBReadSts = 3

                        TSSLbl.Text = errorMessage

                        Return 3

                    Case &HFF                           '''Connection Error

                        errorMessage = "Connection Error"
                        MBReadSts = &HFF

                        TSSLbl.Text = errorMessage

                        Return &HFF

                    Case Else                           '''Invalid Data

                        errorMessage = "Invalid Data"
                        MBReadSts = 4

                        TSSLbl.Text = errorMessage

                        Return 4

                End Select

            Next

        Catch ex As Exception
            ' Any exception, such as an index past a buffer, reports status 4.
            MBReadSts = 4
        End Try

        Return MBReadSts

    End Function

    ''' <summary>
    ''' Works like ReadHoldingRegOnce but for a single-register write of MBRegisterDataVar to
    ''' MBDtAddrVar. Function code 6 means success and 0x86 a Modbus error, and the return codes are
    ''' the same.
    ''' </summary>
    Public Function WriteSingleRegOnce() As Byte

        Dim MBWriteSts As Byte = 0
        Call ClrMBVars()

        If ConnectStatus = True Then

            Dim SendStatus As Boolean = SendRequet(RqstTypWrSingReg)

            If SendStatus = False Then
                Return &HFF
            End If

            Tmr_TimeOut.Interval = MBTimeOutVar
            TimeOutFlag = False
            Tmr_TimeOut.Enabled = True

            ' This wait has no Sleep, so it runs DoEvents continuously until a reply completes or
            ' the timeout fires.
            While Not TimeOutFlag And MBDataStatus = 0

                Application.DoEvents()

            End While

            If MBHandFunction.MBFuncErrValue = &H6 And MBDataStatus = 1 Then

                MBWriteSts = 1
            ElseIf MBHandFunction.MBFuncErrValue = &H86 And MBDataStatus = 1 Then

                MBWriteSts = 2                       '''Modbus error

            ElseIf TimeOutFlag And MBDataStatus = 0 Then

                MBWriteSts = 3                       '''Time Out, No response

            Else

                MBWriteSts = 4                       '''Invalid Data

            End If

        Else
            MBWriteSts = 0                           '''Device is not connected
        End If

        Return MBWriteSts

    End Function

    ''' <summary>
    ''' Retries WriteSingleRegOnce up to RqstTryVal times and stops early on 0, 1, 2 or 0xFF, so
    ''' only 3 and 4 are retried. Then it maps the last status. Only status 0 is shown to the user.
    ''' 0xFF also clears ConnectStatus, so later requests return 0 until a port open in one of the
    ''' add or load paths sets it again.
    ''' </summary>
    Public Function WriteSingleRegister() As Byte


        Dim MBWriteSts As Byte = 5
        Dim RtyCnt, RqstTim As Byte
        Dim RqstCnt As Integer = 0
        Dim DevCnctSts As Boolean = True

        Dim MBWriteSts2 As Byte = 0
        Dim errorMessage As String = ""

        RtyCnt = RqstTryVal

        RqstTim = 0
        RqstCnt = 0
        DevCnctSts = True

        While RtyCnt And DevCnctSts   '''Retry number and Device connection status control
            MBWriteSts2 = WriteSingleRegOnce()
            Application.DoEvents()

            RtyCnt -= 1
            RqstTim += 1

            If MBWriteSts2 = &H0 Or MBWriteSts2 = &H1 Or MBWriteSts2 = &H2 Or MBWriteSts2 = &HFF Then

                DevCnctSts = False

            End If

            errorMessage = " Request : " & RqstTim

        End While

        Select Case MBWriteSts2

            Case &H0                            '''Device is not connected

                MsgBox("Device Not Connected", MsgBoxStyle.Exclamation)
                MBWriteSts = 0
                Return 0

            Case &H1                            '''Data is OK


                errorMessage = "Write is Ok"
                MBWriteSts = 1

            Case &H2                            '''Modbus Error

                errorMessage = "Modbus Error : " & MBErrCode(MBHandFunction.MBFuncErrCode)
                MBWriteSts = 2

            Case &H3                            '''Time Out, No Response

                errorMessage = "No Response, Time Out"
                MBWriteSts = 3

                Return 3

            Case &HFF                           '''Connection Error

                errorMessage = "Connection Error"
                ConnectStatus = False
                MBWriteSts = &HFF

                Return &HFF

            Case Else                           '''Invalid Data

                errorMessage = "Invalid Data"
                MBWriteSts = 4

        End Select


        Return MBWriteSts

    End Function


    ''' <summary>
    ''' Decodes the Display409 register bytes, big-endian words from MBRxBuf(6) on, into 63 scaled
    ''' values in a 64-slot array, and slot 63 stays 0. Byte groups map in order to: 22 unsigned
    ''' words, 13 unsigned 32-bit, 8 signed 32-bit, 4 signed words, one word, 8 unsigned 32-bit, one
    ''' word, 4 unsigned 32-bit and two words. It reads up to byte 191.
    ''' </summary>
    Public Function Oku_DKG409(ByVal dataArr As Byte()) As Double()

        Dim deger(63) As Double
        Dim yazi As String
        Dim dtIndex As Integer = 0
        Dim btIndex As Integer = 0

        For btIndex = 0 To 42 Step 2

            deger(dtIndex) = ((dataArr(btIndex) * 256) + (dataArr(btIndex + 1)))

            deger(dtIndex) = deger(dtIndex) * 1.0#

            ' Slots 0 to 16 are divided by 100, and slots 17 to 21 stay whole. Example: bytes 01
            ' 2C give 300, stored as 3.00 in slot 0.
            If dtIndex < 17 Then deger(dtIndex) = deger(dtIndex) * 0.01

            dtIndex += 1

        Next

        ' These are unsigned 32-bit values with the low word first: b(i+2)*2^24 + b(i+3)*2^16 +
        ' b(i)*256 + b(i+1). Bytes 00 01 00 02 give 2*65536 + 1 = 131073.
        For btIndex = 44 To 92 Step 4

            Dim degerl As Long = dataArr(btIndex + 2) * 16777216L + dataArr(btIndex + 3) * 65536 + _
                dataArr(btIndex) * 256 + dataArr(btIndex + 1)

            deger(dtIndex) = degerl * 0.1
            dtIndex += 1

        Next

        ' Signed 32-bit values with the same word order as above. The hex text is parsed back with
        ' Convert.ToInt32, which reads eight hex digits as two's complement. Example: bytes FF FF
        ' FF FF give 4294967295, then text FFFFFFFF, then -1, stored as -0.1.
        For btIndex = 96 To 124 Step 4

            deger(dtIndex) = dataArr(btIndex) * Convert.ToUInt32(256)
            deger(dtIndex) += dataArr(btIndex + 1)
            deger(dtIndex) += dataArr(btIndex + 2) * Convert.ToUInt32(16777216)
            deger(dtIndex) += dataArr(btIndex + 3) * Convert.ToUInt32(65536)

            yazi = Hex(deger(dtIndex))
            deger(dtIndex) = Convert.ToInt32(yazi, 16)

            deger(dtIndex) = deger(dtIndex) * 0.1
            dtIndex += 1

        Next

        ' Slots 43 to 46 are signed 16-bit values in thousandths. Example: bytes FF 38 give 65336,
        ' then text FF38; Convert.ToInt16 gives -200, stored as -0.2.
        For btIndex = 128 To 134 Step 2
            deger(dtIndex) = dataArr(btIndex) * Convert.ToUInt16(256)
            deger(dtIndex) += dataArr(btIndex + 1)

            yazi = Hex(deger(dtIndex))
            deger(dtIndex) = Convert.ToInt16(yazi, 16)
            deger(dtIndex) = deger(dtIndex) * 0.001


            dtIndex += 1
        Next

        ' Slot 47 is the word at bytes 136 and 137, in hundredths.
        deger(dtIndex) = dataArr(136) * 256 + dataArr(137)
        deger(dtIndex) = deger(dtIndex) * 0.01

        dtIndex += 1

        ' Unsigned 32-bit values with the low word first in slots 48 to 55. Only btIndex 138 to
        ' 150 (slots 48 to 51) are scaled by 0.1, and slots 52 to 55 stay whole.
        For btIndex = 138 To 166 Step 4

            deger(dtIndex) = dataArr(btIndex + 2) * 16777216L + dataArr(btIndex + 3) * 65536 + _
            dataArr(btIndex) * 256 + dataArr(btIndex + 1)

            If btIndex < 154 Then deger(dtIndex) = deger(dtIndex) * 0.1

            dtIndex += 1

        Next


        ' The last group above used bytes up to 169, so this word at 170 and 171 is slot 56, in
        ' hundredths.
        deger(dtIndex) = (dataArr(170) * 256 + dataArr(171)) * 0.01

        dtIndex += 1

        For btIndex = 172 To 184 Step 4

            deger(dtIndex) = dataArr(btIndex + 2) * 16777216L + dataArr(btIndex + 3) * 65536 + _
            dataArr(btIndex) * 256 + dataArr(btIndex + 1)

            deger(dtIndex) = deger(dtIndex) * 0.1

            dtIndex += 1

        Next


        ' Bytes 186 and 187 were read by the last group; slot 61 is a whole word and slot 62 is in
        ' hundredths.
        deger(dtIndex) = dataArr(188) * 256 + dataArr(189)
        dtIndex += 1

        deger(dtIndex) = dataArr(190) * 256 + dataArr(191)
        deger(dtIndex) = deger(dtIndex) * 0.01
        dtIndex += 1

        Return deger

    End Function

    ''' <summary>
    ''' Decodes the DisplayDK40 bytes gathered in MBRdByteBuf from two 120-word blocks into 33
    ''' values, filling slots 0 to 32. The early slots follow byte order, and from slot 23 on values
    ''' come from scattered byte offsets. Any exception returns addArr instead of a partial array.
    ''' </summary>
    Public Function OKU_DK40(ByVal dataArr As Byte()) As Double()

        Dim dtIndex As Integer = 0

        Try

            Dim deger(32) As Double
            Dim yazi As String

            Dim btIndex As Integer = dtIndex
            Dim btIndex2 As Integer = 0


            ' Eight unsigned words from bytes 0 to 15, with slots 0 and 7 in tenths. The loop
            ' variable b only counts the passes, while btIndex2 walks the bytes.
            For b As Integer = 0 To 14 Step 2

                deger(dtIndex) = dataArr(btIndex2) * 256 + dataArr(btIndex2 + 1)
                If dtIndex = 0 Or dtIndex = 7 Then
                    deger(dtIndex) = deger(dtIndex) * 0.1
                End If
                dtIndex += 1
                btIndex2 += 2
            Next

            ' Slots 8 to 10 are signed 16-bit, read through hex text the same way as in
            ' Oku_DKG409.
            For b As Integer = 16 To 20 Step 2
                deger(dtIndex) = (dataArr(b) * Convert.ToUInt16(256)) + dataArr(b + 1)
                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToInt16(yazi, 16)
                dtIndex += 1

            Next

            deger(dtIndex) = dataArr(22) * 256 + dataArr(23)
            deger(dtIndex) = deger(dtIndex) * 0.1
            dtIndex += 1

            ' Slots 12 to 16 are signed 32-bit with the low word first, in tenths.
            For z As Integer = 24 To 40 Step 4

                deger(dtIndex) = dataArr(z) * Convert.ToUInt32(256)
                deger(dtIndex) += dataArr(z + 1)
                deger(dtIndex) += dataArr(z + 2) * Convert.ToUInt32(16777216)
                deger(dtIndex) += dataArr(z + 3) * Convert.ToUInt32(65536)

                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToInt32(yazi, 16)

                deger(dtIndex) = deger(dtIndex) * 0.1
                dtIndex += 1

            Next

            ' Slots 17 to 19 are unsigned 32-bit with the low word first, in tenths.
            ' Convert.ToUInt32 keeps values above 2147483647 positive, so bytes FF FF FF FF stay
            ' 4294967295 before scaling.
            For z As Integer = 44 To 52 Step 4

                deger(dtIndex) = Math.Round(dataArr(z + 2) * Convert.ToUInt32(16777216) + dataArr(z + 3) * Convert.ToUInt32(65536) + _
                    dataArr(z + 0) * Convert.ToUInt32(256) + dataArr(z + 1))
                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToUInt32(yazi, 16)
                deger(dtIndex) = deger(dtIndex) * 0.1
                dtIndex += 1

            Next

            ' Bytes 56 to 63 are not read. Slots 20 to 22 are whole words from bytes 64 to 69.
            deger(dtIndex) = dataArr(64) * 256 + dataArr(65)
            dtIndex += 1

            deger(dtIndex) = dataArr(66) * 256 + dataArr(67)
            dtIndex += 1

            deger(dtIndex) = dataArr(68) * 256 + dataArr(69)
            dtIndex += 1

            ' Slot 23 takes bytes 264 and slot 24 takes bytes 262, so slot order differs from byte
            ' order here.
            deger(dtIndex) = dataArr(264) * 256 + dataArr(265) ''''Active Power Set Value, P0 
            deger(dtIndex) = deger(dtIndex) * 0.1
            dtIndex += 1

            deger(dtIndex) = dataArr(262) * 256 + dataArr(263) ''''Reactive Power Set Value, Q0
            deger(dtIndex) = deger(dtIndex) * 0.1
            dtIndex += 1

            deger(dtIndex) = dataArr(384) * 256 + dataArr(385) ''''Active and Reactive Power Control Mode
            dtIndex += 1

            ' Slots 26 to 32 take words from bytes 128, 124, 126, 434, 346, 408 and 288, in that
            ' order. Only slot 26 is scaled.
            deger(dtIndex) = dataArr(128) * 256 + dataArr(129)
            deger(dtIndex) = deger(dtIndex) * 0.1
            dtIndex += 1
            deger(dtIndex) = dataArr(124) * 256 + dataArr(125)
            dtIndex += 1
            deger(dtIndex) = dataArr(126) * 256 + dataArr(127)
            dtIndex += 1
            deger(dtIndex) = dataArr(434) * 256 + dataArr(435)
            dtIndex += 1
            deger(dtIndex) = dataArr(346) * 256 + dataArr(347)
            dtIndex += 1
            deger(dtIndex) = dataArr(408) * 256 + dataArr(409)
            dtIndex += 1
            deger(dtIndex) = dataArr(288) * 256 + dataArr(289)
            dtIndex += 1


            Return deger
        Catch ex As Exception

            Return addArr
        End Try

    End Function

    ''' <summary>
    ''' Decodes the 128 bytes that Tmr_Poll_Tick gathers from four 16-register reads into 23 values
    ''' in a 64-slot array. Bytes 18 to 23 and several later ranges are skipped, and the last value
    ''' is the single byte 123.
    ''' </summary>
    Public Function Oku_DKG509(ByVal dataArr As Byte()) As Double()

        Dim deger(63) As Double
        Dim dtIndex As Integer = 0
        Dim btIndex As Integer = 0

        ' Slots 0 to 8 are unsigned words from bytes 0 to 17. Multiplying by 1.0 leaves them
        ' unchanged.
        For b As Integer = 0 To 16 Step 2

            deger(dtIndex) = ((dataArr(btIndex) * 256) + (dataArr(btIndex + 1)))
            deger(dtIndex) = deger(dtIndex) * 1.0#

            dtIndex += 1
            btIndex += 2

        Next

        btIndex = 24

        ' Slots 9 to 16 come from bytes 24 to 39; ds only counts the eight passes.
        For ds As Integer = 12 To 19

            deger(dtIndex) = ((dataArr(btIndex) * 256) + (dataArr(btIndex + 1)))
            If btIndex > 34 Then
                deger(dtIndex) = deger(dtIndex) \ 1
            End If

            dtIndex += 1
            btIndex += 2

        Next

        ' Slot 17 is the word at bytes 84 and 85 times 10. Slot 18 is the word at 86 and 87
        ' divided by 10 with integer division, so 1234 gives 123.
        deger(dtIndex) = (dataArr(84) * 256 + dataArr(85))
        deger(dtIndex) = deger(dtIndex) * 10.0#
        dtIndex += 1

        deger(dtIndex) = (dataArr(86) * 256 + dataArr(87))
        deger(dtIndex) = deger(dtIndex) \ 10
        dtIndex += 1

        deger(dtIndex) = dataArr(88) * 256 + dataArr(89)
        dtIndex += 1

        deger(dtIndex) = dataArr(90) * 256 + dataArr(91)
        dtIndex += 1

        ' Bytes 92 and 93 are skipped. Slot 21 is bytes 94 and 95 divided by 10 the same way, and
        ' slot 22 is the single byte 123.
        deger(dtIndex) = dataArr(94) * 256 + dataArr(95)
        deger(dtIndex) = deger(dtIndex) \ 10
        dtIndex += 1

        deger(dtIndex) = dataArr(123)

        Return deger

    End Function

    ''' <summary>
    ''' Decodes the 64-register DisplayDK30 block from MBRdByteBuf into 30 values in a 33-slot
    ''' array. It uses the same word forms as the other decoders: unsigned and signed 16-bit, signed
    ''' and unsigned 32-bit with the low word first, some in tenths. On an exception it can show a
    ''' message, and it returns the slots filled so far with the rest left 0.
    ''' </summary>
    Public Function OKU_DK30(ByVal dataArr As Byte()) As Double()

        Dim dtIndex As Integer = 0
        Dim deger(32) As Double
        Dim yazi As String


        Dim btIndex As Integer = 0


        Try

            deger(dtIndex) = (dataArr(btIndex) * 256) + dataArr(btIndex + 1)
            dtIndex += 1

            ' Slots 1 and 2 are in tenths, and slots 3 and 4 are signed 16-bit.
            For btIndex = 2 To 4 Step 2
                deger(dtIndex) = (dataArr(btIndex) * 256) + dataArr(btIndex + 1)
                deger(dtIndex) = deger(dtIndex) * 0.1
                dtIndex += 1
            Next
            For btIndex = 6 To 8 Step 2
                deger(dtIndex) = (dataArr(btIndex) * Convert.ToUInt16(256)) + dataArr(btIndex + 1)
                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToInt16(yazi, 16)
                dtIndex += 1
            Next

            ' Slot 5 is a whole word, slot 6 is signed and slot 7 is in tenths.
            deger(dtIndex) = dataArr(10) * 256 + dataArr(11)
            dtIndex += 1

            deger(dtIndex) = (dataArr(12) * Convert.ToUInt16(256)) + dataArr(13)
            yazi = Hex(deger(dtIndex))
            deger(dtIndex) = Convert.ToInt16(yazi, 16)
            dtIndex += 1

            deger(dtIndex) = dataArr(14) * 256 + dataArr(15)
            deger(dtIndex) = deger(dtIndex) * 0.1
            dtIndex += 1

            ' Slots 8 to 14 are whole words from bytes 16 to 29. Slots 15 and 16 are tenths from
            ' bytes 30 to 33.
            For btIndex = 16 To 28 Step 2
                deger(dtIndex) = dataArr(btIndex) * 256 + dataArr(btIndex + 1)
                dtIndex += 1
            Next

            For btIndex = 30 To 32 Step 2
                deger(dtIndex) = dataArr(btIndex) * 256 + dataArr(btIndex + 1)
                deger(dtIndex) = deger(dtIndex) * 0.1
                dtIndex += 1
            Next

            ' Slots 17 to 21 are signed 32-bit values in tenths from bytes 34 to 53.
            For btIndex = 34 To 50 Step 4
                deger(dtIndex) = dataArr(btIndex) * Convert.ToUInt32(256)
                deger(dtIndex) += dataArr(btIndex + 1)
                deger(dtIndex) += dataArr(btIndex + 2) * Convert.ToUInt32(16777216)
                deger(dtIndex) += dataArr(btIndex + 3) * Convert.ToUInt32(65536)

                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToInt32(yazi, 16)

                deger(dtIndex) = deger(dtIndex) * 0.1
                dtIndex += 1

            Next

            ' Bytes 54 to 65 give unsigned 32-bit tenths in slots 22 to 24, and bytes 66 to 73
            ' give unsigned 32-bit whole values in slots 25 and 26. Bytes 74 to 79 give whole
            ' words in slots 27 to 29.
            For btIndex = 54 To 62 Step 4

                deger(dtIndex) = Math.Round(dataArr(btIndex + 2) * Convert.ToUInt32(16777216) + dataArr(btIndex + 3) * Convert.ToUInt32(65536) + _
                    dataArr(btIndex + 0) * Convert.ToUInt32(256) + dataArr(btIndex + 1))
                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToUInt32(yazi, 16)
                deger(dtIndex) = deger(dtIndex) * 0.1
                dtIndex += 1

            Next

            For btIndex = 66 To 70 Step 4

                deger(dtIndex) = Math.Round(dataArr(btIndex + 2) * Convert.ToUInt32(16777216) + dataArr(btIndex + 3) * Convert.ToUInt32(65536) + _
                    dataArr(btIndex + 0) * Convert.ToUInt32(256) + dataArr(btIndex + 1))
                yazi = Hex(deger(dtIndex))
                deger(dtIndex) = Convert.ToUInt32(yazi, 16)
                dtIndex += 1

            Next

            For btIndex = 74 To 78 Step 2
                deger(dtIndex) = dataArr(btIndex) * 256 + dataArr(btIndex + 1)
                dtIndex += 1
            Next

        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("OKU_DK30() -->" & vbCrLf & ex.Message, _
                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

        Return deger

    End Function

    ''' <summary>
    ''' Raised on a worker thread of the serial port. Feeds every waiting byte to the Modbus
    ''' handler, which assembles the reply in MBRxBuf. The wait loops see the status returned for
    ''' the last byte fed. Exceptions are swallowed and leave MBDataStatus as it was.
    ''' </summary>
    Public Sub MBSerPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles MBSerPort.DataReceived
        Try
            While MBSerPort.BytesToRead > 0
                MBDataStatus = MBHandFunction.ModBusReceiveDataHandle(CType(MBSerPort.ReadByte, Byte), MBRxBuf, MBSlvAddrVar)
            End While
            DataReceivedSts = True
        Catch exp As Exception
            Dim str As String = exp.Message
        End Try

    End Sub
    ''' <summary>
    ''' Restores the background image. Then it either rebuilds every device from the startup config
    ''' file and starts polling, or, with no file, sets port defaults and opens the add dialog.
    ''' Errors in either part are swallowed.
    ''' </summary>
    Private Sub MDIParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try

            If System.IO.File.Exists(Application.StartupPath + "\\background.png") Then
                Me.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch
                ' The Bitmap copy lets both Using blocks close the file, so the image file can
                ' later be replaced or deleted.
                Using fs As New FileStream(Application.StartupPath + "\\background.png", FileMode.Open, FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                    Me.BackgroundImage = New System.Drawing.Bitmap(img)
                End Using
            End If

        Catch exp As Exception
            Dim strext As String = exp.Message
        End Try


        Try


            If System.IO.File.Exists(Application.StartupPath + "\lastRainbow+.cfg") Then
                Dim fs As FileStream = Nothing
                Dim sr As StreamReader = Nothing

                Try

                    fs = New FileStream(Application.StartupPath + "\lastRainbow+.cfg", FileMode.Open, FileAccess.Read)
                    sr = New StreamReader(fs, Encoding.UTF8)

                    Dim line As String = ""
                    line = sr.ReadLine()


                    ' A blank line ends the read, because VB compares an empty string equal to
                    ' Nothing. Fields 0 to 5 are required and 6 to 11 optional. The counter goes
                    ' up first, so this device's index is m_ChildFormNumber - 1.
                    While Not line = Nothing
                        Dim pieces() As String = line.Trim().Split(";"c)
                        m_ChildFormNumber = m_ChildFormNumber + 1


                        ' Per-port values come from the first line that names the port. Fields 1,
                        ' 3, 4 and 5 convert implicitly to numbers, so a non-numeric field throws
                        ' and ends the read in the catch below.
                        If Not arrayComPort.Contains(pieces(0)) Then
                            arrayComPort.Add(pieces(0))
                            arrayBaudRate.Add(pieces(1))

                            arrayScanInterval.Add(pieces(3))

                        End If

                        totalBaudRate.Add(pieces(1))
                        totalDeviceName.Add(pieces(2))
                        totalCom.Add(pieces(0))
                        totalModBus.Add(pieces(4))
                        totalDeviceType.Add(pieces(5))

                        totalScanInterval.Add(pieces(3))


                        ' The poll interval is taken from the first device's interval.
                        If m_ChildFormNumber = 1 Then
                            Tmr_Poll.Interval = totalScanInterval(m_ChildFormNumber - 1)

                        End If

                        ' The port opens on the first listed port to set ConnectStatus.
                        ' Tmr_Poll_Tick later repoints it for each device.
                        If Not MBSerPort.IsOpen Then

                            Try

                                MBSerPort.PortName = pieces(0)

                                MBSerPort.Open()

                                ConnectStatus = True

                            Catch expp As Exception

                                TSSLBL4.Text = expp.Message

                            End Try

                        End If

                        ' The type code picks the window class: 0 Display409, 1 DisplayDK40, 2
                        ' Display509, 3 DisplayDK30. Any other code adds list entries but no
                        ' window.
                        If totalDeviceType(m_ChildFormNumber - 1) = 0 Then

                            SubRoutineOf409Load(pieces)

                        ElseIf totalDeviceType(m_ChildFormNumber - 1) = 1 Then

                            SubRoutineOfDK40Load(pieces)

                        ElseIf totalDeviceType(m_ChildFormNumber - 1) = 2 Then

                            SubRoutineOf509Load(pieces)

                        ElseIf totalDeviceType(m_ChildFormNumber - 1) = 3 Then

                            SubRoutineOfDK30Load(pieces)

                        End If

                        line = sr.ReadLine()


                    End While

                    sr.Close()
                    fs.Close()


                Catch ex As Exception
                    If Not IsNothing(sr) Then
                        sr.Close()
                        fs.Close()
                    End If
                End Try

                ' Menus are re-evaluated and polling started even if reading failed partway, using
                ' whatever devices were built.
                removeDevControl()
                recordDevControl()
                If Not Tmr_Poll.Enabled Then
                    Tmr_Poll.Enabled = True
                End If


            Else
                TSSLbl.Text = "Device Not Connected"
                RemoveDeviceToolStripMenuItem.Enabled = False
                RecordDeviceToolStripMenuItem.Enabled = False
                EditConfigurationToolStripMenuItem.Enabled = False

                ' With no config file, the port gets 8 data bits, no parity, one stop bit, and DTR
                ' and RTS on. Polling starts after the add dialog returns.
                MBSerPort.DataBits = 8
                MBSerPort.StopBits = StopBits.One
                MBSerPort.Parity = Parity.None
                MBSerPort.DtrEnable = True
                MBSerPort.RtsEnable = True
                MBSerPort.ReceivedBytesThreshold = RcvBytesThr

                Tmr_Poll.Interval = MBPollTimeVar


                AddDeviceToolStripMenuItem1.PerformClick()
                Tmr_Poll.Enabled = True
            End If

        Catch ex As Exception
        End Try


    End Sub


    ''' <summary>
    ''' Shows the add dialog. On OK it appends the new device to the lists, opens the port on the
    ''' chosen port and probes the device's identity. Depending on the result and the user's answer,
    ''' it creates the window or removes the entries again and reopens the dialog. Polling is
    ''' stopped during the probe and re-enabled at the end.
    ''' </summary>
    Public Sub AddDeviceWindow()

        Dim form1 As Form1
        Dim retunval As DialogResult = DialogResult.No
        form1 = New Form1
        retunval = form1.ShowDialog()
        Dim sts As Byte

        If retunval = Windows.Forms.DialogResult.OK Then

            Tmr_Poll.Enabled = False

            addDeviceFormControl = False
            ' tempSlcDevice is the type code from 0 to 3 that chooses the probe below and the
            ' window class.
            tempSlcDevice = FindValue_SlcDevice(form1.ComboBox_SlcDevice.SelectedIndex, Global.RAINBOW_MultiDev.My.Settings.SoftOwner)
            tempModBus = form1.NumericUpDown1.Value
            tempDeviceName = form1.TextBox_ConnName.Text

            tempScanInterval = form1.ComboBox1_Interval.SelectedIndex

            tempPort = form1.ComboBox_Comport.SelectedIndex
            tempBaudRate = form1.ComboBox_BaudRate.SelectedIndex
            MBSerPort.BaudRate = CType(form1.ComboBox_BaudRate.SelectedItem, Integer)
            ' The per-port and per-device lists store the baud list index and the interval text
            ' converted to Integer, so the save code and connSerialPort see an index, for example
            ' 4 for 9600.
            If Not arrayComPort.Contains(CType(form1.ComboBox_Comport.SelectedItem, String)) Then
                arrayComPort.Add(CType(form1.ComboBox_Comport.SelectedItem, String))
                arrayBaudRate.Add(form1.ComboBox_BaudRate.SelectedIndex)
                arrayScanInterval.Add(form1.ComboBox1_Interval.Text)
            End If


            totalBaudRate.Add(form1.ComboBox_BaudRate.SelectedIndex)
            totalDeviceType.Add(tempSlcDevice)
            totalDeviceName.Add(form1.TextBox_ConnName.Text)
            totalCom.Add(CType(form1.ComboBox_Comport.SelectedItem, String))
            totalModBus.Add(form1.NumericUpDown1.Value)

            totalScanInterval.Add(form1.ComboBox1_Interval.Text)

            ' Example: 8 data bits, StopBits.One (1), Parity.None (0) and one more bit make 10
            ' bits. At 9600 baud, 10000 / 9600 rounds to 1 ms; at 1200 baud, 8.33 rounds to 8 ms.
            OneByteTime = Convert.ToUInt16((1000D * CDbl(MBSerPort.DataBits + CInt(MBSerPort.StopBits) + CInt(MBSerPort.Parity) + 1)) / CDbl(MBSerPort.BaudRate))


            ' Only the first device sets the poll interval.
            If m_ChildFormNumber = 0 Then
                Tmr_Poll.Interval = totalScanInterval(m_ChildFormNumber)
            End If


            ' The probe must run on the chosen port, so a port that polling left open on another
            ' device's port is closed and reopened on this one.
            If Not MBSerPort.IsOpen Or MBSerPort.PortName <> CType(form1.ComboBox_Comport.SelectedItem, String) Then

                Try
                    ' Close does nothing on a port that is not open, so both cases of the test
                    ' above pass through here.
                    MBSerPort.Close()
                    MBSerPort.PortName = CType(form1.ComboBox_Comport.SelectedItem, String)

                    MBSerPort.Open()

                    ConnectStatus = True
                    TSSLbl2.Text = ""
                    TSSLbl3.Text = ""
                    TSSLbl.Text = "Connection OK"

                Catch ex As Exception
                    TSSLBL4.Text = ex.Message
                End Try


            End If

            ' The probe reads one register from the new device's slave address, at index
            ' m_ChildFormNumber, the entry just appended. DeviceIdentity turns the reply into
            ' tempDevType. Type 2 is not probed.
            readHold = True
            MBSlvAddrVar = totalModBus(m_ChildFormNumber)
            MBWordOfBlckVar = 1
            Select Case tempSlcDevice

                Case 0
                    SetMBVars(94, 1, 1)
                    sts = ReadHoldingRegister()
                    MBWordOfBlckVar = 95
                Case 1
                    SetMBVars(266, 1, 1)
                    sts = ReadHoldingRegister()
                Case 3
                    SetMBVars(266, 1, 1)
                    sts = ReadHoldingRegister()

            End Select

            ' The probe's address is not kept for later reads, and readHold returns to normal
            ' mode.
            MBDtAddrVar = 0
            readHold = False
            ' Type 2 gets its window without checking any probe result.
            If tempSlcDevice = 2 Then

                SubRoutineOf509()

            ElseIf sts = &H0 Or sts = &H2 Or sts = &H3 Or sts = &H4 Or sts = &HFF Then

                ' Any failure status asks the user. Yes builds the window by type. No removes the
                ' just-appended entries and reopens the dialog, which runs AddDeviceWindow again
                ' inside this call.
                Dim retunval2 As DialogResult = MessageBox.Show("Selected Device is Not Responding.Do you want to continue?", _
                "RAINBOW+", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If retunval2 = DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 0 Then

                    SubRoutineOf409()

                ElseIf retunval2 = DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 1 Then

                    SubRoutineOfDK40()

                ElseIf retunval2 = DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 3 Then

                    SubRoutineOfDK30()

                ElseIf retunval2 = DialogResult.No Then

                    RemoveFromList()
                    Tmr_Poll.Enabled = True
                    addDeviceFormControl = True
                    AddDeviceToolStripMenuItem1.PerformClick()

                End If
            ElseIf sts = &H1 And totalDeviceType(m_ChildFormNumber) = 0 Then

                ' The identity word must be 409 (bytes 01 99) to build the window at once; any
                ' other value asks the user first.
                If tempDevType = 409 Then

                    TSSLbl3.Text = "DKM-409"

                    SubRoutineOf409()

                Else

                    Dim retunval2 As DialogResult = MessageBox.Show("Device Firmware may be old or Connected device is not DKM-409." & _
                                                                   " Are you sure to continue?", "RAINBOW+", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If retunval2 = DialogResult.Yes Then

                        TSSLbl3.Text = "DKM-409"
                        SubRoutineOf409()


                    ElseIf retunval2 = DialogResult.No Then
                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()


                    End If


                End If

            ElseIf sts = &H1 And totalDeviceType(m_ChildFormNumber) = 1 Then

                ' 40 (bytes 00 28) confirms type 1 here, and 30 (bytes 00 1E) confirms type 3
                ' below.
                If tempDevType = 40 Then

                    TSSLbl3.Text = DK40UnitName

                    SubRoutineOfDK40()

                Else

                    Dim retunval2 As DialogResult = MessageBox.Show("Connected device is not " & DK40UnitName & ". Are you sure to continue?", _
                    "RAINBOW+", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If retunval2 = DialogResult.Yes Then

                        SubRoutineOfDK40()

                    Else

                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()

                    End If

                End If

            ElseIf sts = &H1 And totalDeviceType(m_ChildFormNumber) = 3 Then

                If tempDevType = 30 Then

                    TSSLbl3.Text = DK30UnitName
                    SubRoutineOfDK30()

                Else

                    Dim retunval2 As DialogResult = MessageBox.Show("Connected device is not " & DK30UnitName & " Are you sure to continue?", _
                    "RAINBOW+", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If retunval2 = DialogResult.Yes Then

                        SubRoutineOfDK30()

                    Else

                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()

                    End If

                End If

            End If

            ' Polling resumes here even after a nested dialog call has already enabled it.
            If Not Tmr_Poll.Enabled Then
                Tmr_Poll.Enabled = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' Names of the serial ports present now. Tmr_Poll_Tick checks each device's port against this
    ''' list on every tick.
    ''' </summary>
    Public Function GetPortAdlar() As String()

        Return SerialPort.GetPortNames()

    End Function

    ''' <summary>
    ''' Polls one device per tick in list order. It checks the device's port is present, repoints
    ''' and reopens the shared port, and picks the slave address and block size by type. It then
    ''' reads, after any pending write for type 0, and passes the decoded values to the device's
    ''' window. A device whose port is missing or fails to open is skipped until the next round.
    ''' </summary>
    Public Sub Tmr_Poll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_Poll.Tick

        Dim Sts As Byte
        If m_ChildFormNumber = 0 Then
            Return
        End If

        ' Wraps the index back to the first device at the end of a round.
        If currentDevCnt >= totalCom.Count Then
            currentDevCnt = 0
        End If
        TSSLbl2.Text = totalDeviceName(currentDevCnt)

        Dim portList As String() = GetPortAdlar()

        ' The port must be among the system's current ports, or the device is skipped in the else
        ' branch below.
        If portList.Contains(totalCom(currentDevCnt)) Then

            ' The port is closed first because connSerialPort changes PortName, and a SerialPort
            ' refuses that while open.
            If MBSerPort.IsOpen Then
                Try

                    MBSerPort.Close()

                Catch ex As Exception

                    TSSLBL4.Text = ex.Message

                    currentDevCnt = currentDevCnt + 1
                    Return

                End Try
            End If

            ' Applies this device's port name and baud index from the per-device lists.
            connSerialPort()
            Try
                MBSerPort.Open()
            Catch exp As Exception
                TSSLbl.Text = ""
                TSSLBL4.Text = exp.Message
                MBSerPort.Close()
                MBSerPort.Dispose()
                currentDevCnt = currentDevCnt + 1
                Return
            End Try
            ' The mutex is held for the read; the normal end and the catch release it.
            Try
                deleteLock.WaitOne()

                ' Block size per type: 95 words for 0, 64 for 1, 16 otherwise. Types 0, 1 and 3
                ' are set again by SetMBVars below.
                Try

                    MBSlvAddrVar = totalModBus(currentDevCnt)
                    If totalDeviceType(currentDevCnt) = 0 Then
                        MBWordOfBlckVar = 95

                    ElseIf totalDeviceType(currentDevCnt) = 1 Then

                        MBWordOfBlckVar = 64

                    Else


                        MBWordOfBlckVar = 16

                    End If
                Catch exc As Exception
                    ' If the index went past the lists, polling restarts at device 0 with its
                    ' address and block size.
                    currentDevCnt = 0
                    If totalDeviceType(currentDevCnt) = 0 Then
                        MBWordOfBlckVar = 95

                    ElseIf totalDeviceType(currentDevCnt) = 1 Then

                        MBWordOfBlckVar = 64

                    Else


                        MBWordOfBlckVar = 16

                    End If
                    MBSlvAddrVar = totalModBus(currentDevCnt)
                End Try


                ' From here on the polled device is at currentDevCnt - 1, which
                ' ReadHoldingRegister also uses for its label.
                currentDevCnt = currentDevCnt + 1

                Try

                    If Not MBSerPort.IsOpen Then
                        MBSerPort.Open()
                    End If

                Catch exp As Exception
                    TSSLBL4.Text = exp.Message
                    MBSerPort.Close()
                    MBSerPort.Dispose()
                    Return
                End Try

                ' Polling stops during the read because ReadHoldingRegister pumps messages with
                ' DoEvents, which could otherwise run this handler again mid-read. Each type
                ' branch re-enables it.
                Tmr_Poll.Enabled = False

                If totalDeviceType(currentDevCnt - 1) = 0 Then
                    Dim device409 As Display409

                    device409 = typeDeviceList(currentDevCnt - 1)

                    ' A pending write from the window goes out before this tick's read. The
                    ' register value sent is the combo box's selected index. Both start at
                    ' register 0 with one block, whatever an earlier device's read left.
                    SetMBVars(0, 95, 1)
                    If device409.writeSingleFlag = True Then

                        MBRegisterDataVar = device409.ComboBox1.SelectedIndex

                        WriteSingleRegister()

                        device409.writeSingleFlag = False

                    End If
                End If

                If totalDeviceType(currentDevCnt - 1) = 0 Then
                    Dim device409 As Display409

                    Sts = ReadHoldingRegister()
                    device409 = typeDeviceList(currentDevCnt - 1)

                    ' Success is judged by the status text that ReadHoldingRegister left in
                    ' TSSLbl. Type 0 decodes straight from MBRxBuf via Init_AllData, so it uses
                    ' the last block read.
                    If TSSLbl.Text = "Data is Ok" Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If Not toolRecordDeviceList(currentDevCnt - 1).Enabled Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If

                        totalControlBoolean(currentDevCnt - 1) = False
                        device409.Deger_Ata_409(Oku_DKG409(Init_AllData()), True)
                    Else
                        ' Failure handling is the same for every type. Each failed read adds one
                        ' to the device's counter. The tenth in a row disables its Record item,
                        ' sets its flag and sends one more decode of the current buffer to the
                        ' window, and later failures show the red notice. Example: nine failures
                        ' then a success reset the counter to 0 with no notice.
                        If (totalControlBoolean(currentDevCnt - 1)) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Drawing.Color.Red
                            TSSLbl3.Text = "DEVICE NOT RESPONDING"
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                device409.Deger_Ata_409(Oku_DKG409(Init_AllData()), True)

                            End If

                        End If
                    End If

                    Tmr_Poll.Enabled = True


                ElseIf totalDeviceType(currentDevCnt - 1) = 1 Then
                    Dim deviceDK40 As DisplayDK40
                    ' Two blocks of 120 words from register 0. OKU_DK40 reads the bytes they leave
                    ' in MBRdByteBuf.
                    SetMBVars(0, 120, 2)
                    Sts = ReadHoldingRegister()
                    deviceDK40 = typeDeviceList(currentDevCnt - 1)
                    If TSSLbl.Text = "Data is Ok" Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If Not toolRecordDeviceList(currentDevCnt - 1).Enabled Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False

                        deviceDK40.Deger_Ata_DK40(OKU_DK40(MBRdByteBuf), True)
                    Else
                        If (totalControlBoolean(currentDevCnt - 1)) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Drawing.Color.Red
                            TSSLbl3.Text = "DEVICE NOT RESPONDING"
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                deviceDK40.Deger_Ata_DK40(OKU_DK40(MBRdByteBuf), True)
                            End If

                        End If
                    End If

                    Tmr_Poll.Enabled = True

                ElseIf totalDeviceType(currentDevCnt - 1) = 2 Then
                    Dim buf(128) As Byte
                    Dim device509 As Display509
                    ' Four blocks of 16 registers from 0, 16, 32 and 48, 32 bytes each.
                    For i As Integer = 0 To 3
                        ' Each read leaves its 32 data bytes in MBRxBuf(6) to MBRxBuf(37), which
                        ' are copied to buf(i * 32) onward; for example, block 2 fills buf(64) to
                        ' buf(95). Only the fourth read's status text decides success below.
                        SetMBVars(i * 16, 16, 1)
                        Sts = ReadHoldingRegister()

                        For r As Integer = 6 To 37

                            buf(i * 32 + (r - 6)) = MBRxBuf(r)

                        Next
                    Next

                    device509 = typeDeviceList(currentDevCnt - 1)

                    If TSSLbl.Text = "Data is Ok" Then

                        totalControlCounter(currentDevCnt - 1) = 0
                        If Not toolRecordDeviceList(currentDevCnt - 1).Enabled Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False

                        device509.Deger_Ata_509(Oku_DKG509(buf), True)
                    Else
                        If (totalControlBoolean(currentDevCnt - 1)) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Drawing.Color.Red
                            TSSLbl3.Text = "DEVICE NOT RESPONDING"
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                device509.Deger_Ata_509(Oku_DKG509(buf), True)
                            End If

                        End If
                    End If

                    Tmr_Poll.Enabled = True

                ElseIf totalDeviceType(currentDevCnt - 1) = 3 Then

                    Dim deviceDK30 As DisplayDK30
                    ' One block of 64 words. OKU_DK30 reads it from MBRdByteBuf.
                    SetMBVars(0, 64, 1)
                    Sts = ReadHoldingRegister()
                    deviceDK30 = typeDeviceList(currentDevCnt - 1)

                    If TSSLbl.Text = "Data is Ok" Then

                        totalControlCounter(currentDevCnt - 1) = 0
                        If Not toolRecordDeviceList(currentDevCnt - 1).Enabled Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False

                        deviceDK30.UpdateValuesDK30(OKU_DK30(MBRdByteBuf), True)

                    Else

                        If (totalControlBoolean(currentDevCnt - 1)) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Drawing.Color.Red
                            TSSLbl3.Text = "DEVICE NOT RESPONDING"
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                deviceDK30.UpdateValuesDK30(OKU_DK30(MBRdByteBuf), True)

                            End If

                        End If
                    End If

                    Tmr_Poll.Enabled = True

                End If

                deleteLock.ReleaseMutex()
            Catch ex As Exception
                deleteLock.ReleaseMutex()
                Tmr_Poll.Enabled = True
            End Try
        Else
            ' A port missing from the system skips the device and shows the port name in the
            ' status bar.
            TSSLbl.Text = totalCom(currentDevCnt) + " is Not Exist"

            currentDevCnt = currentDevCnt + 1
            Return
        End If

    End Sub


    ''' <summary>
    ''' One-shot timer: it ends the current wait by setting TimeOutFlag and stops itself until a
    ''' wait enables it again.
    ''' </summary>
    Private Sub Tmr_TimeOut_Tick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_TimeOut.Tick

        TimeOutFlag = True
        Tmr_TimeOut.Enabled = False

    End Sub


    ''' <summary>
    ''' Replaces the open windows with the devices in a chosen config file, reading it the same way
    ''' as the startup file. Cancelling with no devices listed offers the add dialog instead.
    ''' </summary>
    Private Sub LoadToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem1.Click

        Dim fDlg As New OpenFileDialog


        fDlg.InitialDirectory = Application.StartupPath
        fDlg.Title = "Open Configuration"
        fDlg.Filter = "Config Files (*.cfg)|*.cfg|All Files (*.*)|*.*"
        fDlg.DefaultExt = "cfg"
        fDlg.AutoUpgradeEnabled = False
        fDlg.CheckFileExists = True
        fDlg.RestoreDirectory = True

        Dim retOpen As DialogResult = fDlg.ShowDialog
        If retOpen = Windows.Forms.DialogResult.OK Then


            ' Windows are closed and polling stopped before the new devices are appended.
            ' m_ChildFormNumber keeps counting from its current value.
            CloseAllToolStripMenuItem.PerformClick()
            Tmr_Poll.Enabled = False
            Dim fsNew As FileStream = Nothing
            Dim sr As StreamReader = Nothing
            Try


                fsNew = New FileStream(fDlg.FileName, _
                FileMode.Open, FileAccess.Read)
                sr = New StreamReader(fsNew, Encoding.UTF8)

                Dim line As String = ""
                line = sr.ReadLine()


                ' Same line format, field rules and blank-line stop as in MDIParent1_Load.
                While Not line = Nothing
                    Dim pieces() As String = line.Trim().Split(";"c)
                    m_ChildFormNumber = m_ChildFormNumber + 1

                    If Not arrayComPort.Contains(pieces(0)) Then
                        arrayComPort.Add(pieces(0))
                        arrayBaudRate.Add(pieces(1))

                        arrayScanInterval.Add(pieces(3))

                    End If

                    totalBaudRate.Add(pieces(1))
                    totalDeviceName.Add(pieces(2))
                    totalCom.Add(pieces(0))
                    totalModBus.Add(pieces(4))
                    totalDeviceType.Add(pieces(5))

                    totalScanInterval.Add(pieces(3))

                    If m_ChildFormNumber = 1 Then
                        Tmr_Poll.Interval = totalScanInterval(m_ChildFormNumber - 1)

                    End If

                    If Not MBSerPort.IsOpen Then

                        Try

                            MBSerPort.PortName = pieces(0)

                            MBSerPort.Open()

                            ConnectStatus = True

                        Catch ex As Exception

                            TSSLBL4.Text = ex.Message

                        End Try

                    End If


                    If totalDeviceType(m_ChildFormNumber - 1) = 0 Then

                        SubRoutineOf409Load(pieces)

                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 1 Then

                        SubRoutineOfDK40Load(pieces)

                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 2 Then

                        SubRoutineOf509Load(pieces)

                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 3 Then

                        SubRoutineOfDK30Load(pieces)

                    End If

                    line = sr.ReadLine()
                End While

                sr.Close()
                fsNew.Close()


            Catch ex As Exception

                If Not IsNothing(sr) Then
                    sr.Close()
                    fsNew.Close()
                End If
            End Try

            removeDevControl()
            recordDevControl()
            If Not Tmr_Poll.Enabled Then
                Tmr_Poll.Enabled = True
            End If
        Else
            If Me.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0 Then
                Dim devQues = MessageBox.Show("Do you want to add new Device?", "New Device", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If devQues = DialogResult.Yes Then
                    Me.AddDeviceToolStripMenuItem1.PerformClick()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes one line per device to a chosen file, in the format MDIParent1_Load and
    ''' LoadToolStripMenuItem1_Click read. It holds the mutex and stops polling while writing.
    ''' </summary>
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click

        Dim fDlg As New SaveFileDialog
        fDlg.Title = "Save Configuration"
        fDlg.DefaultExt = "cfg"
        fDlg.FileName = "Rainbow+"
        fDlg.Filter = "Config Files (*.cfg)|*.cfg|All Files (*.*)|*.*"
        fDlg.InitialDirectory = Application.StartupPath

        fDlg.AutoUpgradeEnabled = False
        fDlg.RestoreDirectory = True

        Dim retSaveall As DialogResult = fDlg.ShowDialog
        If retSaveall = Windows.Forms.DialogResult.OK Then

            ' The mutex and the stopped timer are given back both after a good write and in the
            ' catch.
            deleteLock.WaitOne()
            Tmr_Poll.Enabled = False
            Dim fsNew As FileStream = Nothing
            Dim sw As StreamWriter = Nothing
            Try
                ' Deleted first as on exit; FileMode.Create also truncates.
                If (System.IO.File.Exists(fDlg.FileName)) Then
                    System.IO.File.Delete(fDlg.FileName)
                End If
            Catch expp As Exception
                MessageBox.Show(expp.Message)
            End Try

            Try


                fsNew = New FileStream(fDlg.FileName, _
                FileMode.Create)
                sw = New StreamWriter(fsNew, Encoding.UTF8)

                Dim cnt, cnt3 As Integer
                Dim deviceInterval, devModBus, devDeviceType As Integer
                Dim devComport, devDeviceName As String
                Dim iBaudRate As Integer

                Dim controlIdent As Long


                For cnt = 0 To totalCom.Count - 1

                    Dim lCount As Integer = 0

                    For cnt3 = 0 To arrayComPort.Count - 1
                        If arrayComPort(cnt3).Equals(totalCom(cnt)) Then
                            Exit For

                        End If
                    Next
                    devComport = arrayComPort(cnt3)
                    iBaudRate = arrayBaudRate(cnt3)
                    devDeviceName = totalDeviceName(cnt)
                    deviceInterval = arrayScanInterval(cnt3)
                    devModBus = totalModBus(cnt)
                    devDeviceType = totalDeviceType(cnt)

                    For Each ChildForm As Form In Me.MdiChildren
                        Dim foundflag As Boolean = False
                        Dim deviceDK40 As DisplayDK40
                        Dim device409 As Display409
                        Dim device30 As DisplayDK30

                        controlIdent = -1L
                        ' Each implicit cast throws for the wrong window class, so the nested
                        ' catches try the next class. A form of none of the four classes leaves
                        ' controlIdent at -1, which matches no device.
                        Try
                            deviceDK40 = ChildForm
                            controlIdent = deviceDK40.ident
                        Catch ex As Exception
                            Try
                                device409 = ChildForm
                                controlIdent = device409.ident
                            Catch exp As Exception
                                Try
                                    device30 = ChildForm
                                    controlIdent = device30.ident
                                Catch expp As Exception
                                    If TypeOf ChildForm Is Display509 Then controlIdent = CType(ChildForm, Display509).ident
                                End Try
                            End Try

                        End Try

                        If controlIdent = totalIdentlist(cnt) Then

                            sw.WriteLine(devComport & _
                                ";" & iBaudRate & _
                                ";" & devDeviceName & _
                                ";" & deviceInterval & _
                                ";" & devModBus & _
                                ";" & devDeviceType & _
                                ";" & ChildForm.Text & _
                                ";" & ChildForm.Left & _
                                ";" & ChildForm.Top & _
                                ";" & ChildForm.Size.Height & _
                                ";" & ChildForm.Size.Width & _
                                ";" & ChildForm.WindowState)
                        End If

                    Next

                Next
                sw.Close()
                fsNew.Close()
                deleteLock.ReleaseMutex()
                MessageBox.Show("Configuration is Saved!", "Rainbow+")
                Tmr_Poll.Enabled = True


            Catch expp As Exception
                If Not IsNothing(sw) Then
                    sw.Close()
                    fsNew.Close()

                End If
                deleteLock.ReleaseMutex()
                Tmr_Poll.Enabled = True
                MessageBox.Show(expp.Message)
            End Try

        End If
    End Sub


    ''' <summary>
    ''' After the dialog, the Remove, Edit and Record menus are enabled or disabled from their item
    ''' counts.
    ''' </summary>
    Private Sub AddDeviceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDeviceToolStripMenuItem1.Click

        AddDeviceWindow()

        removeDevControl()
        recordDevControl()

    End Sub

    ''' <summary>
    ''' Enables Remove and Edit when the Remove submenu has items. Otherwise it disables them,
    ''' clears the status labels and resets form1Counter.
    ''' </summary>
    Private Sub removeDevControl()
        If Me.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0 Then
            Me.RemoveDeviceToolStripMenuItem.Enabled = False
            Me.EditConfigurationToolStripMenuItem.Enabled = False
            Me.TSSLbl.Text = "Device Not Connected"
            Me.TSSLbl2.Text = ""
            Me.TSSLbl3.Text = ""
            form1Counter = 0

        Else
            Me.RemoveDeviceToolStripMenuItem.Enabled = True
            Me.EditConfigurationToolStripMenuItem.Enabled = True

        End If
    End Sub


    ''' <summary>
    ''' Reads the words of the last block from MBRxBuf(6) on and returns the last one as a
    ''' big-endian word. In the probe the block is one word, so that word is the result; for
    ''' example, bytes 01 99 give 409.
    ''' </summary>
    Function DeviceIdentity() As Object
        Dim dizi(MBWordOfBlckVar - 1) As Integer
        Dim dtIndex As Integer = 0
        Dim btIndex As Integer = 0
        Dim deger As Integer
        For dtIndex = MBDtAddrVar To (MBDtAddrVar + dizi.Length - 1)

            ' Word k of the block has its high byte at MBRxBuf(6 + 2k) and its low byte at
            ' MBRxBuf(7 + 2k). The masks keep each part to its byte.
            deger = (MBRxBuf(6 + 2 * (dtIndex - MBDtAddrVar)) * 256 And &HFF00) + (MBRxBuf(7 + 2 * (dtIndex - MBDtAddrVar)) And &HFF)

        Next

        Return deger

    End Function

    ''' <summary>
    ''' Points the port at the current device's COM port and baud rate, 8N1. totalBaudRate holds the
    ''' index in Form1's baud rate list (600 to 38400). It must run while the port is closed.
    ''' </summary>
    Public Sub connSerialPort()


        MBSerPort.PortName = totalCom(currentDevCnt)

        ' Example: a totalBaudRate of 4 selects 9600, and 6 selects 38400.
        MBSerPort.BaudRate = New Integer() {600, 1200, 2400, 4800, 9600, 19200, 38400}(totalBaudRate(currentDevCnt))

        MBSerPort.StopBits = StopBits.One

        MBSerPort.DataBits = 8

        MBSerPort.Parity = Parity.None

        MBSerPort.DtrEnable = True

        MBSerPort.RtsEnable = True

        MBSerPort.ReceivedBytesThreshold = RcvBytesThr


    End Sub


    ''' <summary>
    ''' Copies MBRxBuf from index 6 to its end into a new 252-element array, so element 0 is the
    ''' first data byte and the last element stays 0. Oku_DKG409 reads this array.
    ''' </summary>
    Public Function Init_AllData() As Object

        Dim dtBufTemp(MBRxBuf.Length - 6) As Byte


        For rcvDtCnt As Integer = 6 To MBRxBuf.Length - 1

            dtBufTemp(rcvDtCnt - 6) = MBRxBuf(rcvDtCnt)

        Next

        Return dtBufTemp

    End Function

    ''' <summary>
    ''' Enables the Record menu only while it has device items.
    ''' </summary>
    Public Sub recordDevControl()

        If RecordDeviceToolStripMenuItem.DropDownItems.Count = 0 Then

            RecordDeviceToolStripMenuItem.Enabled = False

        Else

            RecordDeviceToolStripMenuItem.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Shows a chosen image as the stretched background and copies the file over background.png in
    ''' the program folder, which MDIParent1_Load shows on the next start. Errors are ignored.
    ''' </summary>
    Private Sub ChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeToolStripMenuItem.Click

        Try

            Dim find = New OpenFileDialog()
            find.InitialDirectory = Application.StartupPath
            find.Multiselect = False
            find.Filter = "Image Files |*.jpg;*.png;*.gif"

            Dim rslt = find.ShowDialog()

            If rslt = Windows.Forms.DialogResult.OK Then
                Me.BackgroundImageLayout = Windows.Forms.ImageLayout.Stretch

                ' The picture is copied, so the file is closed and the copy needs no open stream.
                Using fs As New FileStream(find.FileName, FileMode.Open, FileAccess.Read), img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                    Me.BackgroundImage = New System.Drawing.Bitmap(img)
                End Using
                ' The copy keeps the file's own format under the .png name. Image.FromStream reads
                ' the format from the content when loading.
                System.IO.File.Copy(find.FileName, Application.StartupPath + "\\background.png", True)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' File.Delete does not throw for a missing file, so the loop then ends on the first try. It
    ''' retries only when the delete throws.
    ''' </summary>
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        Me.BackgroundImage = Nothing
        For i2 As Integer = 1 To 5

            Try
                File.Delete(Application.StartupPath + "\\background.png")
                Exit For

            Catch ex As Exception
                System.Threading.Thread.Sleep(100)
            End Try

        Next

    End Sub


    ''' <summary>
    ''' Creates the window for the device AddDeviceWindow just appended, at index m_ChildFormNumber.
    ''' It appends that window's entries to every per-window list so all lists stay aligned, and
    ''' adds its three menu items. Then it offers to save and increments m_ChildFormNumber.
    ''' </summary>
    Sub SubRoutineOf409()

        typeDeviceList.Add(New Display409)

        ' The entry at m_ChildFormNumber is the window just added only while m_ChildFormNumber
        ' equals the number of windows before this Add.
        Dim device409 As Display409 = typeDeviceList(m_ChildFormNumber)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)
        totalIdentlist.Add(device409.ident)

        device409.MdiParent = Me
        device409.Text = totalDeviceName(m_ChildFormNumber) & " DKM-409"
        device409.Label94.Text = totalCom(m_ChildFormNumber)
        device409.Label88.Text = totalModBus(m_ChildFormNumber)
        device409.Label89.Text = totalDeviceName(m_ChildFormNumber)
        device409.Label96.Text = totalScanInterval(m_ChildFormNumber)
        device409.ChcBxNo.Checked = True
        device409.Show()

        toolDeviceList(m_ChildFormNumber).Text = device409.Text
        toolRecordDeviceList(m_ChildFormNumber).Text = device409.Text
        toolEditDeviceList(m_ChildFormNumber).Text = device409.Text
        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber))


        ' The Remove item closes the window, and the Record and Edit items call the window's
        ' recordFunction and editDeviceFunction.
        AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf device409.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf device409.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf device409.editDeviceFunction

        ' A save here includes the new device, since its list and ident entries already exist.
        Dim retunval As DialogResult = MessageBox.Show("Do you want to save the Device ?", _
        "Save Device", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If retunval = DialogResult.Yes Then
            SaveToolStripMenuItem1.PerformClick()

        End If

        m_ChildFormNumber = m_ChildFormNumber + 1

    End Sub

    ''' <summary>
    ''' Same steps as SubRoutineOf409, for a DisplayDK40 window with the DK40UnitName suffix.
    ''' </summary>
    Public Sub SubRoutineOfDK40()

        typeDeviceList.Add(New DisplayDK40)
        Dim deviceDK40 As DisplayDK40 = typeDeviceList(m_ChildFormNumber)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(deviceDK40.ident)

        deviceDK40.MdiParent = Me
        deviceDK40.Text = totalDeviceName(m_ChildFormNumber) & _
                " " & DK40UnitName

        deviceDK40.Label94.Text = totalCom(m_ChildFormNumber)
        deviceDK40.Label88.Text = totalModBus(m_ChildFormNumber)
        deviceDK40.Label89.Text = totalDeviceName(m_ChildFormNumber)
        deviceDK40.Label96.Text = totalScanInterval(m_ChildFormNumber)
        deviceDK40.ChcBxNo.Checked = True
        deviceDK40.Show()


        toolDeviceList(m_ChildFormNumber).Text = deviceDK40.Text
        toolRecordDeviceList(m_ChildFormNumber).Text = deviceDK40.Text
        toolEditDeviceList(m_ChildFormNumber).Text = deviceDK40.Text

        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber))

        AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf deviceDK40.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf deviceDK40.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf deviceDK40.editDeviceFunction

        Dim retunval As DialogResult = MessageBox.Show("Do you want to save the Device ?", _
        "Save Device", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If retunval = DialogResult.Yes Then
            SaveToolStripMenuItem1.PerformClick()

        End If

        m_ChildFormNumber = m_ChildFormNumber + 1
    End Sub

    ''' <summary>
    ''' Builds the window for the config line just read, at index m_ChildFormNumber - 1. It restores
    ''' the caption, position, size and window state from fields 6 to 11. Each field is optional: a
    ''' missing or unparsable one keeps the default, and a bad left or top falls back to the
    ''' system's default location.
    ''' </summary>
    Sub SubRoutineOf409Load(ByVal pieces As String())

        typeDeviceList.Add(New Display409)

        Dim device409 As Display409 = typeDeviceList(m_ChildFormNumber - 1)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(device409.ident)
        device409.MdiParent = Me

        device409.Text = totalDeviceName(m_ChildFormNumber - 1) & " DKM-409"
        device409.Label94.Text = totalCom(m_ChildFormNumber - 1)
        device409.Label88.Text = totalModBus(m_ChildFormNumber - 1)
        device409.Label89.Text = totalDeviceName(m_ChildFormNumber - 1)
        device409.Label96.Text = totalScanInterval(m_ChildFormNumber - 1)
        device409.ChcBxNo.Checked = True
        ' Manual placement makes the saved Left and Top take effect when the form is shown.
        device409.StartPosition = FormStartPosition.Manual
        Try

            device409.Text = pieces(6)

        Catch ex As Exception

        End Try

        Try

            device409.Left = Integer.Parse(pieces(7))

        Catch ex As Exception
            device409.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try
        Try

            device409.Top = Integer.Parse(pieces(8))

        Catch ex As Exception
            device409.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try

        Try
            device409.Height = Integer.Parse(pieces(9))
        Catch ex As Exception
        End Try
        Try
            device409.Width = Integer.Parse(pieces(10))
        Catch ex As Exception
        End Try
        Try
            ' Field 11 is parsed as an integer into FormWindowState: 0 normal, 1 minimized, 2
            ' maximized.
            device409.WindowState = Integer.Parse(pieces(11))
        Catch ex As Exception
        End Try

        device409.Show()

        ' The menu items use the final caption, so a caption saved in field 6 shows there too.
        toolDeviceList(m_ChildFormNumber - 1).Text = device409.Text
        toolRecordDeviceList(m_ChildFormNumber - 1).Text = device409.Text
        toolEditDeviceList(m_ChildFormNumber - 1).Text = device409.Text


        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber - 1))

        AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf device409.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf device409.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf device409.editDeviceFunction

    End Sub

    ''' <summary>
    ''' Same steps as SubRoutineOf409Load, for a DisplayDK40 window.
    ''' </summary>
    Sub SubRoutineOfDK40Load(ByVal pieces As String())

        typeDeviceList.Add(New DisplayDK40)

        Dim deviceDK40 As DisplayDK40 = typeDeviceList(m_ChildFormNumber - 1)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(deviceDK40.ident)

        deviceDK40.MdiParent = Me

        deviceDK40.Text = totalDeviceName(m_ChildFormNumber - 1) & _
            " " & DK40UnitName

        deviceDK40.Label94.Text = totalCom(m_ChildFormNumber - 1)
        deviceDK40.Label88.Text = totalModBus(m_ChildFormNumber - 1)
        deviceDK40.Label89.Text = totalDeviceName(m_ChildFormNumber - 1)
        deviceDK40.Label96.Text = totalScanInterval(m_ChildFormNumber - 1)
        deviceDK40.ChcBxNo.Checked = True

        deviceDK40.StartPosition = FormStartPosition.Manual

        Try
            deviceDK40.Text = pieces(6)
        Catch ex As Exception

        End Try

        Try
            deviceDK40.Left = Integer.Parse(pieces(7))
        Catch ex As Exception
            deviceDK40.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try

        Try
            deviceDK40.Top = Integer.Parse(pieces(8))
        Catch ex As Exception
            deviceDK40.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try


        Try
            deviceDK40.Height = Integer.Parse(pieces(9))
        Catch ex As Exception
        End Try

        Try
            deviceDK40.Width = Integer.Parse(pieces(10))
        Catch ex As Exception
        End Try

        Try
            deviceDK40.WindowState = Integer.Parse(pieces(11))
        Catch ex As Exception
        End Try

        deviceDK40.Show()


        toolDeviceList(m_ChildFormNumber - 1).Text = deviceDK40.Text
        toolRecordDeviceList(m_ChildFormNumber - 1).Text = deviceDK40.Text
        toolEditDeviceList(m_ChildFormNumber - 1).Text = deviceDK40.Text
        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber - 1))

        AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf deviceDK40.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf deviceDK40.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf deviceDK40.editDeviceFunction

    End Sub
    ''' <summary>
    ''' Same steps as SubRoutineOf409, for a Display509 window.
    ''' </summary>
    Sub SubRoutineOf509()

        typeDeviceList.Add(New Display509)

        Dim device509 As Display509 = typeDeviceList(m_ChildFormNumber)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(device509.ident)
        device509.MdiParent = Me
        device509.Text = totalDeviceName(m_ChildFormNumber) & " DKG-509"
        device509.Label94.Text = totalCom(m_ChildFormNumber)
        device509.Label88.Text = totalModBus(m_ChildFormNumber)
        device509.Label89.Text = totalDeviceName(m_ChildFormNumber)
        device509.Label96.Text = totalScanInterval(m_ChildFormNumber)
        device509.ChcBxNo.Checked = True
        device509.Show()

        toolDeviceList(m_ChildFormNumber).Text = device509.Text
        toolRecordDeviceList(m_ChildFormNumber).Text = device509.Text
        toolEditDeviceList(m_ChildFormNumber).Text = device509.Text
        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber))

        AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf device509.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf device509.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf device509.editDeviceFunction

        Dim retunval As DialogResult = MessageBox.Show("Do you want to save the Device ?", _
        "Save Device", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If retunval = DialogResult.Yes Then
            SaveToolStripMenuItem1.PerformClick()

        End If

        m_ChildFormNumber = m_ChildFormNumber + 1

    End Sub

    ''' <summary>
    ''' Same steps as SubRoutineOf409Load, for a Display509 window.
    ''' </summary>
    Sub SubRoutineOf509Load(ByVal pieces As String())

        typeDeviceList.Add(New Display509)

        Dim device509 As Display509 = typeDeviceList(m_ChildFormNumber - 1)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(device509.ident)
        device509.MdiParent = Me

        device509.Text = totalDeviceName(m_ChildFormNumber - 1) & " DKG-509"
        device509.Label94.Text = totalCom(m_ChildFormNumber - 1)
        device509.Label88.Text = totalModBus(m_ChildFormNumber - 1)
        device509.Label89.Text = totalDeviceName(m_ChildFormNumber - 1)
        device509.Label96.Text = totalScanInterval(m_ChildFormNumber - 1)
        device509.ChcBxNo.Checked = True
        device509.StartPosition = FormStartPosition.Manual
        Try

            device509.Text = pieces(6)

        Catch ex As Exception

        End Try

        Try

            device509.Left = Integer.Parse(pieces(7))

        Catch ex As Exception
            device509.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try
        Try

            device509.Top = Integer.Parse(pieces(8))

        Catch ex As Exception
            device509.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try

        Try
            device509.Height = Integer.Parse(pieces(9))
        Catch ex As Exception
        End Try
        Try
            device509.Width = Integer.Parse(pieces(10))
        Catch ex As Exception
        End Try
        Try
            device509.WindowState = Integer.Parse(pieces(11))
        Catch ex As Exception
        End Try

        device509.Show()

        toolDeviceList(m_ChildFormNumber - 1).Text = device509.Text
        toolRecordDeviceList(m_ChildFormNumber - 1).Text = device509.Text
        toolEditDeviceList(m_ChildFormNumber - 1).Text = device509.Text
        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber - 1))

        AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf device509.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf device509.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf device509.editDeviceFunction

    End Sub

    ''' <summary>
    ''' Same steps as SubRoutineOf409, for a DisplayDK30 window. Its information labels have their
    ''' own names and also receive the unit name and a "NO" recording text.
    ''' </summary>
    Public Sub SubRoutineOfDK30()

        typeDeviceList.Add(New DisplayDK30)
        Dim deviceDK30 As DisplayDK30 = typeDeviceList(m_ChildFormNumber)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(deviceDK30.ident)

        deviceDK30.MdiParent = Me
        deviceDK30.Text = totalDeviceName(m_ChildFormNumber) & _
                " " & DK30UnitName

        deviceDK30.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber)
        deviceDK30.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber)
        deviceDK30.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber)
        deviceDK30.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber)
        deviceDK30.Lbl_Info_Dev_DevType_Val.Text = DK30UnitName
        deviceDK30.Lbl_Info_Record_isRec_Val.Text = "NO"

        deviceDK30.Show()


        toolDeviceList(m_ChildFormNumber).Text = deviceDK30.Text
        toolRecordDeviceList(m_ChildFormNumber).Text = deviceDK30.Text
        toolEditDeviceList(m_ChildFormNumber).Text = deviceDK30.Text

        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber))

        AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf deviceDK30.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf deviceDK30.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf deviceDK30.editDeviceFunction

        Dim retunval As DialogResult = MessageBox.Show("Do you want to save the Device ?", _
        "Save Device", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If retunval = DialogResult.Yes Then
            SaveToolStripMenuItem1.PerformClick()

        End If

        m_ChildFormNumber = m_ChildFormNumber + 1
    End Sub

    ''' <summary>
    ''' Same steps as SubRoutineOf409Load, for a DisplayDK30 window and its own label names.
    ''' </summary>
    Public Sub SubRoutineOfDK30Load(ByVal pieces As String())

        typeDeviceList.Add(New DisplayDK30)

        Dim deviceDK30 As DisplayDK30 = typeDeviceList(m_ChildFormNumber - 1)

        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(0)
        totalControlBoolean.Add(False)

        totalIdentlist.Add(deviceDK30.ident)

        deviceDK30.MdiParent = Me

        deviceDK30.Text = totalDeviceName(m_ChildFormNumber - 1) & _
            " " & DK30UnitName

        deviceDK30.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber - 1)
        deviceDK30.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber - 1)
        deviceDK30.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber - 1)
        deviceDK30.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber - 1)
        deviceDK30.Lbl_Info_Dev_DevType_Val.Text = DK30UnitName
        deviceDK30.Lbl_Info_Record_isRec_Val.Text = "NO"

        deviceDK30.StartPosition = FormStartPosition.Manual

        Try
            deviceDK30.Text = pieces(6)
        Catch ex As Exception

        End Try

        Try
            deviceDK30.Left = Integer.Parse(pieces(7))
        Catch ex As Exception
            deviceDK30.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try

        Try
            deviceDK30.Top = Integer.Parse(pieces(8))
        Catch ex As Exception
            deviceDK30.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try


        Try
            deviceDK30.Height = Integer.Parse(pieces(9))
        Catch ex As Exception
        End Try

        Try
            deviceDK30.Width = Integer.Parse(pieces(10))
        Catch ex As Exception
        End Try

        Try
            deviceDK30.WindowState = Integer.Parse(pieces(11))
        Catch ex As Exception
        End Try

        deviceDK30.Show()


        toolDeviceList(m_ChildFormNumber - 1).Text = deviceDK30.Text
        toolRecordDeviceList(m_ChildFormNumber - 1).Text = deviceDK30.Text
        toolEditDeviceList(m_ChildFormNumber - 1).Text = deviceDK30.Text
        Me.RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
        Me.RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))
        Me.EditConfigurationToolStripMenuItem.DropDownItems.Add(toolEditDeviceList(m_ChildFormNumber - 1))

        AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf deviceDK30.Close

        AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf deviceDK30.recordFunction

        AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf deviceDK30.editDeviceFunction

    End Sub

    ''' <summary>
    ''' Drops the rejected device at index m_ChildFormNumber from the total* lists, and drops its
    ''' port from arrayComPort, with that port's arrayBaudRate and arrayScanInterval entries, when
    ''' no other device uses it. Call it only before SubRoutineOf*, since the window and menu lists
    ''' are not trimmed.
    ''' </summary>
    Public Sub RemoveFromList()
        ' The port name is taken before the removal so it can be checked against the remaining
        ' devices afterwards.
        Dim controlComPort As String = totalCom(m_ChildFormNumber)

        totalBaudRate.RemoveAt(m_ChildFormNumber)
        totalDeviceType.RemoveAt(m_ChildFormNumber)

        totalDeviceName.RemoveAt(m_ChildFormNumber)
        totalCom.RemoveAt(m_ChildFormNumber)
        totalModBus.RemoveAt(m_ChildFormNumber)

        totalScanInterval.RemoveAt(m_ChildFormNumber)
        ' IndexOf finds the port because both add paths put a device's port in arrayComPort before
        ' adding the device to totalCom.
        If Not totalCom.Contains(controlComPort) Then
            Dim portIndex As Integer = arrayComPort.IndexOf(controlComPort)
            arrayComPort.RemoveAt(portIndex)
            arrayBaudRate.RemoveAt(portIndex)
            arrayScanInterval.RemoveAt(portIndex)
        End If

    End Sub

    ''' <summary>
    ''' Computes each word of the last block the same way DeviceIdentity does, from MBRxBuf(6 + 2k)
    ''' and MBRxBuf(7 + 2k).
    ''' </summary>
    Private Sub Inıt_DataTable()
        Dim dizi(MBWordOfBlckVar - 1) As Integer
        Dim dtIndex As Integer = 0
        Dim btIndex As Integer = 0
        Dim deger As Integer
        For dtIndex = MBDtAddrVar To (MBDtAddrVar + dizi.Length - 1)

            deger = (MBRxBuf(6 + 2 * (dtIndex - MBDtAddrVar)) * 256 And &HFF00) + (MBRxBuf(7 + 2 * (dtIndex - MBDtAddrVar)) And &HFF)

        Next


    End Sub

    ''' <summary>
    ''' Sets the start address, words per block and block count for the next read. Any value outside
    ''' its Min and Max limits is replaced by that setting's default. Example: SetMBVars(0, 120, 2)
    ''' asks for two 120-word blocks from register 0, provided 120 is within the word limits.
    ''' </summary>
    Private Sub SetMBVars(ByVal Addr As UInt16, ByVal wrd As Byte, ByVal blck As Byte)


        If (Addr < MBDtAddrMin Or Addr > MBDtAddrMax) Then
            MBDtAddrVar = MBDtAddrDef                       '''Device memory address
        Else
            MBDtAddrVar = Addr
        End If

        If (wrd < MBWordOfBlckMin Or wrd > MBWordOfBlckMax) Then
            MBWordOfBlckVar = MBWordOfBlckDef                     ''''Word number of block
        Else
            MBWordOfBlckVar = wrd
        End If

        If (blck < MBNumOfBlckMin Or blck > MBNumOfBlckMax) Then
            MBNumOfBlckVar = MBNumOfBlckDef                   ''''Number of block
        Else
            MBNumOfBlckVar = blck
        End If

    End Sub


    ''' <summary>
    ''' Appends the data bytes of the block just read, MBRxBuf(6) onward, to databuf at
    ''' MBRdByteBufIx and advances that index. The loop bounds use MBDtAddrVar * 2 only as an
    ''' offset, so the source is always MBRxBuf(6) to MBRxBuf(5 + 2 * words). Example: the second
    ''' 120-word block at address 120 copies MBRxBuf(6) to MBRxBuf(245) into bytes 240 to 479.
    ''' </summary>
    Private Sub Inıt_Data(ByRef databuf As Byte())
        Dim i As Integer

        Try

            For i = MBDtAddrVar * 2 To MBDtAddrVar * 2 + MBWordOfBlckVar * 2 - 1

                databuf(MBRdByteBufIx) = MBRxBuf(6 + i - MBDtAddrVar * 2)

                MBRdByteBufIx = MBRdByteBufIx + 1

            Next

        Catch exp As Exception
            ' A copy past the end of either array stops here. When messages are enabled,
            ' MBRdByteBufIx shows how far the copy got.
            If ExpMsgEnable Then
                MessageBox.Show("Init_Data() --> " & vbCrLf & _
                         "MBRdByteBufIx: " & MBRdByteBufIx & vbCrLf & _
                         exp.Message, _
                          "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

End Class
End Namespace
