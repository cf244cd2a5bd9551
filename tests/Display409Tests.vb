Imports RAINBOW_MultiDev

''' <summary>
''' The DKM-409 window (device type 0) as the main window makes, fills, records and removes
''' it. Each test shows a fresh main window and answers the dialogs from a timer.
''' </summary>
Public Class Display409Tests
    Implements IDisposable

    Private ReadOnly main As MDIParent1 = ShowMain()
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
        Directory.Delete(dir, True)
    End Sub

    ' A poll's decoded values: 61 slots as Oku_DKG409 returns them, set where given.
    Private Shared Function Values(ByVal ParamArray slotValue() As Double) As Double()
        Dim v(63) As Double
        For i As Integer = 0 To slotValue.Length - 1 Step 2
            v(CInt(slotValue(i))) = slotValue(i + 1)
        Next
        Return v
    End Function

    <Fact>
    Public Sub RecordEntryAsksForFileAndIntervalThenRowsFollowTheHeaderUntilStopped()
        ' Right after the device is added, EnableDisableRecord only enables the Record menu (no dialog).
        WithDialogs(Sub() AddDevice(main, 0, "Pump"))
        Dim dev As Display409 = DirectCast(main.typeDeviceList(0), Display409)
        Assert.True(main.RecordDeviceToolStripMenuItem.Enabled)

        RecordEntry(main, RecordTo(dir))
        Assert.True(main.toolRecordDeviceList(0).Checked)
        Assert.Equal({True, False}, {dev.ChcBxYes.Checked, dev.ChcBxNo.Checked})
        Assert.Equal("5 min", dev.Label99.Text)

        dev.Deger_Ata_409(Values(22, 230.5, 60, 4512.3), True)
        Dim csv As String = Directory.GetFiles(dir, "*.csv").Single()
        Assert.Equal("Pump_" & DateTime.Now.Year & ".csv", Path.GetFileName(csv))
        Dim lines() As String = File.ReadAllLines(csv)
        Assert.StartsWith("Date;Time;V1;V2;V3;I1;", lines(0))
        Assert.Equal(lines(0).Split(";"c).Length, lines(1).Split(";"c).Length)
        Assert.Equal({"230.5", "4512.3"}, {lines(1).Split(";"c)(2), lines(1).Split(";"c).Last()})

        RecordEntry(main, Press(DialogResult.Yes))
        Assert.False(main.toolRecordDeviceList(0).Checked)
        Assert.Equal({False, True}, {dev.ChcBxYes.Checked, dev.ChcBxNo.Checked})
        dev.Deger_Ata_409(Values(22, 230.5), True)
        Assert.Equal(2, File.ReadAllLines(csv).Length)
    End Sub

    <Fact>
    Public Sub RemoveEntryAsksThenRemovesTheDeviceEverywhere()
        Dim dev As Display409 = AddDevice(main, 0, "Pump")
        RemoveEntry(main, Press(DialogResult.No))
        Assert.False(dev.IsDisposed)
        Assert.Single(main.totalIdentlist)

        RemoveEntry(main, Press(DialogResult.Yes))
        AssertRemovedEverywhere(main, dev)
    End Sub

    <Fact>
    Public Sub FieldsUpTo999_99KeepTwoDecimalsUpTo9999_9OneAboveNoneAnd43To47AlwaysTwo()
        Dim dev As Display409 = AddDevice(main, 0, "Pump")
        dev.Deger_Ata_409(Values(22, 999.99, 23, 1000, 24, 9999.9, 25, 10000, 43, 12345.678, 56, 10000.4), False)
        Assert.Equal({"999.99", "1000.0", "9999.9", "10000", "12345.68"}, {dev.TextBox1.Text, dev.TextBox2.Text, dev.TextBox3.Text, dev.TextBox8.Text, dev.TextBox26.Text})
        Assert.Equal("10000%", dev.VerticalLabel17.Text)
    End Sub

    <Fact>
    Public Sub WarningsShowTheTextOfEachSetAlarmBit()
        Dim shown As New List(Of String)
        Dim read As Action(Of Form) = Sub(dlg)
                                          shown.Add(CStr(dlg.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg)))
                                          dlg.DialogResult = DialogResult.OK
                                      End Sub
        Dim texts(67) As String
        ' Bit 15 of word 0 is the first lower-limit alarm, bit 14 of word 1 the 18th and bit 7 of
        ' word 2 the first upper-limit alarm.
        Using dev As New Display409()
            WithDialogs(Sub() GetType(Display409).GetMethod("Warnings", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dev, {New Integer() {&H8000, &H4000, &H80, 0, 0}, texts}), read, read, read)
        End Using
        Assert.Equal({texts(0), texts(17), texts(34)}, shown)
    End Sub

    <Fact>
    Public Sub BarsStayInsideTheirRangeWhileTheLabelsShowTheReading()
        Dim dev As Display409 = AddDevice(main, 0, "Pump")
        dev.Deger_Ata_409(Values(1, 130, 2, 50.5, 3, -5, 4, 42.6), False)
        Assert.Equal({100, 50, 0, 43}, {dev.MyVerticalProgressBar1.Value, dev.MyVerticalProgressBar2.Value, dev.MyVerticalProgressBar3.Value, dev.MyVerticalProgressBar4.Value})
        Assert.Equal({"130.00%", "50.50%", "-5.00%"}, {dev.VerticalLabel1.Text, dev.VerticalLabel2.Text, dev.VerticalLabel3.Text})
    End Sub

    <Fact>
    Public Sub ARecordFileOfAnEarlierYearMovesToThisYearAfterItsBakRowsAreMerged()
        Dim dev As Display409 = AddDevice(main, 0, "Pump")
        Dim thisYear As String = Path.Combine(dir, "Pump_" & DateTime.Now.Year)
        File.WriteAllLines(thisYear & ".csv", {"header"})
        File.WriteAllLines(thisYear & ".bak", {"kept row"})
        dev.recordFileName = Path.Combine(dir, "Pump_2001.csv")
        dev.recordFileNameTemp = Path.Combine(dir, "Pump_2001.bak")
        dev.isBeingRecorded = True

        dev.Deger_Ata_409(Values(22, 230.5), True)
        Assert.Equal(thisYear & ".csv", dev.recordFileName)
        Assert.Equal(thisYear & ".bak", dev.recordFileNameTemp)
        Assert.False(File.Exists(thisYear & ".bak"))
        Dim lines() As String = File.ReadAllLines(thisYear & ".csv")
        Assert.Equal({"header", "kept row"}, lines.Take(2))
        Assert.Equal("230.5", lines(2).Split(";"c)(2))
        Assert.Single(Directory.GetFiles(dir))
    End Sub

    <Fact>
    Public Sub ARowTheRecordFileCannotTakeGoesToTheBakFileWithoutHeader()
        Dim dev As Display409 = AddDevice(main, 0, "Pump")
        Dim name As String = Path.Combine(dir, "Pump_" & DateTime.Now.Year)
        Directory.CreateDirectory(name & ".csv")
        dev.recordFileName = name & ".csv"
        dev.recordFileNameTemp = name & ".bak"
        dev.isBeingRecorded = True

        dev.Deger_Ata_409(Values(22, 230.5), True)
        Dim lines() As String = File.ReadAllLines(name & ".bak")
        Assert.Single(lines)
        Assert.Equal(40, lines(0).Split(";"c).Length)
    End Sub
