' Pushes one snapshot of readings, delivered as a Double array, onto the form's controls. The
' first element picks a combo box entry, seventeen elements become percentage labels with matching
' vertical bars, and further elements become text boxes. Every tiered value passes through the
' same three-step format, so large values lose decimals rather than grow wider. After the controls
' are filled, the array may be handed on for recording. The freshly written text is then copied
' into each matching mini form open under MDIParent1, and because that step reads the text boxes
' back, it has to stay after the formatting code.
Partial Public Class Display409
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads addArr at indexes 0 through 60. A non-null array with fewer than 61 elements raises an
    ''' IndexOutOfRangeException partway through, after some controls have already changed.
    ''' recordAllow is used only as the argument to IsWritingToFile near the end.
    ''' </summary>
    Public Sub Deger_Ata_409(addArr As Double(),recordAllow as boolean)
        ' A null array returns at once, leaving every control, the recording call and the mini
        ' forms untouched.
        If IsNothing(addArr) Then
            Return
        End If
 
        ' Element 0 carries the selection divided by 100, so 0.03 * 100 gives 3. CInt rounds to
        ' the nearest integer, so a floating error such as 2.9999999 still lands on 3.
        Dim cbi As Integer = CInt(addArr(0) * 100)

        ' An index outside -1 to Items.Count - 1 makes the SelectedIndex setter throw, and then no
        ' label, bar or text box below is updated.
        ComboBox1.SelectedIndex = cbi
        ' ondalik holds the formatted text for the current channel and is reused by all seventeen
        ' label blocks below.
        Dim ondalik As String = ""

        ' Three tiers keep the text short as the value grows: 12.3 gives "12.30", 1234.56 gives
        ' "1234.6", and 12345.6 gives "12346". Negative values fall in the first tier. A NaN fails
        ' all three tests and leaves ondalik empty, so the label shows only "%".
        If addArr(1) <= 999.99 Then
            ondalik = Format(addArr(1), "0.00")
        ElseIf addArr(1) > 999.99 And addArr(1) <= 9999.9 Then
            ondalik = Format(addArr(1), "0.0")
        ElseIf addArr(1) > 9999.9 Then
            ondalik = Format(addArr(1), "0")
        End If

        ' The label shows the formatted number with a percent sign appended, so 45.2 appears as
        ' "45.20%".
        VerticalLabel1.Text = ondalik + "%"

        ' Clamps into Minimum..Maximum before assigning Value. With a 0 to 100 range, 130.5 sets
        ' 100, -4 sets 0, and 45.6 sets 46 through CInt. The tests compare the raw Double, so
        ' 100.4 counts as above a Maximum of 100 and is clamped.
        If MyVerticalProgressBar1.Maximum < addArr(1) Then
            MyVerticalProgressBar1.Value = MyVerticalProgressBar1.Maximum
        ElseIf MyVerticalProgressBar1.Minimum > addArr(1) Then
            MyVerticalProgressBar1.Value = MyVerticalProgressBar1.Minimum
        Else
            ' CInt uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4 on the bar, while
            ' the label above still shows the two decimals.
            MyVerticalProgressBar1.Value =CInt( addArr(1))
        End If

        ' Resetting before each channel stops one channel's text from reaching the next label when
        ' no tier matches, as with NaN.
        ondalik = ""

        ' Elements 1 through 16 map one to one onto VerticalLabel1 to 16 and
        ' MyVerticalProgressBar1 to 16, each block repeating the same tiers and clamping.
        If addArr(2) <= 999.99 Then
            ondalik = Format(addArr(2), "0.00")
        ElseIf addArr(2) > 999.99 And addArr(2) <= 9999.9 Then
            ondalik = Format(addArr(2), "0.0")
        ElseIf addArr(2) > 9999.9 Then
            ondalik = Format(addArr(2), "0")
        End If

        VerticalLabel2.Text = ondalik + "%"


        ' Each bar is clamped against its own Minimum and Maximum, so bars with different ranges
        ' can show the same percentage at different fill levels.
        If MyVerticalProgressBar2.Maximum < addArr(2) Then
            MyVerticalProgressBar2.Value = MyVerticalProgressBar2.Maximum
        ElseIf MyVerticalProgressBar2.Minimum > addArr(2) Then
            MyVerticalProgressBar2.Value = MyVerticalProgressBar2.Minimum

        Else
            MyVerticalProgressBar2.Value =CInt( addArr(2))
        End If


        ondalik = ""

        If addArr(3) <= 999.99 Then
            ondalik = Format(addArr(3), "0.00")
        ElseIf addArr(3) > 999.99 And addArr(3) <= 9999.9 Then
            ondalik = Format(addArr(3), "0.0")
        ElseIf addArr(3) > 9999.9 Then
            ondalik = Format(addArr(3), "0")
        End If

        VerticalLabel3.Text = ondalik + "%"

        If MyVerticalProgressBar3.Maximum < addArr(3) Then
            MyVerticalProgressBar3.Value = MyVerticalProgressBar3.Maximum
        ElseIf MyVerticalProgressBar3.Minimum > addArr(3) Then
            MyVerticalProgressBar3.Value = MyVerticalProgressBar3.Minimum
        Else
            MyVerticalProgressBar3.Value =CInt( addArr(3))
        End If


        ondalik = ""

        If addArr(4) <= 999.99 Then
            ondalik = Format(addArr(4), "0.00")
        ElseIf addArr(4) > 999.99 And addArr(4) <= 9999.9 Then
            ondalik = Format(addArr(4), "0.0")
        ElseIf addArr(4) > 9999.9 Then
            ondalik = Format(addArr(4), "0")
        End If

        VerticalLabel4.Text = ondalik + "%"
        If MyVerticalProgressBar4.Maximum < addArr(4) Then
            MyVerticalProgressBar4.Value = MyVerticalProgressBar4.Maximum
        ElseIf MyVerticalProgressBar4.Minimum > addArr(4) Then
            MyVerticalProgressBar4.Value = MyVerticalProgressBar4.Minimum
        Else
            MyVerticalProgressBar4.Value =CInt( addArr(4))
        End If

        ondalik = ""

        ' A value of exactly 999.99 stays in the two-decimal tier, 9999.9 exactly takes one
        ' decimal, and 9999.95 falls in the integer tier and rounds up to "10000".
        If addArr(5) <= 999.99 Then
            ondalik = Format(addArr(5), "0.00")
        ElseIf addArr(5) > 999.99 And addArr(5) <= 9999.9 Then
            ondalik = Format(addArr(5), "0.0")
        ElseIf addArr(5) > 9999.9 Then
            ondalik = Format(addArr(5), "0")
        End If

        VerticalLabel5.Text = ondalik + "%"
        If MyVerticalProgressBar5.Maximum < addArr(5) Then
            MyVerticalProgressBar5.Value = MyVerticalProgressBar5.Maximum
        ElseIf MyVerticalProgressBar5.Minimum > addArr(5) Then
            MyVerticalProgressBar5.Value = MyVerticalProgressBar5.Minimum

        Else
            MyVerticalProgressBar5.Value =CInt( addArr(5))
        End If

        ondalik = ""

        If addArr(6) <= 999.99 Then
            ondalik = Format(addArr(6), "0.00")
        ElseIf addArr(6) > 999.99 And addArr(6) <= 9999.9 Then
            ondalik = Format(addArr(6), "0.0")
        ElseIf addArr(6) > 9999.9 Then
            ondalik = Format(addArr(6), "0")
        End If

        VerticalLabel6.Text = ondalik + "%"
        If MyVerticalProgressBar6.Maximum < addArr(6) Then
            MyVerticalProgressBar6.Value = MyVerticalProgressBar6.Maximum
        ElseIf MyVerticalProgressBar6.Minimum > addArr(6) Then
            MyVerticalProgressBar6.Value = MyVerticalProgressBar6.Minimum
        Else
            MyVerticalProgressBar6.Value =CInt( addArr(6))
        End If
        ' The same reset and tier sequence continues. A change to a tier bound has to be made in
        ' every copy, including the text box blocks further down, or channels will format
        ' differently.
        ondalik = ""

        If addArr(7) <= 999.99 Then
            ondalik = Format(addArr(7), "0.00")
        ElseIf addArr(7) > 999.99 And addArr(7) <= 9999.9 Then
            ondalik = Format(addArr(7), "0.0")
        ElseIf addArr(7) > 9999.9 Then
            ondalik = Format(addArr(7), "0")
        End If

        VerticalLabel7.Text = ondalik + "%"
        If MyVerticalProgressBar7.Maximum < addArr(7) Then
            MyVerticalProgressBar7.Value = MyVerticalProgressBar7.Maximum
        ElseIf MyVerticalProgressBar7.Minimum > addArr(7) Then
            MyVerticalProgressBar7.Value = MyVerticalProgressBar7.Minimum
        Else
            MyVerticalProgressBar7.Value =CInt( addArr(7))
        End If
        ondalik = ""

        If addArr(8) <= 999.99 Then
            ondalik = Format(addArr(8), "0.00")
        ElseIf addArr(8) > 999.99 And addArr(8) <= 9999.9 Then
            ondalik = Format(addArr(8), "0.0")
        ElseIf addArr(8) > 9999.9 Then
            ondalik = Format(addArr(8), "0")
        End If

        VerticalLabel8.Text = ondalik + "%"
        If MyVerticalProgressBar8.Maximum < addArr(8) Then
            MyVerticalProgressBar8.Value = MyVerticalProgressBar8.Maximum
        ElseIf MyVerticalProgressBar8.Minimum > addArr(8) Then
            MyVerticalProgressBar8.Value = MyVerticalProgressBar8.Minimum
        Else
            MyVerticalProgressBar8.Value =CInt( addArr(8))
        End If
        ondalik = ""

        If addArr(9) <= 999.99 Then
            ondalik = Format(addArr(9), "0.00")
        ElseIf addArr(9) > 999.99 And addArr(9) <= 9999.9 Then
            ondalik = Format(addArr(9), "0.0")
        ElseIf addArr(9) > 9999.9 Then
            ondalik = Format(addArr(9), "0")
        End If

        VerticalLabel9.Text = ondalik + "%"
        If MyVerticalProgressBar9.Maximum < addArr(9) Then
            MyVerticalProgressBar9.Value = MyVerticalProgressBar9.Maximum
        ElseIf MyVerticalProgressBar9.Minimum > addArr(9) Then
            MyVerticalProgressBar9.Value = MyVerticalProgressBar9.Minimum
        Else
            MyVerticalProgressBar9.Value =CInt( addArr(9))
        End If


        ' Channel 10 follows the identical pattern. Labels and bars stay paired by number through
        ' channel 16.
        ondalik = ""

        If addArr(10) <= 999.99 Then
            ondalik = Format(addArr(10), "0.00")
        ElseIf addArr(10) > 999.99 And addArr(10) <= 9999.9 Then
            ondalik = Format(addArr(10), "0.0")
        ElseIf addArr(10) > 9999.9 Then
            ondalik = Format(addArr(10), "0")
        End If

        VerticalLabel10.Text = ondalik + "%"
        If MyVerticalProgressBar10.Maximum < addArr(10) Then
            MyVerticalProgressBar10.Value = MyVerticalProgressBar10.Maximum

        ElseIf MyVerticalProgressBar10.Minimum > addArr(10) Then
            MyVerticalProgressBar10.Value = MyVerticalProgressBar10.Minimum
        Else
            MyVerticalProgressBar10.Value =CInt( addArr(10))
        End If


        ondalik = ""

        If addArr(11) <= 999.99 Then
            ondalik = Format(addArr(11), "0.00")
        ElseIf addArr(11) > 999.99 And addArr(11) <= 9999.9 Then
            ondalik = Format(addArr(11), "0.0")
        ElseIf addArr(11) > 9999.9 Then
            ondalik = Format(addArr(11), "0")
        End If

        VerticalLabel11.Text = ondalik + "%"
        If MyVerticalProgressBar11.Maximum < addArr(11) Then
            MyVerticalProgressBar11.Value = MyVerticalProgressBar11.Maximum
        ElseIf MyVerticalProgressBar11.Minimum > addArr(11) Then
            MyVerticalProgressBar11.Value = MyVerticalProgressBar11.Minimum
        Else
            MyVerticalProgressBar11.Value =CInt( addArr(11))
        End If

        ondalik = ""

        If addArr(12) <= 999.99 Then
            ondalik = Format(addArr(12), "0.00")
        ElseIf addArr(12) > 999.99 And addArr(12) <= 9999.9 Then
            ondalik = Format(addArr(12), "0.0")
        ElseIf addArr(12) > 9999.9 Then
            ondalik = Format(addArr(12), "0")
        End If


        VerticalLabel12.Text = ondalik + "%"
        If MyVerticalProgressBar12.Maximum < addArr(12) Then
            MyVerticalProgressBar12.Value = MyVerticalProgressBar12.Maximum

        ElseIf MyVerticalProgressBar12.Minimum > addArr(12) Then
            MyVerticalProgressBar12.Value = MyVerticalProgressBar12.Minimum


        Else
            MyVerticalProgressBar12.Value =CInt( addArr(12))
        End If

        ondalik = ""

        ' For channel 13, as for the others, the label text and the bar position come from the
        ' same element, but the label keeps decimals while the bar is rounded and clamped.
        If addArr(13) <= 999.99 Then
            ondalik = Format(addArr(13), "0.00")
        ElseIf addArr(13) > 999.99 And addArr(13) <= 9999.9 Then
            ondalik = Format(addArr(13), "0.0")
        ElseIf addArr(13) > 9999.9 Then
            ondalik = Format(addArr(13), "0")
        End If


        VerticalLabel13.Text = ondalik + "%"
        If MyVerticalProgressBar13.Maximum < addArr(13) Then
            MyVerticalProgressBar13.Value = MyVerticalProgressBar13.Maximum

        ElseIf MyVerticalProgressBar13.Minimum > addArr(13) Then
            MyVerticalProgressBar13.Value = MyVerticalProgressBar13.Minimum

        Else
            MyVerticalProgressBar13.Value =CInt( addArr(13))
        End If

        ondalik = ""

        If addArr(14) <= 999.99 Then
            ondalik = Format(addArr(14), "0.00")
        ElseIf addArr(14) > 999.99 And addArr(14) <= 9999.9 Then
            ondalik = Format(addArr(14), "0.0")
        ElseIf addArr(14) > 9999.9 Then
            ondalik = Format(addArr(14), "0")
        End If

        VerticalLabel14.Text = ondalik + "%"

        If MyVerticalProgressBar14.Maximum < addArr(14) Then
            MyVerticalProgressBar14.Value = MyVerticalProgressBar14.Maximum

        ElseIf MyVerticalProgressBar14.Minimum > addArr(14) Then
            MyVerticalProgressBar14.Value = MyVerticalProgressBar14.Minimum

        Else
            MyVerticalProgressBar14.Value =CInt( addArr(14))
        End If


        ondalik = ""

        If addArr(15) <= 999.99 Then
            ondalik = Format(addArr(15), "0.00")
        ElseIf addArr(15) > 999.99 And addArr(15) <= 9999.9 Then
            ondalik = Format(addArr(15), "0.0")
        ElseIf addArr(15) > 9999.9 Then
            ondalik = Format(addArr(15), "0")
        End If

        VerticalLabel15.Text = ondalik + "%"

        If MyVerticalProgressBar15.Maximum < addArr(15) Then
            MyVerticalProgressBar15.Value = MyVerticalProgressBar15.Maximum

        ElseIf MyVerticalProgressBar15.Minimum > addArr(15) Then
            MyVerticalProgressBar15.Value = MyVerticalProgressBar15.Minimum

        Else
            MyVerticalProgressBar15.Value =CInt( addArr(15))
        End If


        ondalik = ""

        If addArr(16) <= 999.99 Then
            ondalik = Format(addArr(16), "0.00")
        ElseIf addArr(16) > 999.99 And addArr(16) <= 9999.9 Then
            ondalik = Format(addArr(16), "0.0")
        ElseIf addArr(16) > 9999.9 Then
            ondalik = Format(addArr(16), "0")
        End If

        VerticalLabel16.Text = ondalik + "%"
        If MyVerticalProgressBar16.Maximum < addArr(16) Then
            MyVerticalProgressBar16.Value = MyVerticalProgressBar16.Maximum

        ElseIf MyVerticalProgressBar16.Minimum > addArr(16) Then
            MyVerticalProgressBar16.Value = MyVerticalProgressBar16.Minimum

        Else
            MyVerticalProgressBar16.Value =CInt( addArr(16))
        End If


        ' The seventeenth label and bar take element 56, not 17, so their index does not follow
        ' the numbering of the first sixteen.
        ondalik = ""


        ' Same three tiers as the other channels, applied to element 56.
        If addArr(56) <= 999.99 Then
            ondalik = Format(addArr(56), "0.00")
        ElseIf addArr(56) > 999.99 And addArr(56) <= 9999.9 Then
            ondalik = Format(addArr(56), "0.0")
        ElseIf addArr(56) > 9999.9 Then
            ondalik = Format(addArr(56), "0")
        End If

        VerticalLabel17.Text = ondalik + "%"
        ' Bar 17 is clamped like the others, using element 56.
        If MyVerticalProgressBar17.Maximum < addArr(56) Then
            MyVerticalProgressBar17.Value = MyVerticalProgressBar17.Maximum

        ElseIf MyVerticalProgressBar17.Minimum > addArr(56) Then
            MyVerticalProgressBar17.Value = MyVerticalProgressBar17.Minimum

        Else
            MyVerticalProgressBar17.Value =CInt( addArr(56))
        End If


        ' Text boxes use the same tiers, but each box is written only inside a branch. With NaN
        ' the box keeps whatever text it held before this call, unlike the labels, which drop to a
        ' bare "%".
        If addArr(22) <= 999.99 Then
            TextBox1.Text = Format(addArr(22), "0.00")
        ElseIf addArr(22) > 999.99 And addArr(22) <= 9999.9 Then
            TextBox1.Text = Format(addArr(22), "0.0")
        ElseIf addArr(22) > 9999.9 Then
            TextBox1.Text = Format(addArr(22), "0")
        End If


        ' Elements 22 to 24 fill TextBox1 to TextBox3 in order. From element 25 onward the box
        ' number no longer follows from the index, so each mapping has to be read off its block.
        If addArr(23) <= 999.99 Then
            TextBox2.Text = Format(addArr(23), "0.00")
        ElseIf addArr(23) > 999.99 And addArr(23) <= 9999.9 Then
            TextBox2.Text = Format(addArr(23), "0.0")
        ElseIf addArr(23) > 9999.9 Then
            TextBox2.Text = Format(addArr(23), "0")
        End If

        If addArr(24) <= 999.99 Then
            TextBox3.Text = Format(addArr(24), "0.00")
        ElseIf addArr(24) > 999.99 And addArr(24) <= 9999.9 Then
            TextBox3.Text = Format(addArr(24), "0.0")
        ElseIf addArr(24) > 9999.9 Then
            TextBox3.Text = Format(addArr(24), "0")
        End If

        ' Elements 25, 26 and 27 fill TextBox8, TextBox9 and TextBox10, which the mini-form update
        ' at the end reads back as text.
        If addArr(25) <= 999.99 Then
            TextBox8.Text = Format(addArr(25), "0.00")
        ElseIf addArr(25) > 999.99 And addArr(25) <= 9999.9 Then
            TextBox8.Text = Format(addArr(25), "0.0")
        ElseIf addArr(25) > 9999.9 Then
            TextBox8.Text = Format(addArr(25), "0")
        End If

        If addArr(26) <= 999.99 Then
            TextBox9.Text = Format(addArr(26), "0.00")
        ElseIf addArr(26) > 999.99 And addArr(26) <= 9999.9 Then
            TextBox9.Text = Format(addArr(26), "0.0")
        ElseIf addArr(26) > 9999.9 Then
            TextBox9.Text = Format(addArr(26), "0")
        End If

        If addArr(27) <= 999.99 Then
            TextBox10.Text = Format(addArr(27), "0.00")
        ElseIf addArr(27) > 999.99 And addArr(27) <= 9999.9 Then
            TextBox10.Text = Format(addArr(27), "0.0")
        ElseIf addArr(27) > 9999.9 Then
            TextBox10.Text = Format(addArr(27), "0")
        End If

        ' Elements 28 to 30 fill TextBox5 to TextBox7.
        If addArr(28) <= 999.99 Then
            TextBox5.Text = Format(addArr(28), "0.00")
        ElseIf addArr(28) > 999.99 And addArr(28) <= 9999.9 Then
            TextBox5.Text = Format(addArr(28), "0.0")
        ElseIf addArr(28) > 9999.9 Then
            TextBox5.Text = Format(addArr(28), "0")
        End If

        If addArr(29) <= 999.99 Then
            TextBox6.Text = Format(addArr(29), "0.00")
        ElseIf addArr(29) > 999.99 And addArr(29) <= 9999.9 Then
            TextBox6.Text = Format(addArr(29), "0.0")
        ElseIf addArr(29) > 9999.9 Then
            TextBox6.Text = Format(addArr(29), "0")
        End If


        If addArr(30) <= 999.99 Then
            TextBox7.Text = Format(addArr(30), "0.00")
        ElseIf addArr(30) > 999.99 And addArr(30) <= 9999.9 Then
            TextBox7.Text = Format(addArr(30), "0.0")
        ElseIf addArr(30) > 9999.9 Then
            TextBox7.Text = Format(addArr(30), "0")
        End If

        ' Elements 31 to 34 fill TextBox22 to TextBox25 in order.
        If addArr(31) <= 999.99 Then
            TextBox22.Text = Format(addArr(31), "0.00")
        ElseIf addArr(31) > 999.99 And addArr(31) <= 9999.9 Then
            TextBox22.Text = Format(addArr(31), "0.0")
        ElseIf addArr(31) > 9999.9 Then
            TextBox22.Text = Format(addArr(31), "0")
        End If

        If addArr(32) <= 999.99 Then
            TextBox23.Text = Format(addArr(32), "0.00")
        ElseIf addArr(32) > 999.99 And addArr(32) <= 9999.9 Then
            TextBox23.Text = Format(addArr(32), "0.0")
        ElseIf addArr(32) > 9999.9 Then
            TextBox23.Text = Format(addArr(32), "0")
        End If

        If addArr(33) <= 999.99 Then
            TextBox24.Text = Format(addArr(33), "0.00")
        ElseIf addArr(33) > 999.99 And addArr(33) <= 9999.9 Then
            TextBox24.Text = Format(addArr(33), "0.0")
        ElseIf addArr(33) > 9999.9 Then
            TextBox24.Text = Format(addArr(33), "0")
        End If

        If addArr(34) <= 999.99 Then
            TextBox25.Text = Format(addArr(34), "0.00")
        ElseIf addArr(34) > 999.99 And addArr(34) <= 9999.9 Then
            TextBox25.Text = Format(addArr(34), "0.0")
        ElseIf addArr(34) > 9999.9 Then
            TextBox25.Text = Format(addArr(34), "0")
        End If

        ' Elements 35 to 42 alternate between two runs of boxes. Elements 35, 37, 39 and 41 go to
        ' TextBox14 to TextBox17, and elements 36, 38, 40 and 42 go to TextBox18 to TextBox21.
        If addArr(35) <= 999.99 Then
            TextBox14.Text = Format(addArr(35), "0.00")
        ElseIf addArr(35) > 999.99 And addArr(35) <= 9999.9 Then
            TextBox14.Text = Format(addArr(35), "0.0")
        ElseIf addArr(35) > 9999.9 Then
            TextBox14.Text = Format(addArr(35), "0")
        End If

        If addArr(36) <= 999.99 Then
            TextBox18.Text = Format(addArr(36), "0.00")
        ElseIf addArr(36) > 999.99 And addArr(36) <= 9999.9 Then
            TextBox18.Text = Format(addArr(36), "0.0")
        ElseIf addArr(36) > 9999.9 Then
            TextBox18.Text = Format(addArr(36), "0")
        End If

        If addArr(37) <= 999.99 Then
            TextBox15.Text = Format(addArr(37), "0.00")
        ElseIf addArr(37) > 999.99 And addArr(37) <= 9999.9 Then
            TextBox15.Text = Format(addArr(37), "0.0")
        ElseIf addArr(37) > 9999.9 Then
            TextBox15.Text = Format(addArr(37), "0")
        End If

        If addArr(38) <= 999.99 Then
            TextBox19.Text = Format(addArr(38), "0.00")
        ElseIf addArr(38) > 999.99 And addArr(38) <= 9999.9 Then
            TextBox19.Text = Format(addArr(38), "0.0")
        ElseIf addArr(38) > 9999.9 Then
            TextBox19.Text = Format(addArr(38), "0")
        End If

        If addArr(39) <= 999.99 Then
            TextBox16.Text = Format(addArr(39), "0.00")
        ElseIf addArr(39) > 999.99 And addArr(39) <= 9999.9 Then
            TextBox16.Text = Format(addArr(39), "0.0")
        ElseIf addArr(39) > 9999.9 Then
            TextBox16.Text = Format(addArr(39), "0")
        End If

        If addArr(40) <= 999.99 Then
            TextBox20.Text = Format(addArr(40), "0.00")
        ElseIf addArr(40) > 999.99 And addArr(40) <= 9999.9 Then
            TextBox20.Text = Format(addArr(40), "0.0")
        ElseIf addArr(40) > 9999.9 Then
            TextBox20.Text = Format(addArr(40), "0")
        End If

        ' TextBox17 and TextBox21, filled from elements 41 and 42, are also passed to the mini
        ' forms below, so their tiered text is what those forms display.
        If addArr(41) <= 999.99 Then
            TextBox17.Text = Format(addArr(41), "0.00")
        ElseIf addArr(41) > 999.99 And addArr(41) <= 9999.9 Then
            TextBox17.Text = Format(addArr(41), "0.0")
        ElseIf addArr(41) > 9999.9 Then
            TextBox17.Text = Format(addArr(41), "0")
        End If


        If addArr(42) <= 999.99 Then
            TextBox21.Text = Format(addArr(42), "0.00")
        ElseIf addArr(42) > 999.99 And addArr(42) <= 9999.9 Then
            TextBox21.Text = Format(addArr(42), "0.0")
        ElseIf addArr(42) > 9999.9 Then
            TextBox21.Text = Format(addArr(42), "0")
        End If

        ' Elements 43 to 47 always get two decimals with no tiering, so 12345.678 shows as
        ' "12345.68". These five boxes are assigned unconditionally and are overwritten on every
        ' call, even for values no tier test would accept.
        TextBox26.Text = Format(addArr(43), "0.00")
        TextBox27.Text = Format(addArr(44), "0.00")
        TextBox28.Text = Format(addArr(45), "0.00")
        TextBox29.Text = Format(addArr(46), "0.00")
        TextBox4.Text = Format(addArr(47), "0.00")

        ' Elements 48 to 50 go to TextBox32, TextBox34 and TextBox33, in that order.
        If addArr(48) <= 999.99 Then
            TextBox32.Text = Format(addArr(48), "0.00")
        ElseIf addArr(48) > 999.99 And addArr(48) <= 9999.9 Then
            TextBox32.Text = Format(addArr(48), "0.0")
        ElseIf addArr(48) > 9999.9 Then
            TextBox32.Text = Format(addArr(48), "0")
        End If

        If addArr(49) <= 999.99 Then
            TextBox34.Text = Format(addArr(49), "0.00")
        ElseIf addArr(49) > 999.99 And addArr(49) <= 9999.9 Then
            TextBox34.Text = Format(addArr(49), "0.0")
        ElseIf addArr(49) > 9999.9 Then
            TextBox34.Text = Format(addArr(49), "0")
        End If

        If addArr(50) <= 999.99 Then
            TextBox33.Text = Format(addArr(50), "0.00")
        ElseIf addArr(50) > 999.99 And addArr(50) <= 9999.9 Then
            TextBox33.Text = Format(addArr(50), "0.0")
        ElseIf addArr(50) > 9999.9 Then
            TextBox33.Text = Format(addArr(50), "0")
        End If


        ' Elements 51 to 55 fill TextBox35 to TextBox39. Element 56 already drives the seventeenth
        ' bar and is not repeated in a text box.
        If addArr(51) <= 999.99 Then
            TextBox35.Text = Format(addArr(51), "0.00")
        ElseIf addArr(51) > 999.99 And addArr(51) <= 9999.9 Then
            TextBox35.Text = Format(addArr(51), "0.0")
        ElseIf addArr(51) > 9999.9 Then
            TextBox35.Text = Format(addArr(51), "0")
        End If

        If addArr(52) <= 999.99 Then
            TextBox36.Text = Format(addArr(52), "0.00")
        ElseIf addArr(52) > 999.99 And addArr(52) <= 9999.9 Then
            TextBox36.Text = Format(addArr(52), "0.0")
        ElseIf addArr(52) > 9999.9 Then
            TextBox36.Text = Format(addArr(52), "0")
        End If


        If addArr(53) <= 999.99 Then
            TextBox37.Text = Format(addArr(53), "0.00")
        ElseIf addArr(53) > 999.99 And addArr(53) <= 9999.9 Then
            TextBox37.Text = Format(addArr(53), "0.0")
        ElseIf addArr(53) > 9999.9 Then
            TextBox37.Text = Format(addArr(53), "0")
        End If

        If addArr(54) <= 999.99 Then
            TextBox38.Text = Format(addArr(54), "0.00")
        ElseIf addArr(54) > 999.99 And addArr(54) <= 9999.9 Then
            TextBox38.Text = Format(addArr(54), "0.0")
        ElseIf addArr(54) > 9999.9 Then
            TextBox38.Text = Format(addArr(54), "0")
        End If

        If addArr(55) <= 999.99 Then
            TextBox39.Text = Format(addArr(55), "0.00")
        ElseIf addArr(55) > 999.99 And addArr(55) <= 9999.9 Then
            TextBox39.Text = Format(addArr(55), "0.0")
        ElseIf addArr(55) > 9999.9 Then
            TextBox39.Text = Format(addArr(55), "0")
        End If

        ' Elements 57 to 60 fill TextBox11 to TextBox13 and then TextBox30. Index 60 is the
        ' highest element this method reads.
        If addArr(57) <= 999.99 Then
            TextBox11.Text = Format(addArr(57), "0.00")
        ElseIf addArr(57) > 999.99 And addArr(57) <= 9999.9 Then
            TextBox11.Text = Format(addArr(57), "0.0")
        ElseIf addArr(57) > 9999.9 Then
            TextBox11.Text = Format(addArr(57), "0")
        End If

        If addArr(58) <= 999.99 Then
            TextBox12.Text = Format(addArr(58), "0.00")
        ElseIf addArr(58) > 999.99 And addArr(58) <= 9999.9 Then
            TextBox12.Text = Format(addArr(58), "0.0")
        ElseIf addArr(58) > 9999.9 Then
            TextBox12.Text = Format(addArr(58), "0")
        End If

        If addArr(59) <= 999.99 Then
            TextBox13.Text = Format(addArr(59), "0.00")
        ElseIf addArr(59) > 999.99 And addArr(59) <= 9999.9 Then
            TextBox13.Text = Format(addArr(59), "0.0")
        ElseIf addArr(59) > 9999.9 Then
            TextBox13.Text = Format(addArr(59), "0")
        End If

        If addArr(60) <= 999.99 Then
            TextBox30.Text = Format(addArr(60), "0.00")
        ElseIf addArr(60) > 999.99 And addArr(60) <= 9999.9 Then
            TextBox30.Text = Format(addArr(60), "0.0")
        ElseIf addArr(60) > 9999.9 Then
            TextBox30.Text = Format(addArr(60), "0")
        End If



        ' Runs only after every control is filled. The decision rests with IsWritingToFile, which
        ' receives recordAllow, and the write call receives the raw array rather than the
        ' formatted strings.
        If IsWritingToFile(recordAllow) Then
            WriteValuesToFile_2(addArr)
        End If



        ' Checks each open MDI child of MDIParent1. A form is a Control, so the loop variable can
        ' be declared as Control and narrowed with TypeOf before the cast.
        Dim frm As Control
        For Each frm In MDIParent1.MdiChildren
            If TypeOf frm Is DisplayDKM409ProAT_MiniFrm Then
                Dim ddkproat_miniForm As DisplayDKM409ProAT_MiniFrm = CType(frm,DisplayDKM409ProAT_MiniFrm)
                ' Only mini forms whose Tag equals ident receive values, and any other mini forms
                ' are skipped. A mini form with no matching Tag is never updated by this call.
                If ddkproat_miniForm.Tag = ident Then
                    ' The arguments are the text already shown on this form, so they carry the
                    ' tiered formatting from above. TextBox17, TextBox21 and TextBox8 to TextBox10
                    ' come from elements 41, 42 and 25 to 27, the labels pass whatever text they
                    ' currently hold, and the last five arguments are fixed captions.
                    ddkProAt_miniForm.ShowOnlineValuesWithLabel(Label89.Text, TextBox17.Text, TextBox21.Text, TextBox8.Text, TextBox9.Text, TextBox10.Text, Label70.Text, Label71.Text, Label64.Text, Label65.Text, Label66.Text, "P Total", "Q Total", "I1", "I2", "I3")
                End If
            End If
        Next

    End Sub
End Class
