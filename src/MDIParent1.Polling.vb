' Polls a set of serial Modbus devices one at a time, one device per tick of Tmr_Poll, and loads
' that device set from a semicolon-separated configuration file. The lists totalCom, totalModBus,
' totalDeviceType, typeDeviceList, toolRecordDeviceList, totalControlCounter and
' totalControlBoolean all share one index per device, and currentDevCnt walks that index
' round-robin across ticks. Each tick opens the device's port and picks a block size by device
' type. While holding deleteLock, it reads holding registers, passes the decoded values to that
' device's display form and counts consecutive failures. The load handler appends to the same
' lists, one file line per device, and then turns polling back on.
Imports System.IO
Imports System.Threading
Imports System.IO.Ports
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ' ---------------------------------------

    '----------------------------------------------------

    Public Sub Tmr_Poll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_Poll.Tick
        ' The recording timer stays off for the whole tick and is turned back on only at the very
        ' end. Any early Exit Sub therefore leaves it off until a later tick runs all the way
        ' through.
        Tmr_RecordFile.Enabled = False
        Tmr_Poll.Interval = tmrPollLastInterval
        ' A zero count means no device lines have been loaded, so there is nothing to poll. The
        ' load handler adds one to this count for each device line it accepts.
        If m_ChildFormNumber = 0 Then Return

        ' This wraps the round-robin index. With three devices, successive ticks use 0, 1, 2 and
        ' then 0 again. It also catches any index left at or past the end of totalCom.
        If currentDevCnt >= totalCom.Count Then currentDevCnt = 0

        Dim PortNames() As String
        ' The device's port name must be among the names returned here. If it is not, the Else
        ' branch at the bottom reports the missing port and moves on to the next device without
        ' touching the port.
        PortNames = GetPortAdlar()

        If PortNames.Contains(totalCom(currentDevCnt)) Then
            ' An open port is closed before connSerialPort runs and the port is reopened. If the
            ' close fails, the error is shown and the tick skips to the next device.
            If MBSerPort.IsOpen Then
                Try
                    MBSerPort.Close()
                Catch ex As Exception
                    TSSLBL4.Text = ex.Message
                    currentDevCnt += 1
                    Exit Sub
                End Try

            End If
            connSerialPort()

            Try
                ' If the open fails, the read status is cleared and the error is shown. The port
                ' is then closed and disposed, and the index moves on, so one dead port does not
                ' block the other devices.
                MBSerPort.Open()
            Catch ex As Exception
                TSSLbl.Text = ""
                TSSLBL4.Text = ex.Message
                MBSerPort.Close()
                MBSerPort.Dispose()
                currentDevCnt += 1
                Exit Sub
            End Try

            ' Any exception raised past this point lands in the outer Catch, which releases
            ' deleteLock and re-enables Tmr_Poll so polling carries on.
            Try
                ' ------------------------------------------------------------------------------
                deleteLock.WaitOne()
                ' ------------------------------------------------------------------------------
                Dim retVal As Byte
                ' ------------------------------------------------------------------------------


                Try
                    ' ------------------------------------------------------------------------------
                    MBSlvAddrVar = totalModBus(currentDevCnt)
                    ' The block word count depends on the device type: type 0 gives 95, type 1
                    ' gives 64 and any other type gives 16.
                    If totalDeviceType(currentDevCnt) = 0 Then
                        MBWordOfBlckVar = 95 '0x5f
                    ElseIf totalDeviceType(currentDevCnt) = 1 Then
                        MBWordOfBlckVar = 64 '0x40
                    Else
                        MBWordOfBlckVar = 16 '0x10
                    End If
                    ' ------------------------------------------------------------------------------
                Catch ex As Exception
                    ' If the index is out of range for totalModBus or totalDeviceType, polling
                    ' falls back to the first device. The same type-to-word-count mapping is then
                    ' applied to device 0.
                    currentDevCnt = 0
                    ' ------------------------------------------------------------------------------
                    If totalDeviceType(currentDevCnt) = 0 Then
                        MBWordOfBlckVar = 95 '0x5f
                    ElseIf totalDeviceType(currentDevCnt) = 1 Then
                        MBWordOfBlckVar = 64 '0x40
                    Else
                        MBWordOfBlckVar = 16 '0x10
                    End If
                    MBSlvAddrVar = totalModBus(currentDevCnt)
                End Try

                ' The index is advanced before the reads. From here on, the device being polled is
                ' currentDevCnt - 1: polling index 2 leaves currentDevCnt at 3, and every list
                ' below is read at 2.
                currentDevCnt += 1
                ' ------------------------------------------------------------------------------
                Try
                    ' This rechecks that the port is still open before the register exchanges
                    ' start.
                    If Not MBSerPort.IsOpen Then MBSerPort.Open()
                Catch ex As Exception
                    TSSLBL4.Text = ex.Message
                    MBSerPort.Close()
                    MBSerPort.Dispose()
                    Exit Sub
                End Try

                ' Polling stops while the blocking reads run, so a slow device cannot let the next
                ' tick start on top of this one. Each type branch below turns it back on when its
                ' work is done.
                Tmr_Poll.Enabled = False

                If totalDeviceType(currentDevCnt - 1) = 0 Then
                    ' --- 409 -----------------------------------------------------------------------------
                    Dim frmDKG As Display409 = typeDeviceList(currentDevCnt - 1)
                    ' A pending choice from the display's ComboBox is written once with the same
                    ' SetMBVars setup that the read below uses. The flag is then cleared so the
                    ' write is not repeated on later ticks.
                    If frmDKG.writeSingleFlag Then
                        SetMBVars(0, 95, 1)
                        MBRegisterDataVar = frmDKG.ComboBox1.SelectedIndex
                        WriteSingleRegister()
                        frmDKG.writeSingleFlag = False
                    End If
                End If

                If totalDeviceType(currentDevCnt - 1) = 0 Then

                    Dim displayDKG As Display409
                    Dim writeToRecordFileFlag As Boolean = False
                    ' Records are throttled per device type. If the last record was at time T and
                    ' the interval is 10 s, a tick at T+9 s does not record, while a tick at T+10
                    ' s records and moves the last-record time to now.
                    If lastRecordTimeDKG409.Add(recordIntervalDKG409) <= DateTime.Now Then
                        writeToRecordFileFlag = True
                        lastRecordTimeDKG409 = DateTime.Now
                    Else
                        writeToRecordFileFlag = False
                    End If

                    displayDKG = CType(typeDeviceList(currentDevCnt - 1), Display409)

                    SetMBVars(0, 95, 1)
                    ' A return value of 1 counts as a successful read. Any other value takes the
                    ' failure path.
                    retVal = ReadHoldingRegister()
                    If retVal = 1 Then
                        ' A success clears the failure count and the failed mark, re-enables the
                        ' device's record menu item, and hands the freshly read data to the
                        ' display.
                        totalControlCounter(currentDevCnt - 1) = 0
                        If toolRecordDeviceList(currentDevCnt - 1).Enabled = False Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False
                        Dim initDataDKG As Byte() = Init_AllData()
                        displayDKG.Deger_Ata_409(Oku_DKG409(initDataDKG), writeToRecordFileFlag)

                    Else
                        ' When the device is already marked failed, each further failure keeps its
                        ' record item disabled, holds the counter at 0 and shows the red failure
                        ' text in the status bar.
                        If totalControlBoolean(currentDevCnt - 1) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Color.Red
                            TSSLbl3.Text = languageDict("LngEditorMsg8").ToUpper
                        Else
                            ' Failures are counted per device. Failures 1 to 9 only raise the
                            ' counter. The 10th disables the record item and marks the device
                            ' failed, and the display is fed once with the data built here.
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                Dim initDataDKG As Byte() = Init_AllData()
                                displayDKG.Deger_Ata_409(Oku_DKG409(initDataDKG), writeToRecordFileFlag)
                            End If
                        End If
                    End If

                    Tmr_Poll.Enabled = True
                ElseIf totalDeviceType(currentDevCnt - 1) = 1 Then

                    ' --- 40 -----------------------------------------------------------------------------
                    Dim displayDK As DisplayDK40
                    Dim writeToRecordFileFlag As Boolean = False
                    If lastRecordTimeDK40.Add(recordIntervalDK40) <= DateTime.Now Then
                        writeToRecordFileFlag = True
                        lastRecordTimeDK40 = DateTime.Now
                    Else
                        writeToRecordFileFlag = False
                    End If

                    ' The DK40 branch reads with SetMBVars(0, 120, 2) and decodes directly from
                    ' MBRdByteBuf. Its success and failure handling follows the same pattern as
                    ' the 409 branch.
                    SetMBVars(0, 120, 2)
                    retVal = ReadHoldingRegister()
                    displayDK = CType(typeDeviceList(currentDevCnt - 1), DisplayDK40)

                    If retVal = 1 Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If toolRecordDeviceList(currentDevCnt - 1).Enabled = False Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False
                        displayDK.Deger_Ata_DK40(OKU_DK40(MBVariable.MBRdByteBuf), writeToRecordFileFlag)

                    Else
                        If totalControlBoolean(currentDevCnt - 1) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Color.Red
                            TSSLbl3.Text = languageDict("LngEditorMsg8").ToUpper
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                displayDK.Deger_Ata_DK40(OKU_DK40(MBVariable.MBRdByteBuf), writeToRecordFileFlag)
                            End If
                        End If
                    End If
                    Tmr_Poll.Enabled = True
                ElseIf totalDeviceType(currentDevCnt - 1) = 2 Then
                    ' --- 509 -----------------------------------------------------------------------------
                    Dim writeToRecordFileFlag As Boolean = False
                    If lastRecordTimeDKG509.Add(recordIntervalDKG509) <= DateTime.Now Then
                        writeToRecordFileFlag = True
                        lastRecordTimeDKG509 = DateTime.Now
                    Else
                        writeToRecordFileFlag = False
                    End If
                    ' This buffer holds 129 bytes, but the four blocks below fill only indexes 0
                    ' to 127.
                    Dim AllData As Byte() = New Byte(128) {}
                    ' Four 16-register blocks from addresses 0, 16, 32 and 48, 32 bytes each.
                    For i4 = 0 To 3
                        SetMBVars(i4 * 16, 16, 1)
                        retVal = ReadHoldingRegister()
                        ' Bytes 6 to 37 of the receive buffer are 32 bytes, or 16 two-byte
                        ' registers. For block i4 = 2, receive byte 6 lands at AllData(64) and
                        ' byte 37 at AllData(95).
                        For i5 = 6 To 37
                            AllData(i4 * 32 + (i5 - 6)) = MBRxBuf(i5)
                        Next
                    Next i4

                    Dim displayDKG As Display509 = CType(typeDeviceList(currentDevCnt - 1), Display509)

                    ' retVal still holds the result of the fourth block only. Earlier blocks that
                    ' failed do not change which path is taken here.
                    If retVal = 1 Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If toolRecordDeviceList(currentDevCnt - 1).Enabled = False Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False
                        displayDKG.Deger_Ata_509(Oku_DKG509(AllData), writeToRecordFileFlag)
                    Else
                        If totalControlBoolean(currentDevCnt - 1) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Color.Red
                            TSSLbl3.Text = languageDict("LngEditorMsg8").ToUpper
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                displayDKG.Deger_Ata_509(Oku_DKG509(AllData), writeToRecordFileFlag)
                            End If
                        End If
                    End If

                    Tmr_Poll.Enabled = True
                ElseIf totalDeviceType(currentDevCnt - 1) = 3 Then
                    ' --- 30 -----------------------------------------------------------------------------
                    Dim displayDK As DisplayDK30
                    Dim writeToRecordFileFlag As Boolean = False
                    If lastRecordTimeDK30.Add(recordIntervalDK30) <= DateTime.Now Then
                        writeToRecordFileFlag = True
                        lastRecordTimeDK30 = DateTime.Now
                    Else
                        writeToRecordFileFlag = False
                    End If

                    ' The DK30 branch reads a single block with SetMBVars(0, 64, 1) and decodes
                    ' from MBRdByteBuf, keeping the same success and failure handling as the other
                    ' branches.
                    SetMBVars(0, 64, 1)
                    retVal = ReadHoldingRegister()
                    displayDK = CType(typeDeviceList(currentDevCnt - 1), DisplayDK30)

                    If retVal = 1 Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If toolRecordDeviceList(currentDevCnt - 1).Enabled = False Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False
                        displayDK.UpdateValuesDK30(OKU_DK30(MBVariable.MBRdByteBuf), writeToRecordFileFlag)

                    Else
                        If totalControlBoolean(currentDevCnt - 1) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Color.Red
                            TSSLbl3.Text = languageDict("LngEditorMsg8").ToUpper
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                                displayDK.UpdateValuesDK30(OKU_DK30(MBVariable.MBRdByteBuf), writeToRecordFileFlag)
                            End If
                        End If
                    End If
                    Tmr_Poll.Enabled = True
                ElseIf totalDeviceType(currentDevCnt - 1) = 4 Then
                    ' --- DKM409ProAT -----------------------------------------------------------------------------
                    Dim VariableDKM409 As DisplayDKM409ProAT
                    Dim writeToRecordFileFlag As Boolean = False
                    If lastRecordTimeDKM409ProAT.Add(recordIntervalDKM409ProAT) <= DateTime.Now Then
                        writeToRecordFileFlag = True
                        lastRecordTimeDKM409ProAT = DateTime.Now
                    Else
                        writeToRecordFileFlag = False
                    End If
                    VariableDKM409 = typeDeviceList(currentDevCnt - 1)
                    ' Until the ratios are read, each tick first writes 3282 to register 0x4000.
                    ' It then reads two registers starting at 69 and turns them into the current
                    ' and voltage ratios.
                    If toolDeviceFirstRead(currentDevCnt - 1) Then
                        SetMBVars(&H4000, 1, 1)
                        MBRegisterDataVar = 3282
                        Dim writeStatus As Integer = WriteSingleRegister()
                        SetMBVars(69, 2, 1)
                        Dim readStatus As Integer = ReadHoldingRegister()
                        If readStatus = 1 Then
                            Dim Result() As Integer = CalculateCurrVoltRatio(MBVariable.MBRdByteBuf)
                            VariableDKM409.currRatio = Result(0)
                            VariableDKM409.voltRatio = Result(1)
                            ' The combined ratio is the product of the two ratios divided by 10.
                            ' For example, 300 and 2 give 60.
                            VariableDKM409.actRatio = (Result(0) * Result(1)) / 10
                            ' The first-read flag is cleared only when the ratio read succeeds. A
                            ' failed attempt is repeated on every later tick until one succeeds.
                            toolDeviceFirstRead(currentDevCnt - 1) = False
                        End If
                    End If

                    SetMBVars(&H5000, 64, 1)
                    retVal = ReadHoldingRegister()
                    ' Success here is judged by the status label text matching the localized
                    ' read-OK string, not by retVal.
                    If TSSLbl.Text = languageDict("ReadOK!") Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If toolRecordDeviceList(currentDevCnt - 1).Enabled = False Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False
                        VariableDKM409.UpdateValuesDKM409ProATNoCoeff(Read_DKM409ProAT(MBVariable.MBRdByteBuf), writeToRecordFileFlag)

                    Else
                        If totalControlBoolean(currentDevCnt - 1) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Color.Red
                            TSSLbl3.Text = languageDict("LngEditorMsg8").ToUpper
                            ' A failure on a device already marked failed blanks its displayed
                            ' values.
                            VariableDKM409.NothingValueDKM409ProAT()
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                            End If
                            ' Unlike types 0 to 3, this branch blanks the display on every failed
                            ' read, not only on the 10th one.
                            VariableDKM409.NothingValueDKM409ProAT()
                        End If
                    End If
                    Tmr_Poll.Enabled = True
                ElseIf totalDeviceType(currentDevCnt - 1) = 5 Then
                    ' --- DKM411 -----------------------------------------------------------------------------
                    Dim writeToRecordFileFlag As Boolean = False
                    If lastRecordTimeDKM411.Add(recordIntervalDKM411) <= DateTime.Now Then
                        writeToRecordFileFlag = True
                        lastRecordTimeDKM411 = DateTime.Now
                    Else
                        writeToRecordFileFlag = False
                    End If

                    Dim VariableDKM411 As DisplayDKM411
                    VariableDKM411 = typeDeviceList(currentDevCnt - 1)
                    ' DKM411 uses the same one-time ratio setup as DKM409ProAT, but reads the two
                    ' ratio registers starting at 107.
                    If toolDeviceFirstRead(currentDevCnt - 1) Then
                        SetMBVars(&H4000, 1, 1)
                        MBRegisterDataVar = 3282 '0x0CD2
                        Dim writeStatus As Integer = WriteSingleRegister()
                        SetMBVars(107, 2, 1)
                        Dim readStatus As Integer = ReadHoldingRegister()
                        If readStatus = 1 Then
                            Dim Result() As Integer = CalculateCurrVoltRatio(MBVariable.MBRdByteBuf)
                            VariableDKM411.currRatio = Result(0)
                            VariableDKM411.voltRatio = Result(1)
                            VariableDKM411.actRatio = (Result(0) * Result(1)) / 10
                            toolDeviceFirstRead(currentDevCnt - 1) = False
                        End If
                    End If
                    ' The combined buffer is sized before the reads, at twice the current length
                    ' of MBRdByteBuf. Both reads must leave a buffer of that same length for the
                    ' two CopyTo calls to fit.
                    Dim AllData() As Byte = New Byte(MBVariable.MBRdByteBuf.Length * 2 - 1) {}
                    'voltam, current, cosphi, power, reaction, apparent power, energy, cos phi sign
                    SetMBVars(&H5000, 64, 1)
                    retVal = ReadHoldingRegister()
                    MBVariable.MBRdByteBuf.CopyTo(AllData, 0)
                    '--- First Page --------------------------------------------------------------------------------------------------------------
                    SetMBVars(&H3000, 48, 1)
                    retVal = ReadHoldingRegister()
                    ' The second block is placed right after the first. retVal now reflects only
                    ' this second read, and that value decides the success path below.
                    MBVariable.MBRdByteBuf.CopyTo(AllData, MBVariable.MBRdByteBuf.Length)
                    '---------------------------------------------------------------------------------------------------

                    If retVal = 1 Then
                        totalControlCounter(currentDevCnt - 1) = 0
                        If toolRecordDeviceList(currentDevCnt - 1).Enabled = False Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = True
                        End If
                        totalControlBoolean(currentDevCnt - 1) = False
                        VariableDKM411.UpdateValuesDKM411NoCoeff(Read_DKM411(AllData), writeToRecordFileFlag)
                    Else
                        If totalControlBoolean(currentDevCnt - 1) Then
                            toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                            totalControlCounter(currentDevCnt - 1) = 0
                            TSSLbl3.ForeColor = Color.Red
                            TSSLbl3.Text = languageDict("LngEditorMsg8").ToUpper
                            VariableDKM411.NothingValueDKM411()
                        Else
                            totalControlCounter(currentDevCnt - 1) += 1
                            If totalControlCounter(currentDevCnt - 1) = 10 Then
                                toolRecordDeviceList(currentDevCnt - 1).Enabled = False
                                totalControlBoolean(currentDevCnt - 1) = True
                            End If
                            VariableDKM411.NothingValueDKM411()
                        End If
                    End If

                    Tmr_Poll.Enabled = True
                End If

                ' deleteLock is released here once the device's branch has finished.
                deleteLock.ReleaseMutex()
                ' ------------------------------------------------------------------------------

            Catch ex As Exception
                ' The exception path releases the lock and restarts polling. Tmr_RecordFile is not
                ' re-enabled on this path.
                deleteLock.ReleaseMutex()
                Tmr_Poll.Enabled = True
            End Try
        Else
            ' The device's port is not present, so its name is shown with the localized message
            ' and the index moves on to the next device.
            TSSLbl.Text = totalCom(currentDevCnt) + " : " + languageDict("TmrPollTickStr1")
            currentDevCnt += 1
            Exit Sub
        End If
        Tmr_RecordFile.Enabled = True
    End Sub

    Private Function CalculateCurrVoltRatio(ByVal byteArray() As Byte) As Integer()
        ' Both ratios start at 0. If the buffer is too short, the catch leaves any ratio not yet
        ' set at 0, and that value is returned.
        Dim arrayInt(1) As Integer
        Try
            Dim i3 As Integer = 0
            ' Each ratio is a big-endian 16-bit value. For example, bytes 1 and 44 give 1 * 256 +
            ' 44 = 300. The second ratio comes from the next two bytes.
            arrayInt(0) = byteArray(i3) * 256 + byteArray(i3 + 1)
            i3 += 2
            arrayInt(1) = byteArray(i3) * 256 + byteArray(i3 + 1)
        Catch ex As Exception
            ' The error is shown only when ExpMsgEnable is set. Otherwise the failure is silent,
            ' and the caller receives whatever ratios were filled in.
            If ExpMsgEnable Then MessageBox.Show("MDIParent1/CalculateCurrVoltRatio()-->" + vbCrLf + ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return arrayInt
    End Function

    Private Sub Tmr_TimeOut_Tick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_TimeOut.Tick
        ' This is a one-shot timeout. The handler raises TimeOutFlag and then disables its own
        ' timer, so each enabling produces exactly one flag.
        TimeOutFlag = True
        Tmr_TimeOut.Enabled = False
    End Sub
    Private Sub LoadToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem1.Click

        Dim fileName As String
        ' The dialog starts in the application folder, lists .cfg files first and only accepts
        ' files that exist.
        Dim openFD As New OpenFileDialog
        openFD.InitialDirectory = Application.StartupPath
        openFD.Title = languageDict("LoadConfig")
        openFD.Filter = "Config Files (*.cfg)|*.cfg|All Files (*.*)|*.*"
        openFD.DefaultExt = "cfg"
        openFD.AutoUpgradeEnabled = False
        openFD.CheckFileExists = True
        openFD.RestoreDirectory = True

        If openFD.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The close-all menu action runs before anything is read, and polling stays off while
            ' the file is processed.
            Call CloseAllToolStripMenuItem.PerformClick()

            Tmr_Poll.Enabled = False

            Dim fs As FileStream = Nothing
            Dim sr As StreamReader = Nothing

            fileName = openFD.FileName

            Try
                fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                sr = New StreamReader(fs, System.Text.Encoding.UTF8)
                Dim line As String = ""
                Dim splitArray As String()

                line = sr.ReadLine

                ' In Visual Basic, comparing a string to Nothing with = treats Nothing as an empty
                ' string. Both the end of the file and a blank line therefore stop reading.
                While Not line = Nothing
                    Dim splitStr As String = New String(";")
                    Dim splitStrChar As Char() = splitStr.ToCharArray

                    ' Each line is split on semicolons. Field 0 is the port, 1 the baud rate, 2
                    ' the device name, 3 the scan interval, 4 the Modbus address and 5 the device
                    ' type. Fields 12 and 13 are also converted.
                    splitArray = line.Trim.Split(splitStrChar)

                    ' The fields are read before the count or any list changes, so a line that can't
                    ' be read throws into the Catch below and leaves nothing behind.
                    Dim lineFields() As Object = {CInt(splitArray(1)), CInt(splitArray(3)), CByte(splitArray(4)), CInt(splitArray(5)), CBool(splitArray(12)), CLng(splitArray(13))}
                    m_ChildFormNumber += 1
                    ' arrayComPort keeps each port once. Its baud rate and scan interval come from
                    ' the first line that names that port, and later lines for the same port do
                    ' not change them.
                    If Not arrayComPort.Contains(splitArray(0)) Then
                        arrayComPort.Add(splitArray(0))
                        arrayBaudRate.Add(CInt(splitArray(1)))
                        arrayScanInterval.Add(CInt(splitArray(3)))
                    End If

                    ' These per-device lists grow together, one entry per accepted line. That
                    ' keeps the Nth entry of each list describing the same device that the poll
                    ' tick indexes.
                    totalBaudRate.Add(CInt(splitArray(1)))
                    totalDeviceName.Add(splitArray(2))
                    totalCom.Add(splitArray(0))

                    totalModBus.Add(CByte(splitArray(4)))
                    totalDeviceType.Add(CInt(splitArray(5)))
                    totalScanInterval.Add(CInt(splitArray(3)))
                    ' The scan interval of the first device in the file becomes the poll timer's
                    ' interval.
                    If m_ChildFormNumber = 1 Then Tmr_Poll.Interval = totalScanInterval(m_ChildFormNumber - 1)

                    ' The port is opened with the first device's port name if it is not already
                    ' open. An open failure is only shown in the status bar, and loading
                    ' continues.
                    If Not MBSerPort.IsOpen Then
                        Try
                            MBSerPort.PortName = splitArray(0)
                            MBSerPort.Open()
                            ConnectStatus = True
                        Catch ex As Exception
                            TSSLBL4.Text = ex.Message
                        End Try
                    End If
                    ' The device type selects the per-type loader, which receives the full field
                    ' array.
                    If totalDeviceType(m_ChildFormNumber - 1) = 0 Then
                        DKM409LoadFromFile(splitArray)
                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 1 Then
                        DK40LoadFromFile(splitArray)
                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 2 Then
                        DKG509LoadFromFile(splitArray)
                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 3 Then
                        DK30LoadFromFile(splitArray)
                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 4 Then
                        SubRoutineOfDKM409ProATLoad(splitArray)
                    ElseIf totalDeviceType(m_ChildFormNumber - 1) = 5 Then
                        SubRoutineOfDKM411Load(splitArray)
                    Else
                        ' For an unknown device type, the count goes back down and RemoveFromList
                        ' is called, so no display is created for that line.
                        m_ChildFormNumber -= 1
                        RemoveFromList()
                    End If

                    line = sr.ReadLine
                End While
                sr.Close()
                fs.Close()
            Catch ex As Exception
                ' The reader is closed only if it was created. Devices from lines read before the
                ' failure stay loaded.
                If Not IsNothing(sr) Then
                    sr.Close()
                    fs.Close()
                End If
            End Try

            Call removeDevControl()
            Call recordDevControl()
            ' Polling is turned back on after the load, whether or not the file was read in full.
            If Not Tmr_Poll.Enabled Then Tmr_Poll.Enabled = True
        Else
            ' If the dialog is cancelled and no devices are loaded, the user is offered the
            ' add-device action instead.
            If RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0 Then
                Dim result As DialogResult = MessageBox.Show(languageDict("LoadMsgStr1"), languageDict("LoadMsgStr2"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then Call AddDeviceToolStripMenuItem1.PerformClick()
            End If
        End If

    End Sub

End Class
