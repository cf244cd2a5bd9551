' Saves the open device windows to a semicolon-separated config file, builds DKM-409 device
' windows either fresh or from one saved line, sets or clears the form's background picture, and
' pulls values out of the Modbus receive buffer MBRxBuf. Saving walks totalCom and its parallel
' lists by device index, finds the child form whose ident matches, and writes one line of 21
' fields, which DKM409LoadFromFile reads back by position. Both device-creation routines append to
' the same parallel lists, menus, dictionaries and tree nodes, so a single index lines all of them
' up. While it writes, saving holds deleteLock and stops Tmr_Poll, and it undoes both whether the
' write succeeds or fails.
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Threading

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click

        Dim new_file As SaveFileDialog = New SaveFileDialog
        new_file.Title = languageDict.Item("SaveConfig")
        new_file.DefaultExt = "cfg"
        new_file.FileName = "Rainbow+"
        new_file.Filter = "Config Files (*.cfg)|*.cfg|All Files (*.*)|*.*"
        new_file.InitialDirectory = Application.StartupPath
        new_file.AutoUpgradeEnabled = False
        new_file.RestoreDirectory = True
        If new_file.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' deleteLock stays held and Tmr_Poll stays off until the file is written or the write
            ' fails, and both exits of the Try below release them.
            deleteLock.WaitOne()
            Me.Tmr_Poll.Enabled = False
            Dim fs As FileStream = Nothing
            Dim sw As StreamWriter = Nothing
            Try
                ' A failed delete is only reported and does not stop the save, because the
                ' FileStream opened below replaces the file in either case.
                If System.IO.File.Exists(new_file.FileName) Then
                    System.IO.File.Delete(new_file.FileName)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Dim tmpDeviceBaudRate As Integer
            Dim tmpDeviceComPort As String
            Dim tmpDeviceName As String
            Dim tmpScanInterval As Integer
            Dim tmpModBusAddress As Byte
            Dim tmpDeviceType As Integer
            Try
                ' Create truncates any existing file, so a shorter config keeps none of the old one's
                ' tail.
                fs = New FileStream(new_file.FileName, FileMode.Create)
                sw = New StreamWriter(fs, Encoding.UTF8)

                ' For each device i, the inner loop finds where its port sits in arrayComPort. For
                ' example, with totalCom = {COM3, COM5} and arrayComPort = {COM5, COM3}, device 0
                ' gets index 1. If no port matches, index ends at arrayComPort.Count, the lookup
                ' below throws, and control goes to the outer Catch.
                For i As Integer = 0 To (totalCom.Count - 1)
                    Dim index As Integer = 0
                    For index = 0 To (arrayComPort.Count - 1)
                        If (arrayComPort.Item(index).Equals(totalCom.Item(i))) Then
                            Exit For
                        End If
                    Next
                    ' Port, baud rate and scan interval come from the arrayComPort-indexed lists,
                    ' while name, Modbus address and type come from the total* lists at i.
                    tmpDeviceComPort = arrayComPort.Item(index)
                    tmpDeviceBaudRate = arrayBaudRate.Item(index)
                    tmpDeviceName = totalDeviceName.Item(i)
                    tmpScanInterval = arrayScanInterval.Item(index)
                    tmpModBusAddress = totalModBus.Item(i)
                    tmpDeviceType = totalDeviceType.Item(i)

                    ' Every MDI child is checked, but a line is written only for the one whose
                    ' ident equals totalIdentlist(i). A child of any other form type leaves
                    ' tmpDevIdent at -1 and writes nothing.
                    For Each child As System.Windows.Forms.Form In Me.MdiChildren

                        Dim tmpDevIdent As Long = -1
                        ' A fresh mini form serves as the default, so the mini-form fields always
                        ' have values to write. Its Tag, position and size are written even when
                        ' tmpMiniFormExist is False.
                        Dim tmpMiniForm As New DisplayDKM409ProAT_MiniFrm
                        Dim tmpMiniFormExist As Boolean = False
                        Try
                            If TypeOf child Is DisplayDK40 Then

                                tmpDevIdent = CType(child, DisplayDK40).ident

                                ' Exit Try keeps the ident already read and the default mini form,
                                ' so the device is still written with tmpMiniFormExist False. The
                                ' DKM411 branch gets the same result with a positive test.
                                If (getFormMiniFormValid(child.Tag) = False) Then
                                    Exit Try
                                End If
                                tmpMiniForm = getFormMiniForm(child.Tag)
                                tmpMiniFormExist = True
                            ElseIf TypeOf child Is DisplayDK30 Then
                                tmpDevIdent = CType(child, DisplayDK30).ident

                                If (getFormMiniFormValid(child.Tag) = False) Then
                                    Exit Try
                                End If
                                tmpMiniForm = getFormMiniForm(child.Tag)
                                tmpMiniFormExist = True
                            ElseIf TypeOf child Is Display409 Then
                                tmpDevIdent = CType(child, Display409).ident

                                If (getFormMiniFormValid(child.Tag) = False) Then
                                    Exit Try
                                End If
                                tmpMiniForm = getFormMiniForm(child.Tag)
                                tmpMiniFormExist = True
                            ElseIf TypeOf child Is Display509 Then
                                tmpDevIdent = CType(child, Display509).ident
                                If (getFormMiniFormValid(child.Tag) = False) Then
                                    Exit Try
                                End If
                                tmpMiniForm = getFormMiniForm(child.Tag)
                                tmpMiniFormExist = True

                            ElseIf TypeOf child Is DisplayDKM409ProAT Then
                                tmpDevIdent = CType(child, DisplayDKM409ProAT).ident
                                If (getFormMiniFormValid(child.Tag) = False) Then
                                    Exit Try
                                End If
                                tmpMiniForm = getFormMiniForm(child.Tag)
                                tmpMiniFormExist = True

                            ElseIf TypeOf child Is DisplayDKM411 Then
                                tmpDevIdent = CType(child, DisplayDKM411).ident
                                If (getFormMiniFormValid(child.Tag) = True) Then
                                    tmpMiniForm = getFormMiniForm(child.Tag)
                                    tmpMiniFormExist = True
                                End If
                            End If
                        Catch ex As Exception
                            If ExpMsgEnable Then MessageBox.Show("MDIParent1/SaveToolStripMenuItem1_Click()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        If (tmpDevIdent = totalIdentlist.Item(i)) Then
                            ' The fields are, in order: 0 port, 1 baud, 2 name, 3 scan interval, 4
                            ' Modbus address, 5 type, 6 window text, 7 left, 8 top, 9 height, 10
                            ' width, 11 window state, 12 visible, 13 ident, 14 mini form exists,
                            ' 15 mini form tag, 16 name again, 17 mini left, 18 mini top, 19 mini
                            ' height, 20 mini width. DKM409LoadFromFile reads fields 6 to 20 by
                            ' exactly these positions, so reordering here breaks loading.
                            sw.WriteLine(tmpDeviceComPort & ";" & tmpDeviceBaudRate & ";" & tmpDeviceName & ";" & tmpScanInterval & ";" & tmpModBusAddress & ";" & tmpDeviceType & ";" & child.Text & ";" & child.Left & ";" & child.Top & ";" & (child.Size.Height) & ";" & child.Size.Width & ";" & CInt(child.WindowState) & ";" & child.Visible & ";" & tmpDevIdent & ";" & tmpMiniFormExist & ";" & tmpMiniForm.Tag & ";" & tmpDeviceName & ";" & tmpMiniForm.Left & ";" & tmpMiniForm.Top & ";" & tmpMiniForm.Size.Height & ";" & tmpMiniForm.Size.Width)
                        End If
                    Next

                Next
                sw.Close()
                fs.Close()
                ' The mutex is released before the modal message, but polling resumes only after
                ' the user dismisses it.
                deleteLock.ReleaseMutex()
                MessageBox.Show(languageDict.Item("ConfigSaved") & vbNewLine & new_file.FileName, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Tmr_Poll.Enabled = True
            Catch ex As Exception
                ' The writer and stream are closed only when the writer was created.
                If IsNothing(sw) = False Then
                    sw.Close()
                    fs.Close()
                End If
                deleteLock.ReleaseMutex()
                Me.Tmr_Poll.Enabled = True
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' After a window is added, both device menus have their enabled state recomputed from their
    ''' item counts.
    ''' </summary>
    Private Sub AddDeviceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddDeviceToolStripMenuItem1.Click
        AddDeviceWindow()

        removeDevControl()
        recordDevControl()
    End Sub

    ''' <summary>
    ''' With an empty remove menu, the menu is disabled, the status labels are reset and
    ''' form1Counter returns to 0. Otherwise the menu is only enabled.
    ''' </summary>
    Friend Sub removeDevControl()

        If (Me.RemoveDeviceToolStripMenuItem.DropDownItems.Count = 0) Then
            Me.RemoveDeviceToolStripMenuItem.Enabled = False
            Me.TSSLbl.Text = languageDict.Item("LngEditorMsg2")
            Me.TSSLbl2.Text = ""
            Me.TSSLbl3.Text = ""
            form1Counter = 0
        Else
            Me.RemoveDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Walks MBWordOfBlckVar registers from MBDtAddrVar and builds each 16-bit value from a high
    ''' and low byte pair in MBRxBuf, starting at offset 6. Each pass overwrites the last, so only
    ''' the final register is returned. Example: MBDtAddrVar=10 and MBWordOfBlckVar=2 read bytes 6,7
    ''' and then 8,9; bytes 0x12,0x34 there give 0x1234 = 4660. A count of 0 returns 0.
    ''' </summary>
    Function DeviceIdentity()

        Dim j As Integer
        Dim tmpDevIdent As Integer
        For j = MBDtAddrVar To MBDtAddrVar + (MBWordOfBlckVar - 1)
            tmpDevIdent = ((MBRxBuf(6 + (2 * (j - MBDtAddrVar))) * 256) And &HFF00) + ((MBRxBuf(7 + (2 * (j - MBDtAddrVar)))) And &HFF)
        Next
        Return (tmpDevIdent)
    End Function

    ''' <summary>
    ''' Only configures MBSerPort for the device at currentDevCnt and does not open it. The settings
    ''' are fixed at 9600 baud, 8 data bits and one stop bit, whatever baud rate is stored, and the
    ''' string "0" converts to Parity value 0, None.
    ''' </summary>
    Sub connSerialPort()

        MBSerPort.PortName = Me.totalCom.Item(currentDevCnt)
        MBSerPort.BaudRate = 9600
        MBSerPort.StopBits = StopBits.One
        MBSerPort.DataBits = 8
        MBSerPort.Parity = "0"
        MBSerPort.DtrEnable = True
        MBSerPort.RtsEnable = True
        MBSerPort.ReceivedBytesThreshold = RcvBytesThr

    End Sub

    ''' <summary>
    ''' Copies MBRxBuf from byte 6 onward. The array bound Length-6 gives one more element than is
    ''' copied, so the last element stays 0. Example: a 20-byte buffer gives 15 elements, where 0 to
    ''' 13 come from bytes 6 to 19 and element 14 is 0.
    ''' </summary>
    Function Init_AllData()

        Dim tmpBuff(0 To (MBRxBuf.Length - 6)) As Byte

        For i As Integer = 6 To (MBRxBuf.Length - 1)
            tmpBuff(i - 6) = (MBRxBuf(i))
        Next
        Return (tmpBuff)
    End Function


    ''' <summary>
    ''' The record menu is enabled only while it holds at least one device entry.
    ''' </summary>
    Sub recordDevControl()

        If (Me.RecordDeviceToolStripMenuItem.DropDownItems.Count = 0) Then
            Me.RecordDeviceToolStripMenuItem.Enabled = False
        Else
            Me.RecordDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' The picture is stretched over the form and copied over backGrndPicPath after its folder is
    ''' made sure to exist. Any error is shown only when ExpMsgEnable is set.
    ''' </summary>
    Private Sub ChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeToolStripMenuItem.Click

        Try
            Dim new_file As OpenFileDialog = New OpenFileDialog
            new_file.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
            new_file.Multiselect = False
            new_file.Filter = "Image Files |*.jpg;*.png;*.gif"
            new_file.Title = languageDict.Item("SaveBckgrndStr1")
            If new_file.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.BackgroundImageLayout = ImageLayout.Stretch
                ' The picture is copied, so the file is closed and the copy needs no open stream.
                Using picStream As FileStream = New FileStream(new_file.FileName, FileMode.Open, FileAccess.Read), picImage As Image = Image.FromStream(picStream)
                    Me.BackgroundImage = New Bitmap(picImage)
                End Using
                CheckAndCreateFolder(lastTimeRainbowDirectory)
                File.Copy(new_file.FileName, backGrndPicPath, True)
            End If

        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("MDIParent1/ChangeToolStripMenuItem_Click()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletion is tried up to five times, with 100 ms between failed tries. The loop stops at the
    ''' first success and gives up silently after the fifth failure.
    ''' </summary>
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        Me.BackgroundImage = Nothing
        For i As Integer = 1 To 5
            Try
                System.IO.File.Delete(backGrndPicPath)
            Catch ex As Exception
                Thread.Sleep(100)
                Continue For
            End Try
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' Builds the device at index m_ChildFormNumber. The total* lists must already hold that entry,
    ''' and typeDeviceList must have exactly m_ChildFormNumber items before the Add, so the item
    ''' read back is the new form. The counter advances only if every step succeeds.
    ''' </summary>
    Private Sub SubRoutineOfDKM409()

        Try
            typeDeviceList.Add(New Display409())

            Dim tmpFormNme As Display409
            Dim tmpMenuItem As System.Windows.Forms.ToolStripMenuItem

            tmpFormNme = typeDeviceList.Item(m_ChildFormNumber)
            toolDeviceList.Add(New System.Windows.Forms.ToolStripMenuItem)
            toolRecordDeviceList.Add(New System.Windows.Forms.ToolStripMenuItem)
            toolEditDeviceList.Add(New System.Windows.Forms.ToolStripMenuItem)
            totalControlCounter.Add(New Int32)
            totalControlBoolean.Add(New Boolean)
            toolDeviceFirstRead.Add(New Boolean)

            ' totalIdentlist gets the ident at the same index, and that is what
            ' SaveToolStripMenuItem1_Click matches against child forms.
            totalIdentlist.Add(tmpFormNme.ident)
            tmpFormNme.MdiParent = Me
            tmpFormNme.Text = totalDeviceName.Item(m_ChildFormNumber) & " DKM-409"
            tmpFormNme.Tag = tmpFormNme.ident
            tmpFormNme.Label94.Text = totalCom.Item(m_ChildFormNumber)
            tmpFormNme.Label88.Text = totalModBus.Item(m_ChildFormNumber)
            tmpFormNme.Label89.Text = totalDeviceName.Item(m_ChildFormNumber)
            tmpFormNme.Label96.Text = totalScanInterval.Item(m_ChildFormNumber)
            tmpFormNme.ChcBxNo.Checked = True
            tmpFormNme.Show()

            toolDeviceList.Item(m_ChildFormNumber).Text = tmpFormNme.Text
            toolRecordDeviceList.Item(m_ChildFormNumber).Text = tmpFormNme.Text
            toolEditDeviceList.Item(m_ChildFormNumber).Text = tmpFormNme.Text
            RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList.Item(m_ChildFormNumber))
            RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList.Item(m_ChildFormNumber))
            ' The ident keys these four tables. If any Add throws, for example on a repeated
            ' ident, the routine ends in the Catch before the counter advances.
            toolDeviceButtonDict.Add(tmpFormNme.ident, False)
            toolButtonDragDict.Add(tmpFormNme.ident, False)
            toolDeviceMiniFormDict.Add(tmpFormNme.ident, False)
            toolMiniFormDragDict.Add(tmpFormNme.ident, False)


            AddHandler toolDeviceList.Item(m_ChildFormNumber).Click, AddressOf tmpFormNme.Tsmi_descd_Controll
            AddHandler toolRecordDeviceList.Item(m_ChildFormNumber).Click, AddressOf tmpFormNme.EnableDisableRecord
            AddHandler toolEditDeviceList.Item(m_ChildFormNumber).Click, AddressOf tmpFormNme.ToolEditDeviceClick

            ' Node indexes follow device indexes, so the node just added is at m_ChildFormNumber
            ' and carries the ident.
            TreeView1.Nodes.Add(totalDeviceName.Item(m_ChildFormNumber))
            TreeView1.Nodes.Item(m_ChildFormNumber).Tag = tmpFormNme.ident


            tmpMenuItem = New System.Windows.Forms.ToolStripMenuItem

            tmpMenuItem.Text = totalDeviceName.Item(m_ChildFormNumber)
            tmpMenuItem.Name = toolRecordDeviceList.Item(m_ChildFormNumber).Text
            tmpMenuItem.Tag = tmpFormNme.ident
            ' The entry under CihazEkleToolStripMenuItem carries the ident in its Tag for
            ' AddDeviceMiniFormToScreen.
            AddHandler tmpMenuItem.Click, AddressOf AddDeviceMiniFormToScreen

            Me.CihazEkleToolStripMenuItem.DropDownItems.Add(tmpMenuItem)

            ' The first-read flag is set before EnableDisableRecord is called directly, the same
            ' handler the record menu item uses.
            toolDeviceFirstRead.Item(m_ChildFormNumber) = True
            tmpFormNme.EnableDisableRecord()


            m_ChildFormNumber = m_ChildFormNumber + 1
        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("MDIParent1/SubRoutineOfDKM409()" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Works at m_ChildFormNumber - 1, so the caller must already have advanced the counter and
    ''' filled the total* lists for this device. Field 13 is passed to the constructor so the saved
    ''' ident comes back.
    ''' </summary>
    Private Sub DKM409LoadFromFile(ByVal pieces() As String)
        Try
            typeDeviceList.Add(New Display409(CType(pieces(13), Long)))
            Dim tmpFormNme As Display409 = (typeDeviceList.Item(m_ChildFormNumber - 1))
            toolDeviceList.Add(New ToolStripMenuItem)
            toolRecordDeviceList.Add(New ToolStripMenuItem)
            toolEditDeviceList.Add(New System.Windows.Forms.ToolStripMenuItem)
            totalControlCounter.Add(New Int32)
            totalControlBoolean.Add(New Boolean)
            toolDeviceFirstRead.Add(New Boolean)

            totalIdentlist.Add(tmpFormNme.ident)
            tmpFormNme.MdiParent = Me
            tmpFormNme.Text = totalDeviceName.Item(m_ChildFormNumber - 1) & " DKM-409"
            tmpFormNme.Tag = tmpFormNme.ident
            tmpFormNme.Label94.Text = totalCom.Item(m_ChildFormNumber - 1)
            tmpFormNme.Label88.Text = totalModBus.Item(m_ChildFormNumber - 1)
            tmpFormNme.Label89.Text = totalDeviceName.Item(m_ChildFormNumber - 1)
            tmpFormNme.Label96.Text = totalScanInterval.Item(m_ChildFormNumber - 1)
            tmpFormNme.ChcBxNo.Checked = True

            tmpFormNme.StartPosition = FormStartPosition.Manual

            Try
                ' Each saved field is applied in its own Try, so a bad value skips only that
                ' field. The title set from the name above stays when field 6 is missing.
                tmpFormNme.Text = pieces(6)
            Catch ex As Exception
            End Try

            Try

                ' A Left or Top that will not parse switches to the default location, and the
                ' other value is still applied. For example, "abc" in field 7 still leaves Top set
                ' from field 8.
                tmpFormNme.Left = Integer.Parse(pieces(7))
            Catch ex As Exception
                tmpFormNme.StartPosition = FormStartPosition.WindowsDefaultLocation
            End Try
            Try

                tmpFormNme.Top = Integer.Parse(pieces(8))
            Catch ex As Exception
                tmpFormNme.StartPosition = FormStartPosition.WindowsDefaultLocation
            End Try

            Try

                tmpFormNme.Height = Integer.Parse(pieces(9))
            Catch ex As Exception
            End Try
            Try

                tmpFormNme.Width = Integer.Parse(pieces(10))
            Catch ex As Exception
            End Try
            Try

                ' The integer maps onto FormWindowState, where 0 is Normal, 1 is Minimized and 2
                ' is Maximized.
                tmpFormNme.WindowState = Integer.Parse(pieces(11))
            Catch ex As Exception
            End Try
            ' Field 12 holds the True or False text written by the save. A value CBool cannot read
            ' throws here, outside the inner Try, and ends the whole load in the outer Catch.
            If (CBool(pieces(12)) = True) Then
                tmpFormNme.Show()
            Else
                Try
                    tmpFormNme.Visible = CBool(pieces(12))
                Catch ex As Exception
                End Try
            End If

            toolDeviceList.Item(m_ChildFormNumber - 1).Text = tmpFormNme.Text
            toolRecordDeviceList.Item(m_ChildFormNumber - 1).Text = tmpFormNme.Text
            toolEditDeviceList.Item(m_ChildFormNumber - 1).Text = tmpFormNme.Text
            RemoveDeviceToolStripMenuItem.DropDownItems.Add(toolDeviceList.Item(m_ChildFormNumber - 1))
            RecordDeviceToolStripMenuItem.DropDownItems.Add(toolRecordDeviceList.Item(m_ChildFormNumber - 1))
            toolDeviceButtonDict.Add(tmpFormNme.ident, False)
            toolButtonDragDict.Add(tmpFormNme.ident, False)
            toolDeviceMiniFormDict.Add(tmpFormNme.ident, False)
            toolMiniFormDragDict.Add(tmpFormNme.ident, False)

            AddHandler toolDeviceList.Item(m_ChildFormNumber - 1).Click, AddressOf tmpFormNme.Tsmi_descd_Controll
            AddHandler toolRecordDeviceList.Item(m_ChildFormNumber - 1).Click, AddressOf tmpFormNme.EnableDisableRecord
            AddHandler toolEditDeviceList.Item(m_ChildFormNumber - 1).Click, AddressOf tmpFormNme.ToolEditDeviceClick

            TreeView1.Nodes.Add(totalDeviceName.Item(m_ChildFormNumber - 1))
            TreeView1.Nodes.Item(m_ChildFormNumber - 1).Tag = tmpFormNme.ident

            Dim tmpMenuItem As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
            tmpMenuItem.Text = totalDeviceName.Item(m_ChildFormNumber - 1)
            tmpMenuItem.Name = toolRecordDeviceList.Item(m_ChildFormNumber - 1).Text
            tmpMenuItem.Tag = tmpFormNme.ident
            AddHandler tmpMenuItem.Click, AddressOf AddDeviceMiniFormToScreen
            Me.CihazEkleToolStripMenuItem.DropDownItems.Add(tmpMenuItem)

            toolDeviceFirstRead.Item(m_ChildFormNumber - 1) = True

            ' The mini form is rebuilt only when field 14 is True. Its name is the record-menu
            ' text, which is the restored title, and fields 17 to 20 give left, top, height and
            ' width in save order.
            If CBool(pieces(14)) = True Then
                CreateDeviceMiniForm(toolRecordDeviceList.Item(m_ChildFormNumber - 1).Text, CType(pieces(15), Long), pieces(16), CType(pieces(17), Integer), CType(pieces(18), Integer), CType(pieces(19), Integer), CType(pieces(20), Integer))
            End If

        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("MDIParent1/DKM409LoadFromFile()" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
