Imports RAINBOW_MultiDev

''' <summary>
''' The DKM-411 window (device type 5) as the main window makes, fills, records and removes
''' it. Each test shows a fresh main window (its device windows are only shown, and only then ask
''' before closing, inside a shown main window) and answers the dialogs from a timer.
''' </summary>
Public Class DKM411Tests
    Implements IDisposable

    Private ReadOnly main As MDIParent1 = ShowMain()
    Private ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
        Directory.Delete(dir, True)
    End Sub

    ' The two blocks one poll reads, as Tmr_Poll_Tick lays them out: &H5000 from byte 0 and
    ' &H3000 from byte 16384. Each pair is (register offset in its block, 16-bit value).
    Private Shared Function PollData(ByVal block5000(,) As Integer, ByVal block3000(,) As Integer) As Byte()
        Dim data(32767) As Byte
        For Each b In {New With {.Regs = block5000, .At = 0}, New With {.Regs = block3000, .At = 16384}}
            For i As Integer = 0 To b.Regs.GetLength(0) - 1
                data(b.At + 2 * b.Regs(i, 0)) = CByte(b.Regs(i, 1) >> 8)
                data(b.At + 2 * b.Regs(i, 0) + 1) = CByte(b.Regs(i, 1) And &HFF)
            Next
        Next
        Return data
    End Function

    ' kWh_1 import 1234567.8 (high word 188), kWh_1 export 5432.1 (low word above 32767),
    ' Group_1 hour counter 8760.5, digital input counters 70000 and 42.
    Private Shared ReadOnly Energy(,) As Integer = {{0, 24910}, {1, 188}, {2, 54321}, {8, 22069}, {9, 1}, {44, 4464}, {45, 1}, {46, 42}}

    Private Shared Function PathOf(ByVal c As Control) As String
        Return If(TypeOf c Is Form, "", PathOf(c.Parent) & "/") & c.Name
    End Function

    <Fact>
    Public Sub EachReadingLandsOnItsPageWithItsUnit()
        Dim dev As DisplayDKM411 = AddDevice(main, 5, "Pump")
        dev.voltRatio = 1 : dev.currRatio = 20 : dev.actRatio = 2
        dev.UpdateValuesDKM411NoCoeff(main.Read_DKM411(PollData({{0, 2301}, {12, 524}, {26, 3352}, {45, 950}}, Energy)), False)

        Assert.Equal("Pump DKM-411", dev.Text)
        Assert.Equal({"230.1", "V", "52.4", "A", "33.5", "kW", "0.950"}, {dev.Lbl_RTM_V1RMS_Val.Text, dev.Lbl_RTM_V1RMS_Unt.Text, dev.Lbl_RTM_I1_Val.Text, dev.Lbl_RTM_I1_Unt.Text, dev.Label34.Text, dev.Label38.Text, dev.Label16.Text})
        Assert.Equal({"1234567.8", "kWh", "8760.5", "h", "70000", "42"}, {dev.Label70.Text, dev.Label74.Text, dev.Label106.Text, dev.Label107.Text, dev.Label96.Text, dev.Label97.Text})
        Assert.Equal({"DisplayDKM411/TabControl2/TabPage3/TabControl4/TabPage8/TableLayoutPanel6/Lbl_RTM_V1RMS_Val",
                      "DisplayDKM411/TabControl2/TabPage10/TabControl5/TabPage11/TableLayoutPanel8/Label34",
                      "DisplayDKM411/TabControl2/TabPage4/TabControl3/TabPage2/TableLayoutPanel3/Lbl_Info_Conn_ComPort_Val",
                      "DisplayDKM411/TabControl2/TabPage1/TabControl1/TabPage14/TableLayoutPanel11/Label70",
                      "DisplayDKM411/TabControl2/TabPage1/TabControl1/TabPage16/TableLayoutPanel13/Label96"},
                     {PathOf(dev.Lbl_RTM_V1RMS_Val), PathOf(dev.Label34), PathOf(dev.Lbl_Info_Conn_ComPort_Val), PathOf(dev.Label70), PathOf(dev.Label96)})
        Assert.Equal("/dev/ttyUSB9", dev.Lbl_Info_Conn_ComPort_Val.Text)

        ' A failed poll blanks the readings; the energy units stay, as the record file needs them.
        dev.NothingValueDKM411()
        Assert.Equal({"---", "---", "kWh"}, {dev.Label70.Text, dev.Lbl_RTM_V1RMS_Unt.Text, dev.Label74.Text})
    End Sub

    <Fact>
    Public Sub ReadDKM411DecodesEnergiesInTenthsAndInputCountersWhole()
        Dim values() As Double = main.Read_DKM411(PollData({{0, 1}}, Energy))
        Assert.Equal(1234567.8, values(30), 6)
        Assert.Equal(5432.1, values(31), 6)
        Assert.Equal(8760.5, values(34), 6)
        Assert.Equal({0.0, 0.0, 0.0, 0.0}, {values(32), values(33), values(35), values(39)})
        Assert.Equal({70000.0, 42.0}, {values(40), values(41)})
    End Sub

    <Fact>
    Public Sub RemoveEntryAsksThenRemovesTheDeviceEverywhere()
        Dim dev As DisplayDKM411 = AddDevice(main, 5, "Pump")
        RemoveEntry(main, Press(DialogResult.No))
        Assert.False(dev.IsDisposed)
        Assert.Single(main.totalIdentlist)

        RemoveEntry(main, Press(DialogResult.Yes))
        AssertRemovedEverywhere(main, dev)
    End Sub

    <Fact>
    Public Sub RecordEntryStartsAndStopsARecordWhoseRowsCarryTheEnergyUnits()
        Dim dev As DisplayDKM411 = AddDevice(main, 5, "Pump")
        RecordEntry(main, RecordTo(dir))
        Assert.True(main.toolRecordDeviceList(0).Checked)
        Assert.Equal("YES", dev.Lbl_Info_Record_isRec_Val.Text)

        dev.voltRatio = 1 : dev.currRatio = 20 : dev.actRatio = 2
        dev.UpdateValuesDKM411NoCoeff(main.Read_DKM411(PollData({{0, 2301}}, Energy)), True)
        Dim csv As String = Directory.GetFiles(dir, "*.csv").Single()
        Assert.EndsWith("Pump_" & lastRecordTimeDKM411.ToString("ddMMyyyy") & ".csv", csv)
        Dim lines() As String = File.ReadAllLines(csv)
        Assert.Equal("PUMP DKM-411", lines(0))
        Dim row() As String = lines(3).Split(";"c)
        Assert.Equal(44, row.Length)
        Assert.Equal({"230.1 V", "1234567.8 kWh", "5432.1 kWh", "0.0 kVArh", "8760.5", "70000"}, {row(2), row(32), row(33), row(34), row(36), row(42)})

        RecordEntry(main, Press(DialogResult.Yes))
        Assert.False(main.toolRecordDeviceList(0).Checked)
        dev.UpdateValuesDKM411NoCoeff(main.Read_DKM411(PollData({{0, 2301}}, Energy)), True)
        Assert.Equal(4, File.ReadAllLines(csv).Length)
    End Sub

    <Fact>
    Public Sub AnEditThatFailsLeavesNoEditStateBehindAndPollingOn()
        Dim dev As DisplayDKM411 = AddDevice(main, 5, "Pump")
        ' The device combo holds five entries until Form1 loads, so selecting type 5 throws.
        WithDialogs(Sub() dev.editDeviceFunction())
        Assert.Equal({False, True}, {main.editDeviceFormControl, main.Tmr_Poll.Enabled})
        Assert.Equal(0, main.editIndex)
    End Sub

    <Fact>
    Public Sub EntriesOfALoadedDeviceRecordAndRemoveItsOwnWindow()
        ' What MDIParent1_Load has stored from a saved line before it calls SubRoutineOfDKM411Load.
        main.m_ChildFormNumber += 1
        AddEntries(main, 5, "Pump", address:=1)
        main.SubRoutineOfDKM411Load("/dev/ttyUSB9;4;Pump;1000;1;5;Pump DKM-411;10;10;300;400;0;True;123456789;False".Split(";"c))
        Dim dev As DisplayDKM411 = DirectCast(main.typeDeviceList(0), DisplayDKM411)
        Assert.Equal(123456789L, dev.ident)

        RecordEntry(main, RecordTo(dir))
        Assert.True(dev.isBeingRecorded)

        RemoveEntry(main, Press(DialogResult.Yes))
        AssertRemovedEverywhere(main, dev)
    End Sub
End Class
