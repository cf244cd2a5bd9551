' Shows one set of device readings on this form and can log them to a daily CSV file.
' UpdateValuesDKM411NoCoeff formats each slot of the incoming reading array with the
' FindValueDisplay* helpers, writes the results into value and unit labels, and builds a parallel
' string row. When recording is on, WriteStrValuesToFile_DKM411 appends that row to a
' semicolon-separated file, falling back to a hidden .bak file that AppendBakFiles merges back on
' a later write. recordFunction starts or stops recording by setting recordFileName,
' recordFileNameTemp, lastRecordTimeDKM411 and isBeingRecorded, which the writer then reads;
' NothingValueDKM411 blanks the labels to "---".
Imports System
Imports System.IO
Imports System.Text

Partial Public Class DisplayDKM411
    Inherits System.Windows.Forms.Form

#Region "UpdateValuesFunctions"

#Region "Helping functions"

    ''' <summary>
    ''' Pads the text of a number with trailing zeros until its length, not counting a leading minus
    ''' sign, is dontWriteInt + 1. For example, 12 with dontWriteInt 3 gives tLength 2 and addNum 2,
    ''' so "1200". A decimal separator counts toward the length, and a number already longer than
    ''' dontWriteInt is returned unchanged.
    ''' </summary>
    Private Function ArrangeInputValue(inputValue As Double, dontWriteInt As Integer) As String
        Dim returnString As String = ""
        Try
            Dim tString As String = inputValue.ToString
            Dim tLength As Integer = tString.Length
            ' The minus sign is excluded so a negative value gets the same digit count as its
            ' positive form: -5 with dontWriteInt 2 gives tLength 1, addNum 2, so "-500".
            If inputValue < 0 Then
                tLength = tLength - 1
            End If

            If tLength <= dontWriteInt Then
                Dim addNum As Integer = dontWriteInt - tLength + 1
                For i = 1 To addNum
                    tString = tString & "0"
                Next
            End If

            returnString = tString
        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("DisplayDKM411/ArrangeInputValue()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        ' If an exception was caught, the initial empty string is returned.
        Return returnString
    End Function
    ''' <summary>
    ''' Applies the same trailing-zero padding to a string that is already formatted: "7" with
    ''' dontWriteInt 2 gives addNum 2, so "700". A Nothing strValue throws on .Length, which is
    ''' caught, so the result is "".
    ''' </summary>
    Private Function ArrangeStrValue(strValue As String, dontWriteInt As Integer) As String
        Dim returnString As String = ""
        Try
            Dim tLength As Integer = strValue.Length

            If tLength <= dontWriteInt Then
                Dim addNum As Integer = dontWriteInt - tLength + 1
                For i = 1 To addNum
                    strValue = strValue & "0"
                Next
            End If

            returnString = strValue
        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("DisplayDKM411/ArrangeStrValue()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        Return returnString
    End Function

#End Region

    ''' <summary>
    ''' Expects slots 0 to 41 of RegArrayDKM411 to be filled. Each slot is formatted once; the value
    ''' and unit go into their labels, and a "value unit" string goes into the matching slot of
    ''' allValuesStr, which becomes one CSV row in header order. recordAllow lets a caller refresh
    ''' the display without logging.
    ''' </summary>
    Public Sub UpdateValuesDKM411NoCoeff(RegArrayDKM411() As Double, recordAllow As Boolean)
        ' Each FindValueDisplay*WithRatio call replaces this array; index 0 is the number text and
        ' index 1 is the unit text.
        Dim retArray(1) As String
        ' Holds 45 slots, but only indices 0 to 41 are filled and written to the file.
        Dim allValuesStr(44) As String
        Try

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(0))
            allValuesStr(0) = retArray(0) & " " & retArray(1)
            Lbl_RTM_V1RMS_Val.Text = retArray(0)
            Lbl_RTM_V1RMS_Unt.Text = retArray(1)

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(1))
            allValuesStr(1) = retArray(0) & " " & retArray(1)
            Lbl_RTM_V2RMS_Val.Text = retArray(0)
            Lbl_RTM_V2RMS_Unt.Text = retArray(1)

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(2))
            allValuesStr(2) = retArray(0) & " " & retArray(1)
            Lbl_RTM_V3RMS_Val.Text = retArray(0)
            Lbl_RTM_V3RMS_Unt.Text = retArray(1)

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(3))
            allValuesStr(3) = retArray(0) & " " & retArray(1)
            Label4.Text = retArray(0)
            Label7.Text = retArray(1)

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(4))
            allValuesStr(4) = retArray(0) & " " & retArray(1)
            Label5.Text = retArray(0)
            Label8.Text = retArray(1)

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(5))
            allValuesStr(5) = retArray(0) & " " & retArray(1)
            Label6.Text = retArray(0)
            Label9.Text = retArray(1)

            retArray = FindValueDisplayCurrentWithRatio(RegArrayDKM411(6))
            allValuesStr(6) = retArray(0) & " " & retArray(1)
            Lbl_RTM_I1_Val.Text = retArray(0)
            Lbl_RTM_I1_Unt.Text = retArray(1)

            retArray = FindValueDisplayCurrentWithRatio(RegArrayDKM411(7))
            allValuesStr(7) = retArray(0) & " " & retArray(1)
            Lbl_RTM_I2_Val.Text = retArray(0)
            Lbl_RTM_I2_Unt.Text = retArray(1)

            retArray = FindValueDisplayCurrentWithRatio(RegArrayDKM411(8))
            allValuesStr(8) = retArray(0) & " " & retArray(1)
            Lbl_RTM_I3_Val.Text = retArray(0)
            Lbl_RTM_I3_Unt.Text = retArray(1)

            retArray = FindValueDisplayCurrentWithRatio(RegArrayDKM411(9))
            allValuesStr(9) = retArray(0) & " " & retArray(1)
            Lbl_RTM_IN_Val.Text = retArray(0)
            Lbl_RTM_IN_Unt.Text = retArray(1)

            ' Slots 10–13, 14–17 and 18–21 fill the P, Q and S columns of the CSV header, and each
            ' group passes its own second argument (1, 2 or 3) to the power formatter.
            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(10), 1)
            allValuesStr(10) = retArray(0) & " " & retArray(1)
            Label31.Text = retArray(0)
            Label35.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(11), 1)
            allValuesStr(11) = retArray(0) & " " & retArray(1)
            Label32.Text = retArray(0)
            Label36.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(12), 1)
            allValuesStr(12) = retArray(0) & " " & retArray(1)
            Label33.Text = retArray(0)
            Label37.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(13), 1)
            allValuesStr(13) = retArray(0) & " " & retArray(1)
            Label34.Text = retArray(0)
            Label38.Text = retArray(1)
            ' The total (slot 13) is also copied into Label14 and Label17, and those labels are
            ' passed to the ProAT mini forms further down.
            Label14.Text = retArray(0)
            Label17.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(14), 2)
            allValuesStr(14) = retArray(0) & " " & retArray(1)
            Label44.Text = retArray(0)
            Label48.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(15), 2)
            allValuesStr(15) = retArray(0) & " " & retArray(1)
            Label45.Text = retArray(0)
            Label49.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(16), 2)
            allValuesStr(16) = retArray(0) & " " & retArray(1)
            Label46.Text = retArray(0)
            Label50.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(17), 2)
            allValuesStr(17) = retArray(0) & " " & retArray(1)
            Label47.Text = retArray(0)
            Label51.Text = retArray(1)
            ' The Q total is likewise mirrored into Label15 and Label18 for the ProAT forwarding.
            Label15.Text = retArray(0)
            Label18.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(18), 3)
            allValuesStr(18) = retArray(0) & " " & retArray(1)
            Label57.Text = retArray(0)
            Label61.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(19), 3)
            allValuesStr(19) = retArray(0) & " " & retArray(1)
            Label58.Text = retArray(0)
            Label62.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(20), 3)
            allValuesStr(20) = retArray(0) & " " & retArray(1)
            Label59.Text = retArray(0)
            Label63.Text = retArray(1)

            retArray = FindValueDisplayPowerWithRatio(RegArrayDKM411(21), 3)
            allValuesStr(21) = retArray(0) & " " & retArray(1)
            Label60.Text = retArray(0)
            Label64.Text = retArray(1)

            ' Slots 22 to 24 are logged to the file only; only the combined value in slot 25 is
            ' also shown, in Label16.
            Dim cos1 As String = FindValueDisplayCosPhi(RegArrayDKM411(22))
            allValuesStr(22) = cos1

            Dim cos2 As String = FindValueDisplayCosPhi(RegArrayDKM411(23))
            allValuesStr(23) = cos2

            Dim cos3 As String = FindValueDisplayCosPhi(RegArrayDKM411(24))
            allValuesStr(24) = cos3

            Dim cos4 As String = FindValueDisplayCosPhi(RegArrayDKM411(25))
            ' The trailing space added here becomes part of that CSV cell.
            allValuesStr(25) = cos4 & " "
            Label16.Text = cos4

            ' Slot 26, the F(Hz) column, is formatted with two decimals and goes only to the file.
            allValuesStr(26) = String.Format("{0:0.00}", RegArrayDKM411(26))

            ' Slot 27 (Va RMS) goes only to the file, with no label.
            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(27))
            allValuesStr(27) = retArray(0) & " " & retArray(1)

            ' Slot 29 is handled before slot 28, but each writes its own array slot, so the CSV
            ' column order of Va, Ua, Ia is kept. Labels 23/25 and 24/26 are forwarded to the
            ' ProAT forms.
            retArray = FindValueDisplayCurrentWithRatio(RegArrayDKM411(29))
            allValuesStr(29) = retArray(0) & " " & retArray(1)
            Label23.Text = retArray(0)
            Label25.Text = retArray(1)

            retArray = FindValueDisplayVoltWithRatio(RegArrayDKM411(28))
            allValuesStr(28) = retArray(0) & " " & retArray(1)
            Label24.Text = retArray(0)
            Label26.Text = retArray(1)

            Dim strVal As String = ""
            ' The energy counters use one decimal. Their CSV unit comes from the current text of
            ' the unit label beside them (Label74 and onward), not from a formatter, so whatever
            ' that label shows is what gets logged.
            strVal = String.Format("{0:0.0}", RegArrayDKM411(30))
            Label70.Text = strVal
            allValuesStr(30) = strVal & " " & Label74.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(31))
            Label71.Text = strVal
            allValuesStr(31) = strVal & " " & Label75.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(32))
            Label72.Text = strVal
            allValuesStr(32) = strVal & " " & Label76.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(33))
            Label73.Text = strVal
            allValuesStr(33) = strVal & " " & Label77.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(34))
            Label106.Text = strVal
            ' Slots 34 and 39, the hour counters in the header, are logged with no unit.
            allValuesStr(34) = strVal

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(35))
            Label83.Text = strVal
            allValuesStr(35) = strVal & " " & Label87.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(36))
            Label84.Text = strVal
            allValuesStr(36) = strVal & " " & Label88.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(37))
            Label85.Text = strVal
            allValuesStr(37) = strVal & " " & Label89.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(38))
            Label86.Text = strVal
            allValuesStr(38) = strVal & " " & Label90.Text

            strVal = ""
            strVal = String.Format("{0:0.0}", RegArrayDKM411(39))
            Label109.Text = strVal
            allValuesStr(39) = strVal

            strVal = ""
            ' Slots 40 and 41, the digital input counters, are rounded to whole numbers.
            strVal = String.Format("{0:0}", RegArrayDKM411(40))
            Label96.Text = strVal
            allValuesStr(40) = strVal

            strVal = ""
            strVal = String.Format("{0:0}", RegArrayDKM411(41))
            Label97.Text = strVal
            allValuesStr(41) = strVal


            ' The file write runs before the ProAT forwarding. Because WriteStrValuesToFile_DKM411
            ' catches its own exceptions, a failed write does not stop the forwarding.
            If IsWritingToFile(recordAllow) Then
                WriteStrValuesToFile_DKM411(allValuesStr)
            End If

            'ProAT Calculation
            For Each fChild As Form In MDIParent1.MdiChildren
                ' Only MDI children of this type whose Tag equals ident receive values. They read
                ' the label texts set above, so this must come after the label updates.
                If TypeOf (fChild) Is DisplayDKM409ProAT_MiniFrm Then
                    Dim temp As DisplayDKM409ProAT_MiniFrm = TryCast(fChild, DisplayDKM409ProAT_MiniFrm)
                    If temp.Tag = ident Then
                        temp.ShowOnlineValues(Lbl_Info_Dev_DevName_Val.Text, Label14.Text, Label15.Text, Label23.Text, Label24.Text, Lbl_RTM_IN_Val.Text, Label17.Text, Label18.Text, Label25.Text, Label26.Text, Lbl_RTM_IN_Unt.Text)
                    End If
                End If
            Next

        Catch ex As Exception
            ' An exception anywhere above skips all remaining label updates, the file write and
            ' the forwarding; the message is shown only when ExpMsgEnable is set.
            If ExpMsgEnable Then
                MessageBox.Show("DisplayDKM411/UpdateValuesDKM411NoCoeff()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Resets the same value and unit labels that UpdateValuesDKM411NoCoeff fills. The fixed unit
    ''' labels such as Label74–77 and Label87–90 are left alone, so their text is still available as
    ''' CSV units on the next update.
    ''' </summary>
    Public Sub NothingValueDKM411()
        Try
            Dim nothingValue As String = "---"

            Lbl_RTM_V1RMS_Val.Text = nothingValue
            Lbl_RTM_V1RMS_Unt.Text = nothingValue

            Lbl_RTM_V2RMS_Val.Text = nothingValue
            Lbl_RTM_V2RMS_Unt.Text = nothingValue

            Lbl_RTM_V3RMS_Val.Text = nothingValue
            Lbl_RTM_V3RMS_Unt.Text = nothingValue

            Label4.Text = nothingValue
            Label7.Text = nothingValue

            Label5.Text = nothingValue
            Label8.Text = nothingValue

            Label6.Text = nothingValue
            Label9.Text = nothingValue

            Lbl_RTM_I1_Val.Text = nothingValue
            Lbl_RTM_I1_Unt.Text = nothingValue

            Lbl_RTM_I2_Val.Text = nothingValue
            Lbl_RTM_I2_Unt.Text = nothingValue

            Lbl_RTM_I3_Val.Text = nothingValue
            Lbl_RTM_I3_Unt.Text = nothingValue

            Lbl_RTM_IN_Val.Text = nothingValue
            Lbl_RTM_IN_Unt.Text = nothingValue

            Label31.Text = nothingValue
            Label35.Text = nothingValue

            Label32.Text = nothingValue
            Label36.Text = nothingValue

            Label33.Text = nothingValue
            Label37.Text = nothingValue

            Label34.Text = nothingValue
            Label38.Text = nothingValue
            Label14.Text = nothingValue
            Label17.Text = nothingValue

            Label44.Text = nothingValue
            Label48.Text = nothingValue

            Label45.Text = nothingValue
            Label49.Text = nothingValue

            Label46.Text = nothingValue
            Label50.Text = nothingValue

            Label47.Text = nothingValue
            Label51.Text = nothingValue
            Label15.Text = nothingValue
            Label18.Text = nothingValue

            Label57.Text = nothingValue
            Label61.Text = nothingValue

            Label58.Text = nothingValue
            Label62.Text = nothingValue

            Label59.Text = nothingValue
            Label63.Text = nothingValue

            Label60.Text = nothingValue
            Label64.Text = nothingValue

            Label16.Text = nothingValue

            Label23.Text = nothingValue
            Label25.Text = nothingValue
            Label24.Text = nothingValue
            Label26.Text = nothingValue

            Label70.Text = nothingValue
            Label71.Text = nothingValue
            Label72.Text = nothingValue
            Label73.Text = nothingValue

            Label106.Text = nothingValue

            Label83.Text = nothingValue
            Label84.Text = nothingValue
            Label85.Text = nothingValue
            Label86.Text = nothingValue

            Label109.Text = nothingValue
            Label96.Text = nothingValue
            Label97.Text = nothingValue

        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("DisplayDKM411/NothingValueDKM411()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Enables the record menu only when it holds at least one device item.
    ''' </summary>
    Public Sub recordDevControl()
        If MDIParent1.RecordDeviceToolStripMenuItem.DropDownItems.Count = 0 Then
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = False
        Else
            MDIParent1.RecordDeviceToolStripMenuItem.Enabled = True
        End If
    End Sub

#Region "DATA RECORD SAVE TO EXCEL (Date,Time,Values) - DKM411"

    ''' <summary>
    ''' Writes only when this form is recording and the caller allows it; either flag set to False
    ''' skips logging for that update.
    ''' </summary>
    Private Function IsWritingToFile(recordAllow As Boolean) As Boolean
        If isBeingRecorded And recordAllow Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Merges pending backup rows into their CSV files. Each .bak whose .csv namesake exists is
    ''' appended line by line and then deleted. If a merge fails, the exception is swallowed and the
    ''' .bak stays for the next call; a .bak with no matching .csv is left as is.
    ''' </summary>
    Private Sub AppendBakFiles(dirname As String)
        Try
            If Directory.Exists(dirname) Then
                Dim bakFiles As String() = Directory.GetFiles(dirname, "*.bak")
                For Each item As String In bakFiles
                    Dim bakName As String = item
                    Dim csvName As String = bakName.Replace(".bak", ".csv")
                    If File.Exists(csvName) Then
                        Try
                            Dim cutfile As String() = File.ReadAllLines(bakName)
                            File.AppendAllLines(csvName, cutfile)
                            File.Delete(bakName)
                        Catch ex As Exception

                        End Try
                    End If
                Next
            Else
                ' A missing record folder is created here, so it exists before the writer opens a
                ' file inside it.
                Directory.CreateDirectory(dirname)
            End If

        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("DisplayDKM411/AppendBakFiles()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Appends one timestamped row built from strValues (indices 0 to 41) to recordFileName, whose
    ''' name must end with "_" followed by an 8-character ddMMyyyy date and an extension. If the
    ''' main file cannot be opened or written, the row goes to recordFileNameTemp instead, to be
    ''' merged later by AppendBakFiles.
    ''' </summary>
    Private Sub WriteStrValuesToFile_DKM411(strValues() As String)
        Try
            ' In VB a String compared with Nothing equals it when empty, so an empty name also
            ' skips writing.
            If Not recordFileName = Nothing Then

                Dim findIndex As Integer = recordFileName.LastIndexOf("_")
                ' For a name like "Dev_ddMMyyyy.csv", the 8 characters after the last underscore
                ' are the file's date. If fewer than 8 characters follow, Substring throws, and
                ' the outer catch ends the call.
                Dim firstdateStr As String = recordFileName.Substring(findIndex + 1, 8)

                ' Pending backups are merged first, so rows buffered earlier land before the new
                ' row.
                AppendBakFiles(Path.GetDirectoryName(recordFileName))

                ' The row is stamped with lastRecordTimeDKM411, not the current clock, so whoever
                ' sets that field decides both the row time and the file date.
                Dim strDate As String = lastRecordTimeDKM411.ToString("ddMMyyyy")
                Dim strDateXls As String = lastRecordTimeDKM411.ToString("dd.MM.yyyy")
                Dim strTime As String = lastRecordTimeDKM411.ToString("HH:mm:ss")
                ' On a day change, both the CSV and the .bak names switch to the new date while
                ' keeping the prefix up to the underscore. Later calls then compare against the
                ' new name.
                If Not strDate = firstdateStr Then
                    recordFileName = recordFileName.Substring(0, findIndex + 1) & strDate & ".csv"
                    recordFileNameTemp = recordFileName.Substring(0, findIndex + 1) & strDate & ".bak"
                End If

                Try
                    ' This check must run before the FileStream is opened, because FileMode.Append
                    ' creates the file and would hide that it is new.
                    Dim firstWritten As Boolean = Not File.Exists(recordFileName)

                    ' If the CSV is locked or cannot be opened, the exception jumps to the catch
                    ' below, and the row goes to the backup file.
                    Dim f As New FileStream(recordFileName, FileMode.Append)
                    Dim sw As New StreamWriter(f, Encoding.UTF8)
                    ' A new file starts with the form title in upper case, a blank line and a
                    ' header of 44 columns: Date, Time, and one column for each of strValues 0 to
                    ' 41 in order.
                    If firstWritten Then
                        sw.Write(Me.Text.ToUpper)
                        sw.WriteLine()
                        sw.WriteLine()

                        sw.Write("Date;Time;")

                        sw.Write("V1;V2;V3;")
                        sw.Write("U12;U23;U31;")
                        sw.Write("I1;I2;I3;IN;")

                        sw.Write("P1;P2;P3;P Total(∑P);")
                        sw.Write("Q1;Q2;Q3;Q Total(∑Q);")
                        sw.Write("S1;S2;S3;S Total(∑S);")

                        sw.Write("Cos1;Cos2;Cos3;Cos Total(∑CosΦ);")
                        sw.Write("F(Hz);")
                        sw.Write("Va RMS;Ua RMS;Ia RMS;")

                        sw.Write("kWh_1 import;kWh_1 export;kVArh_1 inductive;kVArh_1 capacitive;Group_1 Hour Counter;")
                        sw.Write("kWh_2 import;kWh_2 export;kVArh_2 inductive;kVArh_2 capacitive;Group_2 Hour Counter;")
                        sw.Write("Digital Input 1 Counter;Digital Input 2 Counter")
                        sw.WriteLine()
                    End If

                    ' The date is written as dd.MM.yyyy, separate from the ddMMyyyy form used in
                    ' the file name.
                    sw.Write(strDateXls & ";" & strTime & ";")
                    sw.Write(strValues(0) & ";" & strValues(1) & ";" & strValues(2) & ";")
                    sw.Write(strValues(3) & ";" & strValues(4) & ";" & strValues(5) & ";")
                    sw.Write(strValues(6) & ";" & strValues(7) & ";" & strValues(8) & ";" & strValues(9) & ";")
                    sw.Write(strValues(10) & ";" & strValues(11) & ";" & strValues(12) & ";" & strValues(13) & ";")
                    sw.Write(strValues(14) & ";" & strValues(15) & ";" & strValues(16) & ";" & strValues(17) & ";")
                    sw.Write(strValues(18) & ";" & strValues(19) & ";" & strValues(20) & ";" & strValues(21) & ";")
                    sw.Write(strValues(22) & ";" & strValues(23) & ";" & strValues(24) & ";" & strValues(25) & ";")
                    sw.Write(strValues(26) & ";")
                    sw.Write(strValues(27) & ";" & strValues(28) & ";" & strValues(29) & ";")
                    sw.Write(strValues(30) & ";" & strValues(31) & ";" & strValues(32) & ";" & strValues(33) & ";" & strValues(34) & ";")
                    sw.Write(strValues(35) & ";" & strValues(36) & ";" & strValues(37) & ";" & strValues(38) & ";" & strValues(39) & ";")
                    sw.Write(strValues(40) & ";" & strValues(41))
                    sw.WriteLine()
                    sw.Close()
                    f.Close()
                Catch recordExp As Exception
                    Try
                        ' Backup rows get no title or header, since they are later appended to a
                        ' CSV that already has one.
                        Dim tempfile As New FileStream(recordFileNameTemp, FileMode.Append)
                        Dim tempsw As New StreamWriter(tempfile, Encoding.UTF8)
                        Dim newFileHandle As FileInfo = My.Computer.FileSystem.GetFileInfo(recordFileNameTemp)
                        ' Setting Attributes to Hidden replaces any other attributes the file had.
                        newFileHandle.Attributes = FileAttributes.Hidden
                        tempsw.Write(strDateXls & ";" & strTime & ";")
                        tempsw.Write(strValues(0) & ";" & strValues(1) & ";" & strValues(2) & ";")
                        tempsw.Write(strValues(3) & ";" & strValues(4) & ";" & strValues(5) & ";")
                        tempsw.Write(strValues(6) & ";" & strValues(7) & ";" & strValues(8) & ";" & strValues(9) & ";")
                        tempsw.Write(strValues(10) & ";" & strValues(11) & ";" & strValues(12) & ";" & strValues(13) & ";")
                        tempsw.Write(strValues(14) & ";" & strValues(15) & ";" & strValues(16) & ";" & strValues(17) & ";")
                        tempsw.Write(strValues(18) & ";" & strValues(19) & ";" & strValues(20) & ";" & strValues(21) & ";")
                        tempsw.Write(strValues(22) & ";" & strValues(23) & ";" & strValues(24) & ";" & strValues(25) & ";")
                        tempsw.Write(strValues(26) & ";")
                        tempsw.Write(strValues(27) & ";" & strValues(28) & ";" & strValues(29) & ";")
                        tempsw.Write(strValues(30) & ";" & strValues(31) & ";" & strValues(32) & ";" & strValues(33) & ";" & strValues(34) & ";")
                        tempsw.Write(strValues(35) & ";" & strValues(36) & ";" & strValues(37) & ";" & strValues(38) & ";" & strValues(39) & ";")
                        tempsw.Write(strValues(40) & ";" & strValues(41))
                        tempsw.WriteLine()
                        tempsw.Close()
                        tempfile.Close()
                    Catch ex1 As Exception

                    End Try
                End Try
            End If

        Catch ex As Exception
            If ExpMsgEnable Then
                MessageBox.Show("DisplayDKM411/WriteStrValuesToFile_DKM411()-->" & vbNewLine & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Finds this device's position by scanning MDIParent1.toolRecordDeviceList for the first item
    ''' whose text equals the form's title; the loop relies on such an item being present. An
    ''' unchecked item starts recording, and a checked one asks whether to stop.
    ''' </summary>
    Public Sub recordFunction()
        Dim deviceIndex As Integer = 0
        While Not MDIParent1.toolRecordDeviceList(deviceIndex).ToString = Me.Text
            deviceIndex = deviceIndex + 1
        End While

        If Not MDIParent1.toolRecordDeviceList(deviceIndex).Checked Then
            Dim recForm As New RecordForm(deviceIndex)
            If recForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The interval is stored in both recordInterval and recordIntervalDKM411.
                ' lastRecordTimeDKM411 starts at now, which fixes the timestamp and file date used
                ' by the first written row.
                recordInterval = StringToTimeSpan(recForm.recordInterval)
                recordIntervalDKM411 = StringToTimeSpan(recForm.recordInterval)
                lastRecordTimeDKM411 = DateTime.Now
                ' These names must follow the "_ddMMyyyy" pattern that WriteStrValuesToFile_DKM411
                ' parses.
                recordFileName = recForm.recordFileName
                recordFileNameTemp = recForm.recordFileNameTemp
                Lbl_Info_Record_isRec_Val.Text = "YES"
                Lbl_Info_Rec_RecInt_Val.Text = recForm.recordInterval
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = True
                isBeingRecorded = True
                isBeingRecordedDKM411 = True
            End If
        Else
            Dim res As Windows.Forms.DialogResult = MessageBox.Show("Are you sure to stop the Recording" & MDIParent1.totalDeviceName(deviceIndex) & "?", _
                                                                    "Stop Recording", _
                                                                    MessageBoxButtons.YesNo, _
                                                                    MessageBoxIcon.Question)
            ' Stopping clears only isBeingRecorded, which IsWritingToFile checks, so that alone
            ' halts file writes. isBeingRecordedDKM411 and the file names keep their values.
            If res = Windows.Forms.DialogResult.Yes Then
                Lbl_Info_Record_isRec_Val.Text = "NO"
                Lbl_Info_Rec_RecInt_Val.Text = "-"
                MDIParent1.toolRecordDeviceList(deviceIndex).Checked = False
                isBeingRecorded = False
            End If
        End If
    End Sub

#End Region

#End Region

End Class
