' Manages the lifetime of one device window inside the MDIParent1 parent: it pairs the window with
' the parent's state through an ident, turns alarm words into message boxes, removes the device
' from the parent when the user closes the window, toggles recording, and merges leftover backup
' files into their CSV logs. The parent keeps many lists that line up by position, plus
' dictionaries keyed by ident. Closing finds this device's position in totalIdentlist and removes
' that same position from every list while holding deleteLock. Recording state lives in three
' places that recordFunction keeps in step: the record menu item's Checked flag, the
' isBeingRecorded field and the yes/no check boxes.
Imports System.IO
Imports ModBusHandleVB
Partial Public Class Display409
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Shows the chosen interval text while recording, and "-" once recording stops.
    ''' </summary>
    Friend WithEvents Label99 As System.Windows.Forms.Label
    ''' <summary>
    ''' recordFunction sets ChcBxYes and ChcBxNo as a pair, so exactly one is checked to show
    ''' whether recording is on.
    ''' </summary>
    Friend WithEvents ChcBxNo As System.Windows.Forms.CheckBox
    Friend WithEvents ChcBxYes As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Set true when recordFunction starts a recording and false when it stops one. IsWritingToFile
    ''' also needs the caller's recordAllow before it reports writing.
    ''' </summary>
    Public isBeingRecorded As Boolean
    ''' <summary>
    ''' Both file names are copied from the RecordForm dialog when recording starts.
    ''' </summary>
    Public recordFileName As String
    Public recordFileNameTemp As String
    ''' <summary>
    ''' Parsed from the dialog's interval text by StringToTimeSpan, so text it does not recognise
    ''' gives ten minutes.
    ''' </summary>
    Public recordInterval As TimeSpan
    ''' <summary>
    ''' Key for the parent's ident dictionaries, and the value searched for in totalIdentlist to
    ''' find this device's position. The close removes the first position that matches, so two
    ''' windows sharing an ident would remove each other's entries.
    ''' </summary>
    Public ident As Long

    Public Sub New()
        InitializeComponent()
        ' The clock's ticks at construction are the ident that pairs this window with its menu
        ' entries, its tree node and its diagram tile.
        ident = DateTime.Now.Ticks
    End Sub

    ''' <summary>
    ''' Takes the ident saved with a configuration, so the window pairs with the tile saved with it.
    ''' </summary>
    Public Sub New(ident As Long)
        InitializeComponent()
        ' Stored as given, with no check against the idents already open.
        Me.ident = ident
    End Sub

    ''' <summary>
    ''' Fills warnStr with the alarm texts, so the caller's array must have at least 68 slots.
    ''' Indexes 0-33 are the lower-limit texts and 34-67 are the upper-limit texts, in the same
    ''' quantity order. warnBuff is read at indexes 0 to 4, so it needs at least five words.
    ''' Each set bit shows one text; counted from bit 15 of word 0 down, bits 0-33 are the
    ''' lower-limit alarms, 34-39 have none and 40-73 are the upper-limit alarms.
    ''' </summary>
    Private Sub Warnings(ByVal warnBuff() As Integer, ByVal warnStr() As String)
        warnStr(0) = "V1 RMS Değeri alt limitin altında"
        warnStr(1) = "V2 RMS Değeri alt limitin altında"
        warnStr(2) = "V3 RMS Değeri alt limitin altında"
        warnStr(3) = "I1 RMS Değeri alt limitin altında"
        warnStr(4) = "I2 RMS Değeri alt limitin altında"
        warnStr(5) = "I3 RMS Değeri alt limitin altında"
        warnStr(6) = "U12 RMS Değeri alt limitin altında"
        warnStr(7) = "U23 RMS Değeri alt limitin altında"
        warnStr(8) = "U31 RMS Değeri alt limitin altında"
        warnStr(9) = "Faz 1 Aktif Güç alt limitin altında"
        warnStr(10) = "Faz 2 Aktif Güç alt limitin altında"
        warnStr(11) = "Faz 3 Aktif Güç alt limitin altında"
        warnStr(12) = "Faz 1 reaktif Güç alt limitin altında"
        warnStr(13) = "Faz 2 reaktif Güç alt limitin altında"
        warnStr(14) = "Faz 3 reaktif Güç alt limitin altında"
        warnStr(15) = "Faz 1 Görünen Güç alt limitin altında"
        warnStr(16) = "Faz 2 Görünen Güç alt limitin altında"
        warnStr(17) = "Faz 3 Görünen Güç alt limitin altında"
        warnStr(18) = "Toplam Aktif Güç alt limitin altında"
        warnStr(19) = "Toplam reaktif Güç alt limitin altında"
        warnStr(20) = "Toplam Görünen Güç alt limitin altında"
        warnStr(21) = "Faz 1 Güç Faktörü alt limitin altında"
        warnStr(22) = "Faz 2 Güç Faktörü alt limitin altında"
        warnStr(23) = "Faz 3 Güç Faktörü alt limitin altında"
        warnStr(24) = "Toplam Güç Faktörü alt limitin altında"
        warnStr(25) = "Frekans alt limitin altında"
        warnStr(26) = "Aktif Güç Sayacı-1 alt limitin altında"
        warnStr(27) = "Reaktif Güç Sayacı-1 alt limitin altında"
        warnStr(28) = "Aktif Güç Sayacı-2 alt limitin altında"
        warnStr(29) = "Reaktif Güç Sayacı-2 alt limitin altında"
        warnStr(30) = "Genel Sayaç-1 alt limitin altında"
        warnStr(31) = "Genel Sayaç-2 alt limitin altında"
        warnStr(32) = "Genel Sayaç-3 alt limitin altında"
        warnStr(33) = "Genel Sayaç-4 alt limitin altında"
        warnStr(34) = "V1 RMS Değeri üst limitin üzerinde"
        warnStr(35) = "V2 RMS Değeri üst limitin üzerinde"
        warnStr(36) = "V3 RMS Değeri üst limitin üzerinde"
        warnStr(37) = "I1 RMS Değeri üst limitin üzerinde"
        warnStr(38) = "I2 RMS Değeri üst limitin üzerinde"
        warnStr(39) = "I3 RMS Değeri üst limitin üzerinde"
        warnStr(40) = "U12 RMS Değeri üst limitin üzerinde"
        warnStr(41) = "U23 RMS Değeri üst limitin üzerinde"
        warnStr(42) = "U31 RMS Değeri üst limitin üzerinde"
        warnStr(43) = "Faz 1 Aktif Güç üst limitin üzerinde"
        warnStr(44) = "Faz 2 Aktif Güç üst limitin üzerinde"
        warnStr(45) = "Faz 3 Aktif Güç üst limitin üzerinde"
        warnStr(46) = "Faz 1 Reaktif Güç üst limitin üzerinde"
        warnStr(47) = "Faz 2 Reaktif Güç üst limitin üzerinde"
        warnStr(48) = "Faz 3 Reaktif Güç üst limitin üzerinde"
        warnStr(49) = "Faz 1 Görünen Güç üst limitin üzerinde"
        warnStr(50) = "Faz 2 Görünen Güç üst limitin üzerinde"
        warnStr(51) = "Faz 3 Görünen Güç üst limitin üzerinde"
        warnStr(52) = "Toplam Aktif Güç üst limitin üzerinde"
        warnStr(53) = "Toplam Reaktif Güç üst limitin üzerinde"
        warnStr(54) = "Toplam Görünen Güç üst limitin üzerinde"
        warnStr(55) = "Faz 1 Güç Faktörü üst limitin üzerinde"
        warnStr(56) = "Faz 2 Güç Faktörü üst limitin üzerinde"
        warnStr(57) = "Faz 3 Güç Faktörü üst limitin üzerinde"
        warnStr(58) = "Toplam Güç Faktörü üst limitin üzerinde"
        warnStr(59) = "Frekans üst limitin üzerinde"
        warnStr(60) = "Aktif Güç Sayacı-1 üst limitin üzerinde"
        warnStr(61) = "Reaktif Güç Sayacı-1 üst limitin üzerinde"
        warnStr(62) = "Aktif Güç Sayacı-2 üst limitin üzerinde"
        warnStr(63) = "Reaktif Güç Sayacı-2 üst limitin üzerinde"
        warnStr(64) = "Genel Sayaç-1 üst limitin üzerinde"
        warnStr(65) = "Genel Sayaç-2 üst limitin üzerinde"
        warnStr(66) = "Genel Sayaç-3 üst limitin üzerinde"
        warnStr(67) = "Genel Sayaç-4 üst limitin üzerinde"

        ' k is the running alarm number. It starts each word at 16 times the word index and rises
        ' by one per bit, from bit 15 down to bit 0.
        Dim k As Integer
        For i As Integer = 0 To 4
            k = 16 * i
            Dim bits As String = Convert.ToString(warnBuff(i), 2)

            For j As Integer = 15 To 0 Step -1
                ' Convert.ToString in base 2 drops leading zeros, so the string is padded to 16
                ' characters first; character 0 is then bit 15. For example, word 0 with value 1
                ' has only its last character set, which gives k = 15 and shows warnStr(15).
                If bits.PadLeft(16, "0"c)(15 - j) = "1"c Then
                    ' Alarm numbers 40 and above shift down by 6 to reach the upper-limit texts.
                    ' Word 2, bit 7 gives k = 32 + 8 = 40 and shows warnStr(34). Numbers 34 to 39
                    ' pass neither test and show nothing.
                    If 6 + 33 < k Then
                        ' Each set bit opens its own modal box, so the boxes appear one after
                        ' another in alarm order.
                        MessageBox.Show(warnStr(k - 6))
                    ElseIf k < 34 Then
                        MessageBox.Show(warnStr(k))
                    End If
                End If
                k = k + 1
            Next
        Next
    End Sub

    Private Sub Display409_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes for any other reason leave the parent's lists and menus untouched.
        If (e.CloseReason = CloseReason.UserClosing) Then
            Dim index As Integer
            Dim comDeg As String
            ' When the parent has set amIclosingMyself, the device is removed without asking, and
            ' removeDevControl and recordDevControl are not called from this branch.
            If MDIParent1.amIclosingMyself Then
                Try
                    ' deleteLock is a mutex held across the whole removal, so no other removal can
                    ' shift list positions while index is in use. The Catch releases it as well.
                    MDIParent1.deleteLock.WaitOne()
                    index = 0
                    ' Linear search for this window's position. If ident is missing, the index
                    ' runs past the end, the read throws, and the Catch cancels the close.
                    Do Until MDIParent1.totalIdentlist(index) = ident
                        index = index + 1
                    Loop
                    ' The port is read before the lists shrink so it can be checked against the
                    ' remaining devices below.
                    comDeg = MDIParent1.totalCom(index)

                    ' These lists line up by position, so each one drops the same index. Skipping
                    ' one would pair later devices with another device's settings.
                    MDIParent1.totalCom.RemoveAt(index)
                    MDIParent1.totalIdentlist.RemoveAt(index)
                    MDIParent1.totalModBus.RemoveAt(index)
                    MDIParent1.totalBaudRate.RemoveAt(index)
                    MDIParent1.totalDeviceName.RemoveAt(index)
                    MDIParent1.totalDeviceType.RemoveAt(index)
                    MDIParent1.totalScanInterval.RemoveAt(index)
                    MDIParent1.typeDeviceList.RemoveAt(index)
                    MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(index)
                    MDIParent1.toolDeviceList.RemoveAt(index)
                    MDIParent1.toolEditDeviceList.RemoveAt(index)
                    MDIParent1.totalControlCounter.RemoveAt(index)
                    MDIParent1.totalControlBoolean.RemoveAt(index)
                    ' A port is released only when no remaining device uses it. With two devices
                    ' on one port, closing one keeps the port listed.
                    If Not MDIParent1.totalCom.Contains(comDeg) Then
                        MDIParent1.arrayComPort.Remove(comDeg)
                    End If

                    ' The record item is unchecked before it is taken out of the menu.
                    MDIParent1.toolRecordDeviceList(index).Checked = False
                    MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(index)
                    MDIParent1.toolRecordDeviceList.RemoveAt(index)


                    ' Mini forms carry the ident in Tag, so every mini form tied to this device is
                    ' disposed.
                    For Each item As Control In MDIParent1.MdiChildren
                        If (TypeOf (item) Is DisplayDKM409ProAT_MiniFrm AndAlso item.Tag = ident) Then
                            item.Dispose()
                        End If
                    Next item

                    MDIParent1.TreeView1.Nodes.RemoveAt(index)
                    MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(index)
                    ' These dictionaries are keyed by ident, not by position, so they are removed
                    ' by key.
                    MDIParent1.toolDeviceButtonDict.Remove(ident)
                    MDIParent1.toolButtonDragDict.Remove(ident)
                    MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                    MDIParent1.toolMiniFormDragDict.Remove(ident)
                    MDIParent1.toolDeviceFirstRead.RemoveAt(index)
                    MDIParent1.m_ChildFormNumber = MDIParent1.m_ChildFormNumber - 1
                    MDIParent1.deleteLock.ReleaseMutex()
                Catch ex As Exception
                    MDIParent1.deleteLock.ReleaseMutex()
                    ' Cancelling keeps the window open after a failed removal.
                    e.Cancel = True
                End Try
            Else
                Dim uyariKonti As DialogResult
                ' The prompt text comes from languageDict and ends with the window title in upper
                ' case.
                uyariKonti = MessageBox.Show(languageDict("RemoveMsgStr1") + vbCrLf + Me.Text.ToUpper() + " ?", languageDict("RemoveDevice"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If uyariKonti = Windows.Forms.DialogResult.Yes Then
                    Try
                        MDIParent1.deleteLock.WaitOne()
                        index = 0
                        Do Until MDIParent1.totalIdentlist(index) = ident
                            index = index + 1
                        Loop
                        comDeg = MDIParent1.totalCom(index)

                        MDIParent1.totalCom.RemoveAt(index)
                        MDIParent1.totalIdentlist.RemoveAt(index)
                        MDIParent1.totalModBus.RemoveAt(index)
                        MDIParent1.totalBaudRate.RemoveAt(index)
                        MDIParent1.totalDeviceName.RemoveAt(index)
                        MDIParent1.totalDeviceType.RemoveAt(index)
                        MDIParent1.totalScanInterval.RemoveAt(index)
                        MDIParent1.typeDeviceList.RemoveAt(index)
                        MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(index)
                        MDIParent1.toolDeviceList.RemoveAt(index)
                        MDIParent1.toolEditDeviceList.RemoveAt(index)
                        MDIParent1.totalControlCounter.RemoveAt(index)
                        MDIParent1.totalControlBoolean.RemoveAt(index)
                        If Not MDIParent1.totalCom.Contains(comDeg) Then
                            MDIParent1.arrayComPort.Remove(comDeg)
                        End If


                        MDIParent1.toolRecordDeviceList(index).Checked = False
                        MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(index)
                        MDIParent1.toolRecordDeviceList.RemoveAt(index)

                        For Each item As Control In MDIParent1.MdiChildren
                            If (TypeOf (item) Is DisplayDKM409ProAT_MiniFrm AndAlso item.Tag = ident) Then
                                item.Dispose()
                            End If
                        Next item

                        MDIParent1.TreeView1.Nodes.RemoveAt(index)
                        MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(index)
                        MDIParent1.toolDeviceButtonDict.Remove(ident)
                        MDIParent1.toolButtonDragDict.Remove(ident)
                        MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                        MDIParent1.toolMiniFormDragDict.Remove(ident)
                        MDIParent1.toolDeviceFirstRead.RemoveAt(index)
                        MDIParent1.m_ChildFormNumber = MDIParent1.m_ChildFormNumber - 1
                        MDIParent1.deleteLock.ReleaseMutex()
                    Catch ex As Exception
                        MDIParent1.deleteLock.ReleaseMutex()
                        e.Cancel = True
                    End Try
                    ' These run even if the removal failed, since they only reread the menu counts
                    ' to set the enabled states.
                    removeDevControl()
                    recordDevControl()
                Else
                    ' Answering No cancels the close and leaves all of the parent's state as it
                    ' was.
                    e.Cancel = True
                End If
            End If

            ' Runs after every user close, whether the removal succeeded, failed or was declined,
            ' so the poll timer always ends up enabled.
            If MDIParent1.Tmr_Poll.Enabled = False Then
                MDIParent1.Tmr_Poll.Enabled = True
            End If
        End If
    End Sub

    Private Sub removeDevControl()
        ' Once the remove menu is empty, it is disabled, the status bar shows the not-connected
        ' text with the other two labels blanked, and form1Counter is reset to 0.
        If (MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0) Then
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = False
            MDIParent1.TSSLbl.Text = "Device Not Connected"
            MDIParent1.TSSLbl2.Text = ""
            MDIParent1.TSSLbl3.Text = ""
            form1Counter = 0
        Else
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Function IsWritingToFile(ByVal recordAllow As Boolean) As Boolean
        ' Both the recording flag and the caller's recordAllow must be true.
        If (Me.isBeingRecorded And recordAllow) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads a number followed by a unit keyword. The keywords are tested in the order day, hour,
    ''' min, sec and are matched case-sensitively, so "5 Days" matches none and keeps the ten-minute
    ''' default.
    ''' </summary>
    Private Function StringToTimeSpan(ByVal str As String) As TimeSpan
        Dim tspn As New TimeSpan(0, 10, 0)
        If (str.Contains("day")) Then
            ' Only the text before the keyword is parsed: "3 days" gives "3" and then TimeSpan(3,
            ' 0, 0, 0). Int32.Parse throws FormatException if that text is not a whole number.
            str = str.Substring(0, str.IndexOf("day")).Trim()
            tspn = New TimeSpan(Int32.Parse(str), 0, 0, 0)
        ElseIf (str.Contains("hour")) Then
            str = str.Substring(0, str.IndexOf("hour")).Trim()
            ' The three-argument constructor takes hours, minutes and seconds, so "2 hours" gives
            ' two hours and "30 min" below gives thirty minutes.
            tspn = New TimeSpan(Int32.Parse(str), 0, 0)
        ElseIf (str.Contains("min")) Then
            str = str.Substring(0, str.IndexOf("min")).Trim()
            tspn = New TimeSpan(0, Int32.Parse(str), 0)
        ElseIf (str.Contains("sec")) Then
            str = str.Substring(0, str.IndexOf("sec")).Trim()
            tspn = New TimeSpan(0, 0, Int32.Parse(str))
        End If
        Return tspn
    End Function

    Public Sub recordFunction()
        Dim deviceIndex As Integer = 0
        ' The record menu entry whose text equals this window's title marks this device. The title
        ' must match an entry, or the search runs off the list and throws.
        While MDIParent1.toolRecordDeviceList(deviceIndex).ToString <> Me.Text
            deviceIndex = deviceIndex + 1
        End While
        ' The entry's Checked state acts as the toggle: unchecked starts a recording through
        ' RecordForm, and checked offers to stop it.
        If MDIParent1.toolRecordDeviceList(deviceIndex).Checked = False Then
            Dim recordForm As New RecordForm(deviceIndex)
            ' Cancelling the dialog changes nothing, so the device stays unrecorded.
            If recordForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                recordInterval = StringToTimeSpan(recordForm.recordInterval)
                ' recordIntervalDKG409, lastRecordTimeDKG409 and isBeingRecordedDKG409 are set
                ' alongside this window's own fields, with lastRecordTimeDKG409 stamped at the
                ' start time.
                recordIntervalDKG409 = StringToTimeSpan(recordForm.recordInterval)
                lastRecordTimeDKG409 = DateTime.Now
                recordFileName = recordForm.recordFileName
                recordFileNameTemp = recordForm.recordFileNameTemp
                ChcBxNo.Checked = False
                ChcBxYes.Checked = True
                Label99.Text = recordForm.recordInterval
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = True
                isBeingRecorded = True
                isBeingRecordedDKG409 = True

            End If
        Else
            Dim uyariKonti As DialogResult
            uyariKonti = MessageBox.Show("Are you sure to stop the Recording" + MDIParent1.totalDeviceName(deviceIndex) + "?", "Stop Recording", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Stopping resets the check boxes, the label, the menu check and isBeingRecorded. The
            ' file names and interval keep their values.
            If uyariKonti = Windows.Forms.DialogResult.Yes Then
                ChcBxYes.Checked = False
                ChcBxNo.Checked = True
                Label99.Text = "-"
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = False
                isBeingRecorded = False
            End If
        End If
    End Sub

    Public Sub recordDevControl()
        ' Keeps the record menu enabled only while it still lists at least one device.
        If (MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.Count = 0) Then
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = False
        Else
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Shared, so it runs without a window. Directory.GetFiles with a pattern scans only the top
    ''' level of dirname.
    ''' </summary>
    Friend Shared Sub AppendBakFiles(ByVal dirname As String)
        Dim bakFiles() As String = Directory.GetFiles(dirname, "*.bak")
        For Each bakFile In bakFiles
            ' The CSV name comes from swapping the extension, so logs\meter.bak pairs with
            ' logs\meter.csv. A .bak with no matching CSV is left alone.
            Dim csvFile As String = bakFile.Replace(".bak", ".csv")
            If File.Exists(csvFile) Then
                Try
                    Dim tempLines As String() = File.ReadAllLines(bakFile)
                    ' The .bak is deleted only after the append returns. Exceptions are swallowed,
                    ' so one failing file does not stop the rest of the loop.
                    File.AppendAllLines(csvFile, tempLines)
                    File.Delete(bakFile)
                Catch ex As Exception
                End Try
            End If
        Next bakFile
    End Sub
End Class
