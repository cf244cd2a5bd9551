' Part of the Display409 device window. It appends one timestamped row of measurement values to a
' yearly semicolon-separated CSV file, and falls back to a hidden .bak file when that write fails.
' It also runs the device edit dialog, copying the edited settings into MDIParent1's per-device
' arrays, labels and menu entries while the poll timer is stopped. The rest formats numbers by
' size and routes the window's menu entries to these routines.
Imports System.IO
Partial Public Class Display409
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last index chosen in ComboBox1; it is set together with writeSingleFlag, and nothing in this
    ''' file clears the flag.
    ''' </summary>
    Public cmboxIdx As Integer
    Public writeSingleFlag As Boolean

    ''' <summary>
    ''' These four labels show the device name, Modbus address, scan interval and COM port, and
    ''' editDeviceFunction refreshes them after an edit.
    ''' </summary>
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

#Region "Write Values to File"

    ''' <summary>
    ''' addArr needs at least 61 elements. Indices 22–55 and 57–60 become the 38 value columns after
    ''' Date and Time, giving 40 columns to match the header. Index 56 is never written.
    ''' </summary>
    Private Sub WriteValuesToFile_2(ByVal addArr() As Double)
        ' In VB, a string compared with Nothing equals an empty string, so an unset or empty name
        ' skips the whole write.
        If recordFileName <> Nothing Then
            ' The year is the four characters after the last underscore, for example
            ' "rec_2023.csv" gives "2023". A name with fewer than four characters there throws
            ' here, outside the Try.
            Dim index As Integer = recordFileName.LastIndexOf("_")
            Dim tempYear As Integer = Val(recordFileName.Substring(index + 1, 4))
            AppendBakFiles(Path.GetDirectoryName(recordFileName))
            Dim insLstRecTime As String = lastRecordTimeDKG409.ToString("dd.MM.yyyy")
            Dim timeStr As String = lastRecordTimeDKG409.ToString("HH:mm:ss")
            If DateTime.Now.Year <> tempYear Then
                ' The sum reduces to the current year, so in 2024 "rec_2023.csv" becomes
                ' "rec_2024.csv" and the backup "rec_2024.bak". The rebuilt name always ends in
                ' .csv.
                recordFileName = recordFileName.Substring(0, index + 1) & (tempYear + (DateTime.Now.Year - tempYear)) & ".csv"
                recordFileNameTemp = recordFileName.Substring(0, index + 1) & (tempYear + (DateTime.Now.Year - tempYear)) & ".bak"
            End If
            Try
                ' This is checked before opening because FileMode.Append creates a missing file,
                ' so the header goes only into a file that is new this call.
                Dim writeFlag As Boolean = Not File.Exists(recordFileName)
                Using fs As New FileStream(recordFileName, FileMode.Append)
                    Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
                    If writeFlag Then
                        sw.Write("Date;Time;V1;V2;V3;I1;I2;I3;U12;U23;U31;S1;S2;S3;S Total;")
                        sw.Write("P1;Q1;P2;Q2;P3;Q3;P Total;Q Total;")
                        sw.Write("Cos1;Cos2;Cos3;Total Cos;F(hz);")
                        sw.Write("Act Pow Counter1;ReAct Pow Counter1;Act Pow Counter2;ReAct Pow Counter2;User Counter1;User Counter2;User Counter3;User Counter4;")
                        sw.Write("I1 max;I2 max;I3 max;P max")
                        sw.WriteLine()
                    End If
                    ' Double.ToString follows the current culture, so the decimal separator can
                    ' differ between machines; fields are split by ';'.
                    sw.Write(insLstRecTime & ";" & timeStr & ";" & addArr(22).ToString & ";" & addArr(23).ToString & ";" & addArr(24).ToString & ";")
                    sw.Write(addArr(25).ToString & ";" & addArr(26).ToString & ";" & addArr(27).ToString & ";")
                    sw.Write(addArr(28).ToString & ";" & addArr(29).ToString & ";" & addArr(30).ToString & ";")
                    sw.Write(addArr(31).ToString & ";" & addArr(32).ToString & ";" & addArr(33).ToString & ";" & addArr(34).ToString & ";")
                    sw.Write(addArr(35).ToString & ";" & addArr(36).ToString & ";" & addArr(37).ToString & ";" & addArr(38).ToString & ";" & addArr(39).ToString & ";" & addArr(40).ToString & ";" & addArr(41).ToString & ";" & addArr(42).ToString & ";")
                    sw.Write(addArr(43).ToString & ";" & addArr(44).ToString & ";" & addArr(45).ToString & ";" & addArr(46).ToString & ";" & addArr(47).ToString & ";")
                    sw.Write(addArr(48).ToString & ";" & addArr(49).ToString & ";" & addArr(50).ToString & ";" & addArr(51).ToString & ";" & addArr(52).ToString & ";" & addArr(53).ToString & ";" & addArr(54).ToString & ";" & addArr(55).ToString & ";")
                    sw.Write(addArr(57).ToString & ";" & addArr(58).ToString & ";" & addArr(59).ToString & ";" & addArr(60).ToString)
                    sw.WriteLine()
                    sw.Close()
                    fs.Close()
                End Using
            Catch ex As Exception
                ' Any failure of the CSV write, such as the file being locked, puts the same row,
                ' without a header, into the .bak file. An error here is caught and ignored.
                Try
                    Using fs As New FileStream(recordFileNameTemp, FileMode.Append)
                        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
                        Dim tempfile As FileInfo = My.Computer.FileSystem.GetFileInfo(recordFileNameTemp)
                        ' Assigning Attributes replaces every attribute with Hidden alone, and
                        ' this happens on each fallback write.
                        tempfile.Attributes = FileAttributes.Hidden
                        sw.Write(insLstRecTime & ";" & timeStr & ";" & addArr(22).ToString & ";" & addArr(23).ToString & ";" & addArr(24).ToString & ";")
                        sw.Write(addArr(25).ToString & ";" & addArr(26).ToString & ";" & addArr(27).ToString & ";")
                        sw.Write(addArr(28).ToString & ";" & addArr(29).ToString & ";" & addArr(30).ToString & ";")
                        sw.Write(addArr(31).ToString & ";" & addArr(32).ToString & ";" & addArr(33).ToString & ";" & addArr(34).ToString & ";")
                        sw.Write(addArr(35).ToString & ";" & addArr(36).ToString & ";" & addArr(37).ToString & ";" & addArr(38).ToString & ";" & addArr(39).ToString & ";" & addArr(40).ToString & ";" & addArr(41).ToString & ";" & addArr(42).ToString & ";")
                        sw.Write(addArr(43).ToString & ";" & addArr(44).ToString & ";" & addArr(45).ToString & ";" & addArr(46).ToString & ";" & addArr(47).ToString & ";")
                        sw.Write(addArr(48).ToString & ";" & addArr(49).ToString & ";" & addArr(50).ToString & ";" & addArr(51).ToString & ";" & addArr(52).ToString & ";" & addArr(53).ToString & ";" & addArr(54).ToString & ";" & addArr(55).ToString & ";")
                        sw.Write(addArr(57).ToString & ";" & addArr(58).ToString & ";" & addArr(59).ToString & ";" & addArr(60).ToString)
                        sw.WriteLine()
                        sw.Close()
                        fs.Close()
                    End Using
                Catch exx As Exception
                End Try
            End Try
        End If
    End Sub
