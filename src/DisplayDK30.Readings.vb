' Shows live readings from a DK30 device on this form, working from an array of register values.
' UpdateValuesDK30 writes chosen registers to labels with fixed units, and turns the alarm and
' motor-state registers into text through CurrentDK30Alarm and CurrentDK30Sta. It may then record
' the whole array through WriteValuesToFile_2. Last, it copies the label text to each mini form
' among the MDI children whose Tag equals this form's ident, so ident is the shared key that links
' the two forms.
Partial Public Class DisplayDK30
    Inherits System.Windows.Forms.Form


    Public isBeingRecorded As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Ticks gives a time-based number as ident when the caller does not supply one.
        ident = DateTime.Now.Ticks
    End Sub

    ''' <summary>
    ''' Lets the caller pass a known ident so a mini form whose Tag already holds it receives this
    ''' form's readings.
    ''' </summary>
    Public Sub New(ident As Long)
        InitializeComponent()
        Me.ident = ident
    End Sub


    ''' <summary>
    ''' Alarm codes are not contiguous: 41 to 49, 51 to 99 and 105 to 199 have no entry, and codes 4
    ''' and 5 share the same text.
    ''' </summary>
    Private ReadOnly dictAlarmDK30 As New Dictionary(Of Integer, String) From {
    {1, "Security Pressure Switch Opened"}, {2, "High Pressure"}, {3, "Pressure Sensor Fail"}, {4, "High Temperature"}, {5, "High Temperature"}, {6, "Temperature Sensor Fail"}, {7, "Low Temperature"},
    {8, "Engine Start Fail"}, {9, "Motor PTC High Temperature"}, {10, "Engine Stop Fail"}, {11, "Charge Fail"}, {12, "Temp. Sender Fail"}, {13, "Oil Sender Fail"}, {14, "Fuel Sender Fail"}, {15, "Low Oil Pressure"},
    {16, "Air Filter Clogged"}, {17, "Maximum Starts per hour exceeded"}, {18, "Emergency Stop"}, {19, "Internal Warning"}, {20, "Pressure Difference"}, {21, "High Pressure-2"}, {22, "Pressure-2 Sensor Fail"},
    {23, "High Temperature-2"}, {24, "Temperature-2 Sensor Fail"}, {25, "Low Temperature-2"}, {26, "ACC Volt Not In Range"}, {27, "Delta Temperature-2 Warning"}, {28, "Motor Overload"}, {29, "Low Pressure-2"},
    {30, "High Coolant Temperature"}, {31, "Low Fuel Level"}, {32, "Low Coolant Level"}, {33, "Oil Switch"}, {34, "Temperature Switch"}, {35, "Fuel Switch"}, {36, "Air Switch"}, {37, "Spare Switch"},
    {38, "Low Oil Pressure Warning"}, {39, "High Coolant Temp. Warning"}, {40, "Low Fuel Level Warning"}, {50, "Bus Fail Warning"}, {100, "Change Air Filter"}, {101, "Change Oil Filter"}, {102, "Change Separate Filter"},
    {103, "Change Oil"}, {104, "Check Compressor"}, {200, "Remote Stop"}, {201, "Remote Start"}}

    ''' <summary>
    ''' Motor states cover every code from 0 to 15 with no gaps.
    ''' </summary>
    Private ReadOnly dictMotorStaDK30 As New Dictionary(Of Integer, String) From {
        {0, "MOTOR OFF"}, {1, "WAIT BEFORE FUEL"}, {2, "ENGINE PREHEAT"}, {3, "WAIT OIL FLASH OFF"}, {4, "CRANK REST"}, {5, "CRANKING"}, {6, "ENGINE RUN IDLE SPEED"}, {7, "ENGINE HEATING"}, {8, "RUNNING OFF LOAD"},
    {9, "MOTOR LOAD"}, {10, "STOP WITH COOLDOWN"}, {11, "COOLING DOWN"}, {12, "ENGINE STOP IDLE SPEED"}, {13, "ALARM STOP"}, {14, "IMMEDIATE STOP"}, {15, "ENGINE STOPPING"}}

    ''' <summary>
    ''' The array needs at least 30 elements, since index 29 is read. A shorter array throws partway
    ''' through, so labels set before that point keep their new values and the later ones keep their
    ''' old values.
    ''' </summary>
    Public Sub UpdateValuesDK30(ByVal RegArrayDK30() As Double, ByVal recordAllow As Boolean)

        Dim strStatus As String
        Try
            ' Format with "0.0" rounds to one decimal, so 2.36 shows as "2.4".
            Me.Lbl_RTM_Press1_Val.Text = Format(RegArrayDK30(1), "0.0") : Me.Lbl_RTM_Press1_Unt.Text = "bar"
            Me.Lbl_RTM_Press2_Val.Text = Format(RegArrayDK30(2), "0.0") : Me.Lbl_RTM_Press2_Unt.Text = "bar"
            ' Temperatures, speed and fuel level are shown without a format, so 21.5 shows as
            ' "21.5" and 20 shows as "20".
            Me.Lbl_RTM_Temp1_Val.Text = RegArrayDK30(3) : Me.Lbl_RTM_Temp1_Unt.Text = "°C"
            Me.Lbl_RTM_Temp2_Val.Text = RegArrayDK30(4) : Me.Lbl_RTM_Temp2_Unt.Text = "°C"

            ' Register 29 holds the current alarm code, and register 28 holds the motor state.
            strStatus = CurrentDK30Alarm(RegArrayDK30(29))
            Me.Lbl_RTM_Status_CurrAlm_Val.Text = strStatus
            ' An empty result or "---" counts as no alarm and gives a white background; any other
            ' text turns the label red.
            If strStatus = "" Or strStatus = "---" Then
                Me.Lbl_RTM_Status_CurrAlm_Val.BackColor = Color.White
            Else
                Me.Lbl_RTM_Status_CurrAlm_Val.BackColor = Color.Red
            End If

            Me.Lbl_RTM_Status_CompSta_Val.Text = CurrentDK30Sta(RegArrayDK30(28))

            'RTM: ENGINE
            Me.Lbl_RTM_Engine_EngSpeed_Val.Text = RegArrayDK30(0) : Me.Lbl_RTM_Engine_EngSpeed_Unt.Text = "RPM"
            Me.Lbl_RTM_Engine_OilPress_Val.Text = Format(RegArrayDK30(7), "0.0") : Me.Lbl_RTM_Engine_OilPress_Unt.Text = "bar"
            Me.Lbl_RTM_Engine_FuelLvl_Val.Text = RegArrayDK30(8) : Me.Lbl_RTM_Engine_FuelLvl_Unt.Text = "%"
            Me.Lbl_RTM_Engine_BattVolt_Val.Text = Format(RegArrayDK30(15), "0.0") : Me.Lbl_RTM_Engine_BattVolt_Unt.Text = "V"
            Me.Lbl_RTM_Engine_ChrgVolt_Val.Text = Format(RegArrayDK30(16), "0.0") : Me.Lbl_RTM_Engine_ChrgVolt_Unt.Text = "V"

            'Engine Info
            Me.Lbl_Cntrs_Val_ServA.Text = Format(RegArrayDK30(17), "0.0")
            Me.Lbl_Cntrs_Val_ServB.Text = Format(RegArrayDK30(18), "0.0")
            Me.Lbl_Cntrs_Val_ServC.Text = Format(RegArrayDK30(19), "0.0")
            Me.Lbl_Cntrs_Val_ServD.Text = Format(RegArrayDK30(20), "0.0")
            Me.Lbl_Cntrs_Val_ServE.Text = Format(RegArrayDK30(21), "0.0")

            Me.Lbl_TotHours_Val_TotRunHour.Text = Format(RegArrayDK30(22), "0.0")
            Me.Lbl_TotHours_Val_LoadRunHour.Text = Format(RegArrayDK30(23), "0.0")

            ' The whole register array is recorded, not only the values shown.
            If IsWritingToFile(recordAllow) Then WriteValuesToFile_2(RegArrayDK30)

            Dim MyForm As Form
            For Each MyForm In MDIParent1.MdiChildren
                If TypeOf (MyForm) Is DisplayDKM409ProAT_MiniFrm Then
                    Dim myObj As DisplayDKM409ProAT_MiniFrm = TryCast(MyForm, DisplayDKM409ProAT_MiniFrm)
                    ' Only the mini form tied to this form by ident is updated.
                    If myObj.Tag = ident Then
                        ' The mini form gets the formatted label strings and units, followed by
                        ' five fixed captions, so it shows the same text as this form.
                        myObj.ShowOnlineValuesWithLabel(Me.Lbl_Info_Dev_DevName_Val.Text,
                                  Me.Lbl_RTM_Press1_Val.Text, Me.Lbl_RTM_Temp1_Val.Text, Me.Lbl_RTM_Press2_Val.Text, Me.Lbl_RTM_Temp2_Val.Text,
                                  Me.Lbl_RTM_Engine_EngSpeed_Val.Text,
                                  Me.Lbl_RTM_Press1_Unt.Text, Me.Lbl_RTM_Temp1_Unt.Text, Me.Lbl_RTM_Press2_Unt.Text, Me.Lbl_RTM_Temp2_Unt.Text,
                                  Me.Lbl_RTM_Engine_EngSpeed_Unt.Text,
                                  "Pres.1", "Temp.1", "Pres.2", "Temp.2", "RPM")
                    End If
                End If
            Next

        Catch ex As Exception
            ' Every error is caught here; a message appears only when ExpMsgEnable is set,
            ' otherwise the failure passes silently.
            If ExpMsgEnable Then MessageBox.Show("UpdateValuesDK30() --> " & vbCrLf & ex.Message, "Rainbow+", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
