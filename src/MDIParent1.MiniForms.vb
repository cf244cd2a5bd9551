' Creates DisplayDKM411 child windows from a saved line of fields. It registers each one in lists
' that share an index, in four dictionaries keyed by the form's ident, in the menus and in
' TreeView1. It also manages the small DisplayDKM409ProAT_MiniFrm tiles that stand for devices
' inside the MDI area: they are created from saved data or from a menu, moved through the context
' menus, removed, and clicked to show or hide the device's full window. The ident stored in each
' Tag links a tile, its display form, its tree node and its menu entries. The add-menu entry's
' Name, which is the form caption, lets a tile hide or re-show its own entry. The fields drag, ptX
' and ptY hold the state of the drag in progress and are shared by every tile and button. A few
' helpers copy and check Modbus receive-buffer settings.
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Public Sub SubRoutineOfDKM411Load(ByVal pieces() As String)
        ' The caller must already have advanced m_ChildFormNumber so that the new form lands at
        ' index m_ChildFormNumber - 1. That index is used to read totalDeviceName, totalCom,
        ' totalModBus and totalScanInterval and to fill each per-device list, so all of them must
        ' stay the same length.
        typeDeviceList.Add(New DisplayDKM411(pieces(13)))
        Dim childform As DisplayDKM411 = typeDeviceList(m_ChildFormNumber - 1)
        toolDeviceList.Add(New ToolStripMenuItem())
        toolRecordDeviceList.Add(New ToolStripMenuItem())
        toolEditDeviceList.Add(New ToolStripMenuItem())
        ' Placeholders keep these lists aligned with the device index; toolDeviceFirstRead is set
        ' for this slot later in the method.
        totalControlCounter.Add(Nothing)
        totalControlBoolean.Add(Nothing)
        toolDeviceFirstRead.Add(Nothing)
        totalIdentlist.Add(childform.ident)
        childform.MdiParent = Me
        ' This default caption stays only if pieces(6) is missing; otherwise the saved caption
        ' below replaces it.
        childform.Text = totalDeviceName(m_ChildFormNumber - 1) & " " & "DKM-411"
        childform.Tag = childform.ident
        childform.Lbl_Info_Conn_ComPort_Val.Text = totalCom(m_ChildFormNumber - 1)
        childform.Lbl_Info_Dev_ModBusAdd_Val.Text = totalModBus(m_ChildFormNumber - 1)
        childform.Lbl_Info_Dev_DevName_Val.Text = totalDeviceName(m_ChildFormNumber - 1)
        childform.Lbl_Info_Conn_ScanInt_Val.Text = totalScanInterval(m_ChildFormNumber - 1)
        childform.Lbl_Info_Record_isRec_Val.Text = languageDict("NO")
        ' Manual placement makes the saved Left/Top below take effect; either one failing to parse
        ' switches back to the system default location.
        childform.StartPosition = FormStartPosition.Manual

        ' Each saved field is applied in its own Try, so a missing or bad value only loses that
        ' one setting. Field order: 6 caption, 7 left, 8 top, 9 height, 10 width, 11 window state,
        ' 12 visible, 13 constructor argument, 14 tile flag, 15–20 tile data.
        Try
            childform.Text = pieces(6)
        Catch exp As Exception
        End Try
        Try
            childform.Left = Integer.Parse(pieces(7))
        Catch exp As Exception
            childform.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try
        Try
            childform.Top = Integer.Parse(pieces(8))
        Catch exp As Exception
            childform.StartPosition = FormStartPosition.WindowsDefaultLocation
        End Try
        Try
            childform.Height = Integer.Parse(pieces(9))
        Catch exp As Exception
        End Try
        Try
            childform.Width = Integer.Parse(pieces(10))
        Catch exp As Exception
        End Try
        Try
            childform.WindowState = Integer.Parse(pieces(11))
        Catch exp As Exception
        End Try
        Try
            ' The string "True" shows the form. Any other value that parses leaves it hidden. A
            ' value that does not parse leaves the form created but never shown.
            If CBool(pieces(12)) = True Then
                childform.Show()
            Else
                childform.Visible = CBool(pieces(12))
            End If

        Catch exp As Exception
        End Try

        ' Menu captions are copied after the saved caption is applied, so menus, the tile name and
        ' the menu lookups all use the final caption.
        toolDeviceList.Item(m_ChildFormNumber - 1).Text = childform.Text
        toolRecordDeviceList.Item(m_ChildFormNumber - 1).Text = childform.Text
        toolEditDeviceList.Item(m_ChildFormNumber - 1).Text = childform.Text
        ' Only the remove and record items go into dropdowns here; the edit item is reached only
        ' through the handler attached below.
        RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList.Item(m_ChildFormNumber - 1))
        RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList.Item(m_ChildFormNumber - 1))

        ' Dictionary.Add throws on a duplicate ident, and no Try surrounds these calls, so the
        ' exception reaches the caller. All four flags start False: no button, no drag, no tile,
        ' no move mode.
        toolDeviceButtonDict.Add(childform.ident, False)

        toolButtonDragDict.Add(childform.ident, False)
        toolDeviceMiniFormDict.Add(childform.ident, False)
        toolMiniFormDragDict.Add(childform.ident, False)

        toolDeviceList.Item(m_ChildFormNumber - 1).Text = childform.Text


        ' Each menu item calls into its own form's handlers, so the parent needs no lookup by
        ' index when they are clicked.
        AddHandler toolDeviceList.Item(m_ChildFormNumber - 1).Click, AddressOf childform.ToolDeviceClick
        AddHandler toolRecordDeviceList.Item(m_ChildFormNumber - 1).Click, AddressOf childform.ToolRecordDeviceClick
        AddHandler toolEditDeviceList.Item(m_ChildFormNumber - 1).Click, AddressOf childform.ToolEditDeviceClick

        ' The node index is assumed to match the device index; its Tag carries the ident that
        ' TreeView1_NodeMouseDoubleClick uses to find the form.
        TreeView1.Nodes.Add(totalDeviceName(m_ChildFormNumber - 1))
        TreeView1.Nodes(m_ChildFormNumber - 1).Tag = childform.ident

        Dim miniAdd As New ToolStripMenuItem()
        miniAdd.Text = totalDeviceName(m_ChildFormNumber - 1)
        ' Name equals the form caption. CreateDeviceMiniForm and AddDeviceMiniFormToScreen look up
        ' this entry by that Name to hide it once a tile exists, and
        ' CihazıKaldırToolStripMenuItem_Click shows it again.
        miniAdd.Name = toolRecordDeviceList.Item(m_ChildFormNumber - 1).Text
        miniAdd.Tag = childform.ident
        AddHandler miniAdd.Click, AddressOf AddDeviceMiniFormToScreen
        CihazEkleToolStripMenuItem.DropDownItems.Add(miniAdd)

        toolDeviceFirstRead(m_ChildFormNumber - 1) = True

        ' Not inside a Try: a missing or non-boolean tile flag, or a non-numeric position or size
        ' in pieces(17)–pieces(20), throws to the caller. The tile name is the record item's
        ' caption, the same string as miniAdd.Name above, so the lookup in CreateDeviceMiniForm
        ' finds this device's entry.
        If CBool(pieces(14)) = True Then
            CreateDeviceMiniForm(toolRecordDeviceList(m_ChildFormNumber - 1).Text, _
                                 pieces(15), pieces(16), CInt(pieces(17)), CInt(pieces(18)), _
                                 CInt(pieces(19)), CInt(pieces(20)))
        End If
    End Sub


    ''' <summary>
    ''' Here m_ChildFormNumber is used directly as a zero-based index, unlike the Load routine's
    ''' m_ChildFormNumber - 1, so the caller must set it to the slot being removed.
    ''' </summary>
    Public Sub RemoveFromList()
        Dim comPortChk As String
        ' The port is read before the lists shrink so it can still be checked afterwards.
        comPortChk = totalCom(m_ChildFormNumber)
        totalBaudRate.RemoveAt(m_ChildFormNumber)
        totalDeviceType.RemoveAt(m_ChildFormNumber)
        totalDeviceName.RemoveAt(m_ChildFormNumber)
        totalCom.RemoveAt(m_ChildFormNumber)
        totalModBus.RemoveAt(m_ChildFormNumber)
        totalScanInterval.RemoveAt(m_ChildFormNumber)
        ' A port is dropped only when no remaining device uses it. For example, with two devices
        ' on one port, removing one keeps the port in arrayComPort.
        If Not totalCom.Contains(comPortChk) Then arrayComPort.Remove(comPortChk)
    End Sub

