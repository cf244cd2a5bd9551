' Turns raw register readings of one metering device into display text and keeps that device's
' connection settings editable. UpdateValuesDKM409ProATNoCoeff passes each register through a
' FindValueDisplay* helper, which picks a divisor, decimal count and digit cut from the ratio
' band, truncates with ArrangeInputValueWithDotPos and pads with CheckStrValueIsValid. Each value
' and unit pair fills the labels and a 30-slot array that may be written to file, and a few of the
' filled labels are then forwarded to the matching mini form. editDeviceFunction edits the
' parallel settings arrays on MDIParent1 at the shared editIndex and pauses the poll timer while
' the dialog result is saved.
Imports System.IO.Ports

Partial Public Class DisplayDKM409ProAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds this window's slot by matching its title against the edit menu, then fills a Form1
    ''' dialog from the parallel arrays at that slot and writes the edited values back on OK.
    ''' </summary>
    Sub editDeviceFunction()
        Try
            ' Raised for the whole edit and lowered again both on the normal path and in the
            ' catch, so it never stays set after an error.
            MDIParent1.editDeviceFormControl = True
            ' The search starts from the current editIndex, which the end of this method resets to
            ' 0. The window title must equal an entry of toolEditDeviceList, otherwise the index
            ' runs past the end and the catch resets it.
            While (MDIParent1.toolEditDeviceList(MDIParent1.editIndex).ToString <> Me.Text)
                MDIParent1.editIndex = MDIParent1.editIndex + 1
            End While
            ' Every field of the dialog is preloaded from the same editIndex slot, so all parallel
            ' arrays must stay aligned with the menu lists.
            Dim editDeviceForm = New Form1
            ' The stored device type is turned into a combo index through SoftOwner, and turned
            ' back with FindValue_SlcDevice on OK, so the type makes a round trip even though the
            ' combo is locked.
            editDeviceForm.ComboBox_SlcDevice.SelectedIndex = FindSlctCmbBx_SlcDevice(MDIParent1.totalDeviceType(MDIParent1.editIndex), My.Settings.SoftOwner)
            editDeviceForm.ComboBox_SlcDevice.Enabled = False
            editDeviceForm.NumericUpDown1.Value = MDIParent1.totalModBus(MDIParent1.editIndex)
            editDeviceForm.TextBox_ConnName.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)
            ' The interval combo is matched by its string form, so the stored number must equal
            ' one of the listed items for a selection to appear.
            editDeviceForm.ComboBox1_Interval.SelectedItem = MDIParent1.totalScanInterval(MDIParent1.editIndex).ToString
            ' The scan interval can only be changed when m_ChildFormNumber is 1; otherwise the
            ' preloaded value is kept and written back unchanged.
            If MDIParent1.m_ChildFormNumber <> 1 Then editDeviceForm.ComboBox1_Interval.Enabled = False
            editDeviceForm.RadioBtn_SerialPort.Checked = True
            ' The port list is the set of ports present right now, and the saved port is selected
            ' from it by value.
            editDeviceForm.ComboBox_Comport.DataSource = SerialPort.GetPortNames()
            editDeviceForm.ComboBox_Comport.SelectedItem = MDIParent1.totalCom(MDIParent1.editIndex)
            ' Baud rate is stored as the combo index, not as a rate, and is read back the same
            ' way.
            editDeviceForm.ComboBox_BaudRate.SelectedIndex = MDIParent1.totalBaudRate(MDIParent1.editIndex)
            Dim editDialogResult As DialogResult = editDeviceForm.ShowDialog
            If editDialogResult = Windows.Forms.DialogResult.OK Then

                ' The poll timer is stopped before the arrays are rewritten, so a tick never reads
                ' a half-updated slot.
                If MDIParent1.Tmr_Poll.Enabled = True Then MDIParent1.Tmr_Poll.Enabled = False
                MDIParent1.totalDeviceType(MDIParent1.editIndex) = FindValue_SlcDevice(editDeviceForm.ComboBox_SlcDevice.SelectedIndex, My.Settings.SoftOwner)
                MDIParent1.totalModBus(MDIParent1.editIndex) = editDeviceForm.NumericUpDown1.Value
                MDIParent1.totalDeviceName(MDIParent1.editIndex) = editDeviceForm.TextBox_ConnName.Text
                MDIParent1.totalScanInterval(MDIParent1.editIndex) = editDeviceForm.ComboBox1_Interval.SelectedItem
                MDIParent1.totalCom(MDIParent1.editIndex) = editDeviceForm.ComboBox_Comport.SelectedItem
                MDIParent1.totalBaudRate(MDIParent1.editIndex) = editDeviceForm.ComboBox_BaudRate.SelectedIndex
                ' The title is rebuilt from the new name plus the model suffix.
                Me.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex) & " DKM-409ProAT"
                Me.Lbl_Info_Conn_ComPort_Val.Text = MDIParent1.totalCom(MDIParent1.editIndex)
                Me.Lbl_Info_Conn_ScanInt_Val.Text = MDIParent1.totalScanInterval(MDIParent1.editIndex)
                Me.Lbl_Info_Dev_ModBusAdd_Val.Text = MDIParent1.totalModBus(MDIParent1.editIndex)
                Me.Lbl_Info_Dev_DevName_Val.Text = MDIParent1.totalDeviceName(MDIParent1.editIndex)
                ' All three menu lists get the new title, which keeps the title-to-menu match that
                ' the search at the top depends on for the next edit.
                MDIParent1.toolEditDeviceList(MDIParent1.editIndex).Text = Me.Text
                MDIParent1.toolRecordDeviceList(MDIParent1.editIndex).Text = Me.Text
                MDIParent1.toolDeviceList(MDIParent1.editIndex).Text = Me.Text

            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            editDeviceForm.Dispose()
            MDIParent1.editDeviceFormControl = False
            ' Reset so the next edit starts its search at the first menu entry.
            MDIParent1.editIndex = 0
            ' Runs after both OK and Cancel, so polling resumes after any edit, even if it was off
            ' before.
            If MDIParent1.Tmr_Poll.Enabled = False Then MDIParent1.Tmr_Poll.Enabled = True
        Catch ex As Exception
            ' Same clean-up as the normal path; the timer is switched on without checking its
            ' state.
            MDIParent1.editDeviceFormControl = False
            MDIParent1.editIndex = 0
            MDIParent1.Tmr_Poll.Enabled = True
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/editDeviceFunction() --> " & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'select a specific tab using the index.
    '0 = online
    '1 = historic
    '2 = setup
    Private Sub SelectTabWithIndex(ByVal slcIdxParent As Integer, ByVal slcIdxChild As Integer)
        ' Placeholder for parent indexes outside 0 to 2; then the child selection is applied to
        ' this invisible control rather than to a form tab.
        Dim mychildtabcntrl As New TabControl

        TabControl2.SelectedIndex = slcIdxParent
        ' A negative child index selects only the parent tab.
        If slcIdxChild >= 0 Then
            Select Case slcIdxParent
                Case 0
                    mychildtabcntrl = TabControl4
                Case 1
                    mychildtabcntrl = TabControl3
                Case 2
                    ' Historic and setup both map to TabControl3.
                    mychildtabcntrl = TabControl3

            End Select
            mychildtabcntrl.SelectedIndex = slcIdxChild
        End If
    End Sub
    'this function is required to not display false values.
    'a value ending with a decimal separator gets a trailing zero,
    'for example 12, will be shown as 12,0
    Private Function CheckStrValueIsValid(ByVal strValue As String) As String
        Dim returnString As String = ""
        Try
            ' An empty string makes Substring throw; the catch then returns "".
            Dim LastChar As String = strValue.Substring(strValue.Length - 1, 1)
            ' Both separators are checked because the text comes from culture-dependent ToString.
            If LastChar = "," Or LastChar = "." Then strValue = strValue & "0"
            returnString = strValue
        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/CheckStrValueIsValid()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return returnString
    End Function

    ''' <summary>
    ''' Returns {value text, unit}; on an error the two elements stay Nothing. voltRatio picks the
    ''' band, and each band fixes how many digits survive.
    ''' </summary>
    Private Function FindValueDisplayVoltWithRatio(ByVal inputValue As Double) As String()
        Dim dontWriteInt As Integer
        Dim dotPos As Integer
        Dim volValAndUnt(1) As String
        Dim strResult = ""
        Try

            ' Example: 2305 / 10 = 230.5, shown "230.5" V. Plain ToString drops trailing zeros, so
            ' 2300 gives "230", and dotPos and dontWriteInt are not used here.
            If voltRatio < 101 Then
                dotPos = 1
                dontWriteInt = 0
                Dim retValue As Double = inputValue / 10
                strResult = retValue.ToString
                volValAndUnt(0) = CheckStrValueIsValid(strResult)
                volValAndUnt(1) = "V"
                Exit Try

            ElseIf (voltRatio < 1001) Then
                ' Example: 23050 as "F0" is "23050"; cutting 1 character gives "2305" V, a
                ' division by ten that truncates.
                dotPos = 0
                dontWriteInt = 1
                Dim retValue As Double = inputValue
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                volValAndUnt(0) = CheckStrValueIsValid(strResult)
                volValAndUnt(1) = "V"
                Exit Try

            ElseIf (voltRatio < 10001) Then
                dotPos = 4
                dontWriteInt = 2
                ' Example: 120500 / 10000 = 12.05, text "12.0500", cut to "12.05" kV.
                Dim retValue As Double = inputValue / 10000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                volValAndUnt(0) = CheckStrValueIsValid(strResult)
                volValAndUnt(1) = "kV"

            Else

                ' Example: 120500 / 10000 as "12.0500", cutting 3 gives "12.0" kV, one digit fewer
                ' than the band below.
                dotPos = 4
                dontWriteInt = 3
                Dim retValue As Double = inputValue / 10000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                volValAndUnt(0) = CheckStrValueIsValid(strResult)
                volValAndUnt(1) = "kV"

            End If
        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/FindValueDisplayVoltWithRatio()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return volValAndUnt
    End Function
    ''' <summary>
    ''' Returns {value text, unit} for a current register, choosing the band from currRatio; on an
    ''' error the elements stay Nothing.
    ''' </summary>
    Private Function FindValueDisplayCurrentWithRatio(ByVal inputValue As Double) As String()
        Dim dontWriteInt As Integer
        Dim dotPos As Integer
        Dim amperValAndUnt(1) As String
        Dim strResult = ""
        Try

            ' Example: 4567 / 1000 gives "4.567" A with no truncation.
            If currRatio < 11 Then
                dotPos = 3
                dontWriteInt = 0
                Dim retValue As Double = inputValue / 1000
                strResult = retValue.ToString
                amperValAndUnt(0) = CheckStrValueIsValid(strResult)
                amperValAndUnt(1) = "A"

                Exit Try
            ElseIf (currRatio < 101) Then
                ' Example: 45678 / 1000 as "45.678", cutting 1 gives "45.67" A.
                dotPos = 3
                dontWriteInt = 1
                Dim retValue As Double = inputValue / 1000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                amperValAndUnt(0) = CheckStrValueIsValid(strResult)
                amperValAndUnt(1) = "A"
                Exit Try
            ElseIf (currRatio < 1001) Then
                ' Example: 456789 as "456.789", cutting 2 gives "456.7" A.
                dotPos = 3
                dontWriteInt = 2
                Dim retValue As Double = inputValue / 1000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                amperValAndUnt(0) = CheckStrValueIsValid(strResult)
                amperValAndUnt(1) = "A"
                Exit Try
            ElseIf (currRatio < 10001) Then
                ' Example: 4567890 as "F0" is "4567890"; cutting 3 gives "4567" A, a division by
                ' 1000 by truncation.
                dotPos = 0
                dontWriteInt = 3
                Dim retValue As Double = inputValue
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                amperValAndUnt(0) = CheckStrValueIsValid(strResult)
                amperValAndUnt(1) = "A"
                Exit Try
            Else
                ' Example: 45678901 / 1000000 as "45.678901", cutting 4 gives "45.67" kA.
                dotPos = 6
                dontWriteInt = 4
                Dim retValue As Double = inputValue / 1000000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                amperValAndUnt(0) = CheckStrValueIsValid(strResult)
                amperValAndUnt(1) = "kA"
            End If

        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/FindValueDisplayCurrentWithRatio()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return amperValAndUnt
    End Function

    ''' <summary>
    ''' valueType picks the unit family (1 kW, 2 kVAr, 3 kVA); the higher bands multiply it by 10 to
    ''' get the mega unit from ReturnUnitOfValue.
    ''' </summary>
    Private Function FindValueDisplayPowerWithRatio(ByVal inputValue As Double, ByVal valueType As Integer) As String()
        Dim dontWriteInt As Integer
        Dim dotPos As Integer
        Dim watValueAndUnt(1) As String
        Dim strResult = ""
        Try

            ' Example: 12345 / 100 as "123.45", cutting 1 gives "123.4" with the kilo unit.
            If actRatio < 101 Then
                dotPos = 2
                dontWriteInt = 1
                Dim retValue As Double = inputValue / 100
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                watValueAndUnt(0) = CheckStrValueIsValid(strResult)
                watValueAndUnt(1) = ReturnUnitOfValue(valueType)

                Exit Try
            ElseIf (actRatio < 1001) Then
                ' Example: 123456 as "F0", cutting 2 gives "1234", still in the kilo unit.
                dotPos = 0
                dontWriteInt = 2
                Dim retValue As Double = inputValue
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                watValueAndUnt(0) = CheckStrValueIsValid(strResult)
                watValueAndUnt(1) = ReturnUnitOfValue(valueType)
                Exit Try
            ElseIf (actRatio < 10001) Then
                ' Example: 1234567 / 100000 as "12.34567", cutting 3 gives "12.34" with the mega
                ' unit.
                dotPos = 5
                dontWriteInt = 3
                Dim retValue As Double = inputValue / 100000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                watValueAndUnt(0) = CheckStrValueIsValid(strResult)
                watValueAndUnt(1) = ReturnUnitOfValue(valueType * 10)
                Exit Try
            ElseIf (actRatio < 100001) Then
                ' Same scaling as the band above but cuts 4, so 1234567 gives "12.3".
                dotPos = 5
                dontWriteInt = 4
                Dim retValue As Double = inputValue / 100000
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                watValueAndUnt(0) = CheckStrValueIsValid(strResult)
                watValueAndUnt(1) = ReturnUnitOfValue(valueType * 10)
                Exit Try
            Else
                ' Cutting 5 digits from the whole number is a division by 100000 with no decimals,
                ' so 1234567 gives "12" in the mega unit.
                dotPos = 0
                dontWriteInt = 5
                Dim retValue As Double = inputValue
                strResult = ArrangeInputValueWithDotPos(retValue, dontWriteInt, dotPos)
                watValueAndUnt(0) = CheckStrValueIsValid(strResult)
                watValueAndUnt(1) = ReturnUnitOfValue(valueType * 10)
            End If


        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/FindValueDisplayPowerWithRatio()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return watValueAndUnt
    End Function

    ''' <summary>
    ''' Returns only the text with no unit; the register holds the power factor times 1000.
    ''' </summary>
    Private Function FindValueDisplayCosPhi(ByVal inputValue As Double) As String
        Dim dontWriteInt As Integer
        Dim dotPos As Integer
        Dim cosPhiReturnValue As String = ""
        Dim strResult = ""
        Try
            dotPos = 3
            dontWriteInt = 0
            Dim retValue As Double = inputValue / 1000
            ' Always three decimals, so 985 gives "0.985" and -985 gives "-0.985". dotPos and
            ' dontWriteInt are not used.
            strResult = String.Format("{0:0.000}", retValue)
            ' Fixed three decimals never end in a separator, so this call only passes the text
            ' through.
            cosPhiReturnValue = CheckStrValueIsValid(strResult)

        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/FindValueDisplayCosPhi()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return cosPhiReturnValue
    End Function

    ''' <summary>
    ''' Units come in pairs, where the kilo code times 10 is the mega code. Any other code, 0
    ''' included, gives "".
    ''' </summary>
    Private Function ReturnUnitOfValue(ByVal idx As Integer) As String
        Dim returnValue As String = ""
        Try
            Dim unit As String = ""
            Select Case idx
                Case 1
                    unit = "kW"
                Case 10
                    unit = "MW"
                Case 2
                    unit = "kVAr"
                Case 20
                    unit = "MVAr"
                Case 3
                    unit = "kVA"
                Case 30
                    unit = "MVA"
            End Select
            returnValue = unit
        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/ReturnUnitOfValue()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return returnValue
    End Function
    ''' <summary>
    ''' Cuts the last dontWriteInt characters off inputValue written with dotPos decimals. It works
    ''' on characters, not decimal places, and truncates without rounding. For example, 123456 /
    ''' 10000 = 12.3456, text "12.3456";
    ''' cutting 2 gives "12.34", and 12 with 3 decimals, "12.000", gives "12.0".
    ''' </summary>
    Private Function ArrangeInputValueWithDotPos(ByVal inputValue As Double, ByVal dontWriteInt As Integer, ByVal dotPos As Integer)
        Dim retStrValue As String = ""
        Try
            ' The "F" format follows the current culture, so the separator may be a comma or a
            ' dot.
            Dim strValue As String = inputValue.ToString("F" & dotPos)
            Dim valueLength As Integer = strValue.Length
            ' The minus sign is left out of the length test so that a sign alone is not counted as
            ' a digit.
            If inputValue < 0 Then valueLength = valueLength - 1
            ' A value with no more characters than the cut would leave nothing behind.
            If valueLength <= dontWriteInt Then
                Dim A As Integer = dontWriteInt - valueLength + 1
                If dotPos = 0 Then
                    ' With no decimals the result is "0", so 42 cut by 3 shows "0". The integer is
                    ' turned into the string "0" on assignment.
                    strValue = 0
                    Return strValue
                Else
                    ' Pads with zeros so the Substring below has enough to cut. Example: a
                    ' 2-character text cut by 3 gets 2 zeros, leaving 1 character.
                    For index = 1 To A Step 1
                        strValue = strValue & "0"
                    Next
                End If


            End If
            ' The cut counts the sign too, so "-123" cut by 2 gives "-1".
            strValue = strValue.Substring(0, strValue.Length - dontWriteInt)
            retStrValue = strValue
        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/ArrangeInputValueWithDotPos()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStrValue
    End Function
    ''' <summary>
    ''' Pads the text with trailing zeros when it has no more characters than dontWriteInt but never
    ''' cuts it. Example: 5 with 2 gives "500".
    ''' </summary>
    Private Function ArrangeInputValue(ByVal inputValue As Double, ByVal dontWriteInt As Integer) As String
        Dim retStrValue As String = ""
        Try
            Dim strValue As String = inputValue.ToString
            Dim valueLength As Integer = strValue.Length
            ' The minus sign is not counted, as in ArrangeInputValueWithDotPos.
            If inputValue < 0 Then valueLength = valueLength - 1
            If valueLength <= dontWriteInt Then
                Dim A As Integer = dontWriteInt - valueLength + 1
                For index = 1 To A Step 1
                    strValue = strValue & "0"
                Next
            End If

            retStrValue = strValue
        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/ArrangeInputValue()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStrValue
    End Function

    ''' <summary>
    ''' Same padding as ArrangeInputValue but on a string and counting every character; for example
    ''' "" with 0 gives "0". A Nothing string throws on Length and returns "".
    ''' </summary>
    Private Function ArrangeStrValue(ByVal strValue As String, ByVal dontWriteInt As Integer) As String
        Dim retStrValue As String = ""
        Try

            Dim valueLength As Integer = strValue.Length

            If valueLength <= dontWriteInt Then
                Dim A As Integer = dontWriteInt - valueLength + 1
                For index = 1 To A Step 1
                    strValue = strValue & "0"
                Next
            End If

            retStrValue = strValue
        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/ArrangeStrValue()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return retStrValue
    End Function

    ''' <summary>
    ''' Needs at least 30 registers; a shorter array throws part way through, leaving some labels
    ''' updated and skipping the file write and the mini form update.
    ''' </summary>
    Sub UpdateValuesDKM409ProATNoCoeff(ByVal RegArrayDKM409ProAT() As Double, ByVal recordAllow As Boolean)
        Dim strArrResult(1) As String
        ' Slots 22 to 24, 26 and 27 are never filled and stay Nothing when the array is written.
        Dim strAllValues(29) As String
        Try
            ' Registers 0 to 5 are voltages, 6 to 9 currents, and 10 to 21 power values in three
            ' groups of four.
            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(0))
            strAllValues(0) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_V1RMS_Val.Text = strArrResult(0)
            Lbl_RTM_V1RMS_Unt.Text = strArrResult(1)

            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(1))
            strAllValues(1) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_V2RMS_Val.Text = strArrResult(0)
            Lbl_RTM_V2RMS_Unt.Text = strArrResult(1)

            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(2))
            strAllValues(2) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_V3RMS_Val.Text = strArrResult(0)
            Lbl_RTM_V3RMS_Unt.Text = strArrResult(1)

            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(3))
            strAllValues(3) = strArrResult(0) & " " & strArrResult(1)
            Label4.Text = strArrResult(0)
            Label7.Text = strArrResult(1)
            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(4))
            strAllValues(4) = strArrResult(0) & " " & strArrResult(1)
            Label5.Text = strArrResult(0)
            Label8.Text = strArrResult(1)
            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(5))
            strAllValues(5) = strArrResult(0) & " " & strArrResult(1)
            Label6.Text = strArrResult(0)
            Label9.Text = strArrResult(1)

            strArrResult = FindValueDisplayCurrentWithRatio(RegArrayDKM409ProAT(6))
            strAllValues(6) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_I1_Val.Text = strArrResult(0)
            Lbl_RTM_I1_Unt.Text = strArrResult(1)

            strArrResult = FindValueDisplayCurrentWithRatio(RegArrayDKM409ProAT(7))
            strAllValues(7) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_I2_Val.Text = strArrResult(0)
            Lbl_RTM_I2_Unt.Text = strArrResult(1)

            strArrResult = FindValueDisplayCurrentWithRatio(RegArrayDKM409ProAT(8))
            strAllValues(8) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_I3_Val.Text = strArrResult(0)
            Lbl_RTM_I3_Unt.Text = strArrResult(1)

            strArrResult = FindValueDisplayCurrentWithRatio(RegArrayDKM409ProAT(9))
            strAllValues(9) = strArrResult(0) & " " & strArrResult(1)
            Lbl_RTM_IN_Val.Text = strArrResult(0)
            Lbl_RTM_IN_Unt.Text = strArrResult(1)

            ' Registers 10 to 13 use unit family 1, 14 to 17 family 2 and 18 to 21 family 3.
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(10), 1)
            strAllValues(10) = strArrResult(0) & " " & strArrResult(1)
            Label31.Text = strArrResult(0)
            Label35.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(11), 1)
            strAllValues(11) = strArrResult(0) & " " & strArrResult(1)
            Label32.Text = strArrResult(0)
            Label36.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(12), 1)
            strAllValues(12) = strArrResult(0) & " " & strArrResult(1)
            Label33.Text = strArrResult(0)
            Label37.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(13), 1)
            strAllValues(13) = strArrResult(0) & " " & strArrResult(1)
            Label34.Text = strArrResult(0)
            Label38.Text = strArrResult(1)
            ' The fourth value of each of the first two power groups is copied to a second label
            ' pair that the mini form reads below.
            Label14.Text = strArrResult(0)
            Label17.Text = strArrResult(1)

            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(14), 2)
            strAllValues(14) = strArrResult(0) & " " & strArrResult(1)
            Label44.Text = strArrResult(0)
            Label48.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(15), 2)
            strAllValues(15) = strArrResult(0) & " " & strArrResult(1)
            Label45.Text = strArrResult(0)
            Label49.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(16), 2)
            strAllValues(16) = strArrResult(0) & " " & strArrResult(1)
            Label46.Text = strArrResult(0)
            Label50.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(17), 2)
            strAllValues(17) = strArrResult(0) & " " & strArrResult(1)
            Label47.Text = strArrResult(0)
            Label51.Text = strArrResult(1)
            Label15.Text = strArrResult(0)
            Label18.Text = strArrResult(1)

            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(18), 3)
            strAllValues(18) = strArrResult(0) & " " & strArrResult(1)
            Label57.Text = strArrResult(0)
            Label61.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(19), 3)
            strAllValues(19) = strArrResult(0) & " " & strArrResult(1)
            Label58.Text = strArrResult(0)
            Label62.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(20), 3)
            strAllValues(20) = strArrResult(0) & " " & strArrResult(1)
            Label59.Text = strArrResult(0)
            Label63.Text = strArrResult(1)
            strArrResult = FindValueDisplayPowerWithRatio(RegArrayDKM409ProAT(21), 3)
            strAllValues(21) = strArrResult(0) & " " & strArrResult(1)
            Label60.Text = strArrResult(0)
            Label64.Text = strArrResult(1)

            ' Slot 25 gets the power factor with a trailing space and no unit.
            Dim cosPhiValue As String = FindValueDisplayCosPhi(RegArrayDKM409ProAT(25))
            strAllValues(25) = cosPhiValue & " "
            Label16.Text = cosPhiValue
            ' Slot 29 stores only the number, without the unit that the other slots carry.
            strArrResult = FindValueDisplayCurrentWithRatio(RegArrayDKM409ProAT(29))
            strAllValues(29) = strArrResult(0)
            Label23.Text = strArrResult(0)
            Label25.Text = strArrResult(1)

            strArrResult = FindValueDisplayVoltWithRatio(RegArrayDKM409ProAT(28))
            strAllValues(28) = strArrResult(0) & " " & strArrResult(1)
            Label24.Text = strArrResult(0)
            Label26.Text = strArrResult(1)
            ' Whether the array is written is decided by IsWritingToFile from recordAllow.
            If IsWritingToFile(recordAllow) Then WriteStrValuesToFile_DKM409ProAT(strAllValues)
            ' Must run after the labels are filled, because the mini form is given their current
            ' text. Only mini forms whose Tag equals ident receive the values.
            For Each childForm As Form In MDIParent1.MdiChildren
                If TypeOf childForm Is DisplayDKM409ProAT_MiniFrm Then
                    Dim DispDKM409ProAT_MiniFrm = TryCast(childForm, DisplayDKM409ProAT_MiniFrm)
                    If DispDKM409ProAT_MiniFrm.Tag = ident Then
                        DispDKM409ProAT_MiniFrm.ShowOnlineValues(Lbl_Info_Dev_DevName_Val.Text, Label14.Text, Label15.Text, Label23.Text, Label24.Text, Lbl_RTM_IN_Val.Text, Label17.Text, Label18.Text, Label25.Text, Label26.Text, Lbl_RTM_IN_Unt.Text)
                    End If
                End If
            Next

        Catch ex As Exception
            If ExpMsgEnable = True Then MessageBox.Show("DisplayDKM409ProAT/UpdateValuesDKM409ProATNoCoeff()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