End Class

''' <summary>
''' The DKM-409 jobs as a user runs them: the device stand-in plays slave 1 from
''' stubs/DeviceStandIn/samples/dkm409.txt over a socat link whose program end is a port the
''' program lists (/dev/ttyUSB<n>), and the device is added through Manage Devices -> Add Device.
''' </summary>
Public Class Display409LinkTests
    Implements IDisposable

    Private ReadOnly link As New DeviceLink("/dev/ttyUSB" & New Random().Next(1000, 9999))
    Private ReadOnly main As MDIParent1

    Public Sub New()
        link.StartStandIn(1, "dkm409.txt")
        main = ShowMain()
        main.MBTimeOutVar = 300
        AddDeviceAsUser(main, 0, "Pump", link.Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
        link.Dispose()
    End Sub

    Private Function Device() As Display409
        Return DirectCast(main.typeDeviceList(0), Display409)
    End Function

    Private Sub Poll()
        main.Tmr_Poll_Tick(Nothing, EventArgs.Empty)
        main.Tmr_Poll.Enabled = False
    End Sub

    <Fact>
    Public Sub AddDevicePassesTheIdentityCheckAndOpensTheWindow()
        Assert.Equal("DKM-409", main.TSSLbl3.Text)
        Assert.Equal("Pump DKM-409", Device().Text)
        Assert.Equal({link.Port, "1", "Pump", "1000"}, {Device().Label94.Text, Device().Label88.Text, Device().Label89.Text, Device().Label96.Text})
        Assert.Equal("Pump DKM-409", main.RecordDeviceToolStripMenuItem.DropDownItems(0).Text)
    End Sub

    <Fact>
    Public Sub APollFillsBarsLabelsAndFieldsFromTheDevicesRegisters()
        Poll()
        Dim dev As Display409 = Device()
        Assert.Equal(3, dev.ComboBox1.SelectedIndex)
        Assert.Equal({"3.12%", "18.45%", "4.25%"}, {dev.VerticalLabel1.Text, dev.VerticalLabel2.Text, dev.VerticalLabel17.Text})
        Assert.Equal({3, 18, 4}, {dev.MyVerticalProgressBar1.Value, dev.MyVerticalProgressBar2.Value, dev.MyVerticalProgressBar17.Value})
        Assert.Equal({"230.50", "5.20", "3457.4", "0.95", "50.00", "12346", "70000", "4512.3"},
                     {dev.TextBox1.Text, dev.TextBox8.Text, dev.TextBox25.Text, dev.TextBox26.Text, dev.TextBox4.Text, dev.TextBox32.Text, dev.TextBox39.Text, dev.TextBox30.Text})
    End Sub

    <Fact>
    Public Sub AChosenComboEntryIsWrittenToRegister0AtTheNextPoll()
        Poll()
        Device().ComboBox1.SelectedIndex = 5
        ' The register address a DK-40's two-block poll leaves behind.
        main.MBDtAddrVar = 120
        Poll()
        ' Put the combo back without a write: the next read brings register 0 from the device.
        Device().ComboBox1.SelectedIndex = 0
        Device().writeSingleFlag = False
        Poll()
        Assert.Equal(5, Device().ComboBox1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub TenFailedPollsMarkTheDeviceOfflineUntilItAnswersAgain()
        Poll()
        link.StopStandIn()
        For i As Integer = 1 To 9
            Poll()
        Next
        Assert.True(main.toolRecordDeviceList(0).Enabled)
        Poll()
        Assert.False(main.toolRecordDeviceList(0).Enabled)
        Assert.True(main.totalControlBoolean(0))
        Poll()
        Assert.Equal(languageDict("LngEditorMsg8").ToUpper, main.TSSLbl3.Text)

        ' The requests sent while it was away reach the new stand-in first: let it drop them.
        link.StartStandIn(1, "dkm409.txt")
        Threading.Thread.Sleep(200)
        Poll()
        Assert.True(main.toolRecordDeviceList(0).Enabled)
        Assert.False(main.totalControlBoolean(0))
    End Sub
End Class
