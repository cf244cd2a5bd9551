''' <summary>The DKM-409ProAT window: layout, menu entries, poll display, ratio rules and recording.</summary>
Public Class DKM409ProATTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test gets its own shown
    ''' main window from this initializer, and Dispose drops it again.
    ''' </summary>
    Private ReadOnly main As MDIParent1 = ShowMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        DropMain()
    End Sub

    ' Registers 20480 to 20543 (the poll block) and 69, 70 (ratios) of the stand-in's sample file.
    Private Shared Function SampleRegisters() As Dictionary(Of Integer, Integer)
        ' The path climbs four folders up from the test binary folder to reach
        ' stubs/DeviceStandIn/samples/proat.txt, so it only resolves when the tests run from their
        ' usual build output folder.
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "DeviceStandIn", "samples", "proat.txt")
        ' Blank lines and lines starting with # are skipped. Every other line must be "register
        ' value" split on a single space. A line with fewer than two fields, or a repeated
        ' register number, throws here. A # after leading spaces is not treated as a comment,
        ' because StartsWith looks at the untrimmed line.
        Return IO.File.ReadAllLines(file).Where(Function(l) l.Trim() <> "" AndAlso Not l.StartsWith("#")) _
            .Select(Function(l) l.Split(" "c)).ToDictionary(Function(p) CInt(p(0)), Function(p) CInt(p(1)))
    End Function

    ' The poll's decoding of the sample block, with the ratios as the first poll sets them.
    Private Function SampleReadings(ByVal w As DisplayDKM409ProAT) As Double()
        Dim regs = SampleRegisters()
        ' 128 bytes hold the 64 registers of the poll block, two bytes each.
        Dim bytes(127) As Byte
        For i As Integer = 0 To 63
            ' A register missing from the sample file reads as 0, so a sample file may give only
            ' the registers it cares about.
            Dim v As Integer = If(regs.ContainsKey(20480 + i), regs(20480 + i), 0)
            ' Each register is stored high byte first. For example, 2305 becomes bytes 9 and 1 (9
            ' × 256 + 1). A value above 65535 or below 0 makes CByte throw, so the sample file
            ' must keep values within 16 bits.
            bytes(2 * i) = CByte(v >> 8) : bytes(2 * i + 1) = CByte(v And &HFF)
        Next
        ' The ratios are set on the window before decoding. actRatio uses VB's floating division,
        ' so a current ratio of 40 and a voltage ratio of 1 give 4, not an integer-truncated
        ' result.
        w.currRatio = regs(69) : w.voltRatio = regs(70) : w.actRatio = regs(69) * regs(70) / 10
        ' The decoded doubles returned here are what the tests pass to
        ' UpdateValuesDKM409ProATNoCoeff, as a real poll would.
        Return main.Read_DKM409ProAT(bytes)
    End Function

    <Fact>
    Public Sub AddedDeviceOpensItsWindowWithInfoFilledAndRecordMenuOn()
        ' Device type 4 is added on port COM7 at address 3. No scan interval is passed, so the
        ' "1000" checked below comes from the default the add path uses.
        Dim w As DisplayDKM409ProAT = AddDevice(main, 4, "Pump", "COM7", 3)
        Assert.Equal("Pump DKM-409ProAT", w.Text)
        ' The two arrays pair by position: port, Modbus address, name, scan interval, device type
        ' and recording flag.
        Assert.Equal({"COM7", "3", "Pump", "1000", "DKM-409ProAT", "NO"},
                     {w.Lbl_Info_Conn_ComPort_Val.Text, w.Lbl_Info_Dev_ModBusAdd_Val.Text, w.Lbl_Info_Dev_DevName_Val.Text,
                      w.Lbl_Info_Conn_ScanInt_Val.Text, w.Lbl_Info_Dev_DevType_Val.Text, w.Lbl_Info_Record_isRec_Val.Text})
        ' EnableDisableRecord turned the Record menu on without opening the record dialog.
        Assert.True(main.RecordDeviceToolStripMenuItem.Enabled)
        ' Only RecordForm instances among the application's open forms are counted, so other
        ' dialogs would not fail this check.
        Assert.Empty(Application.OpenForms.OfType(Of RecordForm)())
    End Sub

    <Fact>
    Public Sub EachReadingSitsInItsTableRowWithItsUnit()
        ' The window is only constructed, never shown, because the layout checks need no main
        ' window.
        Using w As New DisplayDKM409ProAT()
            ' The three top-level tab pages must appear in exactly this order.
            Assert.Equal({w.TabPage3, w.TabPage10, w.TabPage4}, w.TabControl2.TabPages.Cast(Of TabPage)())
            ' Each row pairs a value label with its unit label.
            Dim pairs(,) As Label = {{w.Lbl_RTM_V1RMS_Val, w.Lbl_RTM_V1RMS_Unt}, {w.Label4, w.Label7}, {w.Label6, w.Label9},
                                     {w.Lbl_RTM_I1_Val, w.Lbl_RTM_I1_Unt}, {w.Lbl_RTM_IN_Val, w.Lbl_RTM_IN_Unt},
                                     {w.Label14, w.Label17}, {w.Label15, w.Label18}, {w.Label23, w.Label25}, {w.Label24, w.Label26},
                                     {w.Label34, w.Label38}, {w.Label47, w.Label51}, {w.Label60, w.Label64}}
            For i As Integer = 0 To pairs.GetLength(0) - 1
                ' CType throws if the value label's parent is not a TableLayoutPanel, which fails
                ' the test as well.
                Dim table = CType(pairs(i, 0).Parent, TableLayoutPanel)
                Assert.Same(table, pairs(i, 1).Parent)
                ' Values sit in column 1, and each unit sits in column 2 of the same row of the
                ' same table.
                Assert.Equal(1, table.GetCellPosition(pairs(i, 0)).Column)
                Assert.Equal(New TableLayoutPanelCellPosition(2, table.GetCellPosition(pairs(i, 0)).Row), table.GetCellPosition(pairs(i, 1)))
            Next
            ' Going up three parents from a label leads through its table and tab page to a tab
            ' control, which places the readings, the totals and the info labels under different
            ' tab controls.
            Assert.Same(w.TabControl4, w.Lbl_RTM_V1RMS_Val.Parent.Parent.Parent)
            Assert.Same(w.TabControl5, w.Label34.Parent.Parent.Parent)
            Assert.Same(w.TabControl3, w.Lbl_Info_Dev_DevName_Val.Parent.Parent.Parent)
        End Using
    End Sub

    <Fact>
    Public Sub PollOfTheSampleDeviceFillsValuesAndUnits()
        Dim w As DisplayDKM409ProAT = AddDevice(main, 4, "Pump")
        w.UpdateValuesDKM409ProATNoCoeff(SampleReadings(w), False)
        ' Label16 has no unit partner. Its power factor shows three decimals and is the only
        ' unpaired entry.
        Assert.Equal({"230.5", "V", "399.8", "V", "125.43", "A", "79.9", "kW", "26.2", "kVAr", "84.1", "kVA", "0.950"},
                     {w.Lbl_RTM_V1RMS_Val.Text, w.Lbl_RTM_V1RMS_Unt.Text, w.Label4.Text, w.Label7.Text, w.Lbl_RTM_I1_Val.Text,
                      w.Lbl_RTM_I1_Unt.Text, w.Label14.Text, w.Label17.Text, w.Label15.Text, w.Label18.Text, w.Label60.Text,
                      w.Label64.Text, w.Label16.Text})
    End Sub

    <Fact>
    Public Sub FailedPollShowsBlankValues()
        Dim w As DisplayDKM409ProAT = AddDevice(main, 4, "Pump")
        w.UpdateValuesDKM409ProATNoCoeff(SampleReadings(w), False)
        w.NothingValueDKM409ProAT()
        ' The blanking puts "---" on unit labels (Lbl_RTM_I1_Unt, Label64) as well as on values.
        Assert.All({w.Lbl_RTM_V1RMS_Val, w.Lbl_RTM_I1_Unt, w.Label14, w.Label16, w.Label60, w.Label64}, Sub(l) Assert.Equal("---", l.Text))
    End Sub

    ''' <summary>
    ''' With ratio 1, raw 2305 is tenths of a volt and shows 230.5 V. Ratio 1000 drops the decimal
    ''' (2305). Ratio 5000 switches to kV (12050.0 V shows as 12.05). In the last row, 1234.5678 kV
    ''' is expected as 1234.5, cut rather than rounded.
    ''' </summary>
    <Theory>
    <InlineData(1, 2305, "230.5", "V")>
    <InlineData(1000, 23050, "2305", "V")>
    <InlineData(5000, 120500, "12.05", "kV")>
    <InlineData(20000, 12345678, "1234.5", "kV")>
    Public Sub VoltageScaleAndUnitFollowTheVoltageRatio(ByVal ratio As Integer, ByVal raw As Double, ByVal value As String, ByVal unit As String)
        Using w As New DisplayDKM409ProAT()
            w.voltRatio = ratio
            ' Slot 0 is V1 RMS, and the other 32 slots stay zero.
            Dim regs(32) As Double : regs(0) = raw
            w.UpdateValuesDKM409ProATNoCoeff(regs, False)
            Assert.Equal({value, unit}, {w.Lbl_RTM_V1RMS_Val.Text, w.Lbl_RTM_V1RMS_Unt.Text})
        End Using
    End Sub

    ''' <summary>
    ''' The raw value is thousandths of an ampere, and the ratio, not the reading, picks the
    ''' decimals. With ratio 500, both 1254.3 and 12.0 keep one decimal. With 5000, 123.456 shows
    ''' 123 and 0.005 shows 0. With 20000, 12345.678 A shows 12.34 kA.
    ''' </summary>
    <Theory>
    <InlineData(5, 1234, "1.234", "A")>
    <InlineData(40, 125430, "125.43", "A")>
    <InlineData(500, 1254300, "1254.3", "A")>
    <InlineData(500, 12000, "12.0", "A")>
    <InlineData(5000, 123456, "123", "A")>
    <InlineData(5000, 5, "0", "A")>
    <InlineData(20000, 12345678, "12.34", "kA")>
    Public Sub CurrentScaleAndUnitFollowTheCurrentRatio(ByVal ratio As Integer, ByVal raw As Double, ByVal value As String, ByVal unit As String)
        Using w As New DisplayDKM409ProAT()
            w.currRatio = ratio
            ' Slot 6 feeds the I1 labels.
            Dim regs(32) As Double : regs(6) = raw
            w.UpdateValuesDKM409ProATNoCoeff(regs, False)
            Assert.Equal({value, unit}, {w.Lbl_RTM_I1_Val.Text, w.Lbl_RTM_I1_Unt.Text})
        End Using
    End Sub

    ''' <summary>
    ''' The raw value is hundredths of a kilo unit. With ratio 4, 12345 shows 123.4. With 500 it
    ''' shows 123. From 5000 up, the unit turns to mega: 12.34567 shows as 12.34, 12.3 or 12 as the
    ''' ratio grows.
    ''' </summary>
    <Theory>
    <InlineData(4, 12345, "123.4", False)>
    <InlineData(500, 12345, "123", False)>
    <InlineData(5000, 1234567, "12.34", True)>
    <InlineData(50000, 1234567, "12.3", True)>
    <InlineData(200000, 1234567, "12", True)>
    Public Sub PowerScaleAndUnitFollowTheProductRatio(ByVal ratio As Double, ByVal raw As Double, ByVal value As String, ByVal mega As Boolean)
        Using w As New DisplayDKM409ProAT()
            w.actRatio = ratio
            ' Slots 10, 14 and 18 feed the active, reactive and apparent totals, so one raw value
            ' checks all three formats at once.
            Dim regs(32) As Double : regs(10) = raw : regs(14) = raw : regs(18) = raw
            w.UpdateValuesDKM409ProATNoCoeff(regs, False)
            Dim p As String = If(mega, "M", "k")
            Assert.Equal({value, p & "W", value, p & "VAr", value, p & "VA"},
                         {w.Label31.Text, w.Label35.Text, w.Label44.Text, w.Label48.Text, w.Label57.Text, w.Label61.Text})
        End Using
    End Sub

    <Fact>
    Public Sub RemoveDeviceEntryAsksAndRemovesTheDeviceEverywhere()
        Dim w As DisplayDKM409ProAT = AddDevice(main, 4, "Pump")
        RemoveEntry(main, Press(DialogResult.Yes))
        AssertRemovedEverywhere(main, w)
        ' Removal must also drop the device's key from toolDeviceMiniFormDict, which tracks
        ' whether it has a diagram tile.
        Assert.False(main.toolDeviceMiniFormDict.ContainsKey(w.ident))
    End Sub

    <Fact>
    Public Sub RecordEntryStartsAndStopsACsvRecord()
        Dim w As DisplayDKM409ProAT = AddDevice(main, 4, "Pump")
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        RecordEntry(main, Sub(dlg)
                              ' Interval index 0 is the one the assertion below expects as 10
                              ' seconds.
                              CType(dlg, RecordForm).cmbRecordInterval.SelectedIndex = 0
                              RecordTo(folder)(dlg)
                          End Sub)
        Assert.True(isBeingRecordedDKM409ProAT)
        Assert.Equal(TimeSpan.FromSeconds(10), recordIntervalDKM409ProAT)
        Assert.Equal("YES", w.Lbl_Info_Record_isRec_Val.Text)
        w.UpdateValuesDKM409ProATNoCoeff(SampleReadings(w), True)
        Dim csv As String = Directory.GetFiles(folder, "*.csv").Single()
        ' The file name ends with the day, month and year of lastRecordTimeDKM409ProAT, the last
        ' row's time.
        Assert.EndsWith("_" & lastRecordTimeDKM409ProAT.ToString("ddMMyyyy") & ".csv", csv)
        ' The file's first line is the window title in upper case.
        Assert.Equal("PUMP DKM-409PROAT", IO.File.ReadAllLines(csv)(0))
        Assert.EndsWith(";79.9 kW;26.2 kVAr;0.950 ;121.74;399.6 V;", IO.File.ReadAllLines(csv).Last())

        ' Answering Yes to the Record entry of a device that is already recording stops it.
        RecordEntry(main, Press(DialogResult.Yes))
        Assert.Equal("NO", w.Lbl_Info_Record_isRec_Val.Text)
        w.UpdateValuesDKM409ProATNoCoeff(SampleReadings(w), True)
        ' This poll passes True, but recording is off, so the file must still hold four lines.
        Assert.Equal(4, IO.File.ReadAllLines(csv).Length)
    End Sub
End Class
