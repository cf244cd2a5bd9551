Partial Public Class DisplayDKM409ProAT
    Inherits System.Windows.Forms.Form

    'Recording global variables, used for silent saving/reporting everything which appears on the Display child form.
    Public isBeingRecorded As Boolean = False
    'Dev identifier - self-explanatory.
    ''' <summary>
    ''' Reports go to a folder on the current user's desktop.
    ''' </summary>
    Public folderPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\DKM409ProAT_Rapor"
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ident = DateTime.Now.Ticks

    End Sub
    Sub New(ident As Long)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.ident = ident

    End Sub
    Private Sub DisplayDKM409ProAT_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user-type close runs the cleanup. For other close reasons the device is left in
        ' every list.
        If (e.CloseReason = CloseReason.UserClosing) Then
            ' A close started from code takes this path with no confirmation prompt. A close by
            ' the user asks first.
            If MDIParent1.amIclosingMyself Then
                'We are closing this from the code.
                Try
                    MDIParent1.deleteLock.WaitOne()
                    Dim identCounter = 0
                    ' Every device list in MDIParent1 is parallel and indexed by the same
                    ' position, so the device's index is found once from its ident and then used
                    ' for every RemoveAt below. If the ident is not in the list, the index runs
                    ' past the end, the access throws, and the catch keeps the window open.
                    While MDIParent1.totalIdentlist(identCounter) <> ident
                        identCounter += 1
                    End While
                    ' Read before the RemoveAt below, because afterwards this index points at the
                    ' next device.
                    Dim comPortName = MDIParent1.totalCom(identCounter)
                    'I remove the device from all the lists.
                    MDIParent1.totalCom.RemoveAt(identCounter)
                    MDIParent1.totalIdentlist.RemoveAt(identCounter)
                    MDIParent1.totalModBus.RemoveAt(identCounter)
                    MDIParent1.totalBaudRate.RemoveAt(identCounter)
                    MDIParent1.totalDeviceName.RemoveAt(identCounter)
                    MDIParent1.totalDeviceType.RemoveAt(identCounter)
                    MDIParent1.totalScanInterval.RemoveAt(identCounter)
                    MDIParent1.typeDeviceList.RemoveAt(identCounter)
                    '-----------------------------------------------
                    MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(identCounter)
                    MDIParent1.toolDeviceList.RemoveAt(identCounter)
                    MDIParent1.toolEditDeviceList.RemoveAt(identCounter)
                    MDIParent1.totalControlCounter.RemoveAt(identCounter)
                    MDIParent1.totalControlBoolean.RemoveAt(identCounter)
                    ' Searched after this device's entry is gone, so a port shared with another
                    ' device stays in arrayComPort. With two devices on the same port, closing one
                    ' keeps the port, and closing the second drops it.
                    If (MDIParent1.totalCom.Contains(comPortName) = False) Then
                        MDIParent1.arrayComPort.Remove(comPortName)
                    End If
                    ' The button on the parent form carries the same name as the record menu item,
                    ' so the text must be taken before that item is removed.
                    Dim toCheck As String = MDIParent1.toolRecordDeviceList(identCounter).Text
                    ' Unchecked before removal so the device no longer counts as recorded.
                    MDIParent1.toolRecordDeviceList(identCounter).Checked = False
                    'This item will get deleted if the device is deleted.
                    MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(identCounter)
                    MDIParent1.toolRecordDeviceList.RemoveAt(identCounter)
                    'Delete the device's button on the parent form.
                    For Each item As Control In MDIParent1.Controls
                        If TypeOf (item) Is Button Then
                            If item.Name = toCheck Then
                                item.Dispose()
                            End If
                        End If
                    Next
                    'End of delete
                    'Destroy all minimized/maximized forms for that device.
                    For Each item As Form In MDIParent1.MdiChildren
                        If TypeOf (item) Is DisplayDKM409ProAT_MiniFrm Then
                            ' Mini windows are matched by Tag against the ident, not by position,
                            ' so every mini window of this device is destroyed.
                            If item.Tag = ident Then
                                item.Dispose()
                            End If
                        End If
                    Next
                    'Destroy all minimized/maximized forms for that device END.
                    MDIParent1.TreeView1.Nodes.RemoveAt(identCounter)
                    MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(identCounter)
                    'Dictionaries with the device identifier as Key - Mini window restore purposes.
                    MDIParent1.toolDeviceButtonDict.Remove(ident)
                    MDIParent1.toolButtonDragDict.Remove(ident)
                    MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                    MDIParent1.toolMiniFormDragDict.Remove(ident)
                    '--------------------------------------------------DICTIONARIES END HERE--------------------
                    MDIParent1.toolDeviceFirstRead.RemoveAt(identCounter)
                    ' Keeps the parent's count of open device windows in step with the lists
                    ' above.
                    MDIParent1.m_ChildFormNumber -= 1
                    MDIParent1.deleteLock.ReleaseMutex()
                Catch ex As Exception
                    MDIParent1.deleteLock.ReleaseMutex()
                    ' Cancelling keeps the window open when the cleanup fails, so the device stays
                    ' visible instead of vanishing.
                    e.Cancel = True
                End Try
            Else
                Dim result = MessageBox.Show(ModuleGlobals.languageDict("RemoveMsgStr1") & vbCrLf & Me.Text.ToUpper() & " ?", ModuleGlobals.languageDict("RemoveDevice"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    'This is an insurance under memory instructions. The code HAS to run smoothly. End of story.
                    Try
                        MDIParent1.deleteLock.WaitOne()
                        Dim identCounter = 0
                        While MDIParent1.totalIdentlist(identCounter) <> ident
                            identCounter += 1
                        End While
                        Dim comPortName = MDIParent1.totalCom(identCounter)
                        'I remove the device from all the lists.
                        MDIParent1.totalCom.RemoveAt(identCounter)
                        MDIParent1.totalIdentlist.RemoveAt(identCounter)
                        MDIParent1.totalModBus.RemoveAt(identCounter)
                        MDIParent1.totalBaudRate.RemoveAt(identCounter)
                        MDIParent1.totalDeviceName.RemoveAt(identCounter)
                        MDIParent1.totalDeviceType.RemoveAt(identCounter)
                        MDIParent1.totalScanInterval.RemoveAt(identCounter)
                        MDIParent1.typeDeviceList.RemoveAt(identCounter)
                        '-----------------------------------------------
                        MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(identCounter)
                        MDIParent1.toolDeviceList.RemoveAt(identCounter)
                        MDIParent1.toolEditDeviceList.RemoveAt(identCounter)
                        MDIParent1.totalControlCounter.RemoveAt(identCounter)
                        MDIParent1.totalControlBoolean.RemoveAt(identCounter)
                        If (MDIParent1.totalCom.Contains(comPortName) = False) Then
                            MDIParent1.arrayComPort.Remove(comPortName)
                        End If
                        Dim toCheck As String = MDIParent1.toolRecordDeviceList(identCounter).Text
                        MDIParent1.toolRecordDeviceList(identCounter).Checked = False
                        'This item will get deleted if the device is deleted.
                        MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(identCounter)
                        MDIParent1.toolRecordDeviceList.RemoveAt(identCounter)
                        'Delete the device's button on the parent form.
                        For Each item As Control In MDIParent1.Controls
                            If TypeOf (item) Is Button Then
                                If item.Name = toCheck Then
                                    item.Dispose()
                                End If
                            End If
                        Next
                        'End of delete
                        'Destroy all minimized/maximized forms for that device.
                        For Each item As Form In MDIParent1.MdiChildren
                            If TypeOf (item) Is DisplayDKM409ProAT_MiniFrm Then
                                If item.Tag = ident Then
                                    item.Dispose()
                                End If
                            End If
                        Next
                        'Destroy all minimized/maximized forms for that device END.
                        MDIParent1.TreeView1.Nodes.RemoveAt(identCounter)
                        MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(identCounter)
                        'Dictionaries with the device identifier as Key - Mini window restore purposes.
                        MDIParent1.toolDeviceButtonDict.Remove(ident)
                        MDIParent1.toolButtonDragDict.Remove(ident)
                        MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                        MDIParent1.toolMiniFormDragDict.Remove(ident)
                        '--------------------------------------------------DICTIONARIES END HERE--------------------
                        MDIParent1.toolDeviceFirstRead.RemoveAt(identCounter)
                        MDIParent1.m_ChildFormNumber -= 1
                        MDIParent1.deleteLock.ReleaseMutex()
                    Catch ex As Exception
                        MDIParent1.deleteLock.ReleaseMutex()
                        e.Cancel = True
                    End Try
                    ' Runs after the lock is released and whether or not the cleanup succeeded, so
                    ' the menu state follows the items that actually remain.
                    removeDevControl()
                    recordDevControl()
                Else
                    ' Answering No keeps the window and the device.
                    e.Cancel = True
                End If
            End If
            ' Polling is resumed here on every user-type close, including one that was cancelled.
            If MDIParent1.Tmr_Poll.Enabled = False Then
                MDIParent1.Tmr_Poll.Enabled = True
            End If
        End If
    End Sub
    Private Sub removeDevControl()
        ' An empty remove menu means no devices remain, so the menu is disabled and the status bar
        ' and form counter are reset.
        If (MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0) Then
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = False
            MDIParent1.TSSLbl.Text = "Device Not Connected"
            MDIParent1.TSSLbl2.Text = ""
            MDIParent1.TSSLbl3.Text = ""
            MBVariable.form1Counter = 0
        Else
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub
End Class
