' Runs the MDI main window's layout menu, its shutdown and its Modbus request cycle over
' MBSerPort. On a confirmed exit, the window layout of each device is written to the last-time
' file as one semicolon-separated line per device. This happens under deleteLock with polling
' paused, before the children are closed and the port is shut. SendRequet builds a frame into
' MBTxBuf and waits an estimated frame time; the ...Once functions then wait for MBDataStatus or a
' timeout and turn the result into a status code. ReadHoldingRegister and WriteSingleRegister add
' block addressing, retries and status-bar text on top. Every wait spins on shared flags with
' Application.DoEvents, so timers and UI events keep running while a request is pending.
Imports System.IO
Imports System.IO.Ports

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form
#Region "Menu--File--All Windows"
#End Region
    ''' <summary>
    ''' The three layout handlers only rearrange the open MDI children; they change no device state.
    ''' </summary>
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
    ''' amIclosingMyself is True exactly while the children are being closed here, and is back to
    ''' False before the device menus are rebuilt.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        amIclosingMyself = True
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        amIclosingMyself = False
        'Diğer pencerelerde guncelleme yapılması gereken secenekler icin bu fonksiyon cagrılıyor
        removeDevControl()
        recordDevControl()

    End Sub

    ''' <summary>
    ''' Runs on every close request, and the close itself is always cancelled: on No directly, on
    ''' Yes at the end, where disposal is deferred to Application.Idle.
    ''' </summary>
    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As DialogResult = MessageBox.Show(languageDict("RemoveMsgStr2"), languageDict("Confirm"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If (result = DialogResult.Yes) Then
        Else
            e.Cancel = True
        End If


        ' The layout is saved only when the Remove Device menu lists at least one device;
        ' otherwise any old file is deleted below.
        If (result = DialogResult.Yes) Then
            'First save the last time saved devices
            'Second close all windows
            'Third Write Lastime buffer
            If RemoveDeviceToolStripMenuItem.DropDownItems.Count <> 0 Then
                Try
                    If Not Directory.Exists(lastTimeRainbowDirectory) Then
                        ' Create the directory it does not exist.
                        Directory.CreateDirectory(lastTimeRainbowDirectory)
                    End If
                    'remove last time saved file
                    deleteLock.WaitOne()
                    ' deleteLock is held and Tmr_Poll is stopped from here until the file is
                    ' closed; both the success path and the Catch release the mutex and restart
                    ' the timer.
                    Tmr_Poll.Enabled = False
                    Dim strFile As FileStream = Nothing
                    Dim rainbowStreamWriter As StreamWriter = Nothing
                    Try
                        ' A failed delete only shows a message, since FileMode.Create below
                        ' truncates an existing file anyway.
                        If File.Exists(lastTimeRainbowFilePath) Then
                            File.Delete(lastTimeRainbowFilePath)
                        End If
                    Catch ex1 As Exception
                        MessageBox.Show(ex1.Message)
                    End Try

                    Try

                        strFile = New FileStream(lastTimeRainbowFilePath, FileMode.Create)
                        rainbowStreamWriter = New StreamWriter(strFile, System.Text.Encoding.UTF8)
                        Dim baudRate As Integer
                        Dim comPort As String
                        Dim scanInterval As Integer
                        Dim deviceName As String
                        Dim devType As Integer
                        Dim m As Integer
                        Dim modBusAddress As Byte
                        ' The total* lists are parallel and indexed by device m, while the array*
                        ' lists are per COM port. So idx is found by matching port names: with
                        ' totalCom(m) = "COM3" and arrayComPort = {"COM1","COM3"}, idx is 1, and
                        ' the baud rate and scan interval come from index 1.
                        For m = 0 To totalCom.Count - 1
                            Dim idx = 0
                            For idx = 0 To arrayComPort.Count - 1
                                If arrayComPort(idx).Equals(totalCom(m)) Then
                                    Exit For
                                End If
                            Next
                            comPort = arrayComPort(idx)
                            baudRate = arrayBaudRate(idx)
                            deviceName = totalDeviceName(m)
                            scanInterval = arrayScanInterval(idx)
                            modBusAddress = totalModBus(m)
                            devType = totalDeviceType(m)

                            For Each frm In Me.MdiChildren
                                ' FormIdent stays -1 for a child that is none of the six display
                                ' types, so such a window matches no device unless totalIdentlist
                                ' holds -1.
                                Dim FormIdent As Long = -1
                                Dim FormMiniForm As New DisplayDKM409ProAT_MiniFrm
                                Dim FormMiniFormValid As Boolean = False
                                Try
                                    If TypeOf frm Is DisplayDK40 Then
                                        FormIdent = DirectCast(frm, DisplayDK40).ident 'get ident of form
                                        ' If no mini form is found for the window's Tag, Exit Try
                                        ' keeps the ident but leaves the fresh mini form with
                                        ' FormMiniFormValid False. The line is still written, with
                                        ' that new form's default position and size.
                                        If (getFormMiniFormValid(frm.Tag) = False) Then   'Enter Error not founded 
                                            Exit Try
                                        End If
                                        FormMiniForm = getFormMiniForm(frm.Tag) 'get MiniForm from drowdown

                                        FormMiniFormValid = True
                                    ElseIf TypeOf frm Is DisplayDK30 Then
                                        FormIdent = DirectCast(frm, DisplayDK30).ident 'get ident of form
                                        If (getFormMiniFormValid(frm.Tag) = False) Then   'Enter Error not founded 
                                            Exit Try
                                        End If
                                        FormMiniForm = getFormMiniForm(frm.Tag) 'get MiniForm from drowdown

                                        FormMiniFormValid = True
                                    ElseIf TypeOf frm Is Display409 Then
                                        FormIdent = DirectCast(frm, Display409).ident 'get ident of form
                                        If (getFormMiniFormValid(frm.Tag) = False) Then   'Enter Error not founded 
                                            Exit Try
                                        End If
                                        FormMiniForm = getFormMiniForm(frm.Tag) 'get MiniForm from drowdown
                                        FormMiniFormValid = True
                                    ElseIf TypeOf frm Is Display509 Then
                                        FormIdent = DirectCast(frm, Display509).ident 'get ident of form
                                        If (getFormMiniFormValid(frm.Tag) = False) Then   'Enter Error not founded 
                                            Exit Try
                                        End If
                                        FormMiniForm = getFormMiniForm(frm.Tag) 'get MiniForm from drowdown
                                        FormMiniFormValid = True
                                    ElseIf TypeOf frm Is DisplayDKM409ProAT Then
                                        FormIdent = DirectCast(frm, DisplayDKM409ProAT).ident 'get ident of form
                                        If (getFormMiniFormValid(frm.Tag) = False) Then   'Enter Error not founded 
                                            Exit Try
                                        End If
                                        FormMiniForm = getFormMiniForm(frm.Tag) 'get MiniForm from drowdown
                                        FormMiniFormValid = True
                                    ElseIf TypeOf frm Is DisplayDKM411 Then

                                        FormIdent = DirectCast(frm, DisplayDKM411).ident 'get ident of form
                                        If (getFormMiniFormValid(frm.Tag) = False) Then   'Enter Error not founded 
                                            Exit Try
                                        End If
                                        FormMiniForm = getFormMiniForm(frm.Tag) 'get MiniForm from drowdown
                                        FormMiniFormValid = True
                                    End If
                                Catch ee As Exception
                                    If ExpMsgEnable Then
                                        MessageBox.Show("MDIParent/MDI_FormClosing() --> " + vbCrLf + ee.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End If
                                End Try
                                ' One line is written per child window whose ident equals this
                                ' device's totalIdentlist entry. The 21 fields, in order, are:
                                ' port, baud, name, scan interval, Modbus address, device type,
                                ' window title, left, top, height, width, window state,
                                ' visibility, ident, mini-form flag, mini-form Tag, name again,
                                ' then the mini form's left, top, height and width.
                                If FormIdent = totalIdentlist(m) Then
                                    rainbowStreamWriter.WriteLine((comPort + ";") + (CStr(baudRate) + ";") + (deviceName + ";") + CStr(scanInterval) + ";" + CStr(modBusAddress) + ";" + CStr(devType) + ";" + frm.Text + ";" + CStr(frm.Left) + ";" + CStr(frm.Top) + ";" + CStr(frm.Size.Height) + ";" + CStr(frm.Size.Width) + ";" + CStr(frm.WindowState) + ";" + CStr(frm.Visible) + ";" + CStr(FormIdent) + ";" + CStr(FormMiniFormValid) + ";" & FormMiniForm.Tag & ";" & deviceName & ";" & FormMiniForm.Left & ";" & FormMiniForm.Top & ";" & FormMiniForm.Size.Height & ";" & FormMiniForm.Size.Width)
                                End If
                            Next
                        Next
                        rainbowStreamWriter.Close()
                        strFile.Close()
                        deleteLock.ReleaseMutex()
                        Tmr_Poll.Enabled = True
                    Catch ex1 As Exception
                        ' The writer exists only if both streams were opened, so its presence also
                        ' guards closing strFile.
                        If Not IsNothing(rainbowStreamWriter) Then
                            rainbowStreamWriter.Close()
                            strFile.Close()
                        End If
                        deleteLock.ReleaseMutex()
                        Tmr_Poll.Enabled = True
                        MessageBox.Show(ex1.Message)
                    End Try

                Catch ee As Exception
                    MessageBox.Show(ee.Message)
                End Try
            ElseIf File.Exists(lastTimeRainbowFilePath) Then
                ' With no device left the last layout is dropped, so removed devices stay removed.
                File.Delete(lastTimeRainbowFilePath)
            End If
            ' Shutdown continues here whether or not the layout save succeeded.
            Try
                'Close all form
                CloseAllToolStripMenuItem.PerformClick()
                'close serial port
                MBSerPort.Close()
                Tmr_Poll.Enabled = False
                ' Setting TimeOutFlag makes any wait loop in SendRequet or the ...Once functions
                ' that is still spinning in DoEvents stop at its next check.
                TimeOutFlag = True
                If IsNothing(Me.BackgroundImage) Then
                    ' The background picture file is removed only when no image is shown. The
                    ' delete is tried up to 5 times, 100 ms apart; Exit For stops at the first
                    ' success, and a fifth failure is dropped silently.
                    For mi = 1 To 5 Step 1
                        Try
                            File.Delete(backGrndPicPath)
                            Exit For
                        Catch ex As Exception
                            Threading.Thread.Sleep(100)
                        End Try
                    Next
                End If
            Catch ee As Exception
                MsgBox(ee.Message, MsgBoxStyle.Exclamation)
            End Try
            ' Disposed inside a wait loop's DoEvents, the window's quit message is taken by that
            ' DoEvents under Mono and Application.Run never ends; so the close is cancelled here and
            ' the window is disposed at the first idle of the outer message loop.
            e.Cancel = True
            AddHandler Application.Idle, Sub() Dispose()
        End If
        ' Runs for both answers, including the No case.
        My.Settings.AppFirstOpen = False
    End Sub

    ''' <summary>
    ''' The wait loops stop only when MBDataStatus becomes nonzero, so it must be zeroed here; a
    ''' stale value from the previous exchange would end the next wait at once.
    ''' </summary>
    Public Sub ClrMBVars()
        ' clear all control variable of modbus 
        SRStatus = 0
        MBDataStatus = 0
        Array.Clear(MBTxBuf, 0, MBTxBuf.Length)
        Array.Clear(MBRxBuf, 0, MBRxBuf.Length)
        MBFuncErrValue = 0
    End Sub

    ''' <summary>
    ''' Returns False without sending for an unknown request type or a port error. True means only
    ''' that the frame was written and the wait finished, not that a reply arrived.
    ''' </summary>
    Public Function SendRequet(ByVal RqstTyp As Byte) As Boolean
        Dim CmdLength As Byte = 0
        ' send required request of modbus
        If RqstTyp = RqstTypRdHldReg Then
            'read holding request
            CmdLength = MBReadHoldingRegister(MBSlvAddrVar, CInt(MBDtAddrVar), MBWordOfBlckVar, MBTxBuf)
        ElseIf RqstTyp = RqstTypWrMulReg Then
            'write multiple register request
            CmdLength = MBWriteMultipleRegister(MBSlvAddrVar, CInt(MBDtAddrVar), MBWordOfBlckVar, MBTxBuf, MBWrRegBuf, MBWrRegOffset)
        ElseIf RqstTyp = RqstTypWrSingReg Then
            'write single register request
            CmdLength = MBWriteSingleRegister(MBSlvAddrVar, CInt(MBDtAddrVar), MBRegisterDataVar, MBTxBuf)
        Else
            ' in other case return from sub
            Return False
        End If
        Try
            ' Discarding both buffers first keeps leftover bytes from an earlier exchange out of
            ' this reply.
            MBSerPort.DiscardInBuffer()                     ' clear receive buffer 
            MBSerPort.DiscardOutBuffer()                    ' clear send buffer 
            MBSerPort.Write(MBTxBuf, 0, CmdLength)          ' send request to device  
        Catch ex As Exception
            TSSLBL4.Text = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Return False
        End Try

        ' The estimate assumes a reply of MBWordOfBlckVar registers plus 6 more bytes, even for
        ' write requests. For 10 words it is OneByteTime * 26, and the timer gets 10 ms on top.
        AllRcvByteTime = OneByteTime * (MBWordOfBlckVar * 2 + 6)        ' try to calculate all receive byte time for send and received request byte 

        Tmr_TimeOut.Interval = CInt(AllRcvByteTime + 10)    ' set calculated time for timeout operation if no response is wrong 
        TimeOutFlag = False                                  ' initial timeout flag is zero 
        Tmr_TimeOut.Enabled = True                          ' start timeout timer 
        ' start waiting for response 
        While TimeOutFlag = False
            ' This loop waits out the full estimate even if the reply is already complete. It ends
            ' only when TimeOutFlag is set, and DoEvents lets timers and UI events run meanwhile.
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Makes one attempt: send, then wait up to MBTimeOutVar more for MBDataStatus or the timeout,
    ''' and classify the result by the function code left in MBFuncErrValue.
    ''' </summary>
    Public Function ReadHoldingRegOnce() As Byte
        Dim TempFuncStatus As Byte = 0
        Call ClrMBVars()
        If ConnectStatus = True Then    'check connection status
            'execute read holding register modbus function 
            If SendRequet(RqstTypRdHldReg) = False Then   ' if function is faild return ff
                Return &HFF
            End If
            Tmr_TimeOut.Interval = MBTimeOutVar          ' set timeout timer interval
            TimeOutFlag = False                     ' initialize timeout flag 
            Tmr_TimeOut.Enabled = True              ' start timeout timer
            'wait for response 
            While (TimeOutFlag = False) And (MBDataStatus = 0)
                Application.DoEvents()
                Threading.Thread.Sleep(5)
            End While
            ' &H83 is the read function &H03 with its high bit set, which is the Modbus exception
            ' reply.
            If (MBFuncErrValue = &H3) And (MBDataStatus = 1) Then
                ' if function is read holding register and response status is true
                TempFuncStatus = 1                  ' Holding register is successful 
            ElseIf (MBFuncErrValue = &H83) And (MBDataStatus = 1) Then
                ' if function is holding register and respose status is faild 
                TempFuncStatus = 2                  ' make failed status
            ElseIf (TimeOutFlag = True) And (MBDataStatus = 0) Then
                ' if timeout flag is true and response status is faild then read request faild 
                TempFuncStatus = 3                  ' make comport failed status
            Else                                    ' else other error has been occure
                ' Reached, for example, when MBDataStatus is 1 but MBFuncErrValue is neither &H03
                ' nor &H83.
                TempFuncStatus = 4                  ' make other error status
            End If
        Else
            TempFuncStatus = 0
        End If
        Return TempFuncStatus
    End Function

    ''' <summary>
    ''' Reads MBNumOfBlckVar consecutive blocks of MBWordOfBlckVar registers each, starting at
    ''' MBDtAddrVar. The read indexes and MBRdByteBuf are reset once before the first block, not
    ''' between blocks.
    ''' </summary>
    Public Function ReadHoldingRegister() As Byte
        ' Stays 5 when MBNumOfBlckVar is 0; an exception makes it 4. A block that fails ends the
        ' read with its status.
        Dim RdHoldRegState As Byte = 5
        Dim Rd_Status As Byte = 0
        Dim i As Integer = 0
        Dim EffectAddr As UInt16 = 0
        Dim ReadOK As Boolean = True
        Dim MBReadAttmp As Byte = 1
        Dim ReadNoOfAttmp As Byte = 0
        Dim strTemp As String = ""

        MBRdRegBufIx = 0
        MBRdByteBufIx = 0
        Call Array.Clear(MBRdByteBuf, 0, MBRdByteBuf.Length)
        Try
            EffectAddr = MBDtAddrVar
            ' MBDtAddrVar is overwritten for each block and is left at the last block's address.
            ' Start 100 with 3 blocks of 10 words reads 100, 110 and 120. Under VB's default
            ' overflow checking, an address past 65535 makes CUShort throw, which the Catch turns
            ' into 4.
            For i = 1 To MBNumOfBlckVar Step 1
                'calculate address for read
                MBDtAddrVar = CUShort(EffectAddr + ((i - 1) * MBWordOfBlckVar))
                ' A readHold read gets 3 attempts; any other read gets 1.
                MBReadAttmp = 1

                If readHold = True Then
                    MBReadAttmp = 3
                End If

                ReadOK = True
                ReadNoOfAttmp = 0
                ' const semboller yerine gerekli degerler konduruldu yeri geliste

                TSSLbl2.Text = ""
                TSSLbl3.Text = ""
                TSSLBL4.Text = ""
                If readHold = False Then
                    strTemp = languageDict("ReadHoldMsgStr1")
                    TSSLbl.Text = strTemp
                End If


                While (MBReadAttmp <> 0) And (ReadOK)
                    Rd_Status = ReadHoldingRegOnce()
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                    MBReadAttmp = MBReadAttmp - 1
                    ReadNoOfAttmp = ReadNoOfAttmp + 1
                    ' Statuses 0, 1, 4 and &HFF end the retries at once. Statuses 2 and 3 are
                    ' retried while attempts remain, so with readHold a timeout is tried up to
                    ' three times.
                    If (Rd_Status = 0) Or (Rd_Status = 1) Or (Rd_Status = 4) Or (Rd_Status = &HFF) Then
                        ReadOK = False
                    End If

                    If readHold = False Then
                        ' currentDevCnt - 1 is used as a zero-based index into totalDeviceName.
                        strTemp = totalDeviceName(currentDevCnt - 1)
                        TSSLbl2.Text = strTemp
                    End If


                End While
                'control for read result
                Select Case Rd_Status
                    Case 0
                        TSSLbl.Text = languageDict("LngEditorMsg2")
                        Return 0
                    Case 1
                        'If this case is read holding register 
                        If readHold = True Then
                            ' The device type is refreshed before the block's data reaches
                            ' Inıt_Data, and the For loop then goes on to the next block.
                            tempDevType = DeviceIdentity()
                        End If

                        strTemp = languageDict("ReadOK!")
                        RdHoldRegState = 1
                        TSSLbl.Text = strTemp
                        ' Inıt_Data receives the whole MBRdByteBuf after each successful block,
                        ' not only the bytes of the new block.
                        Inıt_Data(MBRdByteBuf)

                    ' A failing block returns at once, so later blocks are not read, while
                    ' Inıt_Data calls already made for earlier blocks stand.
                    Case 2
                        strTemp = languageDict("LngEditorMsg7") + " : " + MBErrCode(MBFuncErrCode)
                        RdHoldRegState = 2
                        TSSLbl.Text = strTemp
                        Return 2

                    Case 3
                        strTemp = languageDict("ReadHoldMsgStr2")
                        RdHoldRegState = 3
                        TSSLbl.Text = strTemp
                        Return 3
                    Case &HFF
                        strTemp = languageDict("LngEditorMsg9")
                        RdHoldRegState = 255
                        TSSLbl.Text = strTemp
                        Return &HFF
                    Case Else
                        strTemp = languageDict("ReadHoldMsgStr3")
                        RdHoldRegState = 4
                        TSSLbl.Text = strTemp
                        Return 4
                End Select
            Next
        Catch ex As Exception
            RdHoldRegState = 4
        End Try
        Return RdHoldRegState

    End Function

    ''' <summary>
    ''' Same wait and classification as ReadHoldingRegOnce, but for function &amp;H06, whose
    ''' exception reply is &amp;H86; it writes MBRegisterDataVar to MBDtAddrVar.
    ''' </summary>
    Public Function WriteSingleRegOnce() As Byte
        Dim TempFuncStatus As Byte = 0
        Call ClrMBVars()
        If ConnectStatus = True Then
            If SendRequet(RqstTypWrSingReg) = False Then
                Return &HFF
            End If
            Tmr_TimeOut.Interval = MBTimeOutVar
            TimeOutFlag = False
            Tmr_TimeOut.Enabled = True
            While (TimeOutFlag = False) And (MBDataStatus = 0)
                Application.DoEvents()
                Threading.Thread.Sleep(5)
            End While
            If (MBFuncErrValue = &H6) And (MBDataStatus = 1) Then
                TempFuncStatus = 1
            ElseIf (MBFuncErrValue = &H86) And (MBDataStatus = 1) Then
                TempFuncStatus = 2
            ElseIf (TimeOutFlag = True) And (MBDataStatus = 0) Then
                TempFuncStatus = 3
            Else
                TempFuncStatus = 4
            End If
        Else
            TempFuncStatus = 0
        End If
        Return TempFuncStatus
    End Function

    ''' <summary>
    ''' Only one attempt is made, since MBWriteAttmp starts at 1. Each status WriteSingleRegOnce can
    ''' return is handled in the Select below, so the initial 5 is never returned.
    ''' </summary>
    Public Function WriteSingleRegister() As Byte
        Dim WrSnglRegState As Byte = 5
        Dim MBWriteAttmp As Byte = 1
        Dim SRepStatus As Byte = 0
        Dim ReadOK As Boolean = True
        Dim ReadNoOfAttmp As Byte = 0
        Dim SRMsgStatus As String = ""
        While (MBWriteAttmp <> 0) And (ReadOK = True)
            SRepStatus = WriteSingleRegOnce()
            Application.DoEvents()
            MBWriteAttmp = MBWriteAttmp - 1
            ReadNoOfAttmp = ReadNoOfAttmp + 1
            ' Unlike the read loop, status 2 ends the loop here, while 3 and 4 are the ones left
            ' to retry.
            If (SRepStatus = 0) Or (SRepStatus = 1) Or (SRepStatus = 2) Or (SRepStatus = &HFF) Then
                ReadOK = False
            End If
            SRMsgStatus = " " + languageDict("WriteSnglRegStr1") + " : " + CStr(ReadNoOfAttmp)
        End While
        Select Case SRepStatus
            Case 0
                SRMsgStatus = languageDict("LngEditorMsg2")
                Return 0
            Case 1
                SRMsgStatus = languageDict("WriteOK")
                WrSnglRegState = 1
            Case 2
                SRMsgStatus = languageDict("LngEditorMsg7") + " : " + MBErrCode(MBFuncErrCode)
                WrSnglRegState = 2
            Case 3
                SRMsgStatus = languageDict("ReadHoldMsgStr2")
                WrSnglRegState = 3
                Return 3
            Case &HFF
                SRMsgStatus = languageDict("LngEditorMsg9")
                ' With ConnectStatus cleared, every later ...Once call returns 0 without sending
                ' until it is set True again.
                ConnectStatus = False
                WrSnglRegState = &HFF
                Return &HFF
            Case Else
                SRMsgStatus = languageDict("ReadHoldMsgStr3")
                WrSnglRegState = 4
        End Select
        Return WrSnglRegState
    End Function

End Class
