' A device window's menu handlers, with lookups that turn numeric alarm and status codes into
' text. Editing finds this window's slot in MDIParent1's per-device arrays by matching its title
' against the edit list. It then loads a Form1 dialog from those arrays. On OK it halts polling,
' writes the values back, and refreshes the title, the labels and all three menu entries. Both the
' success and error paths clear the edit flag, reset editIndex to 0 and re-enable polling.
Partial Public Class DisplayDK30
    Inherits System.Windows.Forms.Form

#Region "Public Functions"

    ' Handlers of the device's entries under Remove Device, Tools -> Record and the edit list.
    ' Closing runs DisplayDK30_FormClosing, which asks and removes the device everywhere.
    Public Sub ToolDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A window restored hidden has no handle: Close would only dispose it, without FormClosing.
        If Not IsHandleCreated Then CreateHandle()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recording itself is done in recordFunction.
    ''' </summary>
    Public Sub ToolRecordDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        recordFunction()
    End Sub

    Public Sub ToolEditDeviceClick(ByVal sender As Object, ByVal e As EventArgs)
        editDeviceFunction()
    End Sub

    ''' <summary>
    ''' editDeviceFormControl stays True while the dialog is open, and both exit paths set it back
    ''' to False.
    ''' </summary>
    Public Sub editDeviceFunction()
        Try
            MDIParent1.editDeviceFormControl = True

            ' A linear scan that counts on editIndex starting at 0, which both exit paths restore.
            ' With entries "A DK30" and "B DK30" and the title "B DK30", it stops at 1. If no
            ' entry matches, the index runs past the end and the Catch below handles it.
            While (MDIParent1.toolEditDeviceList(MDIParent1.editIndex).ToString <> Me.Text)
                MDIParent1.editIndex = MDIParent1.editIndex + 1
            End While

            Dim parForm As New Form1
            parForm.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(MDIParent1.totalDeviceType(MDIParent1.editIndex), My.Settings.SoftOwner)
            parForm.ComboBox_SlcDevice.Enabled = False
            parForm.NumericUpDown1.Value = CInt(MDIParent1.totalModBus(MDIParent1.editIndex))
            parForm.TextBox_ConnName.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)
            parForm.ComboBox1_Interval.SelectedItem = MDIParent1.totalScanInterval(MDIParent1.editIndex).ToString
            ' The scan interval can be changed only when m_ChildFormNumber is 1.
            If MDIParent1.m_ChildFormNumber <> 1 Then
                parForm.ComboBox1_Interval.Enabled = False
            End If
            parForm.RadioBtn_SerialPort.Checked = True
            parForm.ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames()
            parForm.ComboBox_Comport.SelectedItem = MDIParent1.totalCom(MDIParent1.editIndex)
            parForm.ComboBox_BaudRate.SelectedIndex = MDIParent1.totalBaudRate(MDIParent1.editIndex)

            Dim resultForm As DialogResult = parForm.ShowDialog()
            If resultForm = DialogResult.OK Then
                ' Polling is stopped before the shared arrays change, and it is turned back on
                ' below whatever the dialog returns.
                If MDIParent1.Tmr_Poll.Enabled Then
                    MDIParent1.Tmr_Poll.Enabled = False
                End If
                MDIParent1.totalDeviceType(MDIParent1.editIndex) = FindValue_SlcDevice(parForm.ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
                MDIParent1.totalModBus(MDIParent1.editIndex) = Convert.ToByte(parForm.NumericUpDown1.Value)
                MDIParent1.totalDeviceName(MDIParent1.editIndex) = parForm.TextBox_ConnName.Text
                MDIParent1.totalScanInterval(MDIParent1.editIndex) = CInt(parForm.ComboBox1_Interval.SelectedItem)
                MDIParent1.totalCom(MDIParent1.editIndex) = CStr(parForm.ComboBox_Comport.SelectedItem)
                MDIParent1.totalBaudRate(MDIParent1.editIndex) = parForm.ComboBox_BaudRate.SelectedIndex

                Me.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex) & " " & DK30UnitName
                Me.Lbl_Info_Conn_ComPort_Val.Text = MDIParent1.totalCom(MDIParent1.editIndex)
                Me.Lbl_Info_Conn_ScanInt_Val.Text = CStr(MDIParent1.totalScanInterval(MDIParent1.editIndex))
                Me.Lbl_Info_Dev_ModBusAdd_Val.Text = CStr(MDIParent1.totalModBus(MDIParent1.editIndex))
                Me.Lbl_Info_Dev_DevName_Val.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)
                MDIParent1.toolEditDeviceList(MDIParent1.editIndex).Text = Me.Text
                MDIParent1.toolRecordDeviceList(MDIParent1.editIndex).Text = Me.Text
                MDIParent1.toolDeviceList(MDIParent1.editIndex).Text = Me.Text
            End If
            parForm.Dispose()

            MDIParent1.editDeviceFormControl = False
            MDIParent1.editIndex = 0
            If MDIParent1.Tmr_Poll.Enabled = False Then
                MDIParent1.Tmr_Poll.Enabled = True
            End If
        Catch ex As Exception
            MDIParent1.editDeviceFormControl = False
            MDIParent1.editIndex = 0
            ' The timer is re-enabled unconditionally here, even if it was off before the edit.
            MDIParent1.Tmr_Poll.Enabled = True
            If ExpMsgEnable Then
                MessageBox.Show("editDeviceFunction() --> " & vbNewLine & ex.Message, "Rainbow+",
                   MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A value of 0 means no alarm. Other values go through CInt, which rounds half to even (2.5
    ''' gives 2). A code not in dictAlarmDK30 makes Item throw, which yields "---".
    ''' </summary>
    Private Function CurrentDK30Alarm(alarmValue As Double) As String
        Dim alarmText = ""
        If alarmValue = 0 Then
            alarmText = "---"
        Else
            Try
                alarmText = dictAlarmDK30.Item(CInt(alarmValue))
            Catch ex As Exception
                alarmText = "---"
                If ExpMsgEnable Then
                    MessageBox.Show("CurrentDK30Alarm() -->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try

        End If
        Return alarmText

    End Function

    ''' <summary>
    ''' Unlike the alarm lookup, 0 is not special-cased and is looked up like any code. A missing
    ''' key falls back to "---".
    ''' </summary>
    Private Function CurrentDK30Sta(staValue As Double) As String
        Dim staText = ""
        Try
            staText = dictMotorStaDK30.Item(CInt(staValue))
        Catch ex As Exception
            staText = "---"
            If ExpMsgEnable Then
                MessageBox.Show("CurrentDK30Sta() -->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        Return staText
    End Function
#End Region

End Class
