Imports RAINBOW_MultiDev

''' <summary>
''' The DK-30 window (device type 3) as a user runs it: Add Device against the device stand-in,
''' which plays a DK-30 at address 1 from samples/dk30.txt over a socat link, then the poll, the
''' tree, the record and the removal, also of a DK-30 brought back at the next start. Each test
''' shows a fresh main window and answers its dialogs from a timer.
''' </summary>
Public Class DK30Tests
    Implements IDisposable

    Private Const Port As String = "/dev/ttyUSB30"
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly socat As Process
    Private ReadOnly standIn As Process
    Private main As MDIParent1

    Public Sub New()
        EnsureStarted()
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & dir & "/dev")
        While Not File.Exists(Path.Combine(dir, "dev"))
            Threading.Thread.Sleep(20)
        End While
        Dim root As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "DeviceStandIn")
        standIn = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(root, "bin", "Debug", "net48", "DeviceStandIn.exe") & """ " & dir & "/dev 1=""" & Path.Combine(root, "samples", "dk30.txt") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        standIn.StandardOutput.ReadLine()
        ShowMain()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.MBSerPort.Close()
        main.Dispose()
        RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1 = Nothing
        standIn.Kill()
        socat.Kill()
        socat.WaitForExit()
        File.Delete(Port)
        Directory.Delete(dir, True)
    End Sub

    ' Starts a fresh main window; with no saved layout its Load opens Add Device: cancel it.
    Private Sub ShowMain()
        RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1 = Nothing
        main = RAINBOW_MultiDev.My.MyProject.Forms.RAINBOW_MultiDev_MDIParent1
        main.MBTimeOutVar = 200
        WithDialog(Sub(dlg) dlg.DialogResult = DialogResult.Cancel, Sub() main.Show())
        main.Tmr_Poll.Enabled = False
        main.Tmr_RecordFile.Enabled = False
    End Sub

    ' Runs answer on the first modal dialog that act opens, or on each one when not once.
    Private Shared Sub WithDialog(ByVal answer As Action(Of Form), ByVal act As Action, Optional ByVal once As Boolean = True)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                               If dlg IsNot Nothing Then t.Enabled = Not once : answer(dlg)
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub

    ' Manage Devices -> Add Device, filled in as a user does: DK-30, the link's port, address 1.
    ' Any later dialog (the question after a failed identity check) is cancelled, so that such a
    ' fault fails the test instead of hanging it.
    Private Function AddDevice(ByVal name As String) As DisplayDK30
        Dim filled As Boolean = False
        WithDialog(Sub(dlg)
                       If filled Then dlg.DialogResult = DialogResult.Cancel : Return
                       filled = True
                       Dim f As Form1 = CType(dlg, Form1)
                       f.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(3, RAINBOW_MultiDev.My.Settings.SoftOwner)
                       f.TextBox_ConnName.Text = name
                       f.ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames()
                       f.ComboBox_Comport.SelectedItem = Port
                       f.btnOK.PerformClick()
                   End Sub, Sub() main.AddDeviceToolStripMenuItem1.PerformClick(), once:=False)
        main.Tmr_Poll.Enabled = False
        main.Tmr_RecordFile.Enabled = False
        Return DirectCast(main.typeDeviceList.Last(), DisplayDK30)
    End Function

    Private Sub StartRecord()
        WithDialog(Sub(dlg)
                       CType(dlg, RecordForm).txtFolderPath.Text = dir
                       CType(dlg, RecordForm).Button1.PerformClick()
                   End Sub, Sub() main.RecordDeviceToolStripMenuItem.DropDownItems(0).PerformClick())
    End Sub

    Private Sub RemoveDeviceAnswering(ByVal answer As DialogResult)
        WithDialog(Sub(box) box.DialogResult = answer, Sub() main.RemoveDeviceToolStripMenuItem.DropDownItems(0).PerformClick())
    End Sub

    Private Sub AssertRemovedEverywhere(ByVal dev As DisplayDK30)
        Assert.True(dev.IsDisposed)
        Assert.Equal(0, main.m_ChildFormNumber)
        Assert.Empty(main.totalIdentlist) : Assert.Empty(main.typeDeviceList) : Assert.Empty(main.arrayComPort)
        Assert.Empty(main.toolDeviceButtonDict)
        Assert.Equal({0, 0, 0, 0}, {main.RemoveDeviceToolStripMenuItem.DropDownItems.Count, main.RecordDeviceToolStripMenuItem.DropDownItems.Count, main.TreeView1.Nodes.Count, main.CihazEkleToolStripMenuItem.DropDownItems.Count})
        Assert.False(main.RemoveDeviceToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub AddDevicePassesTheIdentityCheckAndOpensTheWindowWithItsInfo()
        Dim dev As DisplayDK30 = AddDevice("Comp")
        Assert.Equal("Comp DK-30", dev.Text)
        Assert.True(dev.Visible)
        Assert.Equal(DK30UnitName, main.TSSLbl3.Text)
        Assert.Equal({Port, "1000", "DK-30", "1", "Comp", "NO"}, {dev.Lbl_Info_Conn_ComPort_Val.Text, dev.Lbl_Info_Conn_ScanInt_Val.Text, dev.Lbl_Info_Dev_DevType_Val.Text, dev.Lbl_Info_Dev_ModBusAdd_Val.Text, dev.Lbl_Info_Dev_DevName_Val.Text, dev.Lbl_Info_Record_isRec_Val.Text})
        Assert.Equal(dev.Text, main.RemoveDeviceToolStripMenuItem.DropDownItems(0).Text)
        Assert.Equal(dev.ident, main.TreeView1.Nodes(0).Tag)
    End Sub

    <Fact>
    Public Sub APollFillsEveryReadingFromTheDevice()
        Dim dev As DisplayDK30 = AddDevice("Comp")
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Assert.Equal({"7.5", "7.2", "85", "-12"}, {dev.Lbl_RTM_Press1_Val.Text, dev.Lbl_RTM_Press2_Val.Text, dev.Lbl_RTM_Temp1_Val.Text, dev.Lbl_RTM_Temp2_Val.Text})
        Assert.Equal({"1480", "4.2", "63", "24.6", "27.8"}, {dev.Lbl_RTM_Engine_EngSpeed_Val.Text, dev.Lbl_RTM_Engine_OilPress_Val.Text, dev.Lbl_RTM_Engine_FuelLvl_Val.Text, dev.Lbl_RTM_Engine_BattVolt_Val.Text, dev.Lbl_RTM_Engine_ChrgVolt_Val.Text})
        Assert.Equal({"123.4", "250.0", "6553.6", "10.0", "1.5", "12345.6", "9876.5"}, {dev.Lbl_Cntrs_Val_ServA.Text, dev.Lbl_Cntrs_Val_ServB.Text, dev.Lbl_Cntrs_Val_ServC.Text, dev.Lbl_Cntrs_Val_ServD.Text, dev.Lbl_Cntrs_Val_ServE.Text, dev.Lbl_TotHours_Val_TotRunHour.Text, dev.Lbl_TotHours_Val_LoadRunHour.Text})
        Assert.Equal({"MOTOR LOAD", "Low Oil Pressure"}, {dev.Lbl_RTM_Status_CompSta_Val.Text, dev.Lbl_RTM_Status_CurrAlm_Val.Text})
        Assert.Equal(Drawing.Color.Red, dev.Lbl_RTM_Status_CurrAlm_Val.BackColor)
        Assert.True(main.Tmr_Poll.Enabled)
    End Sub

    <Fact>
    Public Sub TheTreeSwitchesThePagesAndThePagesTheTree()
        Dim dev As DisplayDK30 = AddDevice("Comp")
        dev.TreeView_Readings.SelectedNode = dev.TreeView_Readings.Nodes(1)
        Assert.Same(dev.TbPg_Counters, dev.TbCntrl_Values.SelectedTab)
        dev.TreeView_Readings.SelectedNode = dev.TreeView_Readings.Nodes(0).Nodes(1)
        Assert.Equal({0, 1}, {dev.TbCntrl_Values.SelectedIndex, dev.TbCntrl_RTM.SelectedIndex})
        dev.TreeView_Readings.SelectedNode = dev.TreeView_Readings.Nodes(2).Nodes(1)
        Assert.Same(dev.TbPg_ConnInfo, dev.TbCntrl_Values.SelectedTab)
        Assert.Same(dev.TbPg_Info_Device, dev.TbCntrl_Info.SelectedTab)
        dev.TbCntrl_Values.SelectedIndex = 1
        Assert.Same(dev.TreeView_Readings.Nodes(1), dev.TreeView_Readings.SelectedNode)
    End Sub

    <Fact>
    Public Sub RecordStartsAndStopsACsvRecordOfThePolls()
        Dim dev As DisplayDK30 = AddDevice("Comp")
        StartRecord()
        Assert.True(main.toolRecordDeviceList(0).Checked)
        Assert.Equal({"YES", "5 min"}, {dev.Lbl_Info_Record_isRec_Val.Text, dev.Lbl_Info_Rec_RecInt_Val.Text})
        ' As if the record interval had passed since the start.
        lastRecordTimeDK30 -= recordIntervalDK30
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Dim csv As String = Path.Combine(dir, "Comp_" & Date.Now.Year & ".csv")
        Dim lines() As String = File.ReadAllLines(csv)
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("Date;Time;Engine Speed(RPM);", lines(0))
        Assert.Equal("1480;4.2;63;24.6;27.8;7.5;7.2;85;-12;123.4;250;6553.6;10;1.5;12345.6;9876.5;500", String.Join(";", lines(1).Split(";"c).Skip(2)))

        WithDialog(Sub(box) box.DialogResult = DialogResult.Yes, Sub() main.RecordDeviceToolStripMenuItem.DropDownItems(0).PerformClick())
        Assert.False(main.toolRecordDeviceList(0).Checked)
        Assert.Equal({"NO", "---"}, {dev.Lbl_Info_Record_isRec_Val.Text, dev.Lbl_Info_Rec_RecInt_Val.Text})
        lastRecordTimeDK30 -= recordIntervalDK30
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(2, File.ReadAllLines(csv).Length)
    End Sub

    <Fact>
    Public Sub RemoveDeviceAsksThenRemovesTheDK30Everywhere()
        Dim dev As DisplayDK30 = AddDevice("Comp")
        RemoveDeviceAnswering(DialogResult.No)
        Assert.False(dev.IsDisposed)
        Assert.Single(main.totalIdentlist)
        RemoveDeviceAnswering(DialogResult.Yes)
        AssertRemovedEverywhere(dev)
    End Sub

    <Fact>
    Public Sub ADK30BroughtBackAtTheNextStartPollsRecordsAndIsRemoved()
        Dim ident As Long = AddDevice("Comp").ident
        ' Closing the main window with Yes saves the layout that the next start restores.
        WithDialog(Sub(box) box.DialogResult = DialogResult.Yes, Sub() main.Close())
        Try
            ShowMain()
        Finally
            File.Delete(lastTimeRainbowFilePath)
        End Try
        Dim dev As DisplayDK30 = DirectCast(main.typeDeviceList.Single(), DisplayDK30)
        Assert.Equal({ident.ToString(), "Comp DK-30", Port}, {dev.ident.ToString(), dev.Text, dev.Lbl_Info_Conn_ComPort_Val.Text})
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Assert.Equal("Low Oil Pressure", dev.Lbl_RTM_Status_CurrAlm_Val.Text)

        StartRecord()
        Assert.True(dev.isBeingRecorded)
        RemoveDeviceAnswering(DialogResult.Yes)
        AssertRemovedEverywhere(dev)
    End Sub
End Class

''' <summary>The texts the DK-30 window shows for the alarm (slot 29) and machine state (slot 28) codes.</summary>
Public Class DK30StatusTextTests

    <Theory>
    <InlineData(15, 9, "Low Oil Pressure", "MOTOR LOAD", True)>
    <InlineData(0, 0, "---", "MOTOR OFF", False)>
    <InlineData(45, 16, "---", "---", False)>
    Public Sub AlarmAndStateCodesShowTheirTextsAndUnknownCodesShowDashes(ByVal alarm As Integer, ByVal state As Integer, ByVal alarmText As String, ByVal stateText As String, ByVal red As Boolean)
        Dim win As New DisplayDK30()
        Dim values(32) As Double
        values(28) = state : values(29) = alarm
        win.UpdateValuesDK30(values, False)
        Assert.Equal({alarmText, stateText}, {win.Lbl_RTM_Status_CurrAlm_Val.Text, win.Lbl_RTM_Status_CompSta_Val.Text})
        Assert.Equal(If(red, Drawing.Color.Red, Drawing.Color.White), win.Lbl_RTM_Status_CurrAlm_Val.BackColor)
        win.Dispose()
    End Sub
End Class
