' Lets a device window remove its own device from the parent MDI form and handles recording its
' readings to CSV files. On a user close, the device's entries are removed at one shared index
' from the parent's parallel lists, menus and tree view, under the parent's deleteLock mutex,
' either silently (when the parent flags amIclosingMyself) or after a confirmation. A tree view
' and nested tab controls are kept in step through each other's selection events. Recording is
' started or stopped through recordFunction, which must set recordFileName before
' WriteValuesToFile_2 writes anything. Each written row first merges pending .bak files, rolls the
' file name to the current year and falls back to a hidden .bak file when the CSV cannot be
' written.
Imports System.IO

Partial Public Class DisplayDK30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only UserClosing runs removal; for any other close reason nothing is removed and the poll
    ''' timer is left as it is. The silent amIclosingMyself path skips the confirmation and does not
    ''' refresh the remove and record menu states afterwards.
    ''' </summary>
    Private Sub DisplayDK30_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If MDIParent1.amIclosingMyself Then
                Try
                    ' The mutex is held across all collection edits so that index i stays valid
                    ' for every parallel list, and it is released on both the success and the
                    ' Catch path.
                    MDIParent1.deleteLock.WaitOne()

                    ' Linear search for this device's position in totalIdentlist. The same index
                    ' is then used for every list, menu and tree node below, so all of them must
                    ' be kept in the same order. If ident is absent, indexing past the end throws
                    ' and the Catch cancels the close.
                    Dim i As Int32 = 0
                    Do
                        If MDIParent1.totalIdentlist(i) = ident Then
                            Exit Do
                        End If
                        i += 1
                    Loop

                    ' The port name is captured before removal so that, once this device's entry
                    ' is gone, it can be checked whether another device still uses the port.
                    Dim tmpComOfRemovedDevice As String = MDIParent1.totalCom.Item(i)
                    MDIParent1.totalCom.RemoveAt(i)
                    MDIParent1.totalIdentlist.RemoveAt(i)
                    MDIParent1.totalModBus.RemoveAt(i)
                    MDIParent1.totalBaudRate.RemoveAt(i)
                    MDIParent1.totalDeviceName.RemoveAt(i)
                    MDIParent1.totalDeviceType.RemoveAt(i)
                    MDIParent1.totalScanInterval.RemoveAt(i)
                    MDIParent1.typeDeviceList.RemoveAt(i)
                    MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(i)
                    MDIParent1.toolDeviceList.RemoveAt(i)
                    MDIParent1.toolEditDeviceList.RemoveAt(i)
                    MDIParent1.totalControlCounter.RemoveAt(i)
                    MDIParent1.totalControlBoolean.RemoveAt(i)

                    ' A port is only dropped when no remaining device shares it; for example, with
                    ' two devices on COM3, removing one keeps COM3 in arrayComPort.
                    If Not MDIParent1.totalCom.Contains(tmpComOfRemovedDevice) Then
                        MDIParent1.arrayComPort.Remove(tmpComOfRemovedDevice)
                    End If

                    ' The record menu item is unchecked before it is removed from the menu and
                    ' from toolRecordDeviceList.
                    MDIParent1.toolRecordDeviceList(i).Checked = False
                    MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(i)
                    MDIParent1.toolRecordDeviceList.RemoveAt(i)


                    'This part removes the device Info from the total list
                    Dim frm As Form
                    ' Disposes every mini form whose Tag equals this device's ident, so the
                    ' overview windows for the device close with it.
                    For Each frm In MDIParent1.MdiChildren
                        If TypeOf frm Is DisplayDKM409ProAT_MiniFrm Then
                            If frm.Tag = ident Then
                                frm.Dispose()
                            End If
                        End If
                    Next

                    '--------------------Tree View----------------------------------'

                    MDIParent1.TreeView1.Nodes.RemoveAt(i)

                    '---------------------------------------------------------------'


                    '--------------------Cihaz Ekle Menüsünün Parçalanması----------------------------------'

                    MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(i)

                    '---------------------------------------------------------------'
                    MDIParent1.toolDeviceButtonDict.Remove(ident)
                    MDIParent1.toolButtonDragDict.Remove(ident)
                    MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                    MDIParent1.toolMiniFormDragDict.Remove(ident)


                    ' toolDeviceFirstRead is another parallel list and is trimmed at the same
                    ' index i.
                    MDIParent1.toolDeviceFirstRead.RemoveAt(i)

                    MDIParent1.m_ChildFormNumber = MDIParent1.m_ChildFormNumber - 1

                    MDIParent1.deleteLock.ReleaseMutex()

                Catch ex As Exception
                    ' Any exception releases the mutex and keeps the form open. Removals completed
                    ' before the exception are not restored.
                    MDIParent1.deleteLock.ReleaseMutex()
                    e.Cancel = True
                End Try
            Else
                Dim dialog As DialogResult
                ' The prompt text comes from languageDict and is followed by this window's title
                ' in upper case.
                dialog = MessageBox.Show(languageDict("RemoveMsgStr1") & vbNewLine & Me.Text.ToUpper & " ?", languageDict("RemoveDevice"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialog = DialogResult.Yes Then
                    Try
                        ' Same removal sequence as the silent path, under the same lock and index
                        ' rules.
                        MDIParent1.deleteLock.WaitOne()

                        Dim i As Int32 = 0
                        Do

                            If MDIParent1.totalIdentlist(i) = ident Then
                                Exit Do
                            End If
                            i += 1
                        Loop

                        Dim tmpComOfRemovedDevice As String = MDIParent1.totalCom.Item(i)
                        MDIParent1.totalCom.RemoveAt(i)
                        MDIParent1.totalIdentlist.RemoveAt(i)
                        MDIParent1.totalModBus.RemoveAt(i)
                        MDIParent1.totalBaudRate.RemoveAt(i)
                        MDIParent1.totalDeviceName.RemoveAt(i)
                        MDIParent1.totalDeviceType.RemoveAt(i)
                        MDIParent1.totalScanInterval.RemoveAt(i)
                        MDIParent1.typeDeviceList.RemoveAt(i)
                        MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(i)
                        MDIParent1.toolDeviceList.RemoveAt(i)
                        MDIParent1.toolEditDeviceList.RemoveAt(i)
                        MDIParent1.totalControlCounter.RemoveAt(i)
                        MDIParent1.totalControlBoolean.RemoveAt(i)

                        If Not MDIParent1.totalCom.Contains(tmpComOfRemovedDevice) Then
                            MDIParent1.arrayComPort.Remove(tmpComOfRemovedDevice)
                        End If

                        MDIParent1.toolRecordDeviceList(i).Checked = False
                        MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(i)
                        MDIParent1.toolRecordDeviceList.RemoveAt(i)


                        'This part removes the device Info from the total list
                        Dim frm As Form
                        For Each frm In MDIParent1.MdiChildren
                            If TypeOf frm Is DisplayDKM409ProAT_MiniFrm Then
                                If frm.Tag = ident Then
                                    frm.Dispose()
                                End If
                            End If
                        Next

                        '--------------------Tree View----------------------------------'

                        MDIParent1.TreeView1.Nodes.RemoveAt(i)

                        '---------------------------------------------------------------'


                        '--------------------Cihaz Ekle Menüsünün Parçalanması----------------------------------'

                        MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(i)

                        '---------------------------------------------------------------'
                        MDIParent1.toolDeviceButtonDict.Remove(ident)
                        MDIParent1.toolButtonDragDict.Remove(ident)
                        MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                        MDIParent1.toolMiniFormDragDict.Remove(ident)

                        MDIParent1.toolDeviceFirstRead.RemoveAt(i)

                        MDIParent1.m_ChildFormNumber = MDIParent1.m_ChildFormNumber - 1

                        MDIParent1.deleteLock.ReleaseMutex()

                    Catch ex As Exception
                        MDIParent1.deleteLock.ReleaseMutex()
                        e.Cancel = True
                    End Try

                    ' Runs even when the removal above failed, since these two calls only
                    ' recompute menu enabled states from the current item counts.
                    removeDevControl()
                    recordDevControl()
                Else
                    ' Answering No cancels the close, and the form stays with its device intact.
                    e.Cancel = True
                End If
            End If

            ' Re-enables polling after any user close attempt, including canceled ones.
            If Not MDIParent1.Tmr_Poll.Enabled Then
                MDIParent1.Tmr_Poll.Enabled = True
            End If
        End If

    End Sub

    Private Sub DisplayDK30_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first node raises AfterSelect, which moves TbCntrl_Values to page 0 when
        ' the form opens.
        TreeView_Readings.SelectedNode = TreeView_Readings.Nodes.Item(0)
        TreeView_Readings.Select()
    End Sub

#Region "Tree View Readings"

    Private Sub TreeView_Readings_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView_Readings.AfterSelect
        Dim slcIdxParent, slcIdxChild As Integer

        ' A top-level node's index selects a TbCntrl_Values page. A child node's index also
        ' selects a page inside that page's nested tab control, and -1 marks that there is no
        ' inner tab to select.
        If TreeView_Readings.SelectedNode.Parent IsNot Nothing Then
            slcIdxParent = TreeView_Readings.SelectedNode.Parent.Index
            slcIdxChild = TreeView_Readings.SelectedNode.Index
        Else
            slcIdxParent = TreeView_Readings.SelectedNode.Index
            slcIdxChild = -1
        End If
        SelectTabWithIndex(slcIdxParent, slcIdxChild)

    End Sub

#End Region

#Region "Tab Control Values"

    ''' <summary>
    ''' Reverse sync: the top-level node at the same index is selected, which relies on the tree's
    ''' top-level nodes being in the same order as the outer tabs.
    ''' </summary>
    Private Sub TbCntrl_Values_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbCntrl_Values.SelectedIndexChanged
        Dim slctdIdx As Integer = TbCntrl_Values.SelectedIndex
        TreeView_Readings.SelectedNode = TreeView_Readings.Nodes.Item(slctdIdx)
    End Sub

    ''' <summary>
    ''' Tabs and the child nodes of node 0 are matched by Tag rather than by position. If several
    ''' nodes share a tag, the last one found is selected.
    ''' </summary>
    Private Sub TbCntrl_RTM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbCntrl_RTM.SelectedIndexChanged
        Dim slctdTabTag As String = TbCntrl_RTM.SelectedTab.Tag
        Dim nodeRTM As TreeNode
        For Each nodeRTM In TreeView_Readings.Nodes(0).Nodes
            If nodeRTM.Tag = slctdTabTag Then
                TreeView_Readings.SelectedNode = nodeRTM
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Tag matching as the RTM handler, against the children of node 2.
    ''' </summary>
    Private Sub TbCntrl_Info_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbCntrl_Info.SelectedIndexChanged
        Dim slctdTabTag As String = TbCntrl_Info.SelectedTab.Tag
        Dim currentNodeInfo As TreeNode
        For Each currentNodeInfo In TreeView_Readings.Nodes(2).Nodes
            If currentNodeInfo.Tag = slctdTabTag Then
                TreeView_Readings.SelectedNode = currentNodeInfo
            End If
        Next
    End Sub

