' Manages recording for this device window: it blanks the reading labels, keeps the Record menu's
' enabled state, answers this device's Tools menu entries, and writes periodic readings to a daily
' semicolon-separated CSV file. recordFunction starts or stops recording by toggling the checked
' state of this window's entry in MDIParent1.toolRecordDeviceList. It also sets the interval, file
' name and flag fields that IsWritingToFile and WriteStrValuesToFile_DKM409ProAT read later. Each
' write first merges leftover .bak files into their CSV files. It then moves to a new file when
' the day changes, and falls back to a hidden .bak file if the CSV cannot be written.
Partial Public Class DisplayDKM409ProAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets every reading label to the same "---" placeholder so no earlier reading stays visible.
    ''' The labels come in value and unit pairs for voltages, currents, active, reactive and
    ''' apparent power, and power factor.
    ''' </summary>
    Public Sub NothingValueDKM409ProAT()
        Try
            Dim str As String = "---"
            Lbl_RTM_V1RMS_Val.Text = str
            Lbl_RTM_V1RMS_Unt.Text = str
            Lbl_RTM_V2RMS_Val.Text = str
            Lbl_RTM_V2RMS_Unt.Text = str
            Lbl_RTM_V3RMS_Val.Text = str
            Lbl_RTM_V3RMS_Unt.Text = str
            Label4.Text = str                       '1 VL-N
            Label7.Text = str                       '1 VL-N
            Label5.Text = str                       '2 VL-N
            Label8.Text = str                       '2 VL-N
            Label6.Text = str                       '3 VL-N
            Label9.Text = str                       '3 VL-N
            Lbl_RTM_I1_Val.Text = str
            Lbl_RTM_I1_Unt.Text = str
            Lbl_RTM_I2_Val.Text = str
            Lbl_RTM_I2_Unt.Text = str
            Lbl_RTM_I3_Val.Text = str
            Lbl_RTM_I3_Unt.Text = str
            Lbl_RTM_IN_Val.Text = str
            Lbl_RTM_IN_Unt.Text = str

            Label31.Text = str                      '1 PA
            Label35.Text = str                      '1 PA
            Label32.Text = str                      '2 PB
            Label36.Text = str                      '2 PB
            Label33.Text = str                      '3 PC
            Label37.Text = str                      '3 PC
            Label34.Text = str                      '4 PT
            Label38.Text = str                      '4 PT

            Label14.Text = str                      '1 QA
            Label17.Text = str                      '1 QA
            Label44.Text = str                      '2 QB
            Label48.Text = str                      '2 QB
            Label45.Text = str                      '3 QC
            Label49.Text = str                      '3 QC
            Label46.Text = str                      '4 QT
            Label50.Text = str                      '4 QT
            ' This pair after the QT total has no marking. It is blanked like the others.
            Label47.Text = str
            Label51.Text = str

            Label15.Text = str                      '1 SA
            Label18.Text = str                      '1 SA
            Label57.Text = str                      '2 SB
            Label61.Text = str                      '2 SB
            Label58.Text = str                      '3 SC
            Label62.Text = str                      '3 SC
            Label59.Text = str                      '4 ST
            Label63.Text = str                      '4 ST
            Label60.Text = str
            Label64.Text = str

            Label16.Text = str                      '1 COSA
            Label23.Text = str                      '1 COSA
            Label25.Text = str                      '2 COSB
            Label24.Text = str                      '3 COSC
            Label26.Text = str                      '4 Cos Total
            '--------------------------------------------------------------
        Catch ex As Exception
            ' Errors are reported only when ExpMsgEnable is True, otherwise they are ignored.
            ' After a failure, labels set before it show "---" and later ones keep their old text.
            If ExpMsgEnable = True Then
                Dim message As String = "DisplayDKM409ProAT/NothingValueDKM409ProAT()-->" & vbNewLine & ex.Message
                MessageBox.Show(message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------------
    Public Sub recordDevControl()
        ' The Record menu is enabled only while it holds at least one device entry.
        If MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.Count = 0 Then
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = False
        Else
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------------
    'Tools -> Remove Device entry: FormClosing asks and removes the device from every list.
    Public Sub ToolDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A window restored hidden from a saved layout has no handle yet; Close would then only
        ' dispose it and FormClosing would never remove the device.
        If Not IsHandleCreated Then CreateHandle()
        Me.Close()
    End Sub

    'Tools -> Record entry of this device.
    Public Sub ToolRecordDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        recordFunction()
    End Sub

    'Edit list entry of this device.
    Public Sub ToolEditDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        editDeviceFunction()
    End Sub

    'Called once the window and its menu entries exist; it only sets the Record menu's state.
    Public Sub EnableDisableRecord()
        recordDevControl()
    End Sub

    ''' <summary>
    ''' An unchecked record entry opens RecordForm and starts recording; a checked one asks and
    ''' stops it. The entry is found by this window's title.
    ''' </summary>
    Public Sub recordFunction()
        ' Searches the list for the entry whose ToString equals this window's title, and the first
        ' match wins. The loop has no bound of its own, so an entry with this exact title must
        ' exist.
        Dim deviceIndex As Integer = 0
        While Not MDIParent1.toolRecordDeviceList(deviceIndex).ToString = Me.Text
            deviceIndex = deviceIndex + 1
        End While

        If Not MDIParent1.toolRecordDeviceList(deviceIndex).Checked Then
            ' RecordForm is given the index of this device's entry. Recording state changes only
            ' when the dialog returns OK, so Cancel leaves everything as it was.
            Dim recForm As New RecordForm(deviceIndex)
            If recForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The interval text from the dialog is parsed into both the shared field and the
                ' device-specific field.
                recordInterval = DeviceWindow.StringToTimeSpan(recForm.recordInterval)
                recordIntervalDKM409ProAT = DeviceWindow.StringToTimeSpan(recForm.recordInterval)
                ' Seeds the timestamp that the writer uses for the date and time columns and for
                ' the daily file rollover.
                lastRecordTimeDKM409ProAT = DateTime.Now
                recordFileName = recForm.recordFileName
                recordFileNameTemp = recForm.recordFileNameTemp
                Lbl_Info_Record_isRec_Val.Text = "YES"
                Lbl_Info_Rec_RecInt_Val.Text = recForm.recordInterval
                ' The checked state is what the next click tests to choose between starting and
                ' stopping.
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = True
                isBeingRecorded = True
                isBeingRecordedDKM409ProAT = True
            End If
        Else
            ' Reads totalDeviceName at the same index, so that list must be in the same order as
            ' toolRecordDeviceList.
            Dim res As Windows.Forms.DialogResult = MessageBox.Show("Are you sure to stop the Recording " & MDIParent1.totalDeviceName(deviceIndex) & "?", _
                                                                    "Stop Recording", _
                                                                    MessageBoxButtons.YesNo, _
                                                                    MessageBoxIcon.Question)
            If res = Windows.Forms.DialogResult.Yes Then
                Lbl_Info_Record_isRec_Val.Text = "NO"
                Lbl_Info_Rec_RecInt_Val.Text = "---"
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = False
                ' Clears the flag that IsWritingToFile checks. The file names and interval stay as
                ' they were set.
                isBeingRecorded = False
            End If
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------------------------------
    Private Function IsWritingToFile(recordAllow As Boolean) As Boolean
        ' True only when recording is on and the caller allows this write. For example,
        ' isBeingRecorded True with recordAllow False gives False.
        If isBeingRecorded And recordAllow Then
            Return True
        Else
            Return False
        End If
    End Function
    '-----------------------------------------------------------------------------------------------------------------------------------
    Private Sub AppendBakFiles(dirname As String)
        Try
            If System.IO.Directory.Exists(dirname) Then
                ' Looks for each .bak file in the recording folder and checks for a .csv file of
                ' the same name. Replace changes every ".bak" in the full path, so a folder name
                ' containing ".bak" would change too.
                Dim bakFiles() As String = IO.Directory.GetFiles(dirname, "*.bak")
                Dim bakFileName, csvFileName As String
                For Each bakFileName In bakFiles
                    csvFileName = bakFileName.Replace(".bak", ".csv")
                    If IO.File.Exists(csvFileName) = True Then

                        Try
                            Dim bakValues() As String = IO.File.ReadAllLines(bakFileName)
                            IO.File.AppendAllLines(csvFileName, bakValues)
                            ' The .bak file is deleted only after its lines were appended. A
                            ' failure is ignored here, so that file is tried again on the next
                            ' write, and a .bak file without a matching CSV is left in place.
                            System.IO.File.Delete(bakFileName)
                        Catch ex As Exception
                        End Try

                    End If
                Next
            Else
                ' Creates a missing folder so the later Append can create the CSV file inside it.
                IO.Directory.CreateDirectory(dirname)
            End If
        Catch ex As Exception
            If ExpMsgEnable = True Then
                MessageBox.Show("DisplayDKM409ProAT/AppendBakFiles()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub WriteStrValuesToFile_DKM409ProAT(strValues() As String)
        Try
            ' In VB an empty string also equals Nothing, so an empty file name skips writing as
            ' well.
            If Me.recordFileName <> Nothing Then
                Dim lastposition As Integer = Me.recordFileName.LastIndexOf("_")
                ' Takes the 8 characters after the last underscore as the file's date. For
                ' example, "Meter_ddMMyyyy.csv" gives "ddMMyyyy", the same form as nextDate. Fewer
                ' than 8 characters there makes Substring throw, and the outer Catch handles it.
                Dim fileDate As String = Me.recordFileName.Substring(lastposition + 1, 8)
                ' Merging runs before every write, so rows saved to .bak during earlier failures
                ' reach the CSV once it can be opened again.
                AppendBakFiles(System.IO.Path.GetDirectoryName(recordFileName))      'Appends all available bak files to csv files
                Dim nextDate As String = lastRecordTimeDKM409ProAT.ToString("ddMMyyyy")
                Dim loggingDate As String = lastRecordTimeDKM409ProAT.ToString("dd.MM.yyyy")
                Dim loggingTime As String = lastRecordTimeDKM409ProAT.ToString("HH:mm:ss")

                ' When the day differs, both names keep the prefix up to the underscore and take
                ' the new date. The fields keep the new names, so later writes go to the new day's
                ' file, which starts with a header.
                If nextDate <> fileDate Then
                    recordFileName = Me.recordFileName.Substring(0, lastposition + 1) & nextDate & ".csv"
                    recordFileNameTemp = Me.recordFileName.Substring(0, lastposition + 1) & nextDate & ".bak"
                End If
                Try
                    ' The header is written only when the file does not exist yet, because Append
                    ' creates it. It is the window title in upper case, a blank line, then the
                    ' column names.
                    Dim writeHeader As Boolean = Not IO.File.Exists(Me.recordFileName)
                    Using fs As New IO.FileStream(Me.recordFileName, IO.FileMode.Append)
                        Dim sw As New IO.StreamWriter(fs, System.Text.Encoding.UTF8)

                        If writeHeader = True Then
                            sw.Write(Me.Text.ToUpper)
                            sw.WriteLine()
                            sw.WriteLine()
                            sw.Write("Tarih;Saat;Toplam Aktif Güç(∑P);Toplam Reaktif Güç(∑Q);Toplam Güç Faktörü(∑CosΦ);Ortalama Akım(Ia RMS);Ortalama Faz-Faz Gerilim(Ua RMS);")
                            sw.WriteLine()
                        End If
                        ' The columns take strValues entries 13, 17, 25, 29 and 28 in the header's
                        ' order: total P, total Q, total power factor, average current and average
                        ' voltage. The caller must pass at least 30 entries.
                        sw.Write(loggingDate & ";" & loggingTime & ";" & strValues(13) & ";" & strValues(17) & ";" & strValues(25) & ";" & strValues(29) & ";" & strValues(28) & ";")
                        sw.WriteLine()
                        ' Closing the writer flushes the buffered row to the file.
                        sw.Close()
                        fs.Close()
                    End Using
                Catch ex As Exception
                    ' Any failure on the CSV sends the same row, without a header, to the .bak
                    ' file. AppendBakFiles moves it into the CSV on a later write.
                    Try
                        Using fs_temp As New IO.FileStream(Me.recordFileNameTemp, IO.FileMode.Append)
                            Dim sw_temp As New IO.StreamWriter(fs_temp, System.Text.Encoding.UTF8)
                            Dim fileInfo_temp As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Me.recordFileNameTemp)
                            ' Sets Hidden as the only attribute, so any other attributes the file
                            ' had are removed.
                            fileInfo_temp.Attributes = IO.FileAttributes.Hidden
                            sw_temp.Write(loggingDate & ";" & loggingTime & ";" & strValues(13) & ";" & strValues(17) & ";" & strValues(25) & ";" & strValues(29) & ";" & strValues(28) & ";")
                            sw_temp.WriteLine()
                            sw_temp.Close()
                            fs_temp.Close()
                        End Using
                    Catch ex_2 As Exception
                    End Try
                End Try
            End If
        Catch ex As Exception
            ' Reached by failures outside the CSV and .bak writes, such as a short date part in
            ' the file name or a failed merge. A failure of the .bak write itself is ignored, and
            ' that row is not saved.
            If ExpMsgEnable = True Then
                MessageBox.Show("DisplayDKM409ProAT/WriteStrValuesToFile_DKM409ProAT()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------------------
End Class
