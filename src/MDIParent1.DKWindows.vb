' Creates device display windows as MDI children of this form and registers them with its menus,
' tree and bookkeeping. The SubRoutineOf methods create a new device, and the LoadFromFile methods
' rebuild one from a saved record split into string pieces. Each path appends one entry to each of
' several parallel lists, so a device's form, menu items, counters and ident share one index,
' while four per-device flags are keyed by ident. The creation paths read settings at
' m_ChildFormNumber and then increment it. The load paths expect the caller to have already
' incremented it, so they use m_ChildFormNumber - 1.
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a new DK40 display. Its COM port, Modbus, name and scan interval must already be stored
    ''' at index m_ChildFormNumber of the total lists. typeDeviceList must hold exactly
    ''' m_ChildFormNumber entries, or the form read back below is not the one just added. Example:
    ''' with two devices present (m_ChildFormNumber = 2), the form lands at typeDeviceList(2), its
    ''' tree node is Nodes(2), and the counter ends at 3.
    ''' </summary>
    Public Sub SubRoutineOfDK40()
        Dim tempMiniItem As ToolStripMenuItem
        typeDeviceList.Add(New DisplayDK40)
        With DirectCast(typeDeviceList(m_ChildFormNumber), DisplayDK40)
            toolDeviceList.Add(New ToolStripMenuItem)
            toolRecordDeviceList.Add(New ToolStripMenuItem)
            toolEditDeviceList.Add(New ToolStripMenuItem)
            ' The control counter and flags start at zero or False; toolDeviceFirstRead is
            ' switched to True just before the method returns.
            totalControlCounter.Add(0)
            totalControlBoolean.Add(False)
            toolDeviceFirstRead.Add(False)
            totalIdentlist.Add(.ident)
            ' Setting MdiParent before Show keeps the window inside this parent's client area.
            .MdiParent = Me
            ' The title is the device name, a space, then the unit name, as in "Pump " &
            ' DK40UnitName.
            .Text = totalDeviceName(m_ChildFormNumber) & " " + DK40UnitName
            .Tag = .ident
            .Label94.Text = totalCom(m_ChildFormNumber)
            .Label88.Text = totalModBus(m_ChildFormNumber)
            .Label89.Text = totalDeviceName(m_ChildFormNumber)
            .Label96.Text = totalScanInterval(m_ChildFormNumber)
            .ChcBxNo.Checked = True
            .Show()
            ' The three menu texts copy the window title, so the remove, record and edit entries
            ' all read the same as the window.
            toolDeviceList(m_ChildFormNumber).Text = .Text
            toolRecordDeviceList(m_ChildFormNumber).Text = .Text
            toolEditDeviceList(m_ChildFormNumber).Text = .Text
            RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
            RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
            ' These four flags are keyed by the form's ident rather than by list index, and each
            ' starts False.
            toolDeviceButtonDict.Add(.ident, False)
            toolButtonDragDict.Add(.ident, False)
            toolDeviceMiniFormDict.Add(.ident, False)
            toolMiniFormDragDict.Add(.ident, False)
            ' The clicks go to handlers on the device form itself, so each menu item acts only on
            ' its own device.
            AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf .SelectDevice_Click
            AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf .RecordDevice_Click
            AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf .EditDevice_Click
            ' The node is read back by index right after being added, so the tree must hold one
            ' root node per existing device, in the same order as typeDeviceList.
            TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber))
            TreeView1.Nodes(m_ChildFormNumber).Tag = .ident
            ' The mini-form item shows the device name, stores the full window title in Name and
            ' the ident in Tag. AddDeviceMiniFormToScreen receives this item as the sender when it
            ' is clicked.
            tempMiniItem = New ToolStripMenuItem
            tempMiniItem.Text = totalDeviceName(m_ChildFormNumber)
            tempMiniItem.Name = toolRecordDeviceList(m_ChildFormNumber).Text
            tempMiniItem.Tag = .ident
            AddHandler tempMiniItem.Click, AddressOf AddDeviceMiniFormToScreen
            CihazEkleToolStripMenuItem.DropDownItems.Add(tempMiniItem)
            toolDeviceFirstRead(m_ChildFormNumber) = True
            ' Advancing the counter last gives the next call its own index. The load methods
            ' depend on the caller having done this step before they run.
            m_ChildFormNumber += 1
        End With
    End Sub

    ''' <summary>
    ''' Restores a DK40 device from a saved record. Index 13 goes to the form's constructor as
    ''' Int64. Indexes 6 to 12 hold title, left, top, height, width, window state and visibility.
    ''' Index 14 says whether a mini form exists, and 15 to 20 are passed to CreateDeviceMiniForm.
    ''' Unlike SubRoutineOfDK40, it never increments m_ChildFormNumber, so the caller must increment
    ''' it and fill the total lists first.
    ''' </summary>
    Private Sub DK40LoadFromFile(ByVal pieces() As String)
        Dim tempMiniItem As ToolStripMenuItem
        Try
            ' A non-numeric pieces(13) throws here, before anything is appended, and the outer
            ' Catch only reports it.
            typeDeviceList.Add(New DisplayDK40(CType(pieces(13), Int64)))
            With DirectCast(typeDeviceList(m_ChildFormNumber - 1), DisplayDK40)
                toolDeviceList.Add(New ToolStripMenuItem)
                toolRecordDeviceList.Add(New ToolStripMenuItem)
                toolEditDeviceList.Add(New ToolStripMenuItem)
                totalControlCounter.Add(0)
                totalControlBoolean.Add(False)
                toolDeviceFirstRead.Add(False)
                totalIdentlist.Add(.ident)
                .MdiParent = Me
                ' This computed title is a fallback that pieces(6) replaces below when present.
                .Text = totalDeviceName(m_ChildFormNumber - 1) & " " + DK40UnitName
                .Tag = .ident
                .Label94.Text = totalCom(m_ChildFormNumber - 1)
                .Label88.Text = totalModBus(m_ChildFormNumber - 1)
                .Label89.Text = totalDeviceName(m_ChildFormNumber - 1)
                .Label96.Text = totalScanInterval(m_ChildFormNumber - 1)
                .ChcBxNo.Checked = True
                ' Manual placement lets the saved Left and Top take effect on Show. If either
                ' fails, the catch switches to WindowsDefaultLocation. Example: pieces(7) = "120"
                ' and pieces(8) = "abc" sets Left to 120, but the system still chooses where the
                ' window appears.
                .StartPosition = FormStartPosition.Manual
                ' Each field has its own Try, so a short array or malformed value skips only that
                ' field instead of ending the load.
                Try
                    .Text = pieces(6)
                Catch ex As Exception
                End Try
                Try
                    .Left = Integer.Parse(pieces(7))
                Catch ex As Exception
                    .StartPosition = FormStartPosition.WindowsDefaultLocation
                End Try
                Try
                    .Top = Integer.Parse(pieces(8))
                Catch ex As Exception
                    .StartPosition = FormStartPosition.WindowsDefaultLocation
                End Try
                Try
                    ' If height or width fails to parse, the form keeps the size it already has.
                    .Height = Integer.Parse(pieces(9))
                Catch ex As Exception
                End Try
                Try
                    .Width = Integer.Parse(pieces(10))
                Catch ex As Exception
                End Try
                Try
                    ' The integer maps onto FormWindowState (0 Normal, 1 Minimized, 2 Maximized).
                    ' A number outside the enum is rejected by the form's setter and caught here.
                    .WindowState = CType(Integer.Parse(pieces(11)), FormWindowState)
                Catch ex As Exception
                End Try
                ' Unlike the fields above, pieces(12) is converted outside any local Try, so a
                ' missing or non-Boolean entry ends the load through the outer Catch. CType
                ' accepts "True" or "False" in any case, and numeric text where "0" means False.
                If CType(pieces(12), Boolean) Then
                    .Show()
                Else
                    Try
                        ' This branch runs only when pieces(12) is False, so the form stays
                        ' hidden.
                        .Visible = CType(pieces(12), Boolean)
                    Catch ex As Exception
                    End Try

                End If
                ' The menu texts are copied after the saved title is applied, so a restored device
                ' appears under its saved title.
                toolDeviceList(m_ChildFormNumber - 1).Text = .Text
                toolRecordDeviceList(m_ChildFormNumber - 1).Text = .Text
                toolEditDeviceList(m_ChildFormNumber - 1).Text = .Text
                RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
                RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))
                toolDeviceButtonDict.Add(.ident, False)
                toolButtonDragDict.Add(.ident, False)
                toolDeviceMiniFormDict.Add(.ident, False)
                toolMiniFormDragDict.Add(.ident, False)
                AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf .SelectDevice_Click
                AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf .RecordDevice_Click
                AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf .EditDevice_Click
                TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber - 1))
                ' Same one-node-per-device assumption as in the creation path, here at index
                ' m_ChildFormNumber - 1.
                TreeView1.Nodes(m_ChildFormNumber - 1).Tag = .ident

                tempMiniItem = New ToolStripMenuItem
                tempMiniItem.Text = totalDeviceName(m_ChildFormNumber - 1)
                tempMiniItem.Name = toolRecordDeviceList(m_ChildFormNumber - 1).Text
                tempMiniItem.Tag = .ident
                AddHandler tempMiniItem.Click, AddressOf AddDeviceMiniFormToScreen
                CihazEkleToolStripMenuItem.DropDownItems.Add(tempMiniItem)

                toolDeviceFirstRead(m_ChildFormNumber - 1) = True

                ' The mini form is recreated only when pieces(14) is true. Its first argument is
                ' the window title, which also became the mini menu item's Name just above. A
                ' conversion failure in pieces 15 to 20 falls to the outer Catch.
                If CType(pieces(14), Boolean) Then
                    CreateDeviceMiniForm(toolRecordDeviceList(m_ChildFormNumber - 1).Text, CType(pieces(15), Int64), pieces(16), CType(pieces(17), Int32), CType(pieces(18), Int32), CType(pieces(19), Int32), CType(pieces(20), Int32))
                End If
            End With
        Catch ex As Exception
            ' The error dialog appears only when ExpMsgEnable is set, otherwise the failure passes
            ' silently. In both cases, list entries appended before the exception stay in place.
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/DK40LoadFromFile()" + vbCrLf + ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same registration as SubRoutineOfDK40 for a DKG-509 device, with the same index
    ''' preconditions. Only the form type and the fixed title suffix differ.
    ''' </summary>
    Public Sub SubRoutineOf509()
        Dim tempMiniItem As ToolStripMenuItem
        typeDeviceList.Add(New Display509)
        With DirectCast(typeDeviceList(m_ChildFormNumber), Display509)
            toolDeviceList.Add(New ToolStripMenuItem)
            toolRecordDeviceList.Add(New ToolStripMenuItem)
            toolEditDeviceList.Add(New ToolStripMenuItem)
            totalControlCounter.Add(0)
            totalControlBoolean.Add(False)
            toolDeviceFirstRead.Add(False)
            totalIdentlist.Add(.ident)
            .MdiParent = Me
            ' Example title: a device named "Pump" gets "Pump DKG-509".
            .Text = totalDeviceName(m_ChildFormNumber) & " DKG-509"
            .Tag = .ident
            .Label94.Text = totalCom(m_ChildFormNumber)
            .Label88.Text = totalModBus(m_ChildFormNumber)
            .Label89.Text = totalDeviceName(m_ChildFormNumber)
            .Label96.Text = totalScanInterval(m_ChildFormNumber)
            .ChcBxNo.Checked = True
            .Show()
            toolDeviceList(m_ChildFormNumber).Text = .Text
            toolRecordDeviceList(m_ChildFormNumber).Text = .Text
            toolEditDeviceList(m_ChildFormNumber).Text = .Text
            RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
            RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
            toolDeviceButtonDict.Add(.ident, False)
            toolButtonDragDict.Add(.ident, False)
            toolDeviceMiniFormDict.Add(.ident, False)
            toolMiniFormDragDict.Add(.ident, False)
            AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf .SelectDevice_Click
            AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf .RecordDevice_Click
            AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf .EditDevice_Click
            TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber))
            TreeView1.Nodes(m_ChildFormNumber).Tag = .ident
            tempMiniItem = New ToolStripMenuItem
            tempMiniItem.Text = totalDeviceName(m_ChildFormNumber)
            tempMiniItem.Name = toolRecordDeviceList(m_ChildFormNumber).Text
            tempMiniItem.Tag = .ident
            AddHandler tempMiniItem.Click, AddressOf AddDeviceMiniFormToScreen
            CihazEkleToolStripMenuItem.DropDownItems.Add(tempMiniItem)
            toolDeviceFirstRead(m_ChildFormNumber) = True
            m_ChildFormNumber += 1
        End With
    End Sub

    ''' <summary>
    ''' Loads a DKG-509 device using the same piece layout, m_ChildFormNumber - 1 indexing and
    ''' per-field fallbacks as DK40LoadFromFile.
    ''' </summary>
    Private Sub DKG509LoadFromFile(ByVal pieces() As String)
        Dim tempMiniItem As ToolStripMenuItem
        Try
            typeDeviceList.Add(New Display509(CType(pieces(13), Int64)))
            With DirectCast(typeDeviceList(m_ChildFormNumber - 1), Display509)
                toolDeviceList.Add(New ToolStripMenuItem)
                toolRecordDeviceList.Add(New ToolStripMenuItem)
                toolEditDeviceList.Add(New ToolStripMenuItem)
                totalControlCounter.Add(0)
                totalControlBoolean.Add(False)
                toolDeviceFirstRead.Add(False)
                totalIdentlist.Add(.ident)
                .MdiParent = Me
                .Text = totalDeviceName(m_ChildFormNumber - 1) & " DKG-509"
                .Tag = .ident
                .Label94.Text = totalCom(m_ChildFormNumber - 1)
                .Label88.Text = totalModBus(m_ChildFormNumber - 1)
                .Label89.Text = totalDeviceName(m_ChildFormNumber - 1)
                .Label96.Text = totalScanInterval(m_ChildFormNumber - 1)
                .ChcBxNo.Checked = True
                ' The saved Left and Top apply only under manual placement. A failed parse of
                ' either switches to WindowsDefaultLocation.
                .StartPosition = FormStartPosition.Manual
                Try
                    .Text = pieces(6)
                Catch ex As Exception
                End Try
                Try
                    .Left = Integer.Parse(pieces(7))
                Catch ex As Exception
                    .StartPosition = FormStartPosition.WindowsDefaultLocation
                End Try
                Try
                    .Top = Integer.Parse(pieces(8))
                Catch ex As Exception
                    .StartPosition = FormStartPosition.WindowsDefaultLocation
                End Try
                Try
                    .Height = Integer.Parse(pieces(9))
                Catch ex As Exception
                End Try
                Try
                    .Width = Integer.Parse(pieces(10))
                Catch ex As Exception
                End Try
                Try
                    .WindowState = CType(Integer.Parse(pieces(11)), FormWindowState)
                Catch ex As Exception
                End Try
                ' As in the DK40 loader, this conversion is not wrapped locally, so bad visibility
                ' text aborts the rest of the load.
                If CType(pieces(12), Boolean) Then
                    .Show()
                Else
                    Try
                        .Visible = CType(pieces(12), Boolean)
                    Catch ex As Exception
                    End Try
                End If
                ' The menu texts take the title after pieces(6) may have replaced it.
                toolDeviceList(m_ChildFormNumber - 1).Text = .Text
                toolRecordDeviceList(m_ChildFormNumber - 1).Text = .Text
                toolEditDeviceList(m_ChildFormNumber - 1).Text = .Text
                RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
                RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))
                toolDeviceButtonDict.Add(.ident, False)
                toolButtonDragDict.Add(.ident, False)
                toolDeviceMiniFormDict.Add(.ident, False)
                toolMiniFormDragDict.Add(.ident, False)
                AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf .SelectDevice_Click
                AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf .RecordDevice_Click
                AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf .EditDevice_Click
                TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber - 1))
                TreeView1.Nodes(m_ChildFormNumber - 1).Tag = .ident
                tempMiniItem = New ToolStripMenuItem
                tempMiniItem.Text = totalDeviceName(m_ChildFormNumber - 1)
                tempMiniItem.Name = toolRecordDeviceList(m_ChildFormNumber - 1).Text
                tempMiniItem.Tag = .ident
                AddHandler tempMiniItem.Click, AddressOf AddDeviceMiniFormToScreen
                CihazEkleToolStripMenuItem.DropDownItems.Add(tempMiniItem)
                toolDeviceFirstRead(m_ChildFormNumber - 1) = True
                ' The mini form's first argument matches the mini menu item's Name, which is the
                ' window title.
                If CType(pieces(14), Boolean) Then
                    CreateDeviceMiniForm(toolRecordDeviceList(m_ChildFormNumber - 1).Text, CType(pieces(15), Int64), pieces(16), CType(pieces(17), Int32), CType(pieces(18), Int32), CType(pieces(19), Int32), CType(pieces(20), Int32))
                End If
            End With
        Catch ex As Exception
            ' Failures are reported only when ExpMsgEnable is set, and entries already appended to
            ' the lists remain.
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/DKG509LoadFromFile()" + vbCrLf + ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Registers a new DK30 device under the same index preconditions as the other creation
    ''' methods. The DK30 form's information labels differ, and include a fixed device type and a
    ''' recording status looked up from languageDict.
    ''' </summary>
    Public Sub SubRoutineOfDK30()
        Dim tempMiniItem As ToolStripMenuItem
        typeDeviceList.Add(New DisplayDK30())
        With DirectCast(typeDeviceList(m_ChildFormNumber), DisplayDK30)
            toolDeviceList.Add(New ToolStripMenuItem)
            toolRecordDeviceList.Add(New ToolStripMenuItem)
            toolEditDeviceList.Add(New ToolStripMenuItem)
            totalControlCounter.Add(0)
            totalControlBoolean.Add(False)
            toolDeviceFirstRead.Add(False)
            totalIdentlist.Add(.ident)
            .MdiParent = Me
            .Text = totalDeviceName(m_ChildFormNumber) & " " + DK30UnitName
            .Tag = .ident
            .Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber)
            .Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber) 'MODBUS ID
            .Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber) 'UNİT ADI/NAME
            .Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber) 'SCAN INTERVAL
            .Lbl_Info_Dev_DevType_Val.Text = DK30UnitName
            .Lbl_Info_Record_isRec_Val.Text = languageDict("NO")
            ' Show comes before the menu texts are copied; only .Text is read afterwards, so the
            ' order keeps the titles consistent.
            .Show()

            toolDeviceList(m_ChildFormNumber).Text = .Text
            toolRecordDeviceList(m_ChildFormNumber).Text = .Text
            toolEditDeviceList(m_ChildFormNumber).Text = .Text
            RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
            RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))
            toolDeviceButtonDict.Add(.ident, False)
            toolButtonDragDict.Add(.ident, False)
            toolDeviceMiniFormDict.Add(.ident, False)
            toolMiniFormDragDict.Add(.ident, False)
            ' DK30 forms expose differently named click handlers, but the menu roles stay the
            ' same: select or remove, record, and edit.
            AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf .ToolDeviceClick
            AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf .ToolRecordDeviceClick
            AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf .ToolEditDeviceClick
            TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber))
            TreeView1.Nodes(m_ChildFormNumber).Tag = .ident
            tempMiniItem = New ToolStripMenuItem
            tempMiniItem.Text = totalDeviceName(m_ChildFormNumber)
            tempMiniItem.Name = toolRecordDeviceList(m_ChildFormNumber).Text
            tempMiniItem.Tag = .ident
            AddHandler tempMiniItem.Click, AddressOf AddDeviceMiniFormToScreen
            CihazEkleToolStripMenuItem.DropDownItems.Add(tempMiniItem)
            toolDeviceFirstRead(m_ChildFormNumber) = True
            ' The counter advances last, keeping every list appended above aligned with the next
            ' device's index.
            m_ChildFormNumber += 1
        End With
    End Sub

End Class
