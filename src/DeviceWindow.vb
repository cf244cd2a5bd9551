Imports System.IO

''' <summary>
''' What the DK-40 and DKG-509 device windows share: the connection and record state at the top,
''' the decoder's readings in ListView1 (one row per slot in the decoder's order, under the
''' captions each window gives), the record file rows, the diagram tile, the record and edit
''' dialogs and the removal of the device from the main window's lists when its window closes.
''' </summary>
Partial Public Class DeviceWindow
    Inherits System.Windows.Forms.Form

    Public isBeingRecorded As Boolean
    Public recordFileName As String
    Public recordFileNameTemp As String
    Public recordInterval As TimeSpan
    Public ident As Long
    ' What follows the device name in the title, as the creators set it.
    Private ReadOnly unitName As String

    ''' <summary>
    ''' ident pairs the window with its lists, menu entries and diagram tile: the clock's ticks for
    ''' a new device, the saved ident for a loaded configuration, so that it keeps its keys.
    ''' </summary>
    Protected Sub New(ByVal ident As Long, ByVal unitName As String, ByVal captions() As String)
        InitializeComponent()
        Me.ident = ident
        Me.unitName = unitName
        ListView1.Items.AddRange(captions.Select(Function(c) New ListViewItem({c, "-"})).ToArray())
    End Sub

    ''' <summary>
    ''' Shows the reading of every row, writes a record row stamped with stamp when recording and
    ''' recordAllow, and hands the first five readings to the diagram tile. Nothing (a failed
    ''' decode) leaves the screen as it was. It never throws, since an exception here would leave
    ''' Tmr_Poll off for every device.
    ''' </summary>
    Protected Sub ShowReadings(ByVal addArr As Double(), ByVal recordAllow As Boolean, ByVal stamp As DateTime)
        If IsNothing(addArr) Then Return
        Try
            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).SubItems(1).Text = FormatReading(addArr(i))
            Next
            If isBeingRecorded And recordAllow Then
                Dim captions = ListView1.Items.Cast(Of ListViewItem).Select(Function(item) item.Text)
                WriteRecordRow(stamp, String.Join(";", captions), addArr.Take(ListView1.Items.Count))
            End If
            ShowOnTile()
        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show(Me.GetType().Name & "/Deger_Ata() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the device type's record globals when recording starts.
    ''' </summary>
    Protected Overridable Sub RecordStarted()
    End Sub

    ' Handlers of the device's entries under Remove Device, Tools -> Record and the edit list.
    Public Sub SelectDevice_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A window restored hidden has no handle: Close would only dispose it, without FormClosing.
        If Not IsHandleCreated Then CreateHandle()
        Me.Close()
    End Sub

    Public Sub RecordDevice_Click(ByVal sender As Object, ByVal e As EventArgs)
        recordFunction()
    End Sub

    Public Sub EditDevice_Click(ByVal sender As Object, ByVal e As EventArgs)
        editDeviceFunction()
    End Sub

    ''' <summary>
    ''' The record menu entry is found by this window's title. Unchecked, it asks RecordForm for the
    ''' file and interval and starts recording; checked, it offers to stop.
    ''' </summary>
    Public Sub recordFunction()
        Try
            Dim deviceIndex As Integer = 0
            While MDIParent1.toolRecordDeviceList(deviceIndex).ToString <> Me.Text
                deviceIndex += 1
            End While
            If Not MDIParent1.toolRecordDeviceList(deviceIndex).Checked Then
                Dim recordForm As New RecordForm(deviceIndex)
                If recordForm.ShowDialog() = DialogResult.OK Then
                    recordInterval = StringToTimeSpan(recordForm.recordInterval)
                    recordFileName = recordForm.recordFileName
                    recordFileNameTemp = recordForm.recordFileNameTemp
                    ChcBxNo.Checked = False
                    ChcBxYes.Checked = True
                    Label99.Text = recordForm.recordInterval
                    MDIParent1.toolRecordDeviceList(deviceIndex).Checked = True
                    isBeingRecorded = True
                    RecordStarted()
                End If
            ElseIf MessageBox.Show("Are you sure to stop the Recording " + MDIParent1.totalDeviceName(deviceIndex) + "?", "Stop Recording", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ChcBxYes.Checked = False
                ChcBxNo.Checked = True
                Label99.Text = "-"
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = False
                isBeingRecorded = False
            End If
        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show(Me.GetType().Name & "/recordFunction() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The width tiers of Display409: up to 999.99 two decimals ("42.50"), up to 9999.9 one
    ''' ("1234.6"), above that none ("12346"). Negative values take the first tier.
    ''' </summary>
    Private Function FormatReading(ByVal value As Double) As String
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
    Friend Shared Function StringToTimeSpan(ByVal str As String) As TimeSpan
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
    ''' Appends one row (date and time of stamp, then the values) to the yearly record file, as
    ''' Display409's WriteValuesToFile_2 does: a new file gets the header first, a file name of an
    ''' earlier year ("name_2023.csv") moves to the current year, and when the .csv cannot be
    ''' written the row goes to the hidden .bak file, which the next row merges back.
    ''' </summary>
    Private Sub WriteRecordRow(ByVal stamp As DateTime, ByVal header As String, ByVal values As IEnumerable(Of Double))
        If recordFileName = Nothing Then Return
        Dim index As Integer = recordFileName.LastIndexOf("_")
        Dim tempYear As Integer = Val(recordFileName.Substring(index + 1, 4))
        Display409.AppendBakFiles(Path.GetDirectoryName(recordFileName))
        If DateTime.Now.Year <> tempYear Then
            recordFileName = recordFileName.Substring(0, index + 1) & DateTime.Now.Year & ".csv"
            recordFileNameTemp = recordFileName.Substring(0, index + 1) & DateTime.Now.Year & ".bak"
        End If
        Dim row As String = stamp.ToString("dd.MM.yyyy") & ";" & stamp.ToString("HH:mm:ss") & ";" & String.Join(";", values)
        Try
            ' Checked before the stream opens, since FileMode.Append creates the file.
            Dim writeHeader As Boolean = Not File.Exists(recordFileName)
            Using sw As New StreamWriter(New FileStream(recordFileName, FileMode.Append), System.Text.Encoding.UTF8)
                If writeHeader Then sw.WriteLine("Date;Time;" & header)
                sw.WriteLine(row)
            End Using
        Catch ex As Exception
            Try
                Using sw As New StreamWriter(New FileStream(recordFileNameTemp, FileMode.Append), System.Text.Encoding.UTF8)
                    sw.WriteLine(row)
                End Using
                File.SetAttributes(recordFileNameTemp, FileAttributes.Hidden)
            Catch exx As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Hands the device name and the first five readings, with their captions, to the diagram
    ''' tile whose Tag is the device's ident.
    ''' </summary>
    Private Sub ShowOnTile()
        Dim v(4) As String, c(4) As String
        For i As Integer = 0 To 4
            c(i) = ListView1.Items(i).Text
            v(i) = ListView1.Items(i).SubItems(1).Text
        Next
        For Each frm As Form In MDIParent1.MdiChildren
            If TypeOf frm Is DisplayDKM409ProAT_MiniFrm AndAlso frm.Tag = ident Then
                CType(frm, DisplayDKM409ProAT_MiniFrm).ShowOnlineValuesWithLabel(Label89.Text, v(0), v(1), v(2), v(3), v(4), "", "", "", "", "", c(0), c(1), c(2), c(3), c(4))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens Form1 in edit mode on this device (found by title in the edit list) and, on OK,
    ''' stores the new settings, gives the window and its three menu entries the title
    ''' "name unitName" and the labels the new settings. Polling runs again after the dialog,
    ''' confirmed or cancelled.
    ''' </summary>
    Public Sub editDeviceFunction()
        With MDIParent1
            Try
                .editDeviceFormControl = True
                While .toolEditDeviceList(.editIndex).ToString <> Me.Text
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
                    Me.Text = .totalDeviceName(.editIndex) & " " & unitName
                    .toolEditDeviceList(.editIndex).Text = Me.Text
                    .toolRecordDeviceList(.editIndex).Text = Me.Text
                    .toolDeviceList(.editIndex).Text = Me.Text
                    Label94.Text = .totalCom(.editIndex)
                    Label96.Text = .totalScanInterval(.editIndex)
                    Label88.Text = .totalModBus(.editIndex)
                    Label89.Text = .totalDeviceName(.editIndex)
                End If
                frmEdit.Dispose()
            Catch ex As Exception
                If ExpMsgEnable Then MessageBox.Show("editDeviceFunction() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            .editDeviceFormControl = False
            .editIndex = 0
            If Not .Tmr_Poll.Enabled Then .Tmr_Poll.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' As Display409_FormClosing: a user close removes the device from every list, menu, the tree
    ''' and its tiles, without asking when the main window closes it and after a Yes otherwise. A
    ''' No or a failed removal cancels the close. Polling runs again after any user close.
    ''' </summary>
    Private Sub DeviceWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then Return
        If MDIParent1.amIclosingMyself Then
            e.Cancel = Not RemoveDevice()
        ElseIf MessageBox.Show(languageDict("RemoveMsgStr1") + vbCrLf + Me.Text.ToUpper() + " ?", languageDict("RemoveDevice"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            e.Cancel = Not RemoveDevice()
            MDIParent1.removeDevControl()
            MDIParent1.recordDevControl()
        Else
            e.Cancel = True
        End If
        If Not MDIParent1.Tmr_Poll.Enabled Then MDIParent1.Tmr_Poll.Enabled = True
    End Sub

    ' Removes the device's entry at its position in totalIdentlist from every parallel list, under
    ' deleteLock. False when the ident is not listed or a removal throws.
    Private Function RemoveDevice() As Boolean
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
End Class
