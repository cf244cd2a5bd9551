''' <summary>
''' Diagram tile of a device: its name and five live values, each with caption and unit. Its Tag
''' is the device window's ident. MDIParent1 places, moves, saves and disposes it, and handles its
''' mouse, which the labels hand on to the tile.
''' </summary>
Public Class DisplayDKM409ProAT_MiniFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private ReadOnly valueLabels(4) As System.Windows.Forms.Label

    Public Sub New()
        ' No caption: a tile moves only in move mode (a drag or "Cihazı Buraya Taşı").
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(170, 114)
        Label1 = New System.Windows.Forms.Label With {.Dock = DockStyle.Top, .Height = 20, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(Me.Font, FontStyle.Bold)}
        For i As Integer = 4 To 0 Step -1
            valueLabels(i) = New System.Windows.Forms.Label With {.Dock = DockStyle.Top, .Height = 18, .Padding = New Padding(4, 0, 0, 0)}
            Me.Controls.Add(valueLabels(i))
        Next
        Me.Controls.Add(Label1)
        For Each lbl As System.Windows.Forms.Label In Me.Controls
            AddHandler lbl.MouseDown, Sub(s, e) OnMouseDown(ToTile(s, e))
            AddHandler lbl.MouseMove, Sub(s, e) OnMouseMove(ToTile(s, e))
            AddHandler lbl.MouseUp, Sub(s, e) OnMouseUp(ToTile(s, e))
            AddHandler lbl.MouseClick, Sub(s, e) OnMouseClick(ToTile(s, e))
        Next
    End Sub

    ' The same mouse event in the tile's own coordinates.
    Private Function ToTile(ByVal lbl As Object, ByVal e As MouseEventArgs) As MouseEventArgs
        Dim pt As Point = PointToClient(CType(lbl, Control).PointToScreen(e.Location))
        Return New MouseEventArgs(e.Button, e.Clicks, pt.X, pt.Y, e.Delta)
    End Function

    Public Sub ShowOnlineValues(ByVal devName As String, ByVal val1 As String, ByVal val2 As String, ByVal val3 As String, ByVal val4 As String, ByVal val5 As String,
                                ByVal unit1 As String, ByVal unit2 As String, ByVal unit3 As String, ByVal unit4 As String, ByVal unit5 As String)
        ShowOnlineValuesWithLabel(devName, val1, val2, val3, val4, val5, unit1, unit2, unit3, unit4, unit5, "", "", "", "", "")
    End Sub

    Public Sub ShowOnlineValuesWithLabel(ByVal devName As String, ByVal val1 As String, ByVal val2 As String, ByVal val3 As String, ByVal val4 As String, ByVal val5 As String,
                                         ByVal unit1 As String, ByVal unit2 As String, ByVal unit3 As String, ByVal unit4 As String, ByVal unit5 As String,
                                         ByVal caption1 As String, ByVal caption2 As String, ByVal caption3 As String, ByVal caption4 As String, ByVal caption5 As String)
        Dim values() As String = {val1, val2, val3, val4, val5}
        Dim units() As String = {unit1, unit2, unit3, unit4, unit5}
        Dim captions() As String = {caption1, caption2, caption3, caption4, caption5}
        Label1.Text = devName
        For i As Integer = 0 To 4
            valueLabels(i).Text = (If(captions(i) = "", "", captions(i) & ": ") & values(i) & " " & units(i)).Trim()
        Next
    End Sub
End Class
