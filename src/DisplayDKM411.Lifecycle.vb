' Handles a DKM-411 device window's removal and edit, and formats its raw readings for display.
' When the user closes the window, with or without a confirmation prompt, the device is taken out
' under deleteLock. Its entry at one shared position is removed from every parallel list, menu and
' tree node on MDIParent1, its keyed entries are removed by ident, and its mini forms are
' disposed. editDeviceFunction finds the same position by menu text, edits the device through a
' Form1 dialog with polling paused, and writes the results back. The value helpers scale raw
' integers by the configured ratio, trim digits through ArrangeInputValueWithDotPos, and return
' the text with a unit.
Partial Public Class DisplayDKM411
    Inherits System.Windows.Forms.Form

    Private Sub DisplayDKM411_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes run the removal; other close reasons, such as MdiFormClosing
        ' when the parent closes, skip it and also skip the timer re-enable at the end.
        If e.CloseReason = CloseReason.UserClosing Then

            ' When amIclosingMyself is set, the device is removed without asking; otherwise the
            ' user must confirm first.
            If MDIParent1.amIclosingMyself Then
                Try
                    ' deleteLock serialises removals against other code that uses the shared
                    ' lists; both the normal path and the Catch end in ReleaseMutex.
                    MDIParent1.deleteLock.WaitOne()

                    'Hold devices array index
                    Dim devicesIndex As Integer = 0

                    'Find form.tag to exit device in totaldevicelist array with indentical form.tag, record devices array index.
                    'While loop stops working when inner expression becomes false. 
                    While MDIParent1.totalIdentlist(devicesIndex) <> ident
                        ' This is a linear search for ident; if it is absent, the index runs past
                        ' the end, the indexer throws, and the Catch cancels the close.
                        devicesIndex += 1
                    End While

                    ' The port name is read before RemoveAt so that it can be tested after the
                    ' device's entry is gone.
                    Dim comPortName As String = MDIParent1.totalCom(devicesIndex)

                    'All array related with device deleted according to devices array index.
                    MDIParent1.totalCom.RemoveAt(devicesIndex)
                    ' These lists are parallel: position devicesIndex refers to the same device in
                    ' each, so every one must lose that same position or later indexes would point
                    ' at the wrong device.
                    MDIParent1.totalIdentlist.RemoveAt(devicesIndex)
                    MDIParent1.totalModBus.RemoveAt(devicesIndex)
                    MDIParent1.totalBaudRate.RemoveAt(devicesIndex)
                    MDIParent1.totalDeviceName.RemoveAt(devicesIndex)
                    MDIParent1.totalDeviceType.RemoveAt(devicesIndex)
                    MDIParent1.totalScanInterval.RemoveAt(devicesIndex)
                    MDIParent1.typeDeviceList.RemoveAt(devicesIndex)

                    ' The remove-device menu items are kept in the same order as the lists, so the
                    ' same index removes this device's item.
                    MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(devicesIndex)

                    MDIParent1.toolDeviceList.RemoveAt(devicesIndex)
                    MDIParent1.toolEditDeviceList.RemoveAt(devicesIndex)
                    MDIParent1.totalControlCounter.RemoveAt(devicesIndex)
                    MDIParent1.totalControlBoolean.RemoveAt(devicesIndex)

                    ' The port is released only when no remaining device still uses it; e.g. with
                    ' two devices on COM3, removing one leaves COM3 in arrayComPort and removing
                    ' the second drops it.
                    If Not MDIParent1.totalCom.Contains(comPortName) Then
                        MDIParent1.arrayComPort.Remove(comPortName)
                    End If

                    ' The item is unchecked while it can still be reached at devicesIndex; the
                    ' next two lines remove it from the menu and from the list.
                    MDIParent1.toolRecordDeviceList(devicesIndex).Checked = False
                    MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(devicesIndex)
                    MDIParent1.toolRecordDeviceList.RemoveAt(devicesIndex)

                    ' Mini forms belonging to this device are matched by Tag against ident and
                    ' disposed along with the main window.
                    For Each childForm As Form In MDIParent1.MdiChildren
                        If TypeOf childForm Is DisplayDKM409ProAT_MiniFrm Then
                            If childForm.Tag = ident Then
                                childForm.Dispose()
                            End If
                        End If
                    Next

                    ' TreeView ve Cihaz Ekle Menüden Siliniyor
                    MDIParent1.TreeView1.Nodes.RemoveAt(devicesIndex)
                    ' Like the lists, the tree nodes and these menu items rely on sharing the
                    ' device's position.
                    MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(devicesIndex)

                    ' Seçilen Butona Ait GLOBAL Lockları serbest bırakma başla
                    MDIParent1.toolDeviceButtonDict.Remove(ident)
                    ' These collections are keyed by ident rather than by position, so they are
                    ' cleared by key and need no index.
                    MDIParent1.toolButtonDragDict.Remove(ident)
                    MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                    MDIParent1.toolMiniFormDragDict.Remove(ident)

                    MDIParent1.toolDeviceFirstRead.RemoveAt(devicesIndex)

                    ' Decremented once per removed device; editDeviceFunction compares it with 1
                    ' to decide whether the scan interval may be edited.
                    MDIParent1.m_ChildFormNumber -= 1
                    MDIParent1.deleteLock.ReleaseMutex()

                Catch ex As Exception
                    MDIParent1.deleteLock.ReleaseMutex()
                    ' On any exception the lock is released and the close is cancelled, so the
                    ' window stays open.
                    e.Cancel = True
                End Try

            Else
                ' The prompt is the localized message, a CR LF line break and the window title in
                ' capitals, e.g. "...", newline, "PUMP1 DKM-411 ?".
                Dim result As DialogResult = Windows.Forms.MessageBox.Show(languageDict("RemoveMsgStr1") + Chr(13) + Chr(10) + Me.Text.ToUpper() + " ?", languageDict("RemoveDevice"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = DialogResult.Yes Then
                    Try
                        MDIParent1.deleteLock.WaitOne()

                        'Hold devices array index
                        Dim devicesIndex As Integer = 0
                        ' Holds the record menu item's text, read before that item is removed, so
                        ' the MDIParent1 button whose Name matches it can be found.
                        Dim recordBtnText As String

                        'Find form.tag to exit device in totaldevicelist array with indentical form.tag, record devices array index.
                        'While loop stops working when inner expression becomes false. 
                        While MDIParent1.totalIdentlist(devicesIndex) <> ident
                            devicesIndex += 1
                        End While

                        Dim comPortName As String = MDIParent1.totalCom(devicesIndex)

                        'All array related with device deleted according to devices array index.
                        MDIParent1.totalCom.RemoveAt(devicesIndex)
                        MDIParent1.totalIdentlist.RemoveAt(devicesIndex)
                        MDIParent1.totalModBus.RemoveAt(devicesIndex)
                        MDIParent1.totalBaudRate.RemoveAt(devicesIndex)
                        MDIParent1.totalDeviceName.RemoveAt(devicesIndex)
                        MDIParent1.totalDeviceType.RemoveAt(devicesIndex)
                        MDIParent1.totalScanInterval.RemoveAt(devicesIndex)
                        MDIParent1.typeDeviceList.RemoveAt(devicesIndex)

                        MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.RemoveAt(devicesIndex)

                        MDIParent1.toolDeviceList.RemoveAt(devicesIndex)
                        MDIParent1.toolEditDeviceList.RemoveAt(devicesIndex)
                        MDIParent1.totalControlCounter.RemoveAt(devicesIndex)
                        MDIParent1.totalControlBoolean.RemoveAt(devicesIndex)

                        If Not MDIParent1.totalCom.Contains(comPortName) Then
                            MDIParent1.arrayComPort.Remove(comPortName)
                        End If

                        recordBtnText = MDIParent1.toolRecordDeviceList(devicesIndex).Text
                        MDIParent1.toolRecordDeviceList(devicesIndex).Checked = False
                        MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.RemoveAt(devicesIndex)
                        MDIParent1.toolRecordDeviceList.RemoveAt(devicesIndex)

                        ' Buttons on MDIParent1 named after the record menu text belong to this
                        ' device and are disposed; this step exists only in the confirmed path.
                        For Each ctlBtn As Control In MDIParent1.Controls
                            If TypeOf ctlBtn Is Button Then
                                If ctlBtn.Name = recordBtnText Then
                                    ctlBtn.Dispose()
                                End If
                            End If
                        Next

                        For Each childForm As Form In MDIParent1.MdiChildren
                            If TypeOf childForm Is DisplayDKM409ProAT_MiniFrm Then
                                If childForm.Tag = ident Then
                                    childForm.Dispose()
                                End If
                            End If
                        Next

                        ' TreeView ve Cihaz Ekle Menüden Siliniyor
                        MDIParent1.TreeView1.Nodes.RemoveAt(devicesIndex)
                        MDIParent1.CihazEkleToolStripMenuItem.DropDownItems.RemoveAt(devicesIndex)

                        ' Seçilen Butona Ait GLOBAL Lockları serbest bırakma başla
                        MDIParent1.toolDeviceButtonDict.Remove(ident)
                        MDIParent1.toolButtonDragDict.Remove(ident)
                        MDIParent1.toolDeviceMiniFormDict.Remove(ident)
                        MDIParent1.toolMiniFormDragDict.Remove(ident)

                        MDIParent1.toolDeviceFirstRead.RemoveAt(devicesIndex)

                        MDIParent1.m_ChildFormNumber -= 1
                        MDIParent1.deleteLock.ReleaseMutex()

                    Catch ex As Exception
                        MDIParent1.deleteLock.ReleaseMutex()
                        e.Cancel = True
                    End Try

                    ' Runs after the Try, whether the removal succeeded or failed, so the
                    ' remove-device menu count it checks already reflects any removal.
                    removeDevControl()

                    recordDevControl()
                Else
                    ' Answering No keeps the window open and leaves all shared state untouched.
                    e.Cancel = True
                End If
            End If

            ' Reached for every user close, whether it removed the device, was declined or failed,
            ' so polling is always running afterwards.
            If Not MDIParent1.Tmr_Poll.Enabled Then
                MDIParent1.Tmr_Poll.Enabled = True
            End If

        End If
    End Sub

    Private Sub removeDevControl()
        ' An empty remove-device menu means no device entries remain, so the menu is disabled, the
        ' status labels are reset and form1Counter is zeroed; otherwise the menu is re-enabled.
        If MDIParent1.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0 Then
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = False
            MDIParent1.TSSLbl.Text = "Device Not Connected"
            MDIParent1.TSSLbl2.Text = ""
            MDIParent1.TSSLbl3.Text = ""
            form1Counter = 0
        Else
            MDIParent1.RemoveDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub

    Public Sub editDeviceFunction()

        Try
            ' editDeviceFormControl stays True while the dialog is open and is cleared on both
            ' exits of this method.
            MDIParent1.editDeviceFormControl = True

            ' TOOLMENUDEKİ cihazla formun text i eşitlendikten sonra sıra artık formdadır. cihazın indexi belli olduğunda geldi kısım çalışmaya başlayacaktır.
            While MDIParent1.toolEditDeviceList(MDIParent1.editIndex).ToString <> Me.Text
                ' Finds this window's position by matching edit-menu text to the title. The search
                ' starts from editIndex, which both exits reset to 0, and throws into the Catch if
                ' no item matches.
                MDIParent1.editIndex += 1
            End While

            Dim editFrm As New Form1

            ' The stored type is turned into a combo index and the combo is locked, so an edit
            ' cannot change the device type; on OK the index is turned back through
            ' FindValue_SlcDevice.
            editFrm.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(MDIParent1.totalDeviceType(MDIParent1.editIndex), My.Settings.SoftOwner)
            editFrm.ComboBox_SlcDevice.Enabled = False
            editFrm.NumericUpDown1.Value = MDIParent1.totalModBus(MDIParent1.editIndex)
            editFrm.TextBox_ConnName.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)
            editFrm.ComboBox1_Interval.SelectedItem = MDIParent1.totalScanInterval(MDIParent1.editIndex).ToString()

            ' The scan interval can be changed only when m_ChildFormNumber is exactly 1; with any
            ' other count the combo shows the current value but is disabled.
            If MDIParent1.m_ChildFormNumber <> 1 Then
                editFrm.ComboBox1_Interval.Enabled = False
            End If

            editFrm.RadioBtn_SerialPort.Checked = True

            ' The port list holds only the ports present now; if the stored port is absent, it
            ' cannot be selected.
            editFrm.ComboBox_Comport.DataSource = System.IO.Ports.SerialPort.GetPortNames
            editFrm.ComboBox_Comport.SelectedItem = MDIParent1.totalCom(MDIParent1.editIndex)
            ' The baud rate is stored as the combo's index, not as a rate, and is saved back the
            ' same way.
            editFrm.ComboBox_BaudRate.SelectedIndex = MDIParent1.totalBaudRate(MDIParent1.editIndex)


            If editFrm.ShowDialog() = DialogResult.OK Then

                ' Polling is paused before the shared lists are rewritten and turned back on after
                ' the dialog is disposed.
                If MDIParent1.Tmr_Poll.Enabled Then
                    MDIParent1.Tmr_Poll.Enabled = False
                End If

                MDIParent1.totalDeviceType(MDIParent1.editIndex) = FindValue_SlcDevice(editFrm.ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
                ' Convert.ToByte throws for values above 255, which sends control to the Catch.
                MDIParent1.totalModBus(MDIParent1.editIndex) = Convert.ToByte(editFrm.NumericUpDown1.Value)

                MDIParent1.totalDeviceName(MDIParent1.editIndex) = editFrm.TextBox_ConnName.Text
                MDIParent1.totalScanInterval(MDIParent1.editIndex) = CType(editFrm.ComboBox1_Interval.SelectedItem, Integer)

                MDIParent1.totalCom(MDIParent1.editIndex) = CType(editFrm.ComboBox_Comport.SelectedItem, String)
                MDIParent1.totalBaudRate(MDIParent1.editIndex) = editFrm.ComboBox_BaudRate.SelectedIndex

                ' The new title is copied into all three menu entries below, so the next search in
                ' this method still finds the window by its edit-menu text.
                Me.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex) & " DKM-411"

                Lbl_Info_Conn_ComPort_Val.Text = MDIParent1.totalCom(MDIParent1.editIndex)
                Lbl_Info_Conn_ScanInt_Val.Text = MDIParent1.totalScanInterval(MDIParent1.editIndex)
                Lbl_Info_Dev_ModBusAdd_Val.Text = MDIParent1.totalModBus(MDIParent1.editIndex)
                Lbl_Info_Dev_DevName_Val.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)

                ' tool menuleri güncelle başla

                ' cihaz editlendiğinde menu yazısı değişecek

                MDIParent1.toolEditDeviceList(MDIParent1.editIndex).Text = Me.Text
                MDIParent1.toolRecordDeviceList(MDIParent1.editIndex).Text = Me.Text
                MDIParent1.toolDeviceList(MDIParent1.editIndex).Text = Me.Text

                ' tool menuleri güncelleme sonlanmış oldu.


            End If
            editFrm.Dispose()

            MDIParent1.editDeviceFormControl = False
            MDIParent1.editIndex = 0

            If Not MDIParent1.Tmr_Poll.Enabled Then
                MDIParent1.Tmr_Poll.Enabled = True
            End If


        Catch ex As Exception
            MDIParent1.editDeviceFormControl = False
            MDIParent1.editIndex = 0
            ' The Catch turns polling on unconditionally, matching the normal exit.
            MDIParent1.Tmr_Poll.Enabled = True
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/editDeviceFunction() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Selects tab slcIdxParent in TabControl2. When slcIdxChild is 0 or more, it also selects that
    ''' tab in the inner control: TabControl4 for parent 0, TabControl3 for parent 1 or 2. E.g. (1,
    ''' 3) shows TabControl2 tab 1 and TabControl3 tab 3, and (2, -1) changes only TabControl2.
    ''' </summary>
    Private Sub SelectTabWithIndex(ByVal slcIdxParent As Int32, ByVal slcIdxChild As Int32)
        Dim tbCln As New TabControl
        Me.TabControl2.SelectedIndex = slcIdxParent

        If slcIdxChild >= 0 Then
            Select Case slcIdxParent
                Case 0
                    tbCln = Me.TabControl4
                Case 1
                    tbCln = Me.TabControl3
                Case 2
                    tbCln = Me.TabControl3
            End Select
            ' For any other parent index, tbCln stays the TabControl created above, which is not
            ' on the form, so the child index changes nothing visible.
            tbCln.SelectedIndex = slcIdxChild
        End If
    End Sub

#Region "DEĞER BULMA VE DÖNDÜRME FONKSİYONLARI"

    ''' <summary>
    ''' Appends a 0 when the text ends in a separator, e.g. "12." gives "12.0" and "12," gives
    ''' "12,0". Both separators are checked because Double formatting follows the current culture.
    ''' Empty or Nothing input throws inside the Try, and "" is returned.
    ''' </summary>
    Private Function CheckStrValueIsValid(ByVal strValue As String) As String
        Dim fnStr As String = ""

        Try
            Dim strCheck As String = strValue.Substring(strValue.Length - 1, 1)

            If strCheck = "," Or strCheck = "." Then
                strValue &= "0"
            End If

            fnStr = strValue
        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/CheckStrValueIsValid()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return fnStr
    End Function

    ''' <summary>
    ''' Returns {text, unit} for a raw voltage, with voltRatio choosing the scale. E.g. raw 2305
    ''' gives "230.5" V for a ratio up to 100 and "230" V up to 1000. Raw 123456 gives "12.34" kV up
    ''' to 10000 and "12.3" kV above that. If an exception occurs, the elements stay Nothing.
    ''' </summary>
    Private Function FindValueDisplayVoltWithRatio(ByVal inputValue As Double) As String()
        Dim dontWriteInt As Int32
        Dim dotPos As Int32
        Dim retStr(1) As String
        Dim strValue As String = ""
        Try

            If voltRatio < 101 Then
                dotPos = 1
                dontWriteInt = 0
                ' Plain ToString drops trailing zeros, so 2300 gives "230", not "230.0".
                inputValue = inputValue / 10
                strValue = inputValue.ToString
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "V"

            ElseIf voltRatio < 1001 Then
                dotPos = 0
                dontWriteInt = 1
                ' With dotPos 0 and one character dropped, this is a truncating division by 10:
                ' 2305 → "2305" → "230".
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "V"

            ElseIf voltRatio < 10001 Then
                dotPos = 4
                dontWriteInt = 2
                inputValue = inputValue / 10000
                ' Dividing by 10000 and formatting with 4 decimals, then dropping 2 characters,
                ' keeps 2 decimals: 123456 → "12.3456" → "12.34".
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "kV"

            Else
                dotPos = 4
                dontWriteInt = 3
                inputValue = inputValue / 10000
                ' Same scale with 3 characters dropped, leaving one decimal: "12.3456" → "12.3".
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "kV"

            End If

        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/FindValueDisplayVoltWithRatio()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStr
    End Function

    ''' <summary>
    ''' This is the current counterpart of the voltage formatter, driven by currRatio, with a single
    ''' kA level. E.g. raw 52345 gives "5234.5" A for a ratio up to 100, "5234" A up to 1000, and
    ''' "5.23" kA above that.
    ''' </summary>
    Private Function FindValueDisplayCurrentWithRatio(ByVal inputValue As Double) As String()
        Dim dontWriteInt As Int32
        Dim dotPos As Int32
        Dim retStr(1) As String
        Dim strValue As String = ""
        Try
            If currRatio < 101 Then
                dotPos = 1
                dontWriteInt = 0
                inputValue = inputValue / 10
                strValue = inputValue.ToString
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "A"

            ElseIf currRatio < 1001 Then
                dotPos = 0
                dontWriteInt = 1
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "A"

            Else
                dotPos = 4
                dontWriteInt = 2
                inputValue = inputValue / 10000
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = "kA"

            End If


        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/FindValueDisplayCurrentWithRatio()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStr
    End Function
    ' valueType --> 1 = Active Power
    ' valueType --> 2 = Reactive Power
    ' valueType --> 3 = Apparent Power
    Private Function FindValueDisplayPowerWithRatio(ByVal inputValue As Double, ByVal valueType As Int32) As String()
        Dim dontWriteInt As Int32
        Dim dotPos As Int32
        Dim retStr(1) As String
        Dim strValue As String = ""
        Try

            If actRatio < 101 Then
                dotPos = 2
                dontWriteInt = 1
                ' Divide by 100, format with two decimals and drop one character: 12345 → "123.45"
                ' → "123.4".
                inputValue = inputValue / 100
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = ReturnUnitOfValue(valueType)

            ElseIf actRatio < 1001 Then
                dotPos = 0
                dontWriteInt = 2
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = ReturnUnitOfValue(valueType)

            ElseIf actRatio < 10001 Then
                dotPos = 5
                dontWriteInt = 3
                ' Divide by 100000 with 5 decimals; dropping 3 characters leaves 2 decimals, and
                ' dropping 4 in the next branch leaves 1.
                inputValue = inputValue / 100000
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = ReturnUnitOfValue(valueType * 10)

            ElseIf actRatio < 50001 Then
                dotPos = 5
                dontWriteInt = 4
                inputValue = inputValue / 100000
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = ReturnUnitOfValue(valueType * 10)

            Else
                dotPos = 0
                dontWriteInt = 5
                ' No scaling here: dropping 5 of the F0 digits is a truncating division by 100000.
                strValue = ArrangeInputValueWithDotPos(inputValue, dontWriteInt, dotPos)
                retStr(0) = CheckStrValueIsValid(strValue)
                retStr(1) = ReturnUnitOfValue(valueType * 10)

            End If


        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/FindValueDisplayPowerWithRatio()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStr
    End Function
    ''' <summary>
    ''' Divides by 1000 and always shows three decimals, e.g. 987 → "0.987" and -1000 → "-1.000",
    ''' with the current culture's separator.
    ''' </summary>
    Private Function FindValueDisplayCosPhi(ByVal inputValue As Double) As String

        Dim dontWriteInt As Int32
        Dim dotPos As Int32
        Dim retStr As String = ""
        Dim strValue As String = ""
        Try

            dotPos = 3
            dontWriteInt = 0
            inputValue = inputValue / 1000
            strValue = String.Format("{0:0.000}", inputValue)
            retStr = CheckStrValueIsValid(strValue)

        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/FindValueDisplayCosPhi()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStr
    End Function
    ' valueType --> 1 = Active Power
    ' valueType --> 2 = Reactive Power
    ' valueType --> 3 = Apparent Power
    Private Function ReturnUnitOfValue(ByVal idx As Int32) As String
        Dim retStr As String = ""
        Try
            Dim str As String = ""
            Select Case idx
                Case 1
                    str = "kW"
                Case 10
                    str = "MW"
                Case 2
                    str = "kVAr"
                Case 20
                    str = "MVAr"
                Case 3
                    str = "kVA"
                Case 30
                    str = "MVA"
            End Select
            retStr = str

        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/ReturnUnitOfValue()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStr
    End Function


    ''' <summary>
    ''' Drops the last dontWriteInt characters of the value's text with dotPos decimals, any
    ''' separator included; the minus sign is not counted. For example, 2305 with 1 gives "230"
    ''' and 12 with 4 decimals and 2 gives "12.00". When the text is no longer than dontWriteInt,
    ''' dotPos 0 yields "0" (7 with 1). Otherwise zeros are appended up to dontWriteInt + 1
    ''' characters first, so at least one character remains.
    ''' </summary>
    Private Function ArrangeInputValueWithDotPos(ByVal inputValue As Double, ByVal dontWriteInt As Int32, ByVal dotPos As Int32)
        Dim arranged As String = ""
        Dim fnIntLen As Int32
        Dim StrOfInput As String
        Try

            ' "F" & dotPos fixes the number of decimals, e.g. 12.3456 with F4 → "12.3456", using
            ' the current culture's separator.
            StrOfInput = inputValue.ToString("F" & dotPos)
            fnIntLen = StrOfInput.Length
            ' The minus sign is left out of the length compared with dontWriteInt, but it stays in
            ' the text that is cut.
            If inputValue < 0 Then
                fnIntLen -= 1
            End If

            Dim difInt As Int32
            If fnIntLen <= dontWriteInt Then
                difInt = dontWriteInt - fnIntLen + 1

                ' With no decimals there is nothing left to keep once every digit would be
                ' dropped, so "0" is returned; the Integer 0 is converted to the string.
                If dotPos = 0 Then
                    StrOfInput = 0
                    ArrangeInputValueWithDotPos = StrOfInput
                    Exit Function
                End If

                ' difInt zeros bring the length up to dontWriteInt + 1, e.g. 5 with dotPos 1 and
                ' dontWriteInt 3: "5.0" → "5.00" → "5".
                For tempIdx As Int32 = 1 To difInt
                    StrOfInput &= "0"
                Next

            End If

            ' Keeps the leading part of the text; any exception leaves arranged empty, so "" is
            ' returned.
            StrOfInput = StrOfInput.Substring(0, StrOfInput.Length - dontWriteInt)

            arranged = StrOfInput

        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDKM411/ArrangeInputValueWithDotPos()-->" & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return arranged
    End Function

#End Region


End Class