#Region "DataTable"


    Private Sub Inıt_DataTable()
        Dim i As Integer
        Dim j As Integer

        Dim myInt1 As Integer
        Dim myInt2 As Integer
        myInt1 = MBWordOfBlckVar - 1
        myInt2 = MBDtAddrVar

        For i = MBDtAddrVar To MBDtAddrVar + myInt1 'This loop reads database values by row
            j = ((MBRxBuf(6 + 2 * (i - MBDtAddrVar)) * 256) And &HFF00) + (MBRxBuf(7 + 2 * (i - MBDtAddrVar)) And &HFF)
        Next

    End Sub

    ''' <summary>
    ''' Each out-of-range argument is replaced by its default, not by the nearest limit. An address
    ''' just below MBDtAddrMin becomes MBDtAddrDef.
    ''' </summary>
    Private Sub SetMBVars(ByVal Addr As UShort, ByVal wrd As Byte, ByVal blck As Byte)
        If (Addr < MBDtAddrMin) Or (Addr > MBDtAddrMax) Then
            MBDtAddrVar = MBDtAddrDef
        Else
            MBDtAddrVar = Addr
        End If
        If (wrd < MBWordOfBlckMin) Or (wrd > MBWordOfBlckMax) Then
            MBWordOfBlckVar = MBWordOfBlckDef
        Else
            MBWordOfBlckVar = wrd
        End If
        If (blck < MBNumOfBlckMin) Or (blck > MBNumOfBlckMax) Then
            MBNumOfBlckVar = MBNumOfBlckDef
        Else
            MBNumOfBlckVar = blck
        End If

    End Sub

    ''' <summary>
    ''' Copies MBWordOfBlckVar words (two bytes each) from the reply data, which starts at
    ''' MBRxBuf(6), onto the end of databuf. MBRdByteBufIx is not reset here, so successive calls
    ''' append block after block.
    ''' </summary>
    Private Sub Inıt_Data(ByRef databuf() As Byte)
        Dim i As Integer
        Dim wrd As Integer
        Try
            wrd = MBWordOfBlckVar * 2 - 1
            ' The loop bounds are offset by MBDtAddrVar * 2 and the source index subtracts it
            ' again, so only the count matters. With 4 words, bytes MBRxBuf(6) to MBRxBuf(13) are
            ' copied.
            For i = MBDtAddrVar * 2 To MBDtAddrVar * 2 + wrd 'This loop reads database values by row
                databuf(MBRdByteBufIx) = MBRxBuf(6 + i - MBDtAddrVar * 2)
                MBRdByteBufIx += 1
            Next
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("Init_Data() --> " & vbCrLf & _
                                "MBRdByteBufIx: " & MBRdByteBufIx & vbCrLf & _
                                exp.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
#End Region

#Region "MDI Form Visibility Procedures"
    ''' <summary>
    ''' Toggles every MDI child whose caption equals the selected node's text, so several forms
    ''' sharing one caption would all flip together.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim strDeviceNameByName As String
        strDeviceNameByName = TreeView1.SelectedNode.Text
        Call VisibleOrUnvisibleForm(strDeviceNameByName)
    End Sub

    Private Sub VisibleOrUnvisibleForm(ByVal strFormName As String)
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            If ChildForm.Text = strFormName Then
                If ChildForm.Visible = True Then
                    ChildForm.Visible = False
                Else
                    ChildForm.Visible = True
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Tiles carry the same Tag as their device's form, so the type filter keeps a tile from hiding
    ''' itself while the full display form is toggled.
    ''' </summary>
    Private Sub VisibleOrUnvisibleFormWithTag(ByVal intFormTag As Long)
        Dim ChildForm As Form
        Try

            For Each ChildForm In Me.MdiChildren
                If TypeOf (ChildForm) Is DisplayDKM409ProAT Or TypeOf (ChildForm) Is DisplayDKM411 _
                Or TypeOf (ChildForm) Is Display409 Or TypeOf (ChildForm) Is DisplayDK40 _
                Or TypeOf (ChildForm) Is DisplayDK30 Or TypeOf (ChildForm) Is Display509 Then
                    ' Tag is an Object and is compared to the Long with late binding.
                    If ChildForm.Tag = intFormTag Then
                        If ChildForm.Visible = True Then

                            ChildForm.Visible = False

                        Else
                            ChildForm.Visible = True

                        End If
                    End If
                End If
            Next
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/VisibleOrUnvisibleFormWithTag()" & vbCrLf & _
                                exp.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub
