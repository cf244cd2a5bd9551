''' <summary>
''' Window of one DK-40 device (type code 1): its connection and record state at the top and the
''' 33 readings of OKU_DK40 in ListView1, one row per slot in the decoder's order.
''' </summary>
Partial Public Class DisplayDK40
    Inherits System.Windows.Forms.Form

    Public isBeingRecorded As Boolean
    Public recordFileName As String
    Public recordFileNameTemp As String
    Public recordInterval As TimeSpan
    Public ident As Long

    ''' <summary>
    ''' The clock's ticks at construction become the ident that pairs the window with its lists,
    ''' menu entries and diagram tile.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ident = DateTime.Now.Ticks
    End Sub

    ''' <summary>
    ''' Takes a saved ident, so a loaded configuration keeps its keys.
    ''' </summary>
    Public Sub New(ident As Long)
        InitializeComponent()
        Me.ident = ident
    End Sub

    ''' <summary>
    ''' Shows every slot that OKU_DK40 fills (0 to 32), writes a record row when recording and
    ''' recordAllow, and hands the first five readings to the diagram tile. Nothing (a failed
    ''' decode) leaves the screen as it was. It never throws, since an exception here would leave
    ''' Tmr_Poll off for every device.
    ''' </summary>
    Public Sub Deger_Ata_DK40(ByVal addArr As Double(), ByVal recordAllow As Boolean)
        If IsNothing(addArr) Then Return
        Try
            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).SubItems(1).Text = FormatReading(addArr(i))
            Next
            If IsWritingToFile(recordAllow) Then WriteValuesToFile_2(addArr)
            ShowOnTile(ident, Label89.Text, ListView1)
        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDK40/Deger_Ata_DK40() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' True only when this window records and the caller allows a row now.
    ''' </summary>
    Private Function IsWritingToFile(ByVal recordAllow As Boolean) As Boolean
        Return isBeingRecorded And recordAllow
    End Function

    ''' <summary>
    ''' One row of the 33 slots, stamped with lastRecordTimeDK40, under a header of the captions.
    ''' </summary>
    Private Sub WriteValuesToFile_2(ByVal addArr() As Double)
        Dim captions = ListView1.Items.Cast(Of ListViewItem).Select(Function(item) item.Text)
        WriteRecordRow(recordFileName, recordFileNameTemp, lastRecordTimeDK40, String.Join(";", captions), addArr.Take(ListView1.Items.Count))
    End Sub

    Private Sub DisplayDK40_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseDeviceWindow(Me, ident, e)
    End Sub

    ' Handlers of the device's entries under Remove Device, Tools -> Record and the edit list.
    Public Sub SelectDevice_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A window restored hidden has no handle: Close would only dispose it, without FormClosing.
        If Not IsHandleCreated Then CreateHandle()
        Me.Close()
    End Sub

    Public Sub RecordDevice_Click(ByVal sender As Object, ByVal e As EventArgs)
        recordFunction()
    End Sub

    Public Sub EditDevice_Click(ByVal sender As Object, ByVal e As EventArgs)
        editDeviceFunction()
    End Sub

    ''' <summary>
    ''' The record menu entry is found by this window's title. Unchecked, it asks RecordForm for the
    ''' file and interval and starts recording; checked, it offers to stop.
    ''' </summary>
    Public Sub recordFunction()
        Try
            Dim deviceIndex As Integer = 0
            While MDIParent1.toolRecordDeviceList(deviceIndex).ToString <> Me.Text
                deviceIndex += 1
            End While
            If Not MDIParent1.toolRecordDeviceList(deviceIndex).Checked Then
                Dim recordForm As New RecordForm(deviceIndex)
                If recordForm.ShowDialog() = DialogResult.OK Then
                    recordInterval = StringToTimeSpan(recordForm.recordInterval)
                    recordIntervalDK40 = recordInterval
                    ' The first interval counts from this moment.
                    lastRecordTimeDK40 = DateTime.Now
                    recordFileName = recordForm.recordFileName
                    recordFileNameTemp = recordForm.recordFileNameTemp
                    ChcBxNo.Checked = False
                    ChcBxYes.Checked = True
                    Label99.Text = recordForm.recordInterval
                    MDIParent1.toolRecordDeviceList(deviceIndex).Checked = True
                    isBeingRecorded = True
                    isBeingRecordedDK40 = True
                End If
            ElseIf MessageBox.Show("Are you sure to stop the Recording " + MDIParent1.totalDeviceName(deviceIndex) + "?", "Stop Recording", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ChcBxYes.Checked = False
                ChcBxNo.Checked = True
                Label99.Text = "-"
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = False
                isBeingRecorded = False
            End If
        Catch ex As Exception
            If ExpMsgEnable Then MessageBox.Show("DisplayDK40/recordFunction() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Form1 in edit mode on this device; after OK the labels show the new settings.
    ''' </summary>
    Public Sub editDeviceFunction()
        Dim idx As Integer = EditDevice(Me, DK40UnitName)
        If idx < 0 Then Return
        Label94.Text = MDIParent1.totalCom(idx)
        Label96.Text = MDIParent1.totalScanInterval(idx)
        Label88.Text = MDIParent1.totalModBus(idx)
        Label89.Text = MDIParent1.totalDeviceName(idx)
    End Sub
End Class
