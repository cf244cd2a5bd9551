Imports System.Reflection
Imports RAINBOW_MultiDev

''' <summary>
''' Drives the shown main window (the default instance the device windows reach) and answers the
''' modal dialogs its menus open.
''' </summary>
Public Module MainWindowDriver

    ' Shows a fresh main window. On a first start (no saved layout) its Load opens Add Device:
    ' cancel it; on the next start, after a close that saved the layout, it asks nothing.
    Public Function ShowMain(Optional ByVal firstStart As Boolean = True) As MDIParent1
        EnsureStarted()
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1 = Nothing
        Dim m As MDIParent1 = RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1
        WithDialogs(Sub() m.Show(), If(firstStart, {Press(DialogResult.Cancel)}, New Action(Of Form)() {}))
        m.Tmr_Poll.Enabled = False
        m.Tmr_RecordFile.Enabled = False
        Return m
    End Function

    ' Closes the port the polls opened and drops the main window, so that the next test gets a fresh one.
    Public Sub DropMain()
        RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1.MBSerPort.Close()
        RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1.Dispose()
        RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1 = Nothing
    End Sub

    ' The entries AddDeviceWindow (or the Load, for a saved line) makes for a device before its window.
    Public Sub AddEntries(ByVal m As MDIParent1, ByVal type As Integer, ByVal name As String, Optional ByVal port As String = "/dev/ttyUSB9", Optional ByVal address As Integer = 2)
        If Not m.arrayComPort.Contains(port) Then m.arrayComPort.Add(port) : m.arrayBaudRate.Add(4) : m.arrayScanInterval.Add(1000)
        m.totalCom.Add(port) : m.totalBaudRate.Add(4) : m.totalModBus.Add(address)
        m.totalDeviceName.Add(name) : m.totalScanInterval.Add(1000) : m.totalDeviceType.Add(type)
    End Sub

    ' What AddDeviceWindow does once the identity check has passed: the entries, then the type's
    ' SubRoutineOf... (0 DKM-409, 1 DK-40, 2 DKG-509, 4 DKM-409ProAT, 5 DKM-411).
    Public Function AddDevice(ByVal m As MDIParent1, ByVal type As Integer, ByVal name As String, Optional ByVal port As String = "/dev/ttyUSB9", Optional ByVal address As Integer = 2) As Form
        AddEntries(m, type, name, port, address)
        Select Case type
            Case 0 : GetType(MDIParent1).GetMethod("SubRoutineOfDKM409", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, Nothing)
            Case 1 : m.SubRoutineOfDK40()
            Case 2 : m.SubRoutineOf509()
            Case 4 : m.SubRoutineOfDKM409ProAT()
            Case 5 : m.SubRoutineOfDKM411()
        End Select
        Return m.typeDeviceList.Last()
    End Function

    ' Manage Devices -> Add Device, filled in as a user does: the type, the name, the port, address 1.
    Public Function AddDeviceAsUser(ByVal m As MDIParent1, ByVal type As Integer, ByVal name As String, ByVal port As String) As Form
        WithDialogs(Sub() m.AddDeviceToolStripMenuItem1.PerformClick(),
                    Sub(dlg)
                        Dim f As Form1 = CType(dlg, Form1)
                        f.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(type, RAINBOW_MultiDev.My.Settings.SoftOwner)
                        f.TextBox_ConnName.Text = name
                        f.ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames()
                        f.ComboBox_Comport.SelectedItem = port
                        f.NumericUpDown1.Value = 1
                        f.btnOK.PerformClick()
                    End Sub)
        m.Tmr_Poll.Enabled = False
        m.Tmr_RecordFile.Enabled = False
        Return m.typeDeviceList.Last()
    End Function

    ' Runs act and answers, in turn, each modal dialog it opens. A dialog beyond the answers is
    ' cancelled, so that it fails the count instead of hanging the test.
    Public Sub WithDialogs(ByVal act As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                               If dlg Is Nothing Then Return
                               seen.Add(dlg)
                               If seen.Count <= answers.Length Then answers(seen.Count - 1)(dlg) Else dlg.DialogResult = DialogResult.Cancel
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Assert.Equal(answers.Length, seen.Count)
    End Sub

    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dlg) dlg.DialogResult = result
    End Function

    ' The first device's entry under Record Device and under Remove Device, answering its dialogs.
    Public Sub RecordEntry(ByVal m As MDIParent1, ByVal ParamArray answers() As Action(Of Form))
        WithDialogs(Sub() m.RecordDeviceToolStripMenuItem.DropDownItems(0).PerformClick(), answers)
    End Sub

    Public Sub RemoveEntry(ByVal m As MDIParent1, ByVal ParamArray answers() As Action(Of Form))
        WithDialogs(Sub() m.RemoveDeviceToolStripMenuItem.DropDownItems(0).PerformClick(), answers)
    End Sub

    ' After a removal: the window is gone and the device is out of every list, menu and the tree.
    Public Sub AssertRemovedEverywhere(ByVal m As MDIParent1, ByVal dev As Form)
        Assert.True(dev.IsDisposed)
        Assert.Equal(0, m.m_ChildFormNumber)
        Assert.Empty(m.totalIdentlist) : Assert.Empty(m.typeDeviceList) : Assert.Empty(m.arrayComPort) : Assert.Empty(m.totalBaudRate)
        Assert.Empty(m.toolDeviceButtonDict)
        Assert.Equal({0, 0, 0, 0}, {m.RemoveDeviceToolStripMenuItem.DropDownItems.Count, m.RecordDeviceToolStripMenuItem.DropDownItems.Count, m.TreeView1.Nodes.Count, m.CihazEkleToolStripMenuItem.DropDownItems.Count})
        Assert.False(m.RemoveDeviceToolStripMenuItem.Enabled)
    End Sub

    ' Fills the record dialog with the folder and presses its OK.
    Public Function RecordTo(ByVal folder As String) As Action(Of Form)
        Return Sub(dlg)
                   CType(dlg, RecordForm).txtFolderPath.Text = folder
                   CType(dlg, RecordForm).Button1.PerformClick()
               End Sub
    End Function

    ' Types the path into a file dialog and presses its Open or Save button.
    Public Function PickFile(ByVal path As String) As Action(Of Form)
        Return Sub(dlg)
                   Dim all As List(Of Control) = AllControls(dlg)
                   all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   all.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Private Function AllControls(ByVal c As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each child As Control In c.Controls
            list.Add(child) : list.AddRange(AllControls(child))
        Next
        Return list
    End Function

    ' Raises an item's or a control's event the way a click does (Mono's PerformClick skips an
    ' item whose menu is not open).
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Function Tiles(ByVal m As MDIParent1) As DisplayDKM409ProAT_MiniFrm()
        Return m.MdiChildren.OfType(Of DisplayDKM409ProAT_MiniFrm).ToArray()
    End Function
End Module
