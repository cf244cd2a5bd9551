Imports RAINBOW_MultiDev

''' <summary>The main window's own jobs: configurations, last layout, background, windows, tree, status bar, language.</summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so each test gets its own main window
    ''' from ShowMain, with the first-start Add Device dialog cancelled and both timers stopped.
    ''' </summary>
    Private ReadOnly m As MDIParent1 = ShowMain()
    ''' <summary>
    ''' A fresh random folder under the temp path holds the test's configuration and picture files;
    ''' Dispose deletes it with its contents.
    ''' </summary>
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' The window and its port go first. Then the temp folder, the saved layout and the background
    ''' picture are deleted, so the next ShowMain meets a first start again. AppFirstOpen, which a
    ''' close answered Yes sets to False, is reset.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
        Directory.Delete(dir, True)
        File.Delete(lastTimeRainbowFilePath)
        File.Delete(backGrndPicPath)
        RAINBOW_MultiDev.My.Settings.AppFirstOpen = True
    End Sub

    <Fact>
    Public Sub SaveConfigurationWritesOneLinePerDeviceWithItsWindow()
        Dim win As Form = AddDevice(m, 1, "Pump")
        ' The bounds are 350 wide and 300 high, and the saved line holds them as 30;40 for left
        ' and top, then 300;350, height before width.
        win.Bounds = New Drawing.Rectangle(30, 40, 350, 300)
        Dim cfg As String = Path.Combine(dir, "a.cfg")
        ' Saving opens the file dialog, which is given the path, and then a second dialog answered
        ' OK; WithDialogs fails if any other count of dialogs opens.
        WithDialogs(Sub() m.SaveToolStripMenuItem1.PerformClick(), PickFile(cfg), Press(DialogResult.OK))
        Dim d As DisplayDK40 = win
        Assert.Equal({"/dev/ttyUSB9;4;Pump;1000;2;1;Pump DK-40;30;40;300;350;0;True;" & d.ident & ";False;;Pump;0;0;114;170"}, File.ReadAllLines(cfg))
    End Sub

    <Fact>
    Public Sub LoadConfigurationReplacesTheWindowsAndSkipsALineOfAnUnknownType()
        AddDevice(m, 1, "Old")
        Dim cfg As String = Path.Combine(dir, "b.cfg")
        ' The first line has type code 9, which no device type uses, so it is skipped. The second,
        ' type 5, becomes a DKM-411 window whose ident, place, size and hidden state come from its
        ' fields.
        File.WriteAllLines(cfg, {"/dev/ttyUSB9;4;Odd;1000;7;9;Odd X;0;0;100;100;0;True;1;False",
                                 "/dev/ttyUSB9;4;Meter;1000;3;5;My meter;20;25;320;400;0;False;4711;False"})
        WithDialogs(Sub() m.LoadToolStripMenuItem1.PerformClick(), PickFile(cfg))
        Dim win As DisplayDKM411 = m.typeDeviceList.Single()
        Assert.Equal({"Meter"}, m.totalDeviceName)
        Assert.Equal(1, m.m_ChildFormNumber)
        ' Width 400 and height 320 come from the line's 320;400 pair, height first as on saving.
        Assert.Equal({4711L, 20, 25, 400, 320}, {win.ident, win.Left, win.Top, win.Width, win.Height})
        Assert.Equal("My meter", win.Text)
        Assert.False(win.Visible)
        Assert.Equal("My meter", m.RemoveDeviceToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Single().Text)
    End Sub

    <Fact>
    Public Sub LoadConfigurationKeepsTheDevicesBeforeALineThatCantBeReadAndPollsThem()
        Dim link As New DeviceLink("/dev/ttyUSB71")
        Try
            link.StartStandIn(1, "dkm409.txt")
            m.MBTimeOutVar = 300
            Dim cfg As String = Path.Combine(dir, "c.cfg")
            ' The second line stops after six fields, so it can't be read; the device of the first
            ' line stays and is the only one polled.
            File.WriteAllLines(cfg, {link.Port & ";4;Pump;1000;1;0;Pump DKM-409;0;0;300;400;0;True;1234;False", link.Port & ";4;Short;1000;2;1"})
            WithDialogs(Sub() m.LoadToolStripMenuItem1.PerformClick(), PickFile(cfg))
            Assert.Equal(1, m.m_ChildFormNumber)
            Assert.Equal({link.Port}, m.arrayComPort)
            Assert.Equal({link.Port}, m.totalCom)
            Assert.IsType(Of Display409)(m.typeDeviceList.Single())
            m.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
            Assert.Equal({languageDict("ReadOK!"), "Pump"}, {m.TSSLbl.Text, m.TSSLbl2.Text})
        Finally
            m.MBSerPort.Close()
            m.MBTimeOutVar = 1000
            link.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AddDeviceGivesTheIntervalBackWhenSerialPortIsPickedAfterNetwork()
        Dim interval As ComboBox = Nothing
        WithDialogs(Sub() m.AddDeviceToolStripMenuItem1.PerformClick(),
                    Sub(dlg)
                        Dim f As Form1 = dlg
                        ' Picking Network and then Serial Port must enable the interval box again
                        ' and put 1000 back in it.
                        f.RadioBtn_Network.Checked = True
                        f.RadioBtn_SerialPort.Checked = True
                        interval = f.ComboBox1_Interval
                        f.DialogResult = DialogResult.Cancel
                    End Sub)
        Assert.Equal({"True", "1000"}, {interval.Enabled.ToString, interval.Text})
    End Sub

    <Fact>
    Public Sub LoadCancelledWithNoDeviceOffersToAddOne()
        Dim asked As New List(Of Form)
        Dim note As Func(Of DialogResult, Action(Of Form)) = Function(r) Sub(dlg)
                                                                              asked.Add(dlg)
                                                                              dlg.DialogResult = r
                                                                          End Sub
        ' Three dialogs in turn: the file dialog, cancelled; a message, answered Yes; then the Add
        ' Device form, cancelled. Only the last two are recorded in asked.
        WithDialogs(Sub() m.LoadToolStripMenuItem1.PerformClick(), Press(DialogResult.Cancel), note(DialogResult.Yes), note(DialogResult.Cancel))
        Assert.Equal(languageDict("LoadMsgStr2"), asked(0).Text)
        Assert.IsType(Of Form1)(asked(1))
    End Sub

    <Fact>
    Public Sub ClosingAsksAndOnYesTheNextStartBringsTheLayoutAndBackgroundBack()
        Dim win As Form = AddDevice(m, 1, "Pump")
        win.Location = New Drawing.Point(15, 25)
        Dim pic As String = Path.Combine(dir, "bg.png")
        Dim bmp As New Drawing.Bitmap(8, 8)
        bmp.Save(pic, Drawing.Imaging.ImageFormat.Png)
        bmp.Dispose()
        ' The background is set from a picture chosen in the file dialog; an 8x8 PNG is enough.
        WithDialogs(Sub() m.ChangeToolStripMenuItem.PerformClick(), PickFile(pic))
        Assert.NotNull(m.BackgroundImage)

        ' No on the closing question keeps the window open; Yes then closes it and clears
        ' AppFirstOpen.
        WithDialogs(Sub() m.Close(), Press(DialogResult.No))
        Assert.True(m.Visible)
        WithDialogs(Sub() m.Close(), Press(DialogResult.Yes))
        ' The window goes at the next idle of the message loop.
        Application.RaiseIdle(EventArgs.Empty)
        Assert.True(m.IsDisposed)
        Assert.False(RAINBOW_MultiDev.My.Settings.AppFirstOpen)
        ' A line that can't be read ends the layout with nothing of it left behind.
        File.AppendAllText(lastTimeRainbowFilePath, "hello world" & vbCrLf)

        ' With a saved layout, Load opens no Add Device dialog, hence firstStart False. The Pump
        ' window comes back at 15,25, and the unreadable line adds nothing.
        Dim again As MDIParent1 = ShowMain(firstStart:=False)
        Dim back As Form = again.typeDeviceList.Single()
        Assert.Equal(1, again.m_ChildFormNumber)
        Assert.Equal({"Pump DK-40", "15", "25"}, {back.Text, CStr(back.Left), CStr(back.Top)})
        Assert.NotNull(again.BackgroundImage)
        ' Clearing removes both the shown picture and the saved copy at backGrndPicPath.
        again.ClearToolStripMenuItem.PerformClick()
        Assert.Null(again.BackgroundImage)
        Assert.False(File.Exists(backGrndPicPath))
    End Sub

    <Fact>
    Public Sub ClosingWithNoDeviceDropsTheLastLayout()
        CheckAndCreateFolder(lastTimeRainbowDirectory)
        ' A layout file written beforehand is deleted when the window closes on Yes with no device
        ' open.
        File.WriteAllText(lastTimeRainbowFilePath, "/dev/ttyUSB9;4;Gone;1000;2;1")
        WithDialogs(Sub() m.Close(), Press(DialogResult.Yes))
        Assert.False(File.Exists(lastTimeRainbowFilePath))
    End Sub

    <Fact>
    Public Sub WindowsMenuArrangesListsAndClosesAllWithoutAsking()
        ' Types 1 and 5 give a DK-40 and a DKM-411 window, whose titles the Windows menu lists.
        Dim a As Form = AddDevice(m, 1, "A"), b As Form = AddDevice(m, 5, "B")
        m.TileVerticalToolStripMenuItem.PerformClick()
        Assert.True(a.Top = b.Top AndAlso a.Left <> b.Left)
        m.TileHorizontalToolStripMenuItem.PerformClick()
        Assert.True(a.Left = b.Left AndAlso a.Top <> b.Top)
        m.CascadeToolStripMenuItem.PerformClick()
        Assert.True(a.Left <> b.Left AndAlso a.Top <> b.Top)
        m.WindowsMenu.ShowDropDown()
        ' Each entry's text is cut after its first space, dropping what comes before the title;
        ' Superset lets the menu hold its other entries too.
        Assert.Superset(New HashSet(Of String) From {"A DK-40", "B DKM-411"}, m.WindowsMenu.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text.Substring(i.Text.IndexOf(" "c) + 1)).ToHashSet())
        m.WindowsMenu.HideDropDown()

        ' With no answers, WithDialogs asserts that Close All opens no dialog; the lists, tree and
        ' Remove menu must then be empty.
        WithDialogs(Sub() m.CloseAllToolStripMenuItem.PerformClick())
        Assert.Empty(m.MdiChildren)
        Assert.Empty(m.totalIdentlist)
        Assert.Equal(0, m.TreeView1.Nodes.Count + m.RemoveDeviceToolStripMenuItem.DropDownItems.Count)
    End Sub

    <Fact>
    Public Sub DoubleClickInTheTreeHidesAndShowsTheDeviceWindow()
        Dim win As Form = AddDevice(m, 5, "Meter")
        m.TreeView1.SelectedNode = m.TreeView1.Nodes(0)
        ' Clicks is 2, and Raise calls the protected OnNodeMouseDoubleClick directly; each call
        ' toggles the selected device's window.
        Dim e As New TreeNodeMouseClickEventArgs(m.TreeView1.Nodes(0), MouseButtons.Left, 2, 0, 0)
        Raise(m.TreeView1, "OnNodeMouseDoubleClick", e)
        Assert.False(win.Visible)
        Raise(m.TreeView1, "OnNodeMouseDoubleClick", e)
        Assert.True(win.Visible)
    End Sub

    <Fact>
    Public Sub StatusBarTellsTimeoutsOfflineAndAMissingPort()
        Dim link As New DeviceLink("/dev/ttyUSB63")
        Try
            m.MBTimeOutVar = 50
            AddDevice(m, 1, "Pump", link.Port)
            m.ConnectStatus = True
            For i As Integer = 1 To 11
                m.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
            Next
            Assert.Equal({languageDict("ReadHoldMsgStr2"), "Pump", languageDict("LngEditorMsg8").ToUpper}, {m.TSSLbl.Text, m.TSSLbl2.Text, m.TSSLbl3.Text})
            Assert.Equal(Drawing.Color.Red, m.TSSLbl3.ForeColor)
        Finally
            m.MBSerPort.Close()
            m.MBTimeOutVar = 1000
            link.Dispose()
        End Try
        ' Once the link is disposed its port is gone, and the next tick names the port with the
        ' missing-port message.
        m.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(link.Port & " : " & languageDict("TmrPollTickStr1"), m.TSSLbl.Text)
    End Sub

    <Fact>
    Public Sub LanguageFormSetsTheChosenLanguageForTheNextStart()
        softwareLanguageStr = "NONE"
        ' OK with no language chosen asks for one; then the first one is chosen.
        Dim choose As Action(Of Form) = Sub(lf) lf.BeginInvoke(Sub()
                                                                     CType(lf, LanguageForm).Button1.PerformClick()
                                                                     CType(lf, LanguageForm).cmbBx_LngSelect.SelectedIndex = 0
                                                                     CType(lf, LanguageForm).Button1.PerformClick()
                                                                 End Sub)
        ' The menu item stays hidden; its Click is raised as a click would raise it.
        WithDialogs(Sub() Raise(m.LanguageToolStripMenuItem, "OnClick", EventArgs.Empty), choose, Press(DialogResult.OK), Press(DialogResult.OK))
        Assert.Equal("ENGLISH", softwareLanguageStr)
    End Sub
End Class
