' Rebuilds or creates MDI child windows for DK30, DKM-409ProAT and DKM-411 devices and registers
' each one with the parent's shared per-device state. Every routine appends one entry to a set of
' parallel lists, so a single index addresses the device's form, menu items, counters and ident,
' and it reads name, port, Modbus address and scan interval from lists already filled at that
' index. The load routines take a split saved line and restore window placement from it, and they
' expect m_ChildFormNumber to already point one past the new slot. The new-device routines use the
' current value of m_ChildFormNumber and advance it themselves.
Imports ModBusHandleVB

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses pieces 6 to 12 for the title and window state, 13 for the ident passed to the
    ''' constructor, and 14 to 20 for the optional mini form. All errors end in the outer Catch, so
    ''' a bad line leaves the device only partly registered. The error is shown only when
    ''' ExpMsgEnable is set.
    ''' </summary>
    Private Sub DK30LoadFromFile(ByVal pieces() As String)
        Try
            typeDeviceList.Add(New DisplayDK30(CLng(pieces(13))))
            ' The new form sits at m_ChildFormNumber - 1 only when the caller advanced the counter
            ' before this call, with the list count equal to the counter after the Add.
            Dim MyDK30 As DisplayDK30 = DirectCast(typeDeviceList(m_ChildFormNumber - 1), DisplayDK30)

            'ENHANCE
            toolDeviceList.Add(New ToolStripMenuItem)
            ' These appends keep every per-device list the same length, so index m_ChildFormNumber
            ' - 1 reaches this device in each one. The Nothing placeholders are filled in later,
            ' for example toolDeviceFirstRead further down.
            toolRecordDeviceList.Add(New ToolStripMenuItem)
            toolEditDeviceList.Add(New ToolStripMenuItem)
            totalControlCounter.Add(Nothing)
            totalControlBoolean.Add(Nothing)
            toolDeviceFirstRead.Add(Nothing)
            totalIdentlist.Add(MyDK30.ident)

            'CREATE CHILD FORM
            MyDK30.MdiParent = Me
            ' This default title is overwritten a few lines later when the saved line supplies
            ' pieces(6).
            MyDK30.Text = totalDeviceName(m_ChildFormNumber - 1) & " " & DK30UnitName
            MyDK30.Tag = MyDK30.ident
            MyDK30.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber - 1)
            MyDK30.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber - 1)
            MyDK30.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber - 1)
            MyDK30.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber - 1)
            MyDK30.Lbl_Info_Dev_DevType_Val.Text = DK30UnitName
            MyDK30.Lbl_Info_Record_isRec_Val.Text = languageDict("NO")

            ' Manual placement must be set before Left and Top, or the saved coordinates would be
            ' ignored when the form is shown.
            MyDK30.StartPosition = FormStartPosition.Manual
            Try
                MyDK30.Text = pieces(6)
            Catch ex As Exception

            End Try
            Try
                MyDK30.Left = Integer.Parse(pieces(7))
            Catch ex As Exception
                ' An unparsable coordinate, such as "abc" in pieces(7), throws in Integer.Parse
                ' and hands placement back to Windows. Height and width failures just keep the
                ' form's default size.
                MyDK30.StartPosition = FormStartPosition.WindowsDefaultLocation
            End Try
            Try
                MyDK30.Top = Integer.Parse(pieces(8))
            Catch ex As Exception
                MyDK30.StartPosition = FormStartPosition.WindowsDefaultLocation
            End Try
            Try
                MyDK30.Height = Integer.Parse(pieces(9))
            Catch ex As Exception

            End Try
            Try
                MyDK30.Width = Integer.Parse(pieces(10))
            Catch ex As Exception

            End Try
            Try
                ' The integer is converted implicitly to the FormWindowState enum.
                MyDK30.WindowState = Integer.Parse(pieces(11))
            Catch ex As Exception

            End Try
            ' CBool on the text "True" shows the form and "False" hides it. Any other text throws
            ' and ends the whole load in the outer Catch.
            If CBool(pieces(12)) Then
                MyDK30.Show()
            Else
                Try
                    MyDK30.Visible = CBool(pieces(12))
                Catch ex As Exception

                End Try
            End If
            ' Copying the form's Text after the saved title was applied makes all three menu
            ' entries show the saved title rather than the default one.
            toolDeviceList(m_ChildFormNumber - 1).Text = MyDK30.Text
            toolRecordDeviceList(m_ChildFormNumber - 1).Text = MyDK30.Text
            toolEditDeviceList(m_ChildFormNumber - 1).Text = MyDK30.Text

            RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
            RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))

            ' All four flags are keyed by the device ident and start False for a newly registered
            ' device.
            toolDeviceButtonDict.Add(MyDK30.ident, False)
            toolButtonDragDict.Add(MyDK30.ident, False)
            toolDeviceMiniFormDict.Add(MyDK30.ident, False)
            toolMiniFormDragDict.Add(MyDK30.ident, False)

            ' The click handlers live on the child form, so each menu entry acts on its own device
            ' instance.
            AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf MyDK30.ToolDeviceClick
            AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf MyDK30.ToolRecordDeviceClick
            AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf MyDK30.ToolEditDeviceClick

            'TREEVIEW1
            TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber - 1))
            ' This indexes the node just added by position, which assumes the tree holds exactly
            ' one node per earlier device in the same order.
            TreeView1.Nodes(m_ChildFormNumber - 1).Tag = MyDK30.ident

            'CIHAZ EKLE MENU STRIP
            Dim cihazEkleToToolStripMenuItem = New ToolStripMenuItem()
            cihazEkleToToolStripMenuItem.Text = totalDeviceName(m_ChildFormNumber - 1)
            ' The entry is named after the record menu text and tagged with the ident, so
            ' AddDeviceMiniFormToScreen can tell from the sender which device was picked.
            cihazEkleToToolStripMenuItem.Name = toolRecordDeviceList(m_ChildFormNumber - 1).Text
            cihazEkleToToolStripMenuItem.Tag = MyDK30.ident
            AddHandler cihazEkleToToolStripMenuItem.Click, AddressOf AddDeviceMiniFormToScreen
            CihazEkleToolStripMenuItem.DropDownItems.Add(cihazEkleToToolStripMenuItem)

            toolDeviceFirstRead(m_ChildFormNumber - 1) = True

            ' The mini form is recreated only when pieces(14) is true. It receives the record menu
            ' text, pieces(15) as a Long, pieces(16) as text and pieces 17 to 20 as integers.
            If CBool(pieces(14)) Then
                CreateDeviceMiniForm(toolRecordDeviceList(m_ChildFormNumber - 1).Text, CLng(pieces(15)), pieces(16), CInt(pieces(17)), CInt(pieces(18)), CInt(pieces(19)), CInt(pieces(20)))
            End If
        Catch ex As Exception
            If ExpMsgEnable = True Then
                MessageBox.Show("MDIParent1/DK30LoadFromFile()" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Registers a brand-new DKM-409ProAT at index m_ChildFormNumber and shows it with default
    ''' placement.
    ''' </summary>
    Public Sub SubRoutineOfDKM409ProAT()

        typeDeviceList.Add(New DisplayDKM409ProAT)
        ' Before the Add, the list count must equal m_ChildFormNumber, so the new form lands at
        ' exactly that index.
        Dim MyDKM409 As DisplayDKM409ProAT = DirectCast(typeDeviceList(m_ChildFormNumber), DisplayDKM409ProAT)

        'ENHANCE
        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(Nothing)
        totalControlBoolean.Add(Nothing)
        toolDeviceFirstRead.Add(Nothing)
        totalIdentlist.Add(MyDKM409.ident)

        'CREATE CHILD FORM
        MyDKM409.MdiParent = Me
        ' The device type suffix is fixed here, whereas the DK30 routine uses DK30UnitName.
        MyDKM409.Text = totalDeviceName(m_ChildFormNumber) & " DKM-409ProAT"
        MyDKM409.Tag = MyDKM409.ident
        MyDKM409.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber)
        MyDKM409.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber)
        MyDKM409.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber)
        MyDKM409.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber)
        MyDKM409.Lbl_Info_Record_isRec_Val.Text = languageDict("NO")
        ' A new device is shown right away, since there is no saved visibility to restore.
        MyDKM409.Show()

        toolDeviceList(m_ChildFormNumber).Text = MyDKM409.Text
        toolRecordDeviceList(m_ChildFormNumber).Text = MyDKM409.Text
        toolEditDeviceList(m_ChildFormNumber).Text = MyDKM409.Text

        RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
        RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))

        toolDeviceButtonDict.Add(MyDKM409.ident, False)
        toolButtonDragDict.Add(MyDKM409.ident, False)
        toolDeviceMiniFormDict.Add(MyDKM409.ident, False)
        toolMiniFormDragDict.Add(MyDKM409.ident, False)

        AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf MyDKM409.ToolDeviceClick
        AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf MyDKM409.ToolRecordDeviceClick
        AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf MyDKM409.ToolEditDeviceClick

        'TREEVIEW1
        TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber))
        TreeView1.Nodes(m_ChildFormNumber).Tag = MyDKM409.ident

        'CIHAZ EKLE MENU STRIP
        Dim cihazEkleToToolStripMenuItem = New ToolStripMenuItem()
        cihazEkleToToolStripMenuItem.Text = totalDeviceName(m_ChildFormNumber)
        cihazEkleToToolStripMenuItem.Name = toolRecordDeviceList(m_ChildFormNumber).Text
        cihazEkleToToolStripMenuItem.Tag = MyDKM409.ident
        AddHandler cihazEkleToToolStripMenuItem.Click, AddressOf AddDeviceMiniFormToScreen
        CihazEkleToolStripMenuItem.DropDownItems.Add(cihazEkleToToolStripMenuItem)

        ' Marks the slot for its first read once all registration is done.
        toolDeviceFirstRead(m_ChildFormNumber) = True
        ' Called only after the form is fully wired into the menus and lists.
        MyDKM409.EnableDisableRecord()
        ' Advancing the counter last means every line above uses the same slot, and the next
        ' device gets the following index.
        m_ChildFormNumber += 1

    End Sub

    ''' <summary>
    ''' Same restore sequence as DK30LoadFromFile, but without an outer Try. A conversion failure in
    ''' pieces 12 to 20, or a duplicate ident key, therefore propagates to the caller.
    ''' </summary>
    Public Sub SubRoutineOfDKM409ProATLoad(ByVal pieces() As String)

        typeDeviceList.Add(New DisplayDKM409ProAT(CLng(pieces(13))))
        ' Relies on the caller having already advanced m_ChildFormNumber past this slot. This
        ' routine never changes the counter.
        Dim MyDKM409 As DisplayDKM409ProAT = DirectCast(typeDeviceList(m_ChildFormNumber - 1), DisplayDKM409ProAT)

        'ENHANCE
        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(Nothing)
        totalControlBoolean.Add(Nothing)
        toolDeviceFirstRead.Add(Nothing)
        totalIdentlist.Add(MyDKM409.ident)

        'CREATE CHILD FORM
        MyDKM409.MdiParent = Me
        MyDKM409.Text = totalDeviceName(m_ChildFormNumber - 1) & " DKM-409ProAT"
        MyDKM409.Tag = MyDKM409.ident
        MyDKM409.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber - 1)
        MyDKM409.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber - 1)
        MyDKM409.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber - 1)
        MyDKM409.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber - 1)
        MyDKM409.Lbl_Info_Record_isRec_Val.Text = languageDict("NO")

        ' Placement must be set to Manual before Left and Top are applied, for the same reason as
        ' in the DK30 path.
        MyDKM409.StartPosition = FormStartPosition.Manual
        Try
            MyDKM409.Text = pieces(6)
        Catch ex As Exception

        End Try
        Try
            ' A failed parse falls back to Windows-chosen placement, and the rest of the restore
            ' continues.
            MyDKM409.Left = Integer.Parse(pieces(7))
        Catch ex As Exception
            MyDKM409.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try
        Try
            MyDKM409.Top = Integer.Parse(pieces(8))
        Catch ex As Exception
            MyDKM409.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try
        Try
            MyDKM409.Height = Integer.Parse(pieces(9))
        Catch ex As Exception

        End Try
        Try
            MyDKM409.Width = Integer.Parse(pieces(10))
        Catch ex As Exception

        End Try
        Try
            MyDKM409.WindowState = Integer.Parse(pieces(11))
        Catch ex As Exception

        End Try
        ' Any text other than "True" or "False" throws here, uncaught, leaving the lists already
        ' appended.
        If CBool(pieces(12)) Then
            MyDKM409.Show()
        Else
            Try
                MyDKM409.Visible = CBool(pieces(12))
            Catch ex As Exception

            End Try
        End If
        ' Menu text follows the possibly restored title from pieces(6).
        toolDeviceList(m_ChildFormNumber - 1).Text = MyDKM409.Text
        toolRecordDeviceList(m_ChildFormNumber - 1).Text = MyDKM409.Text
        toolEditDeviceList(m_ChildFormNumber - 1).Text = MyDKM409.Text

        RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber - 1))
        RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber - 1))

        toolDeviceButtonDict.Add(MyDKM409.ident, False)
        toolButtonDragDict.Add(MyDKM409.ident, False)
        toolDeviceMiniFormDict.Add(MyDKM409.ident, False)
        toolMiniFormDragDict.Add(MyDKM409.ident, False)

        AddHandler toolDeviceList(m_ChildFormNumber - 1).Click, AddressOf MyDKM409.ToolDeviceClick
        AddHandler toolRecordDeviceList(m_ChildFormNumber - 1).Click, AddressOf MyDKM409.ToolRecordDeviceClick
        AddHandler toolEditDeviceList(m_ChildFormNumber - 1).Click, AddressOf MyDKM409.ToolEditDeviceClick

        'TREEVIEW1
        TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber - 1))
        ' Assumes the tree node count tracks the device index.
        TreeView1.Nodes(m_ChildFormNumber - 1).Tag = MyDKM409.ident

        'CIHAZ EKLE MENU STRIP
        Dim cihazEkleToToolStripMenuItem = New ToolStripMenuItem()
        cihazEkleToToolStripMenuItem.Text = totalDeviceName(m_ChildFormNumber - 1)
        cihazEkleToToolStripMenuItem.Name = toolRecordDeviceList(m_ChildFormNumber - 1).Text
        cihazEkleToToolStripMenuItem.Tag = MyDKM409.ident
        AddHandler cihazEkleToToolStripMenuItem.Click, AddressOf AddDeviceMiniFormToScreen
        CihazEkleToolStripMenuItem.DropDownItems.Add(cihazEkleToToolStripMenuItem)

        toolDeviceFirstRead(m_ChildFormNumber - 1) = True
        ' Unlike the DK30 load, this path runs EnableDisableRecord before the optional mini form
        ' is created.
        MyDKM409.EnableDisableRecord()

        ' Mini form arguments come from pieces 15 to 20, as in the DK30 path.
        If CBool(pieces(14)) Then
            CreateDeviceMiniForm(toolRecordDeviceList(m_ChildFormNumber - 1).Text, CLng(pieces(15)), pieces(16), CInt(pieces(17)), CInt(pieces(18)), CInt(pieces(19)), CInt(pieces(20)))
        End If

    End Sub

    ''' <summary>
    ''' Registers a brand-new DKM-411 at index m_ChildFormNumber. It follows the new DKM-409ProAT
    ''' routine step for step but makes no EnableDisableRecord call.
    ''' </summary>
    Public Sub SubRoutineOfDKM411()

        typeDeviceList.Add(New DisplayDKM411)
        ' The list count before the Add must equal m_ChildFormNumber for this index to reach the
        ' new form.
        Dim MyDKM411 As DisplayDKM411 = DirectCast(typeDeviceList(m_ChildFormNumber), DisplayDKM411)

        'ENHANCE
        toolDeviceList.Add(New ToolStripMenuItem)
        toolRecordDeviceList.Add(New ToolStripMenuItem)
        toolEditDeviceList.Add(New ToolStripMenuItem)
        totalControlCounter.Add(Nothing)
        totalControlBoolean.Add(Nothing)
        toolDeviceFirstRead.Add(Nothing)
        totalIdentlist.Add(MyDKM411.ident)

        'CREATE CHILD FORM
        MyDKM411.MdiParent = Me
        MyDKM411.Text = totalDeviceName(m_ChildFormNumber) & " DKM-411"
        MyDKM411.Tag = MyDKM411.ident
        MyDKM411.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber)
        MyDKM411.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber)
        MyDKM411.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber)
        MyDKM411.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber)
        MyDKM411.Lbl_Info_Record_isRec_Val.Text = languageDict("NO")
        MyDKM411.Show()

        toolDeviceList(m_ChildFormNumber).Text = MyDKM411.Text
        toolRecordDeviceList(m_ChildFormNumber).Text = MyDKM411.Text
        toolEditDeviceList(m_ChildFormNumber).Text = MyDKM411.Text

        RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList(m_ChildFormNumber))
        RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList(m_ChildFormNumber))

        ' These keys are the form's ident, the same value stored in Tag and in totalIdentlist.
        toolDeviceButtonDict.Add(MyDKM411.ident, False)
        toolButtonDragDict.Add(MyDKM411.ident, False)
        toolDeviceMiniFormDict.Add(MyDKM411.ident, False)
        toolMiniFormDragDict.Add(MyDKM411.ident, False)

        AddHandler toolDeviceList(m_ChildFormNumber).Click, AddressOf MyDKM411.ToolDeviceClick
        AddHandler toolRecordDeviceList(m_ChildFormNumber).Click, AddressOf MyDKM411.ToolRecordDeviceClick
        AddHandler toolEditDeviceList(m_ChildFormNumber).Click, AddressOf MyDKM411.ToolEditDeviceClick

        'TREEVIEW1
        TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber))
        ' The node is tagged with the ident so tree actions can find the device without relying on
        ' its name.
        TreeView1.Nodes(m_ChildFormNumber).Tag = MyDKM411.ident

        'CIHAZ EKLE MENU STRIP
        Dim cihazEkleToToolStripMenuItem = New ToolStripMenuItem()
        cihazEkleToToolStripMenuItem.Text = totalDeviceName(m_ChildFormNumber)
        cihazEkleToToolStripMenuItem.Name = toolRecordDeviceList(m_ChildFormNumber).Text
        cihazEkleToToolStripMenuItem.Tag = MyDKM411.ident
        AddHandler cihazEkleToToolStripMenuItem.Click, AddressOf AddDeviceMiniFormToScreen
        CihazEkleToolStripMenuItem.DropDownItems.Add(cihazEkleToToolStripMenuItem)

        toolDeviceFirstRead(m_ChildFormNumber) = True
        ' Incremented last, so the next new device takes the following slot.
        m_ChildFormNumber += 1

    End Sub

End Class
