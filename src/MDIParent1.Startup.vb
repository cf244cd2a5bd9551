' Starts the main window and manages the list of serial Modbus devices. On load, it restores the
' devices saved from the last session, one per line. On a first run it instead sets up the port
' and asks for a device. AddDeviceWindow appends a device chosen in a dialog, reads an
' identification register over MBSerPort and then runs the routine for that device type, or drops
' the entry again. All devices share the parallel total lists, indexed by device number through
' m_ChildFormNumber, and one serial port. Tmr_RecordFile shortens the Tmr_Poll interval whenever
' the current device's recording is due.
Imports System.IO.Ports
Imports System.IO
Imports System.Text

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub MDIParent1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title shows only the major and minor version parts, so version 3.2.x.x gives
        ' "RAINBOW+  Ver:3.2".
        Text = "RAINBOW+  " & "Ver:" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        ChangeComponentLanguage()

        Try
            ' VB's And evaluates both sides, and on a first run (AppFirstOpen) a saved picture is
            ' ignored even if it exists. Any failure while loading it is swallowed and the default
            ' background stays.
            If System.IO.File.Exists(backGrndPicPath) And Not My.Settings.AppFirstOpen Then
                Me.BackgroundImageLayout = ImageLayout.Stretch
                ' The picture is copied, so the file is closed and the copy needs no open stream.
                Using fsImg1 As System.IO.FileStream = New System.IO.FileStream(backGrndPicPath, FileMode.Open, FileAccess.Read), img1 As Image = System.Drawing.Image.FromStream(fsImg1)
                    Me.BackgroundImage = New Bitmap(img1)
                End Using
            End If
        Catch ex As Exception

        End Try


        Try
            ' The previous session's devices are restored only when the file exists and this is
            ' not the first run. Otherwise the Else branch sets up the port and opens the
            ' add-device action.
            If System.IO.File.Exists(lastTimeRainbowFilePath) And Not My.Settings.AppFirstOpen Then
                Dim mFileStream As FileStream = Nothing
                Dim mStreamReader As StreamReader = Nothing
                Try
                    mFileStream = New FileStream(lastTimeRainbowFilePath, FileMode.Open, FileAccess.Read)
                    mStreamReader = New StreamReader(mFileStream, Encoding.UTF8)
                    Dim devLine As String = ""
                    devLine = mStreamReader.ReadLine()

                    ' In VB string comparison Nothing equals "", so both end of file and a blank
                    ' line end the loop, and devices on lines after a blank line are not restored.
                    While devLine <> vbNullString
                        Dim sep As String = New String(";")
                        Dim buff() As String
                        Dim delimeter() As Char = sep.ToCharArray
                        ' Each line needs at least 14 semicolon-separated fields: 0 port name, 1
                        ' baud rate, 2 device name, 3 scan interval, 4 Modbus address and 5 device
                        ' type. Fields 12 and 13 are only checked here, and the whole array goes
                        ' to the type's load routine.
                        buff = devLine.Trim.Split(delimeter)
                        ' The fields are read before the count or any list changes. CByte limits the
                        ' Modbus address to 0-255; a larger, non-numeric or missing field throws, and
                        ' the Catch below stops reading the remaining lines with nothing of this one
                        ' left behind.
                        Dim lineFields() As Object = {CInt(buff(1)), CInt(buff(3)), CByte(buff(4)), CInt(buff(5)), CBool(buff(12)), CLng(buff(13))}
                        ' Here m_ChildFormNumber counts restored devices starting from 1, so
                        ' m_ChildFormNumber - 1 indexes the entry appended just below.
                        m_ChildFormNumber += 1
                        ' The array lists hold one entry per distinct port, with baud rate and
                        ' interval taken from the first line naming that port. Lines on COM3, COM3
                        ' and COM4 give two port entries but three entries in each total list.
                        If Not arrayComPort.Contains(buff(0)) Then
                            arrayComPort.Add(buff(0))
                            arrayBaudRate.Add(CInt(buff(1)))
                            arrayScanInterval.Add(CInt(buff(3)))
                        End If

                        ' The total lists are parallel, one entry per device in file order, and
                        ' must stay the same length because they are all read by the same index.
                        totalBaudRate.Add(CInt(buff(1)))
                        totalDeviceName.Add(buff(2))
                        totalCom.Add(buff(0))
                        totalModBus.Add(CByte(buff(4)))
                        totalDeviceType.Add(CInt(buff(5)))
                        totalScanInterval.Add(CInt(buff(3)))

                        If m_ChildFormNumber = 1 Then
                            ' Only the first restored device's scan interval sets the poll timer.
                            Tmr_Poll.Interval = totalScanInterval.Item(m_ChildFormNumber - 1)
                        End If

                        ' There is a single port object, opened with the port of the first line
                        ' that reaches here; later lines naming other ports do not reopen it. An
                        ' open failure is shown in the status bar and loading goes on.
                        If Not MBSerPort.IsOpen Then
                            Try
                                MBSerPort.PortName = buff(0)
                                MBSerPort.Open()
                                ConnectStatus = True
                            Catch ex As Exception
                                TSSLBL4.Text = ex.Message
                            End Try
                        End If

                        ' Type codes 0-5 pick the matching load routine. Any other code is taken
                        ' off the lists again, so the lines after it keep their places.
                        If totalDeviceType.Item(m_ChildFormNumber - 1) = 0 Then
                            DKM409LoadFromFile(buff)
                        ElseIf totalDeviceType.Item(m_ChildFormNumber - 1) = 1 Then
                            DK40LoadFromFile(buff)
                        ElseIf totalDeviceType.Item(m_ChildFormNumber - 1) = 2 Then
                            DKG509LoadFromFile(buff)
                        ElseIf totalDeviceType.Item(m_ChildFormNumber - 1) = 3 Then
                            DK30LoadFromFile(buff)
                        ElseIf totalDeviceType.Item(m_ChildFormNumber - 1) = 4 Then
                            SubRoutineOfDKM409ProATLoad(buff)
                        ElseIf totalDeviceType.Item(m_ChildFormNumber - 1) = 5 Then
                            SubRoutineOfDKM411Load(buff)
                        Else
                            m_ChildFormNumber -= 1
                            RemoveFromList()
                        End If
                        devLine = mStreamReader.ReadLine()
                    End While

                    mStreamReader.Close()
                    mFileStream.Close()

                Catch ex As Exception
                    ' On a parse or read error the reader and stream are closed, and the devices
                    ' restored so far remain in the lists.
                    If Not IsNothing(mStreamReader) Then
                        mStreamReader.Close()
                        mFileStream.Close()
                    End If
                End Try
                ' Runs whether the loop finished or stopped on an error, so these calls see
                ' whatever devices were restored.
                removeDevControl()
                recordDevControl()
                ' The poll and record timers start only after the saved devices have been
                ' processed.
                If Not Tmr_Poll.Enabled Then
                    Tmr_Poll.Enabled = True
                End If
                Tmr_RecordFile.Enabled = True
            Else
                TSSLbl.Text = languageDict("LngEditorMsg2")
                RemoveDeviceToolStripMenuItem.Enabled = False
                RecordDeviceToolStripMenuItem.Enabled = False
                ' Fresh-start settings are 8 data bits, StopBits.One, Parity.None, and DTR and RTS
                ' raised. These values also feed the byte-time formula in AddDeviceWindow.
                MBSerPort.DataBits = 8
                MBSerPort.StopBits = 1
                MBSerPort.Parity = 0
                MBSerPort.DtrEnable = True
                MBSerPort.RtsEnable = True
                MBSerPort.ReceivedBytesThreshold = RcvBytesThr

                Tmr_Poll.Interval = MBPollTimeVar
                ' Triggers the add-device action straight away, so a first run begins by asking
                ' for a device.
                AddDeviceToolStripMenuItem1.PerformClick()
                Tmr_Poll.Enabled = True
                Tmr_RecordFile.Enabled = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    'Device add window
    Public Sub AddDeviceWindow()

        ' The dialog is shown modally, and nothing changes unless it returns OK.
        Dim frm As Form1 = New Form1()
        Dim DialogResult As DialogResult = System.Windows.Forms.DialogResult.No
        Dim identReadStatus As Byte
        DialogResult = frm.ShowDialog()

        If DialogResult = System.Windows.Forms.DialogResult.OK Then
            ' Polling is stopped so it does not run during the identification read. It is
            ' re-enabled at the end of the method.
            Tmr_Poll.Enabled = False
            addDeviceFormControl = False

            tempSlcDevice = FindValue_SlcDevice(frm.ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
            tempModBus = frm.NumericUpDown1.Value
            tempDeviceName = frm.TextBox_ConnName.Text
            tempScanInterval = frm.ComboBox1_Interval.SelectedIndex
            tempPort = frm.ComboBox_Comport.SelectedIndex
            tempBaudRate = frm.ComboBox_BaudRate.SelectedIndex

            MBSerPort.BaudRate = frm.ComboBox_BaudRate.SelectedItem
            ' Unlike the file path, arrayBaudRate and totalBaudRate receive the baud-rate list
            ' index rather than the rate, and the interval lists receive the combo box text.
            If Not arrayComPort.Contains(frm.ComboBox_Comport.SelectedItem) Then
                arrayComPort.Add(frm.ComboBox_Comport.SelectedItem)
                arrayBaudRate.Add(frm.ComboBox_BaudRate.SelectedIndex)
                arrayScanInterval.Add(frm.ComboBox1_Interval.Text)
            End If

            totalBaudRate.Add(frm.ComboBox_BaudRate.SelectedIndex)
            totalDeviceType.Add(tempSlcDevice)
            totalDeviceName.Add(frm.TextBox_ConnName.Text)
            totalCom.Add(frm.ComboBox_Comport.SelectedItem)
            totalModBus.Add(frm.NumericUpDown1.Value)
            totalScanInterval.Add(frm.ComboBox1_Interval.Text)

            ' Gives the time per serial character in ms: data bits, stop bits, parity and one
            ' start bit, times 1000, divided by the baud rate. With 8 data bits, StopBits.One (1)
            ' and Parity.None (0) at 9600 baud: 1000*10/9600 ≈ 1.04 ms.
            byteTimeMs = (1000 * (MBSerPort.DataBits + MBSerPort.StopBits + MBSerPort.Parity + 1)) / MBSerPort.BaudRate
            OneByteTime = byteTimeMs
            ' m_ChildFormNumber is 0 only before any device is counted, so only the first added
            ' device sets the poll interval.
            If m_ChildFormNumber = 0 Then
                Tmr_Poll.Interval = totalScanInterval.Item(m_ChildFormNumber)
            End If

            If Not MBSerPort.IsOpen Then
                Try
                    MBSerPort.PortName = frm.ComboBox_Comport.SelectedItem
                    MBSerPort.Open()
                    ConnectStatus = True
                    TSSLbl2.Text = ""
                    TSSLbl3.Text = ""
                    TSSLbl.Text = languageDict("AddDeviceMsgStr3")
                Catch ex As Exception
                    TSSLBL4.Text = ex.Message
                End Try
            End If

            readHold = True
            ' Relies on m_ChildFormNumber still equalling the number of earlier devices, so it
            ' indexes the entry just appended; the same index picks the type in the branches
            ' below.
            MBSlvAddrVar = totalModBus.Item(m_ChildFormNumber)
            MBWordOfBlckVar = 1

            ' Each type reads its own identification register. Type 2 reads nothing here and is
            ' handled separately below, and identReadStatus then stays 0.
            Select Case tempSlcDevice
                Case 0
                    SetMBVars(94, 1, 1)
                    identReadStatus = ReadHoldingRegister()
                    ' Only type 0 leaves MBWordOfBlckVar at 95 after its read; the other types
                    ' leave it at 1.
                    MBWordOfBlckVar = 95
                Case 1
                    SetMBVars(266, 1, 1)
                    identReadStatus = ReadHoldingRegister()
                Case 3
                    SetMBVars(266, 1, 1)
                    identReadStatus = ReadHoldingRegister()
                Case 4
                    SetMBVars(21162, 1, 1)
                    identReadStatus = ReadHoldingRegister()
                Case 5
                    SetMBVars(23492, 1, 1)
                    identReadStatus = ReadHoldingRegister()
            End Select

            ' The data address and read mode are reset before the chosen routine runs.
            MBDtAddrVar = 0
            readHold = False


            If tempSlcDevice = 2 Then
                SubRoutineOf509()
            ElseIf identReadStatus = 0 Or identReadStatus = 2 Or identReadStatus = 3 Or identReadStatus = 4 Or identReadStatus = 255 Then
                Dim result As DialogResult = MessageBox.Show(languageDict("LngEditorMsg8") + vbNewLine + _
                                                             languageDict("AddDeviceMsgStr1"), "RAINBOW+", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)

                If result = System.Windows.Forms.DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 0 Then
                    SubRoutineOfDKM409()
                ElseIf result = System.Windows.Forms.DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 1 Then
                    SubRoutineOfDK40()
                ElseIf result = System.Windows.Forms.DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 3 Then
                    SubRoutineOfDK30()
                ElseIf result = System.Windows.Forms.DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 4 Then
                    'DKM-409ProAT
                    SubRoutineOfDKM409ProAT()
                ElseIf result = System.Windows.Forms.DialogResult.Yes And totalDeviceType(m_ChildFormNumber) = 5 Then
                    'DKM-411
                    SubRoutineOfDKM411()
                ElseIf result = System.Windows.Forms.DialogResult.No Then
                    ' Only this No path re-enables polling before reopening the add-device action;
                    ' the others rely on the check at the end of the method.
                    RemoveFromList()
                    Tmr_Poll.Enabled = True
                    addDeviceFormControl = True
                    AddDeviceToolStripMenuItem1.PerformClick()
                End If

            ElseIf identReadStatus = 1 And totalDeviceType(m_ChildFormNumber) = 0 Then
                ' Status 1 compares tempDevType with the code expected for the selected type. A
                ' match runs that type's routine directly, and a mismatch asks before going on. A
                ' status not listed in these branches takes none of them, so the entry stays
                ' appended with no routine run and only polling restarts.
                If tempDevType = 409 Then
                    TSSLbl3.Text = "DKM-409"
                    SubRoutineOfDKM409()
                Else
                    Dim result As DialogResult = MessageBox.Show("Device Firmware may be old or Connected device is not DKM-409. Are you sure to continue?", "RAINBOW+", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        TSSLbl3.Text = "DKM-409"
                        SubRoutineOfDKM409()
                    ElseIf result = System.Windows.Forms.DialogResult.No Then
                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()
                    End If
                End If
            ElseIf identReadStatus = 1 And totalDeviceType(m_ChildFormNumber) = 1 Then
                If tempDevType = 40 Then
                    TSSLbl3.Text = DK40UnitName
                    SubRoutineOfDK40()
                Else
                    Dim result As DialogResult = MessageBox.Show("Connected device is not " + DK40UnitName + ". Are you sure to continue?", "RAINBOW+", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        ' On Yes after a mismatch the unit-name label is not set, unlike the
                        ' matching case.
                        SubRoutineOfDK40()
                    Else
                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()
                    End If

                End If
            ElseIf identReadStatus = 1 And totalDeviceType(m_ChildFormNumber) = 3 Then
                If tempDevType = 30 Then
                    TSSLbl3.Text = DK30UnitName
                    SubRoutineOfDK30()
                Else
                    Dim result As DialogResult = MessageBox.Show("Connected device is not " + DK30UnitName + " Are you sure to continue?", "RAINBOW+", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        SubRoutineOfDK30()
                    Else
                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()
                    End If
                End If

            ElseIf identReadStatus = 1 And totalDeviceType(m_ChildFormNumber) = 4 Then
                If tempDevType = 54288 Then
                    'DKM-409ProAT
                    TSSLbl3.Text = "DKM-409ProAT"
                    SubRoutineOfDKM409ProAT()
                Else
                    Dim result As DialogResult = MessageBox.Show(languageDict("AddDeviceMsgStr2") + vbNewLine + _
                                                                 languageDict("AddDeviceMsgStr1"), "RAINBOW+", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        SubRoutineOfDKM409ProAT()
                    Else
                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()
                    End If
                End If

            ElseIf identReadStatus = 1 And totalDeviceType(m_ChildFormNumber) = 5 Then
                If tempDevType = 54289 Then
                    'DKM-411
                    TSSLbl3.Text = "DKM-411"
                    SubRoutineOfDKM411()
                Else
                    Dim result As DialogResult = MessageBox.Show(languageDict("AddDeviceMsgStr411") + vbNewLine + _
                                                                 languageDict("AddDeviceMsgStr1"), "RAINBOW+", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        SubRoutineOfDKM411()
                    Else
                        RemoveFromList()
                        addDeviceFormControl = True
                        AddDeviceToolStripMenuItem1.PerformClick()
                    End If
                End If
            End If

            ' Whichever branch ran, polling is running again when the method returns.
            If Not Tmr_Poll.Enabled Then
                Tmr_Poll.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the serial port names currently present on the machine, as reported by
    ''' SerialPort.GetPortNames.
    ''' </summary>
    Public Function GetPortAdlar() As String()
        Return System.IO.Ports.SerialPort.GetPortNames()
    End Function

    Private Sub Tmr_RecordFile_Tick(sender As Object, e As EventArgs) Handles Tmr_RecordFile.Tick
        ' With no devices listed, the tick does nothing.
        If Not totalDeviceType.Count = 0 Then
            ' Keeps the interval that was in effect before this tick may shorten it to 5 ms.
            tmrPollLastInterval = Tmr_Poll.Interval
            ' currentDevCnt wraps to 0 once it reaches the device count. totalCom and
            ' totalDeviceType are appended together, so their counts match.
            If currentDevCnt >= totalCom.Count Then
                currentDevCnt = 0
            End If

            If totalDeviceType.Item(currentDevCnt) = 0 Then
                If isBeingRecordedDKG409 Then
                    ' Recording is due once the last record time plus the interval has passed. A
                    ' last record at 10:00:00 with a 30-second interval gives 10:00:30, so a tick
                    ' at 10:00:31 makes Compare return below zero. Stop and Start then restart the
                    ' countdown, so the next poll comes about 5 ms later instead of after the rest
                    ' of the old interval.
                    Dim controlTime As DateTime = lastRecordTimeDKG409.Add(recordIntervalDKG409)
                    If DateTime.Compare(controlTime, DateTime.Now) <= 0 Then
                        Tmr_Poll.Stop()
                        Tmr_Poll.Interval = 5
                        Tmr_Poll.Start()
                    End If
                End If
            ElseIf totalDeviceType.Item(currentDevCnt) = 1 Then
                ' Each type uses its own recording flag, last time and interval. Only the device
                ' at currentDevCnt is checked on each tick.
                If isBeingRecordedDK40 Then
                    Dim controlTime As DateTime = lastRecordTimeDK40.Add(recordIntervalDK40)
                    If DateTime.Compare(controlTime, DateTime.Now) <= 0 Then
                        Tmr_Poll.Stop()
                        Tmr_Poll.Interval = 5
                        Tmr_Poll.Start()
                    End If
                End If
            ElseIf totalDeviceType.Item(currentDevCnt) = 2 Then
                If isBeingRecordedDKG509 Then
                    Dim controlTime As DateTime = lastRecordTimeDKG509.Add(recordIntervalDKG509)
                    If DateTime.Compare(controlTime, DateTime.Now) <= 0 Then
                        Tmr_Poll.Stop()
                        Tmr_Poll.Interval = 5
                        Tmr_Poll.Start()
                    End If
                End If
            ElseIf totalDeviceType.Item(currentDevCnt) = 3 Then
                If isBeingRecordedDK30 Then
                    Dim controlTime As DateTime = lastRecordTimeDK30.Add(recordIntervalDK30)
                    If DateTime.Compare(controlTime, DateTime.Now) <= 0 Then
                        Tmr_Poll.Stop()
                        Tmr_Poll.Interval = 5
                        Tmr_Poll.Start()
                    End If
                End If
            ElseIf totalDeviceType.Item(currentDevCnt) = 4 Then
                If isBeingRecordedDKM409ProAT Then
                    Dim controlTime As DateTime = lastRecordTimeDKM409ProAT.Add(recordIntervalDKM409ProAT)
                    If DateTime.Compare(controlTime, DateTime.Now) <= 0 Then
                        Tmr_Poll.Stop()
                        Tmr_Poll.Interval = 5
                        Tmr_Poll.Start()
                    End If
                End If
            ElseIf totalDeviceType.Item(currentDevCnt) = 5 Then
                If isBeingRecordedDKM411 Then
                    Dim controlTime As DateTime = lastRecordTimeDKM411.Add(recordIntervalDKM411)
                    If DateTime.Compare(controlTime, DateTime.Now) <= 0 Then
                        Tmr_Poll.Stop()
                        Tmr_Poll.Interval = 5
                        Tmr_Poll.Start()
                    End If
                End If

            End If
        End If
    End Sub
End Class
