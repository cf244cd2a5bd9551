Imports System.IO

''' <summary>
''' Parts that the DK-40 and DKG-509 device windows share word for word: the width tiers of a
''' reading, the record interval text, the record file rows, the diagram tile, the edit dialog and
''' the removal of a device from the main window's lists when its window closes.
''' </summary>
Module DeviceWindowCommon

    ''' <summary>
    ''' The width tiers of Display409: up to 999.99 two decimals ("42.50"), up to 9999.9 one
    ''' ("1234.6"), above that none ("12346"). Negative values take the first tier.
    ''' </summary>
    Function FormatReading(ByVal value As Double) As String
        If value <= 999.99 Then
            Return Format(value, "0.00")
        ElseIf value <= 9999.9 Then
            Return Format(value, "0.0")
        End If
        Return Format(value, "0")
    End Function

    ''' <summary>
    ''' Reads RecordForm's interval text: "30 sec" gives 00:00:30, "2 hour" 02:00:00, "1 day"
    ''' 1.00:00:00. Text with none of the units gives 10 minutes.
    ''' </summary>
    Function StringToTimeSpan(ByVal str As String) As TimeSpan
        Dim tspn As New TimeSpan(0, 10, 0)
        If str.Contains("day") Then
            tspn = New TimeSpan(Int32.Parse(str.Substring(0, str.IndexOf("day")).Trim()), 0, 0, 0)
        ElseIf str.Contains("hour") Then
            tspn = New TimeSpan(Int32.Parse(str.Substring(0, str.IndexOf("hour")).Trim()), 0, 0)
        ElseIf str.Contains("min") Then
            tspn = New TimeSpan(0, Int32.Parse(str.Substring(0, str.IndexOf("min")).Trim()), 0)
        ElseIf str.Contains("sec") Then
            tspn = New TimeSpan(0, 0, Int32.Parse(str.Substring(0, str.IndexOf("sec")).Trim()))
        End If
        Return tspn
    End Function

    ''' <summary>
    ''' Merges each .bak file into the .csv of the same name in dirname and deletes it. A .bak with
    ''' no matching .csv, or one that fails, stays for a later attempt.
    ''' </summary>
    Sub AppendBakFiles(ByVal dirname As String)
        For Each bakFile As String In Directory.GetFiles(dirname, "*.bak")
            Dim csvFile As String = bakFile.Replace(".bak", ".csv")
            If File.Exists(csvFile) Then
                Try
                    File.AppendAllLines(csvFile, File.ReadAllLines(bakFile))
                    File.Delete(bakFile)
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends one row (date and time of stamp, then the values) to the yearly record file, as
    ''' Display409's WriteValuesToFile_2 does: a new file gets the header first, a file name of an
    ''' earlier year ("name_2023.csv") moves to the current year, and when the .csv cannot be
    ''' written the row goes to the hidden .bak file, which the next row merges back.
    ''' </summary>
    Sub WriteRecordRow(ByRef fileName As String, ByRef fileNameTemp As String, ByVal stamp As DateTime, ByVal header As String, ByVal values As IEnumerable(Of Double))
        If fileName = Nothing Then Return
        Dim index As Integer = fileName.LastIndexOf("_")
        Dim tempYear As Integer = Val(fileName.Substring(index + 1, 4))
        AppendBakFiles(Path.GetDirectoryName(fileName))
        If DateTime.Now.Year <> tempYear Then
            fileName = fileName.Substring(0, index + 1) & DateTime.Now.Year & ".csv"
            fileNameTemp = fileName.Substring(0, index + 1) & DateTime.Now.Year & ".bak"
        End If
        Dim row As String = stamp.ToString("dd.MM.yyyy") & ";" & stamp.ToString("HH:mm:ss") & ";" & String.Join(";", values)
        Try
            ' Checked before the stream opens, since FileMode.Append creates the file.
            Dim writeHeader As Boolean = Not File.Exists(fileName)
            Using sw As New StreamWriter(New FileStream(fileName, FileMode.Append), System.Text.Encoding.UTF8)
                If writeHeader Then sw.WriteLine("Date;Time;" & header)
                sw.WriteLine(row)
            End Using
        Catch ex As Exception
            Try
                Using sw As New StreamWriter(New FileStream(fileNameTemp, FileMode.Append), System.Text.Encoding.UTF8)
                    sw.WriteLine(row)
                End Using
                File.SetAttributes(fileNameTemp, FileAttributes.Hidden)
            Catch exx As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Hands the device name and the first five readings, with their captions, to the diagram
    ''' tile whose Tag is the device's ident.
    ''' </summary>
    Sub ShowOnTile(ByVal ident As Long, ByVal devName As String, ByVal readings As ListView)
        Dim v(4) As String, c(4) As String
        For i As Integer = 0 To 4
            c(i) = readings.Items(i).Text
            v(i) = readings.Items(i).SubItems(1).Text
        Next
        For Each frm As Form In MDIParent1.MdiChildren
            If TypeOf frm Is DisplayDKM409ProAT_MiniFrm AndAlso frm.Tag = ident Then
                CType(frm, DisplayDKM409ProAT_MiniFrm).ShowOnlineValuesWithLabel(devName, v(0), v(1), v(2), v(3), v(4), "", "", "", "", "", c(0), c(1), c(2), c(3), c(4))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens Form1 in edit mode on the window's device (found by title in the edit list) and, on
    ''' OK, stores the new settings and gives the window and its three menu entries the title
    ''' "name unitName". Returns the device's index after OK, else -1. Polling runs again after the
    ''' dialog, confirmed or cancelled.
    ''' </summary>
    Function EditDevice(ByVal window As Form, ByVal unitName As String) As Integer
        Dim idx As Integer = -1
        With MDIParent1
            Try
                .editDeviceFormControl = True
                While .toolEditDeviceList(.editIndex).ToString <> window.Text
                    .editIndex += 1
                End While
                Dim frmEdit As New Form1
                frmEdit.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(.totalDeviceType(.editIndex), My.Settings.SoftOwner)
                frmEdit.ComboBox_SlcDevice.Enabled = False
                frmEdit.NumericUpDown1.Value = CInt(.totalModBus(.editIndex))
                frmEdit.TextBox_ConnName.Text = .totalDeviceName(.editIndex)
                frmEdit.ComboBox1_Interval.SelectedItem = .totalScanInterval(.editIndex).ToString
                If .m_ChildFormNumber <> 1 Then frmEdit.ComboBox1_Interval.Enabled = False
                frmEdit.RadioBtn_SerialPort.Checked = True
                frmEdit.ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames
                frmEdit.ComboBox_Comport.SelectedItem = .totalCom(.editIndex)
                frmEdit.ComboBox_BaudRate.SelectedIndex = .totalBaudRate(.editIndex)
                If frmEdit.ShowDialog() = DialogResult.OK Then
                    .Tmr_Poll.Enabled = False
                    .totalDeviceType(.editIndex) = FindValue_SlcDevice(frmEdit.ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
                    .totalModBus(.editIndex) = frmEdit.NumericUpDown1.Value
                    .totalDeviceName(.editIndex) = frmEdit.TextBox_ConnName.Text
                    .totalScanInterval(.editIndex) = frmEdit.ComboBox1_Interval.SelectedItem
                    .totalCom(.editIndex) = frmEdit.ComboBox_Comport.SelectedItem
                    .totalBaudRate(.editIndex) = frmEdit.ComboBox_BaudRate.SelectedIndex
                    window.Text = .totalDeviceName(.editIndex) & " " & unitName
                    .toolEditDeviceList(.editIndex).Text = window.Text
                    .toolRecordDeviceList(.editIndex).Text = window.Text
                    .toolDeviceList(.editIndex).Text = window.Text
                    idx = .editIndex
                End If
            Catch ex As Exception
                If ExpMsgEnable Then MessageBox.Show("editDeviceFunction() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            .editDeviceFormControl = False
            .editIndex = 0
            If Not .Tmr_Poll.Enabled Then .Tmr_Poll.Enabled = True
        End With
        Return idx
    End Function

    ''' <summary>
    ''' FormClosing of a device window, as Display409_FormClosing: a user close removes the device
    ''' from every list, menu, the tree and its tiles, without asking when the main window closes
    ''' it and after a Yes otherwise. A No or a failed removal cancels the close. Polling runs again
    ''' after any user close.
    ''' </summary>
    Sub CloseDeviceWindow(ByVal window As Form, ByVal ident As Long, ByVal e As FormClosingEventArgs)
        If e.CloseReason <> CloseReason.UserClosing Then Return
        If MDIParent1.amIclosingMyself Then
            e.Cancel = Not RemoveDevice(ident)
        ElseIf MessageBox.Show(languageDict("RemoveMsgStr1") + vbCrLf + window.Text.ToUpper() + " ?", languageDict("RemoveDevice"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            e.Cancel = Not RemoveDevice(ident)
            MDIParent1.removeDevControl()
            MDIParent1.recordDevControl()
        Else
            e.Cancel = True
        End If
        If Not MDIParent1.Tmr_Poll.Enabled Then MDIParent1.Tmr_Poll.Enabled = True
    End Sub

    ' Removes the device's entry at its position in totalIdentlist from every parallel list, under
    ' deleteLock. False when the ident is not listed or a removal throws.
    Private Function RemoveDevice(ByVal ident As Long) As Boolean
        With MDIParent1
            Try
                .deleteLock.WaitOne()
                Dim index As Integer = .totalIdentlist.IndexOf(ident)
                Dim comDeg As String = .totalCom(index)
                .totalCom.RemoveAt(index)
                .totalIdentlist.RemoveAt(index)
                .totalModBus.RemoveAt(index)
                .totalBaudRate.RemoveAt(index)
                .totalDeviceName.RemoveAt(index)
                .totalDeviceType.RemoveAt(index)
                .totalScanInterval.RemoveAt(index)
                .typeDeviceList.RemoveAt(index)
                .RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(index)
                .toolDeviceList.RemoveAt(index)
                .toolEditDeviceList.RemoveAt(index)
                .totalControlCounter.RemoveAt(index)
                .totalControlBoolean.RemoveAt(index)
                If Not .totalCom.Contains(comDeg) Then .arrayComPort.Remove(comDeg)
                .toolRecordDeviceList(index).Checked = False
                .RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(index)
                .toolRecordDeviceList.RemoveAt(index)
                For Each item As Form In .MdiChildren
                    If TypeOf item Is DisplayDKM409ProAT_MiniFrm AndAlso item.Tag = ident Then item.Dispose()
                Next
                .TreeView1.Nodes.RemoveAt(index)
                .CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(index)
                .toolDeviceButtonDict.Remove(ident)
                .toolButtonDragDict.Remove(ident)
                .toolDeviceMiniFormDict.Remove(ident)
                .toolMiniFormDragDict.Remove(ident)
                .toolDeviceFirstRead.RemoveAt(index)
                .m_ChildFormNumber -= 1
                .deleteLock.ReleaseMutex()
                Return True
            Catch ex As Exception
                .deleteLock.ReleaseMutex()
                Return False
            End Try
        End With
    End Function
End Module
