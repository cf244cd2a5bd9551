' A modal dialog for adding or editing one serial Modbus device entry that is stored in parallel
' arrays on MDIParent1. Form1_Load fills the controls for add, edit or new mode. In edit mode it
' also snapshots the control values into the temp fields. btnOK_Click stops polling, closes the
' shared port and, when editing, blanks the device's slot so the duplicate-address check in
' GetAllValues skips it. It then validates, and either returns DialogResult.OK or restores the
' snapshot and restarts polling. The radio and COM-port handlers keep the baud-rate and interval
' boxes consistent with the connection type and with ports already in use.
Imports System.IO.Ports
Public Class Form1
    ''' <summary>
    ''' Edit-mode snapshot, filled in Form1_Load and written back into the MDIParent1 arrays at
    ''' editIndex only when validation fails.
    ''' </summary>
    Dim tempSelectedDevType As Integer
    Dim tempSelectedModBus As Integer
    Dim tempDeviceName As String
    Dim tempScanInterval As Integer
    Dim tempSelectedPort As String
    Dim tempSelectedBaudRateIdx As Integer
    Dim slcDeviceTypeValue As Integer = 0

    Private ReadOnly dictBelbeNixDev As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String) From {
       {3, "EC-30"},
       {1, "EC-40"}
   }

    Private ReadOnly dictNorbetecDev As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String) From {
   {0, "DKM-409"},
   {1, "DK-40"},
   {2, "DKG-509"},
   {3, "DK-30"},
   {4, "409Pro-AT"}
}

    ''' <summary>
    ''' On success the poll timer is left stopped and the port left closed here; it is only
    ''' re-enabled on the failure paths below.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Polling is halted before the port is closed so the timer does not touch the port while
        ' the device set is changing.
        If MDIParent1.Tmr_Poll.Enabled = True Then
            MDIParent1.Tmr_Poll.Enabled = False
        End If
        Try
            If MDIParent1.MBSerPort.IsOpen Then
                MDIParent1.MBSerPort.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' The slot being edited is cleared before validation, so GetAllValues does not report the
        ' device's own address on its own port as a clash.
        If MDIParent1.editDeviceFormControl Then
            MDIParent1.totalDeviceType(MDIParent1.editIndex) = 0
            MDIParent1.totalModBus(MDIParent1.editIndex) = 0
            MDIParent1.totalDeviceName(MDIParent1.editIndex) = Nothing
            MDIParent1.totalScanInterval(MDIParent1.editIndex) = 0
            MDIParent1.totalCom(MDIParent1.editIndex) = Nothing
            MDIParent1.totalBaudRate(MDIParent1.editIndex) = 0
        End If


        If GetAllValues() Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            If Not MDIParent1.editDeviceFormControl Then
                ' form1Counter only advances for new devices. It feeds the default "Device_N" name
                ' built in Form1_Load.
                form1Counter += 1
            End If
        Else
            If MDIParent1.editDeviceFormControl Then '-----> back to original value
                MDIParent1.totalDeviceType(MDIParent1.editIndex) = tempSelectedDevType
                MDIParent1.totalModBus(MDIParent1.editIndex) = tempSelectedModBus
                MDIParent1.totalDeviceName(MDIParent1.editIndex) = tempDeviceName
                MDIParent1.totalScanInterval(MDIParent1.editIndex) = tempScanInterval
                MDIParent1.totalCom(MDIParent1.editIndex) = tempSelectedPort
                MDIParent1.totalBaudRate(MDIParent1.editIndex) = tempSelectedBaudRateIdx
                ' Polling is restarted only if at least one child form exists to poll.
                If MDIParent1.m_ChildFormNumber >= 1 Then
                    MDIParent1.Tmr_Poll.Enabled = True
                End If
            Else
                '// no changes
                If MDIParent1.m_ChildFormNumber >= 1 Then
                    MDIParent1.Tmr_Poll.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeComponentLanguage()

        ComboBox_SlcDevice.Items.Clear()
        ' Reads DeviceListDict by keys 0 to Count-1, so those keys must be contiguous from 0. The
        ' combo index then equals the key.
        For Idx As Integer = 0 To DeviceListDict.Count - 1
            ComboBox_SlcDevice.Items.Add(DeviceListDict(Idx))
        Next


        ' Add mode restores pending values held on MDIParent1. tempPort and tempBaudRate are
        ' indexes into the freshly loaded port list and the baud list.
        If MDIParent1.addDeviceFormControl Then
            RadioBtn_SerialPort.Checked = True
            ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(MDIParent1.tempSlcDevice, My.Settings.SoftOwner)
            NumericUpDown1.Value = MDIParent1.tempModBus
            TextBox_ConnName.Text = MDIParent1.tempDeviceName
            ComboBox1_Interval.SelectedIndex = MDIParent1.tempScanInterval
            ' Once any child form exists, the scan interval is shared and cannot be changed here.
            If MDIParent1.m_ChildFormNumber <> 0 Then
                ComboBox1_Interval.Enabled = False
            End If
            ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames()
            ComboBox_Comport.SelectedIndex = MDIParent1.tempPort
            ComboBox_BaudRate.SelectedIndex = MDIParent1.tempBaudRate
        ElseIf MDIParent1.editDeviceFormControl Then
            ' Captures whatever the controls hold at load time. The interval is stored as the
            ' selected item rather than its index.
            tempSelectedDevType = FindValue_SlcDevice(ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
            tempSelectedModBus = NumericUpDown1.Value
            tempDeviceName = TextBox_ConnName.Text
            tempScanInterval = ComboBox1_Interval.SelectedItem
            tempSelectedPort = ComboBox_Comport.SelectedItem
            tempSelectedBaudRateIdx = ComboBox_BaudRate.SelectedIndex
        Else
            ComboBox_Comport.DataSource = Nothing
            ' For example, with form1Counter at 2 the default name becomes the translated word for
            ' Device followed by "_2".
            TextBox_ConnName.Text = languageDict("Device") & "_" & form1Counter
            If MDIParent1.m_ChildFormNumber = 0 Then
                ComboBox1_Interval.Enabled = True
                ' For the first device, interval index 1 is the default. Later devices inherit the
                ' stored scanIntSerial index and the box is locked.
                ComboBox1_Interval.SelectedIndex = 1
            Else
                ComboBox1_Interval.Enabled = False
                ComboBox1_Interval.SelectedIndex = scanIntSerial
            End If
            ' Index 4 is the default device entry. Setting it before the serial radio means the
            ' CheckedChanged handler sees this device when choosing the baud lock.
            ComboBox_SlcDevice.SelectedIndex = 4
            RadioBtn_SerialPort.Checked = True
            myComboboxControl()
        End If
    End Sub
    ''' <summary>
    ''' Runs on both check and uncheck, so choosing Network also passes through here once.
    ''' </summary>
    Private Sub RadioBtn_SerialPort_CheckedChanged(sender As Object, e As EventArgs) Handles RadioBtn_SerialPort.CheckedChanged
        ComboBox_Comport.Enabled = True
        ' Device indexes 0 and 1 are forced to baud index 4 and locked. Other devices get index 4
        ' as an editable default.
        If ComboBox_SlcDevice.SelectedIndex = 0 Or ComboBox_SlcDevice.SelectedIndex = 1 Then
            ComboBox_BaudRate.SelectedIndex = 4
            ComboBox_BaudRate.Enabled = False
        Else
            ComboBox_BaudRate.SelectedIndex = 4
        End If
        ' Network (the only one that enables the IP box) clears and locks the interval: it comes
        ' back as Form1_Load (or, in edit, the caller) sets it.
        If TextBox_IP.Enabled Then
            ' Worked cases: editing with one child form enables the box (1 = 1). Adding with one
            ' child form disables it (1 ≠ 0). With no child forms it selects index 1, otherwise
            ' scanIntSerial.
            ComboBox1_Interval.Enabled = (MDIParent1.m_ChildFormNumber = If(MDIParent1.editDeviceFormControl, 1, 0))
            ComboBox1_Interval.SelectedIndex = If(MDIParent1.m_ChildFormNumber = 0, 1, scanIntSerial)
        End If
        TextBox_IP.Enabled = False
        TextBox_IP.Clear()
        TextBox_ModbusPort.Enabled = False
        TextBox_ModbusPort.Clear()
        ' Runs after the IP fields are cleared so that a COM port already shared with another
        ' device can override the baud choice made above.
        myComboboxControl()
    End Sub
    Private Sub RadioBtn_Network_CheckedChanged(sender As Object, e As EventArgs) Handles RadioBtn_Network.CheckedChanged
        TextBox_IP.Enabled = True
        TextBox_ModbusPort.Enabled = True
        ' 502 is the standard Modbus TCP port.
        TextBox_ModbusPort.Text = 502
        ComboBox_Comport.Enabled = False
        ' Clearing the COM selection fires ComboBox_Comport_SelectedIndexChanged, which may
        ' re-enable or re-lock the baud box before it is disabled on the next line.
        ComboBox_Comport.SelectedIndex = -1
        ComboBox_BaudRate.Enabled = False
        ComboBox_BaudRate.SelectedIndex = -1
        ComboBox1_Interval.Enabled = False
        ComboBox1_Interval.SelectedIndex = -1
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Declared without a return type, so it returns Object. checkComplt climbs one stage per
    ''' passed check (1 device, 2 name, 3 port, 4 baud, 5 interval), and any failure returns False
    ''' at once after a message.
    ''' </summary>
    Public Function GetAllValues()
        Dim checkComplt = 0
        If ComboBox_SlcDevice.SelectedIndex = -1 Or ComboBox_SlcDevice.SelectedItem = "" Then
            MessageBox.Show("Please select the device", "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.None)
            Return False
        Else
            checkComplt = 1
        End If
        If checkComplt = 1 Then
            ' Rejects a device whose COM port and Modbus address both match an existing entry. The
            ' same address on a different port passes.
            For idx = 0 To MDIParent1.totalModBus.Count - 1
                Try
                    If MDIParent1.totalCom(idx) = ComboBox_Comport.SelectedItem Then
                        If MDIParent1.totalModBus(idx) = NumericUpDown1.Value Then
                            MessageBox.Show("Change Modbus Address, " & NumericUpDown1.Value & " is being used by another device!", "RAINBOW+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                End Try
            Next
        End If
        If TextBox_ConnName.Text <> Nothing And checkComplt = 1 Then
            checkComplt = 2
        ElseIf TextBox_ConnName.Text = Nothing And checkComplt = 1 Then
            MessageBox.Show("Please Enter the Device Name!", "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' If neither radio is checked, no branch reaches 5 and the function ends without Return,
        ' yielding Nothing, which the If in btnOK_Click treats as False.
        If checkComplt = 2 And RadioBtn_SerialPort.Checked = True Then
            If ComboBox_Comport.SelectedIndex <> -1 Then
                checkComplt = 3
            Else
                MessageBox.Show("Please Select Com-Port!", "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If checkComplt = 3 And ComboBox_BaudRate.SelectedIndex <> -1 Then
                checkComplt = 4
            ElseIf checkComplt = 3 And ComboBox_BaudRate.SelectedIndex = -1 Then
                MessageBox.Show("Please Select BaudRate!", "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            ' For example, Text "1000" passes and stores its index in scanIntSerial for later
            ' devices. "0" or "abc" are rejected.
            If checkComplt = 4 And IsNumeric(ComboBox1_Interval.Text) And Val(ComboBox1_Interval.Text) > 0 Then
                scanIntSerial = ComboBox1_Interval.SelectedIndex
                checkComplt = 5
            ElseIf checkComplt = 4 And IsNumeric(ComboBox1_Interval.Text) And Val(ComboBox1_Interval.Text) <= 0 Then
                MsgBox("please enter positive number for Scan Interval")
                Return False
            ElseIf checkComplt = 4 And Not IsNumeric(ComboBox1_Interval.Text) Then
                MsgBox("please enter positive number for Scan Interval")
                Return False
            End If
        ElseIf checkComplt = 2 And RadioBtn_Network.Checked = True Then
            Return False
        End If
        'checkComplt = 5 (mean all data have been input correctly)
        If checkComplt = 5 Then
            Return True
        End If

    End Function
    Private Sub ComboBox_Comport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Comport.SelectedIndexChanged
        '-------for Baudrate linked to Comport selection (avoid user to input a different baudrate for the same COM port-------
        If MDIParent1.arrayComPort.Contains(ComboBox_Comport.SelectedItem) Then
            Dim portIdx As Integer = 0
            While (MDIParent1.arrayComPort(portIdx) <> ComboBox_Comport.SelectedItem)
                portIdx = portIdx + 1
            End While
            ComboBox_BaudRate.SelectedIndex = MDIParent1.arrayBaudRate(portIdx)
            ComboBox_BaudRate.Enabled = False
        ElseIf ComboBox_SlcDevice.SelectedIndex = 0 Or ComboBox_SlcDevice.SelectedIndex = 1 Then
            ComboBox_BaudRate.SelectedIndex = 4
            ComboBox_BaudRate.Enabled = False
        Else
            ComboBox_BaudRate.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Applies the same baud rules as ComboBox_Comport_SelectedIndexChanged, so they can run
    ''' without a selection change event.
    ''' </summary>
    Private Sub myComboboxControl()
        If MDIParent1.arrayComPort.Contains(ComboBox_Comport.SelectedItem) Then
            Dim portIdx As Integer = 0
            While (MDIParent1.arrayComPort(portIdx) <> ComboBox_Comport.SelectedItem)
                portIdx = portIdx + 1
            End While
            ComboBox_BaudRate.SelectedIndex = MDIParent1.arrayBaudRate(portIdx)
            ComboBox_BaudRate.Enabled = False
        ElseIf ComboBox_SlcDevice.SelectedIndex = 0 Or ComboBox_SlcDevice.SelectedIndex = 1 Then
            ComboBox_BaudRate.SelectedIndex = 4
            ComboBox_BaudRate.Enabled = False
        Else
            ComboBox_BaudRate.Enabled = True
        End If
    End Sub
    Private Sub ComboBox_Comport_Click(sender As Object, e As EventArgs) Handles ComboBox_Comport.Click
        ' Re-binding on every click picks up ports plugged in since load, but it also resets the
        ' current selection to the new list's first entry.
        ComboBox_Comport.DataSource = IO.Ports.SerialPort.GetPortNames()
    End Sub
    Private Sub ChangeComponentLanguage()
        ' A missing key throws on the first absent lookup, so every later label keeps its designer
        ' text. The error is shown only when ExpMsgEnable is set.
        Try
            Me.Text = languageDict("Form1Str3")
            Label_SlctDevice.Text = languageDict("SelectDevice")
            Label_ConnName.Text = languageDict("Form1Str1")
            Label_ConnType.Text = languageDict("ConnectionType")
            Label_ComPort.Text = languageDict("ComPort")
            Label_DeviceAdr.Text = languageDict("Form1Str2")
            Label1_Interval.Text = languageDict("ScanInterval")
            Label_IP.Text = languageDict("IPAddress")
            Label_ModbusPort.Text = languageDict("ModbusPort")
            RadioBtn_SerialPort.Text = languageDict("SerialPort")
            btnOK.Text = languageDict("OK")
            btnCancel.Text = languageDict("Cancel")
        Catch ex As Exception
            If ExpMsgEnable = True Then
                MessageBox.Show("Form1/ChangeComponentLanguage()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If
        End Try
    End Sub

End Class
