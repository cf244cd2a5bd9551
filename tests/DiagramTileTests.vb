Imports RAINBOW_MultiDev

''' <summary>
''' The diagram tiles on the shown main window: placed from the background's menu, driven by their
''' own menu and mouse, saved with a configuration and removed with their device.
''' </summary>
Public Class DiagramTileTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh main window.
    ''' </summary>
    Private ReadOnly m As MDIParent1 = ShowMain()
    ''' <summary>
    ''' Each test also gets a DK-40 window (device type 1). Its tile is still a
    ''' DisplayDKM409ProAT_MiniFrm.
    ''' </summary>
    Private ReadOnly win As DisplayDK40 = AddDevice(m, 1, "Pump")

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dropping the main window after each test keeps one test's tiles out of the next.
        DropMain()
    End Sub

    ' Opens a menu where the user right-clicks and picks one of its items.
    Private Shared Sub Pick(ByVal menu As ContextMenuStrip, ByVal owner As Control, ByVal at As Drawing.Point, ByVal item As ToolStripItem)
        ' Show comes first so the menu's opening handlers run before the item is clicked.
        menu.Show(owner, at)
        ' .NET's Show sets SourceControl; Mono sets it only on a real right click.
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.Invoke(menu, {owner})
        ' The click is raised directly on the item rather than through the mouse, so it works
        ' without a real pointer.
        Raise(item, "OnClick", EventArgs.Empty)
        menu.Close()
    End Sub

    ' Where a tile lands for a menu opened at the main window's point: just above it, in the MDI area.
    Private Function DiagramPoint(ByVal at As Drawing.Point) As Drawing.Point
        ' The point is carried from the main window's client area through screen coordinates into
        ' the MdiClient, because the tiles live inside the MDI area.
        Dim pt As Drawing.Point = m.Controls.OfType(Of MdiClient).First().PointToClient(m.PointToScreen(at))
        Return New Drawing.Point(pt.X, pt.Y - 20)
    End Function

    Private Function PlaceTile(ByVal at As Drawing.Point) As DisplayDKM409ProAT_MiniFrm
        Pick(m.ContextMenuStrip2, m, at, m.CihazEkleToolStripMenuItem.DropDownItems(0))
        ' Single throws unless exactly one tile exists, so this also checks that the pick made one
        ' tile.
        Return Tiles(m).Single()
    End Function

    Private Sub Mouse(ByVal tile As Form, ByVal method As String, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        ' The mouse event is sent with a click count of 1 and no wheel delta.
        Raise(tile, method, New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    <Fact>
    Public Sub PlacingMakesATileAtTheClickThatShowsThePolledValues()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        Assert.Equal(DiagramPoint(New Drawing.Point(300, 200)), tile.Location)
        ' The tile's Tag holds its device's ident, which links the two.
        Assert.Equal(win.ident, tile.Tag)
        ' Once placed, the device's entry under CihazEkle is hidden, so the same device cannot get
        ' two tiles.
        Assert.False(m.CihazEkleToolStripMenuItem.DropDownItems(0).Available)
        Dim values(32) As Double
        values(0) = 230.5
        win.Deger_Ata_DK40(values, False)
        ' The value line is the second-to-last control on the tile. 230.5 in slot 0 shows as
        ' "Register 0: 230.50".
        Assert.Equal({"Pump", "Register 0: 230.50"}, {tile.Label1.Text, tile.Controls(tile.Controls.Count - 2).Text})
    End Sub

    <Fact>
    Public Sub ALeftClickHidesAndShowsTheDeviceWindowARightClickDoesNot()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        ' A right click is left to the context menu and must not toggle the window.
        Mouse(tile, "OnMouseClick", MouseButtons.Right, 5, 5)
        Assert.True(win.Visible)
        Mouse(tile, "OnMouseClick", MouseButtons.Left, 5, 5)
        Assert.False(win.Visible)
        Mouse(tile, "OnMouseClick", MouseButtons.Left, 5, 5)
        Assert.True(win.Visible)
    End Sub

    <Fact>
    Public Sub InMoveModeADragMovesTheTileWithoutTogglingTheWindow()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        Dim start As Drawing.Point = tile.Location
        Mouse(tile, "OnMouseDown", MouseButtons.Left, 10, 10)
        Mouse(tile, "OnMouseMove", MouseButtons.Left, 40, 30)
        ' Outside move mode, a drag leaves the tile where it is.
        Assert.Equal(start, tile.Location)
        Pick(m.ContextMenuStrip3, tile, New Drawing.Point(5, 5), m.CihazınYeriniDeğiştirToolStripMenuItem)
        Mouse(tile, "OnMouseDown", MouseButtons.Left, 10, 10)
        Mouse(tile, "OnMouseMove", MouseButtons.Left, 40, 30)
        ' The click after the drag must not toggle the window while in move mode.
        Mouse(tile, "OnMouseClick", MouseButtons.Left, 40, 30)
        Mouse(tile, "OnMouseUp", MouseButtons.Left, 40, 30)
        ' The drag from (10,10) to (40,30) moves the tile by (30,20).
        Assert.Equal(New Drawing.Point(start.X + 30, start.Y + 20), tile.Location)
        Assert.True(win.Visible)
        ' Mouse up ends move mode for this device.
        Assert.False(m.toolMiniFormDragDict(win.ident))
    End Sub

    <Fact>
    Public Sub CihazıBurayaTaşıMovesTheTileInMoveModeToTheClick()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        m.ContextMenuStrip2.Show(m, New Drawing.Point(500, 300))
        ' CihazıBurayaTaşı stays disabled until a tile is in move mode.
        Assert.False(m.CihazıBurayaTaşıToolStripMenuItem.Enabled)
        m.ContextMenuStrip2.Close()
        Pick(m.ContextMenuStrip3, tile, New Drawing.Point(5, 5), m.CihazınYeriniDeğiştirToolStripMenuItem)
        m.ContextMenuStrip2.Show(m, New Drawing.Point(500, 300))
        Assert.True(m.CihazıBurayaTaşıToolStripMenuItem.Enabled)
        Raise(m.CihazıBurayaTaşıToolStripMenuItem, "OnClick", EventArgs.Empty)
        m.ContextMenuStrip2.Close()
        ' The tile lands at the click point, and then move mode ends.
        Assert.Equal(DiagramPoint(New Drawing.Point(500, 300)), tile.Location)
        Assert.False(m.toolMiniFormDragDict(win.ident))
    End Sub

    <Fact>
    Public Sub CihazıKaldırRemovesTheTileAndOffersTheDeviceAgain()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        Pick(m.ContextMenuStrip3, tile, New Drawing.Point(5, 5), m.CihazıKaldırToolStripMenuItem)
        Assert.True(tile.IsDisposed)
        ' Removing the tile offers the device again in the placing menu.
        Assert.True(m.CihazEkleToolStripMenuItem.DropDownItems(0).Available)
        Assert.False(m.toolDeviceMiniFormDict(win.ident))
    End Sub

    <Fact>
    Public Sub ShowAllValuesBringsUpTheDeviceWindow()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        win.Visible = False
        Pick(m.ContextMenuStrip3, tile, New Drawing.Point(5, 5), m.ShowAllValuesToolStripMenuItem)
        Assert.True(win.Visible)
    End Sub

    <Fact>
    Public Sub ASavedConfigurationBringsTheTileBackWhereItWas()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        tile.Location = New Drawing.Point(123, 45)
        Dim cfg As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".cfg")
        ' The save asks for a file and then shows a message, which OK dismisses.
        WithDialogs(Sub() m.SaveToolStripMenuItem1.PerformClick(), PickFile(cfg), Press(DialogResult.OK))
        WithDialogs(Sub() m.LoadToolStripMenuItem1.PerformClick(), PickFile(cfg))
        File.Delete(cfg)
        Dim back As DisplayDKM409ProAT_MiniFrm = Tiles(m).Single()
        Assert.NotSame(tile, back)
        ' The loaded tile is a new form, but it carries the same ident and the same position.
        Assert.Equal({win.ident, 123L, 45L}, {CLng(back.Tag), CLng(back.Left), CLng(back.Top)})
        Assert.Equal("Pump", back.Label1.Text)
        Assert.False(m.CihazEkleToolStripMenuItem.DropDownItems(0).Available)
    End Sub

    <Fact>
    Public Sub RemovingTheDeviceRemovesItsTile()
        Dim tile As DisplayDKM409ProAT_MiniFrm = PlaceTile(New Drawing.Point(300, 200))
        ' Removing the device through its Remove entry and answering Yes must dispose its tile
        ' too.
        WithDialogs(Sub() m.RemoveDeviceToolStripMenuItem.DropDownItems(0).PerformClick(), Press(DialogResult.Yes))
        Assert.True(tile.IsDisposed)
        Assert.Empty(Tiles(m))
        Assert.Empty(m.toolDeviceMiniFormDict)
    End Sub
End Class