#End Region

#Region "Edit Device"
    ''' <summary>
    ''' Finds this window's slot in MDIParent1's parallel arrays, shows Form1 pre-filled from that
    ''' slot, and on OK writes the edited values back to the slot. editDeviceFormControl is True for
    ''' the whole time.
    ''' </summary>
    Public Sub editDeviceFunction()
        MDIParent1.editDeviceFormControl = True
        ' The search starts at the current editIndex, which this method leaves at 0. It needs an
        ' edit menu entry whose text equals this window's title, or the index runs past the list.
        While MDIParent1.toolEditDeviceList(MDIParent1.editIndex).ToString <> Me.Text
            MDIParent1.editIndex += 1
        End While

        Dim frmEdit As New Form1
        ' The stored device type and the combo index are mapped both ways through
        ' My.Settings.SoftOwner, here and in FindValue_SlcDevice below. The combo is locked, so
        ' the type is written back unchanged.
        frmEdit.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(MDIParent1.totalDeviceType(MDIParent1.editIndex), My.Settings.SoftOwner)
        frmEdit.ComboBox_SlcDevice.Enabled = False
        frmEdit.NumericUpDown1.Value = CInt(MDIParent1.totalModBus(MDIParent1.editIndex))
        frmEdit.TextBox_ConnName.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)
        frmEdit.ComboBox1_Interval.SelectedItem = MDIParent1.totalScanInterval(MDIParent1.editIndex).ToString
        If MDIParent1.m_ChildFormNumber <> 1 Then frmEdit.ComboBox1_Interval.Enabled = False
        frmEdit.RadioBtn_SerialPort.Checked = True
        ' The port list is read fresh from the system. If the stored port is not in it, the
        ' SelectedItem assignment leaves no port selected.
        frmEdit.ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames
        frmEdit.ComboBox_Comport.SelectedItem = MDIParent1.totalCom(MDIParent1.editIndex)
        ' The baud rate is stored as the combo's index, not as a rate.
        frmEdit.ComboBox_BaudRate.SelectedIndex = MDIParent1.totalBaudRate(MDIParent1.editIndex)

        Dim result As DialogResult = frmEdit.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            ' Polling is stopped before the slot's arrays are rewritten.
            If MDIParent1.Tmr_Poll.Enabled Then
                MDIParent1.Tmr_Poll.Enabled = False
            End If
            MDIParent1.totalDeviceType(MDIParent1.editIndex) = FindValue_SlcDevice(frmEdit.ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
            MDIParent1.totalModBus(MDIParent1.editIndex) = frmEdit.NumericUpDown1.Value
            MDIParent1.totalDeviceName(MDIParent1.editIndex) = frmEdit.TextBox_ConnName.Text
            MDIParent1.totalScanInterval(MDIParent1.editIndex) = frmEdit.ComboBox1_Interval.SelectedItem
            MDIParent1.totalCom(MDIParent1.editIndex) = frmEdit.ComboBox_Comport.SelectedItem
            MDIParent1.totalBaudRate(MDIParent1.editIndex) = frmEdit.ComboBox_BaudRate.SelectedIndex
            ' This title is the text the search above matches. Copying it into the three menu
            ' lists keeps the next lookup working.
            Me.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex) & " DKM409"
            Label94.Text = MDIParent1.totalCom(MDIParent1.editIndex)
            Label96.Text = MDIParent1.totalScanInterval(MDIParent1.editIndex)
            Label88.Text = MDIParent1.totalModBus(MDIParent1.editIndex)
            Label89.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)

            MDIParent1.toolEditDeviceList(MDIParent1.editIndex).Text = Me.Text

            'Write the record list
            MDIParent1.toolRecordDeviceList(MDIParent1.editIndex).Text = Me.Text
            'Writing the device list
            MDIParent1.toolDeviceList(MDIParent1.editIndex).Text = Me.Text

        End If
        ' ShowDialog does not dispose the form, so it is disposed here.
        frmEdit.Dispose()
        MDIParent1.editDeviceFormControl = False
        MDIParent1.editIndex = 0
        ' The timer is turned on at every exit, OK or Cancel, so it ends up running even if it was
        ' off before the edit.
        If MDIParent1.Tmr_Poll.Enabled = False Then
            MDIParent1.Tmr_Poll.Enabled = True
        End If
    End Sub
#End Region

#Region "Another"

    ''' <summary>
    ''' Records the chosen index and raises writeSingleFlag.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        cmboxIdx = ComboBox1.SelectedIndex
        writeSingleFlag = True
    End Sub

#End Region

#Region "Subroutine"

    ''' <summary>
    ''' Fewer decimals are shown as the value grows: 123.456 gives "123.46", 1234.56 gives "1234.6",
    ''' 12345.6 gives "12346". Negative values take the first branch. NaN fails every test and
    ''' leaves the text unchanged. The target is late-bound through Object, so it needs only a Text
    ''' property.
    ''' </summary>
    Public Sub SubRoutineHarmonics(ByVal textbox As Object, ByVal doubleValue As Double)
        If doubleValue <= 999.99 Then
            textbox.Text = Format(doubleValue, "0.00")
        ElseIf doubleValue > 999.99 And doubleValue <= 9999.9 Then
            textbox.Text = Format(doubleValue, "0.0")
        ElseIf doubleValue > 9999.9 Then
            textbox.Text = Format(doubleValue, "0")
        End If
    End Sub

    ''' <summary>
    ''' The device's Tools -> Record entry: starts or stops the recording. Called with no sender
    ''' right after the device is added, it only sets the Record menu's state.
    ''' </summary>
    Public Sub EnableDisableRecord(Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing)
        If sender Is Nothing Then
            recordDevControl()
        Else
            recordFunction()
        End If
    End Sub

    ' Manage Devices -> Remove Device entry: Display409_FormClosing asks and removes the device.
    Public Sub Tsmi_descd_Controll(ByVal sender As Object, ByVal e As EventArgs)
        ' A window loaded hidden from a configuration has no handle yet; Close would then only
        ' dispose it and FormClosing would never remove the device.
        If Not IsHandleCreated Then CreateHandle()
        Me.Close()
    End Sub

    ' The device's edit entry.
    Public Sub ToolEditDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        editDeviceFunction()
    End Sub

#End Region

End Class
