Imports RAINBOW_MultiDev

''' <summary>
''' The DK-30 window (device type 3) as a user runs it: Add Device against the device stand-in,
''' which plays a DK-30 at address 1 from samples/dk30.txt over a socat link, then the poll, the
''' tree, the record and the removal, also of a DK-30 brought back at the next start. Each test
''' shows a fresh main window and answers its dialogs from a timer.
''' </summary>
Public Class DK30Tests
    Implements IDisposable

    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly link As New DeviceLink("/dev/ttyUSB30")
    Private main As MDIParent1

    Public Sub New()
        link.StartStandIn(1, "dk30.txt")
        main = ShowMain()
        main.MBTimeOutVar = 200
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
        link.Dispose()
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub AddDevicePassesTheIdentityCheckAndOpensTheWindowWithItsInfo()
        Dim dev As DisplayDK30 = AddDeviceAsUser(main, 3, "Comp", link.Port)
        Assert.Equal("Comp DK-30", dev.Text)
        Assert.True(dev.Visible)
        Assert.Equal(DK30UnitName, main.TSSLbl3.Text)
        Assert.Equal({link.Port, "1000", "DK-30", "1", "Comp", "NO"}, {dev.Lbl_Info_Conn_ComPort_Val.Text, dev.Lbl_Info_Conn_ScanInt_Val.Text, dev.Lbl_Info_Dev_DevType_Val.Text, dev.Lbl_Info_Dev_ModBusAdd_Val.Text, dev.Lbl_Info_Dev_DevName_Val.Text, dev.Lbl_Info_Record_isRec_Val.Text})
        Assert.Equal(dev.Text, main.RemoveDeviceToolStripMenuItem.DropDownItems(0).Text)
        Assert.Equal(dev.ident, main.TreeView1.Nodes(0).Tag)
    End Sub

    <Fact>
    Public Sub APollFillsEveryReadingFromTheDevice()
        Dim dev As DisplayDK30 = AddDeviceAsUser(main, 3, "Comp", link.Port)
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
        Dim dev As DisplayDK30 = AddDeviceAsUser(main, 3, "Comp", link.Port)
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
        Dim dev As DisplayDK30 = AddDeviceAsUser(main, 3, "Comp", link.Port)
        RecordEntry(main, RecordTo(dir))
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

        RecordEntry(main, Press(DialogResult.Yes))
        Assert.False(main.toolRecordDeviceList(0).Checked)
        Assert.Equal({"NO", "---"}, {dev.Lbl_Info_Record_isRec_Val.Text, dev.Lbl_Info_Rec_RecInt_Val.Text})
        lastRecordTimeDK30 -= recordIntervalDK30
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(2, File.ReadAllLines(csv).Length)
    End Sub

    <Fact>
    Public Sub RemoveDeviceAsksThenRemovesTheDK30Everywhere()
        Dim dev As DisplayDK30 = AddDeviceAsUser(main, 3, "Comp", link.Port)
        RemoveEntry(main, Press(DialogResult.No))
        Assert.False(dev.IsDisposed)
        Assert.Single(main.totalIdentlist)
        RemoveEntry(main, Press(DialogResult.Yes))
        AssertRemovedEverywhere(main, dev)
    End Sub

    <Fact>
    Public Sub ADK30BroughtBackAtTheNextStartPollsRecordsAndIsRemoved()
        Dim ident As Long = DirectCast(AddDeviceAsUser(main, 3, "Comp", link.Port), DisplayDK30).ident
        ' Closing the main window with Yes saves the layout that the next start restores.
        WithDialogs(Sub() main.Close(), Press(DialogResult.Yes))
        Try
            main = ShowMain(firstStart:=False)
            main.MBTimeOutVar = 200
        Finally
            File.Delete(lastTimeRainbowFilePath)
        End Try
        Dim dev As DisplayDK30 = DirectCast(main.typeDeviceList.Single(), DisplayDK30)
        Assert.Equal({ident.ToString(), "Comp DK-30", link.Port}, {dev.ident.ToString(), dev.Text, dev.Lbl_Info_Conn_ComPort_Val.Text})
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        Assert.Equal("Low Oil Pressure", dev.Lbl_RTM_Status_CurrAlm_Val.Text)

        RecordEntry(main, RecordTo(dir))
        Assert.True(dev.isBeingRecorded)
        RemoveEntry(main, Press(DialogResult.Yes))
        AssertRemovedEverywhere(main, dev)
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