#End Region

#Region "DeviceMiniForm Create & Add Procedure"
    ''' <summary>
    ''' Rebuilds a tile from saved data. The Size is built as (width, height), the reverse of the
    ''' parameter order.
    ''' </summary>
    Private Sub CreateDeviceMiniForm(ByVal miniFormName As String, ByVal miniFormTag As Long, _
                           ByVal miniFormText As String, ByVal miniFormLeft As Integer, _
                           ByVal miniFormTop As Integer, ByVal miniFormHeight As Integer, _
                           ByVal miniFormWidth As Integer)
        Try
            Dim newMiniForm As DisplayDKM409ProAT_MiniFrm
            newMiniForm = New DisplayDKM409ProAT_MiniFrm
            newMiniForm.Location = New Point(miniFormLeft, miniFormTop)
            newMiniForm.Size = New Size(miniFormWidth, miniFormHeight)
            newMiniForm.Name = miniFormName
            newMiniForm.Text = miniFormText
            newMiniForm.Label1.Text = miniFormText
            newMiniForm.Tag = miniFormTag
            newMiniForm.ContextMenuStrip = Me.ContextMenuStrip3
            newMiniForm.MdiParent = Me
            ' Both creation paths attach the same mouse handlers, so saved and newly added tiles
            ' drag and click alike.
            AttachMiniFormMouse(newMiniForm)
            newMiniForm.Visible = True
            ' Hiding the device's add-menu entry stops a second tile for the same device; the flag
            ' set next also counts toward whether ContextMenuStrip2 may open.
            CihazEkleToolStripMenuItem.DropDownItems.Item(newMiniForm.Name).Visible = False
            toolDeviceMiniFormDict(newMiniForm.Tag) = True
        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/CreateDeviceMiniForm()" & vbCrLf & _
                                ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Called from a CihazEkleToolStripMenuItem entry. The entry's Name, Text and Tag (caption,
    ''' device name, ident) become the tile's, and the tile appears where ContextMenuStrip2 was
    ''' opened.
    ''' </summary>
    Private Sub AddDeviceMiniFormToScreen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim _menu As ToolStripMenuItem
        Dim _menuText As String
        Dim _menuName As String
        Dim newMiniForm As DisplayDKM409ProAT_MiniFrm

        Try
            _menu = CType(sender, ToolStripMenuItem)
            _menuText = _menu.Text
            _menuName = _menu.Name
            newMiniForm = New DisplayDKM409ProAT_MiniFrm
            newMiniForm.Location = MenuPointOnDiagram()
            newMiniForm.Name = _menuName
            newMiniForm.Text = _menuText
            newMiniForm.Label1.Text = _menuText
            newMiniForm.Tag = _menu.Tag
            newMiniForm.ContextMenuStrip = Me.ContextMenuStrip3
            newMiniForm.MdiParent = Me
            AttachMiniFormMouse(newMiniForm)
            newMiniForm.Visible = True
            CihazEkleToolStripMenuItem.DropDownItems.Item(newMiniForm.Name).Visible = False
            toolDeviceMiniFormDict(newMiniForm.Tag) = True
        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/AddDeviceMiniFormToScreen()" & vbCrLf & _
                                ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ' Just above where ContextMenuStrip2 was opened, in the coordinates of the MDI area that holds the tiles.
    Private Function MenuPointOnDiagram() As Point
        ' The menu's Location is in screen coordinates and is converted to the MdiClient's client
        ' area. A menu at screen (500,300) over a client whose origin is at screen (100,80) gives
        ' (400,220), then (400,200) after the 20-pixel lift.
        Dim pt As Point = Controls.OfType(Of MdiClient)().First().PointToClient(ContextMenuStrip2.Location)
        Return New Point(pt.X, pt.Y - 20)
    End Function

    Private Sub AttachMiniFormMouse(ByVal tile As DisplayDKM409ProAT_MiniFrm)
        AddHandler tile.MouseDown, AddressOf miniForm_MouseDown
        AddHandler tile.MouseMove, AddressOf miniForm_MouseMove
        AddHandler tile.MouseUp, AddressOf miniForm_MouseUp
        ' A right click only opens the tile's menu.
        AddHandler tile.MouseClick, Sub(s, e) If e.Button = MouseButtons.Left Then miniForm_Click(s, e)
    End Sub

    ''' <summary>
    ''' Records where inside the control the press happened. Drags start only while the control's
    ''' move flag is on.
    ''' </summary>
    Private Sub btnDevice_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If toolButtonDragDict(sender.Tag) = True Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    drag = True
                    btn = sender
                    ptX = e.X
                    ptY = e.Y
                End If
            End If
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/btnDevice_MouseDown()-->" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The offset ptX/ptY is stored in tile coordinates; the move handler keeps that grip point
    ''' under the cursor.
    ''' </summary>
    Private Sub miniForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If toolMiniFormDragDict(sender.Tag) = True Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    drag = True
                    miniForm = sender
                    ptX = e.X
                    ptY = e.Y
                End If
            End If
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/miniForm_MouseDown()" & vbCrLf & _
                                exp.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    Private Sub btnDevice_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If drag = True And toolButtonDragDict(sender.Tag) = True Then
            ' e is relative to the moving control, so adding e - grip offset shifts it by the
            ' pointer's motion. Gripped at (10,5), a move reporting (14,5) slides the control 4
            ' pixels right.
            btn.Location = New Point(btn.Location.X + e.X - ptX, btn.Location.Y + e.Y - ptY)
        End If
    End Sub

    Private Sub miniForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If drag = True And toolMiniFormDragDict(sender.Tag) = True Then
            miniForm.Location = New Point(miniForm.Location.X + e.X - ptX, miniForm.Location.Y + e.Y - ptY)
        End If
    End Sub

    Private Sub btnDevice_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drag = False
        toolButtonDragDict(sender.Tag) = False
    End Sub

    ''' <summary>
    ''' Releasing the mouse both ends the drag and turns move mode off, so each drag needs move mode
    ''' turned on again from the tile's menu.
    ''' </summary>
    Private Sub miniForm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        drag = False
        toolMiniFormDragDict(sender.Tag) = False
    End Sub

    ''' <summary>
    ''' MouseUp runs before MouseClick and clears the move flag, so the flag is normally False here
    ''' and the click toggles the device's display form.
    ''' </summary>
    Private Sub miniForm_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If toolMiniFormDragDict(sender.Tag) = False Then
                Dim deviceIdent As Long
                deviceIdent = sender.Tag
                VisibleOrUnvisibleFormWithTag(deviceIdent)
            End If
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/miniForm_Click()" & vbCrLf & exp.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The node's Tag is the ident set when the device was loaded.
    ''' </summary>
    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) _
   Handles TreeView1.NodeMouseDoubleClick
        Dim deviceIdent As Long
        Try
            deviceIdent = TreeView1.SelectedNode.Tag
            VisibleOrUnvisibleFormWithTag(deviceIdent)
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/TreeView1_NodeMouseDoubleClick()-->" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub CihazıKaldırToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CihazıKaldırToolStripMenuItem.Click

        Try
            Dim miniFormSender As DisplayDKM409ProAT_MiniFrm
            ' Owner is the ContextMenuStrip3 this item belongs to, and its SourceControl is the
            ' tile it was opened on.
            miniFormSender = sender.Owner.SourceControl
            Dim miniFormTag As Long
            ' The ident is read before Dispose so the flags can still be reset afterwards.
            miniFormTag = miniFormSender.Tag
            ' Showing the add-menu entry again lets the device get a new tile.
            CihazEkleToolStripMenuItem.DropDownItems.Item(miniFormSender.Name).Visible = True

            miniFormSender.Dispose()

            toolDeviceButtonDict(miniFormTag) = False
            toolButtonDragDict(miniFormTag) = False
            toolDeviceMiniFormDict(miniFormTag) = False
            toolMiniFormDragDict(miniFormTag) = False
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/CihazıKaldırToolStripMenuItem_Click()-->" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' An ident that is not in the dictionary raises inside the Try, so the result stays False.
    ''' </summary>
    Private Function getFormMiniFormValid(ByVal formTag As Long) As Boolean
        Dim isFormMiniFormBoolean As Boolean = False
        Try
            If toolDeviceMiniFormDict(formTag) = True Then
                isFormMiniFormBoolean = True
            End If
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/getFormMiniFormValid()" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End Try
        Return isFormMiniFormBoolean
    End Function

    ''' <summary>
    ''' Returns the last matching tile, or Nothing if none matches. Unlike the other handlers, its
    ''' error message is shown even when ExpMsgEnable is off.
    ''' </summary>
    Private Function getFormMiniForm(ByVal formTag As Long) As DisplayDKM409ProAT_MiniFrm
        Dim ChildFormMini As Control
        Dim getFormMini As DisplayDKM409ProAT_MiniFrm = Nothing
        Try
            For Each ChildFormMini In Me.MdiChildren
                ' And evaluates both sides, so the Tag comparison also runs for non-tile children.
                If TypeOf (ChildFormMini) Is DisplayDKM409ProAT_MiniFrm _
                And ChildFormMini.Tag = formTag Then
                    getFormMini = ChildFormMini
                End If
            Next
        Catch exp As Exception
            MessageBox.Show("MDIParent1/getFormMiniForm()" & vbCrLf & exp.Message, _
                            "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return getFormMini
    End Function

    Private Sub CihazınYeriniDeğiştirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles CihazınYeriniDeğiştirToolStripMenuItem.Click
        Try
            Dim miniFormSender As DisplayDKM409ProAT_MiniFrm
            miniFormSender = sender.Owner.SourceControl
            Dim miniFormTag As Long
            miniFormTag = miniFormSender.Tag
            ' Turns on move mode: the next left-button drag moves this tile, and ContextMenuStrip2
            ' enables CihazıBurayaTaşıToolStripMenuItem. Gray marks the tile as movable.
            toolMiniFormDragDict(miniFormTag) = True
            miniFormSender.BackColor = System.Drawing.Color.Gray
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParen1/CihazınYeriniDeğiştirToolStripMenuItem_Click()-->" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    Private Sub CihazıBurayaTaşıToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CihazıBurayaTaşıToolStripMenuItem.Click
        ' The tile in move mode goes where ContextMenuStrip2 was opened, as a new tile does.
        For Each childForm As Form In Me.MdiChildren
            ' Every tile in move mode is sent to the same point, and its flag is cleared so it
            ' leaves move mode.
            If TypeOf childForm Is DisplayDKM409ProAT_MiniFrm AndAlso toolMiniFormDragDict(childForm.Tag) Then
                childForm.Location = MenuPointOnDiagram()
                toolMiniFormDragDict(childForm.Tag) = False
            End If
        Next
    End Sub

    Private Sub ShowAllValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ShowAllValuesToolStripMenuItem.Click
        ' Shows and activates the display form that shares the tile's ident, while the tile itself
        ' is skipped.
        Dim miniFormSender As DisplayDKM409ProAT_MiniFrm = sender.Owner.SourceControl
        For Each childForm As Form In Me.MdiChildren
            If Not TypeOf childForm Is DisplayDKM409ProAT_MiniFrm AndAlso childForm.Tag = miniFormSender.Tag Then
                childForm.Visible = True
                childForm.Activate()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The menu opens only if some device has no tile (something to add) or some tile is in move
    ''' mode (something to place). With no devices loaded, both loops find nothing and the opening
    ''' is cancelled.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles ContextMenuStrip2.Opening
        Dim enableOpen As Boolean
        Try
            For Each x As KeyValuePair(Of Long, Boolean) In toolDeviceMiniFormDict
                If x.Value = False Then
                    enableOpen = True
                    Exit For
                End If
            Next

            ' Enabled ends True only if a tile is in move mode; with an empty dictionary it keeps
            ' its previous value.
            For Each y In toolMiniFormDragDict
                If y.Value = True Then
                    CihazıBurayaTaşıToolStripMenuItem.Enabled = True
                    enableOpen = True
                    Exit For
                Else
                    CihazıBurayaTaşıToolStripMenuItem.Enabled = False
                End If
            Next

            If enableOpen = False Then
                e.Cancel = True
            End If
        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/ContextMenuStrip2_Opening()-->" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

#End Region


    Private Sub LanguageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles LanguageToolStripMenuItem.Click
        Try
            Dim langForm As New LanguageForm
            ' ShowDialog blocks until the language form closes, and only then is Tmr_Poll turned
            ' back on if it was off.
            langForm.ShowDialog()
            If Tmr_Poll.Enabled = False Then
                Tmr_Poll.Enabled = True
            End If

        Catch exp As Exception
            If ExpMsgEnable Then
                MessageBox.Show("MDIParent1/LanguageToolStripMenuItem_Click()-->" & vbCrLf & exp.Message, _
                                "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub


End Class