#End Region

#Region "METHODS"

    ''' <summary>
    ''' Only parent pages 0 and 2 have nested tab controls. For any other parent with a child index,
    ''' the assignment lands on the new TabControl created here, which is not on the form.
    ''' </summary>
    Private Sub SelectTabWithIndex(ByVal slcIdxParent As Integer, ByVal slcIdxChild As Integer)
        Dim tabCurrent As New TabControl
        With TbCntrl_Values
            .SelectedIndex = slcIdxParent
        End With
        If slcIdxChild >= 0 Then
            Select Case slcIdxParent
                Case 0
                    tabCurrent = TbCntrl_RTM
                Case 2
                    tabCurrent = TbCntrl_Info
            End Select
            tabCurrent.SelectedIndex = slcIdxChild
        End If
    End Sub

    ''' <summary>
    ''' An empty remove menu means no devices are left, so the status labels are reset and
    ''' form1Counter is set back to zero.
    ''' </summary>
    Private Sub removeDevControl()
        ' if this form is not in other pages... then reset main ribbon pages
        If MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0 Then ' if all devices are removed
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = False
            MDIParent1.TSSLbl.Text = "Device Not Connected" 'hide them
            MDIParent1.TSSLbl2.Text = ""
            MDIParent1.TSSLbl3.Text = ""
            form1Counter = 0
        Else
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub

    Public Sub recordDevControl()

        ' The record menu is enabled only while it still holds at least one device item.
        If MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.Count = 0 Then ' if all devices are removed
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = False
        Else
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Parses text such as "2 hours": the text before the first unit keyword is trimmed and parsed,
    ''' giving TimeSpan(2,0,0). Keywords are tested in the order day, hour, min, sec, so "5 minutes"
    ''' gives 5 minutes. Without a keyword the result is 10 minutes, and a non-numeric prefix makes
    ''' Integer.Parse throw.
    ''' </summary>
    Private Function StringToTimeSpan(ByVal str As String) As TimeSpan
        Dim record As New TimeSpan(0, 10, 0)
        If str.Contains("day") Then
            str = str.Substring(0, str.IndexOf("day")).Trim
            record = New TimeSpan(Integer.Parse(str), 0, 0, 0)
        ElseIf str.Contains("hour") Then
            str = str.Substring(0, str.IndexOf("hour")).Trim
            record = New TimeSpan(Integer.Parse(str), 0, 0)
        ElseIf str.Contains("min") Then
            str = str.Substring(0, str.IndexOf("min")).Trim
            record = New TimeSpan(0, Integer.Parse(str), 0)
        ElseIf str.Contains("sec") Then
            str = str.Substring(0, str.IndexOf("sec")).Trim
            record = New TimeSpan(0, 0, Integer.Parse(str))
        End If

        Return record
    End Function

    ''' <summary>
    ''' Finds the record menu item whose text equals this window's title. Its index is passed to
    ''' RecordForm and used to look up totalDeviceName, and its Checked state decides whether this
    ''' call starts or stops recording.
    ''' </summary>
    Public Sub recordFunction()
        Dim recordIdx As Integer = 0
        Do
            If MDIParent1.toolRecordDeviceList(recordIdx).ToString = Me.Text Then
                Exit Do
            End If
            recordIdx += 1
        Loop
        If Not MDIParent1.toolRecordDeviceList(recordIdx).Checked Then
            Dim recform As New RecordForm(recordIdx)
            Dim result As DialogResult = recform.ShowDialog()
            If result = DialogResult.OK Then
                ' Both interval fields get the same parsed value. lastRecordTimeDK30 starts at
                ' now, so row timestamps count from the moment recording begins.
                recordInterval = StringToTimeSpan(recform.recordInterval)
                recordIntervalDK30 = StringToTimeSpan(recform.recordInterval)
                lastRecordTimeDK30 = Date.Now
                recordFileName = recform.recordFileName
                recordFileNameTemp = recform.recordFileNameTemp
                MDIParent1.toolRecordDeviceList(recordIdx).Checked = True
                Lbl_Info_Record_isRec_Val.Text = "YES"
                Lbl_Info_Rec_RecInt_Val.Text = recform.recordInterval
                isBeingRecorded = True
                isBeingRecordedDK30 = True
            End If
        Else
            Dim recordDialog As DialogResult
            ' The device name is appended directly after "Recording" with no space between them.
            recordDialog = MessageBox.Show("Are you sure to stop the Recording" & MDIParent1.totalDeviceName.Item(recordIdx) & "?", "Stop Recording", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If recordDialog = DialogResult.Yes Then
                MDIParent1.toolRecordDeviceList(recordIdx).Checked = False
                Lbl_Info_Record_isRec_Val.Text = "NO"
                Lbl_Info_Rec_RecInt_Val.Text = "---"
                ' Stopping clears only isBeingRecorded; isBeingRecordedDK30 and the file names
                ' keep their values.
                isBeingRecorded = False
                MDIParent1.toolRecordDeviceList(recordIdx).Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' True only when recording is on and the caller's flag also allows it.
    ''' </summary>
    Private Function IsWritingToFile(ByVal recordAllow As Boolean) As Boolean
        If isBeingRecorded And recordAllow Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub WriteValuesToFile_2(ByVal addArr() As Double)
        ' With no file chosen yet, nothing is merged or written.
        If recordFileName = Nothing Then Exit Sub
        ' The year is read from the four characters after the last underscore, as in
        ' name_YYYY.csv. Val yields 0 when those characters are not digits.
        Dim idxOfYear As Integer = recordFileName.LastIndexOf("_")
        Dim orjYear As Integer = Val(recordFileName.Substring(idxOfYear + 1, 4))
        ' Pending .bak rows in the target folder are merged before every write, so a row that fell
        ' back earlier reaches its CSV once that CSV is writable again.
        AppendBakFiles(Path.GetDirectoryName(recordFileName))

        ' The row's date and time come from lastRecordTimeDK30, not from the moment of writing.
        Dim shortDateString As String = lastRecordTimeDK30.ToString("dd.MM.yyyy")
        Dim shortTimeString As String = lastRecordTimeDK30.ToString("HH:mm:ss")

        ' Year rollover: orjYear + (Now.Year - orjYear) equals the current year, so both names are
        ' rebuilt with it. The new CSV does not exist yet and therefore gets a header.
        If Date.Now.Year <> orjYear Then
            recordFileName = recordFileName.Substring(0, idxOfYear + 1) & orjYear + (Date.Now.Year - orjYear) & ".csv"
            recordFileNameTemp = recordFileName.Substring(0, idxOfYear + 1) & orjYear + (Date.Now.Year - orjYear) & ".bak"
        End If

        Dim writeHeader As Boolean
        Try
            ' The header is written only when the file does not exist before this append.
            writeHeader = Not File.Exists(recordFileName)
            Using fs As New FileStream(recordFileName, FileMode.Append)
                Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
                If writeHeader Then
                    sw.Write("Date;Time;Engine Speed(RPM);Oil Pressure;Fuel Level;Engine Battery Voltage;Charge Alternator Voltage;")
                    sw.Write("Pressure1;Pressure2;Temp1;Temp2;")
                    sw.Write("Service A Counter;Service B Counter;Service C Counter;Service D Counter;Service E Counter;")
                    sw.Write("Tot.Working Hour;Tot.Engine Hour;Tot.Load Hour")
                    sw.WriteLine()
                End If
                ' Nineteen fields in header order: date, time, then addArr indices 0, 7, 8, 15,
                ' 16, then 1–4, then 17–21, then 22–24. addArr must therefore hold at least 25
                ' values.
                sw.Write(shortDateString & ";" & shortTimeString & ";" & addArr(0).ToString + ";" + addArr(7).ToString + ";" + addArr(8).ToString + ";" + addArr(15).ToString + ";" + addArr(16).ToString + ";")
                sw.Write(addArr(1).ToString + ";" + addArr(2).ToString + ";" + addArr(3).ToString + ";" + addArr(4).ToString + ";")
                sw.Write(addArr(17).ToString + ";" + addArr(18).ToString + ";" + addArr(19).ToString + ";" + addArr(20).ToString + ";" + addArr(21).ToString + ";")
                sw.Write(addArr(22).ToString + ";" + addArr(23).ToString + ";" + addArr(24).ToString)
                sw.WriteLine()
                sw.Close()
                fs.Close()
            End Using

        Catch ex As Exception
            ' When the CSV append fails, the same row goes to the hidden .bak file with no header.
            ' A failure there as well drops the row silently.
            Try
                Using fs As New FileStream(recordFileNameTemp, FileMode.Append)
                    Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
                    Dim tempfile As FileInfo = My.Computer.FileSystem.GetFileInfo(recordFileNameTemp)
                    tempfile.Attributes = FileAttributes.Hidden
                    sw.Write(shortDateString & ";" & shortTimeString & ";" & addArr(0).ToString + ";" + addArr(7).ToString + ";" + addArr(8).ToString + ";" + addArr(15).ToString + ";" + addArr(16).ToString + ";")
                    sw.Write(addArr(1).ToString + ";" + addArr(2).ToString + ";" + addArr(3).ToString + ";" + addArr(4).ToString + ";")
                    sw.Write(addArr(17).ToString + ";" + addArr(18).ToString + ";" + addArr(19).ToString + ";" + addArr(20).ToString + ";" + addArr(21).ToString + ";")
                    sw.Write(addArr(22).ToString + ";" + addArr(23).ToString + ";" + addArr(24).ToString)
                    sw.WriteLine()
                    sw.Close()
                    fs.Close()
                End Using
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Every .bak in the folder that has a .csv of the same name is appended to that CSV and then
    ''' deleted. A .bak without a CSV, or one whose merge throws, is left for a later call. The
    ''' Replace call swaps every ".bak" occurrence in the full path, not only the extension.
    ''' </summary>
    Private Sub AppendBakFiles(ByVal dirname As String)
        Dim bakFiles As String() = Directory.GetFiles(dirname, "*.bak")

        For Each bakFile As String In bakFiles
            Dim csvFile As String = bakFile.Replace(".bak", ".csv")

            If File.Exists(csvFile) Then
                Try
                    Dim lines As String() = File.ReadAllLines(bakFile)
                    File.AppendAllLines(csvFile, lines)
                    File.Delete(bakFile)
                Catch ex As Exception

                End Try
            End If

        Next
    End Sub

#End Region

End Class
