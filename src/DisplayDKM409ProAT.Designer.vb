Partial Class DisplayDKM409ProAT
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RTM_V1RMS_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V2RMS_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V3RMS_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V1RMS_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V2RMS_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V3RMS_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V1RMS_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V2RMS_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_V3RMS_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Cap_FazNotrGerilim As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_RTM_Press1_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Temp1_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Press2_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Temp2_Cap As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I1_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I2_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I3_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_IN_Val As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I1_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I2_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_I3_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_IN_Unt As System.Windows.Forms.Label
    Friend WithEvents Lbl_RTM_Cap_PressTemp1 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RTM_V1RMS_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V2RMS_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V3RMS_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V1RMS_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V2RMS_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V3RMS_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V1RMS_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V2RMS_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_V3RMS_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Cap_FazNotrGerilim = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RTM_Press1_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp1_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Press2_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp2_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_I1_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_I2_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_I3_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_IN_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_I1_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_I2_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_I3_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_IN_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Cap_PressTemp1 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Info_Conn_ConnType_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_ComPort_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_BaudRate_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_ScanInt_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_ConnType_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_ComPort_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_BaudRate_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_ScanInt_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Conn_ConnInfo_Cap = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Info_Dev_DevType_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_ModBusAdd_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_DevName_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_DevType_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_ModBusAdd_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_DevName_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_Cap = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Info_Record_isRec_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Rec_RecInt_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Record_isRec_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Rec_RecInt_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Record_Cap = New System.Windows.Forms.Label()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(440, 400)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TabControl4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(432, 374)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Readings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage7)
        Me.TabControl4.Controls.Add(Me.TabPage8)
        Me.TabControl4.Controls.Add(Me.TabPage9)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.Location = New System.Drawing.Point(3, 3)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(426, 368)
        Me.TabControl4.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPage7.Controls.Add(Me.Label20)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(418, 342)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Total"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label12, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label13, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label21, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.Label22, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.Label14, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label15, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label16, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label23, 1, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.Label24, 1, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.Label17, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label18, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label19, 2, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label25, 2, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.Label26, 2, 4)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 5
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(390, 151)
        Me.TableLayoutPanel7.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(203, 29)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Total Active Power (∑P)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(203, 29)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Total Reactive Power (∑Q)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(203, 29)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Total Power Factor (∑Cos φ)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label21.Location = New System.Drawing.Point(4, 91)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(203, 29)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Average Current (I RMS)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label22.Location = New System.Drawing.Point(4, 121)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(203, 29)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Average Ph-Ph Voltage (U RMS)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label14.Location = New System.Drawing.Point(215, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 29)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "---"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label15.Location = New System.Drawing.Point(215, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 29)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "---"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label16.Location = New System.Drawing.Point(215, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 29)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "---"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label23.Location = New System.Drawing.Point(215, 91)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 29)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "---"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label24.Location = New System.Drawing.Point(215, 121)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 29)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "---"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.Location = New System.Drawing.Point(333, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 29)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "---"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.Location = New System.Drawing.Point(333, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 29)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "---"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label19.Location = New System.Drawing.Point(333, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 29)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = ""
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label25.Location = New System.Drawing.Point(333, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 29)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "---"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label26.Location = New System.Drawing.Point(333, 121)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 29)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "---"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 15)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(390, 25)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "TOTAL VALUES"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage8
        '
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage8.Controls.Add(Me.Lbl_RTM_Cap_FazNotrGerilim)
        Me.TabPage8.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage8.Controls.Add(Me.Label10)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(418, 342)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Voltage"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V1RMS_Cap, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V2RMS_Cap, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V3RMS_Cap, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V1RMS_Val, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V2RMS_Val, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V3RMS_Val, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V1RMS_Unt, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V2RMS_Unt, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_V3RMS_Unt, 2, 2)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 3
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(390, 91)
        Me.TableLayoutPanel6.TabIndex = 1
        '
        'Lbl_RTM_V1RMS_Cap
        '
        Me.Lbl_RTM_V1RMS_Cap.AutoSize = True
        Me.Lbl_RTM_V1RMS_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V1RMS_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V1RMS_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_RTM_V1RMS_Cap.Name = "Lbl_RTM_V1RMS_Cap"
        Me.Lbl_RTM_V1RMS_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_V1RMS_Cap.TabIndex = 0
        Me.Lbl_RTM_V1RMS_Cap.Text = "V1 (L1-N)"
        Me.Lbl_RTM_V1RMS_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V2RMS_Cap
        '
        Me.Lbl_RTM_V2RMS_Cap.AutoSize = True
        Me.Lbl_RTM_V2RMS_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V2RMS_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V2RMS_Cap.Location = New System.Drawing.Point(4, 31)
        Me.Lbl_RTM_V2RMS_Cap.Name = "Lbl_RTM_V2RMS_Cap"
        Me.Lbl_RTM_V2RMS_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_V2RMS_Cap.TabIndex = 1
        Me.Lbl_RTM_V2RMS_Cap.Text = "V2 (L2-N)"
        Me.Lbl_RTM_V2RMS_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V3RMS_Cap
        '
        Me.Lbl_RTM_V3RMS_Cap.AutoSize = True
        Me.Lbl_RTM_V3RMS_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V3RMS_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V3RMS_Cap.Location = New System.Drawing.Point(4, 61)
        Me.Lbl_RTM_V3RMS_Cap.Name = "Lbl_RTM_V3RMS_Cap"
        Me.Lbl_RTM_V3RMS_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_V3RMS_Cap.TabIndex = 2
        Me.Lbl_RTM_V3RMS_Cap.Text = "V3 (L3-N)"
        Me.Lbl_RTM_V3RMS_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V1RMS_Val
        '
        Me.Lbl_RTM_V1RMS_Val.AutoSize = True
        Me.Lbl_RTM_V1RMS_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V1RMS_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V1RMS_Val.Location = New System.Drawing.Point(215, 1)
        Me.Lbl_RTM_V1RMS_Val.Name = "Lbl_RTM_V1RMS_Val"
        Me.Lbl_RTM_V1RMS_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_V1RMS_Val.TabIndex = 3
        Me.Lbl_RTM_V1RMS_Val.Text = "---"
        Me.Lbl_RTM_V1RMS_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V2RMS_Val
        '
        Me.Lbl_RTM_V2RMS_Val.AutoSize = True
        Me.Lbl_RTM_V2RMS_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V2RMS_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V2RMS_Val.Location = New System.Drawing.Point(215, 31)
        Me.Lbl_RTM_V2RMS_Val.Name = "Lbl_RTM_V2RMS_Val"
        Me.Lbl_RTM_V2RMS_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_V2RMS_Val.TabIndex = 4
        Me.Lbl_RTM_V2RMS_Val.Text = "---"
        Me.Lbl_RTM_V2RMS_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V3RMS_Val
        '
        Me.Lbl_RTM_V3RMS_Val.AutoSize = True
        Me.Lbl_RTM_V3RMS_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V3RMS_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V3RMS_Val.Location = New System.Drawing.Point(215, 61)
        Me.Lbl_RTM_V3RMS_Val.Name = "Lbl_RTM_V3RMS_Val"
        Me.Lbl_RTM_V3RMS_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_V3RMS_Val.TabIndex = 5
        Me.Lbl_RTM_V3RMS_Val.Text = "---"
        Me.Lbl_RTM_V3RMS_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V1RMS_Unt
        '
        Me.Lbl_RTM_V1RMS_Unt.AutoSize = True
        Me.Lbl_RTM_V1RMS_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V1RMS_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V1RMS_Unt.Location = New System.Drawing.Point(333, 1)
        Me.Lbl_RTM_V1RMS_Unt.Name = "Lbl_RTM_V1RMS_Unt"
        Me.Lbl_RTM_V1RMS_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_V1RMS_Unt.TabIndex = 6
        Me.Lbl_RTM_V1RMS_Unt.Text = "---"
        Me.Lbl_RTM_V1RMS_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V2RMS_Unt
        '
        Me.Lbl_RTM_V2RMS_Unt.AutoSize = True
        Me.Lbl_RTM_V2RMS_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V2RMS_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V2RMS_Unt.Location = New System.Drawing.Point(333, 31)
        Me.Lbl_RTM_V2RMS_Unt.Name = "Lbl_RTM_V2RMS_Unt"
        Me.Lbl_RTM_V2RMS_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_V2RMS_Unt.TabIndex = 7
        Me.Lbl_RTM_V2RMS_Unt.Text = "---"
        Me.Lbl_RTM_V2RMS_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_V3RMS_Unt
        '
        Me.Lbl_RTM_V3RMS_Unt.AutoSize = True
        Me.Lbl_RTM_V3RMS_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_V3RMS_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_V3RMS_Unt.Location = New System.Drawing.Point(333, 61)
        Me.Lbl_RTM_V3RMS_Unt.Name = "Lbl_RTM_V3RMS_Unt"
        Me.Lbl_RTM_V3RMS_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_V3RMS_Unt.TabIndex = 8
        Me.Lbl_RTM_V3RMS_Unt.Text = "---"
        Me.Lbl_RTM_V3RMS_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Cap_FazNotrGerilim
        '
        Me.Lbl_RTM_Cap_FazNotrGerilim.BackColor = System.Drawing.Color.LightSlateGray
        Me.Lbl_RTM_Cap_FazNotrGerilim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_RTM_Cap_FazNotrGerilim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Cap_FazNotrGerilim.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_RTM_Cap_FazNotrGerilim.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_RTM_Cap_FazNotrGerilim.Name = "Lbl_RTM_Cap_FazNotrGerilim"
        Me.Lbl_RTM_Cap_FazNotrGerilim.Size = New System.Drawing.Size(390, 25)
        Me.Lbl_RTM_Cap_FazNotrGerilim.TabIndex = 0
        Me.Lbl_RTM_Cap_FazNotrGerilim.Text = "PHASE-NEUTRAL VOLTAGE"
        Me.Lbl_RTM_Cap_FazNotrGerilim.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 186)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(390, 91)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "V12 (L1-L2)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "V23 (L2-L3)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "V31 (L3-L1)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.Location = New System.Drawing.Point(215, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "---"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(215, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "---"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label6.Location = New System.Drawing.Point(215, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 29)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "---"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.Location = New System.Drawing.Point(333, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 29)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "---"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label8.Location = New System.Drawing.Point(333, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 29)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "---"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label9.Location = New System.Drawing.Point(333, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 29)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "---"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 156)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(390, 25)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "PHASE-PHASE VOLTAGE"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage9
        '
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage9.Controls.Add(Me.Lbl_RTM_Cap_PressTemp1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(418, 342)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "Current"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_Press1_Cap, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_Temp1_Cap, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_Press2_Cap, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_Temp2_Cap, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_I1_Val, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_I2_Val, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_I3_Val, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_IN_Val, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_I1_Unt, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_I2_Unt, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_I3_Unt, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_RTM_IN_Unt, 2, 3)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(390, 121)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Lbl_RTM_Press1_Cap
        '
        Me.Lbl_RTM_Press1_Cap.AutoSize = True
        Me.Lbl_RTM_Press1_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press1_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press1_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_RTM_Press1_Cap.Name = "Lbl_RTM_Press1_Cap"
        Me.Lbl_RTM_Press1_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_Press1_Cap.TabIndex = 0
        Me.Lbl_RTM_Press1_Cap.Text = "I1"
        Me.Lbl_RTM_Press1_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp1_Cap
        '
        Me.Lbl_RTM_Temp1_Cap.AutoSize = True
        Me.Lbl_RTM_Temp1_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp1_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp1_Cap.Location = New System.Drawing.Point(4, 31)
        Me.Lbl_RTM_Temp1_Cap.Name = "Lbl_RTM_Temp1_Cap"
        Me.Lbl_RTM_Temp1_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_Temp1_Cap.TabIndex = 1
        Me.Lbl_RTM_Temp1_Cap.Text = "I2"
        Me.Lbl_RTM_Temp1_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Press2_Cap
        '
        Me.Lbl_RTM_Press2_Cap.AutoSize = True
        Me.Lbl_RTM_Press2_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press2_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press2_Cap.Location = New System.Drawing.Point(4, 61)
        Me.Lbl_RTM_Press2_Cap.Name = "Lbl_RTM_Press2_Cap"
        Me.Lbl_RTM_Press2_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_Press2_Cap.TabIndex = 2
        Me.Lbl_RTM_Press2_Cap.Text = "I3"
        Me.Lbl_RTM_Press2_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp2_Cap
        '
        Me.Lbl_RTM_Temp2_Cap.AutoSize = True
        Me.Lbl_RTM_Temp2_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp2_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp2_Cap.Location = New System.Drawing.Point(4, 91)
        Me.Lbl_RTM_Temp2_Cap.Name = "Lbl_RTM_Temp2_Cap"
        Me.Lbl_RTM_Temp2_Cap.Size = New System.Drawing.Size(203, 29)
        Me.Lbl_RTM_Temp2_Cap.TabIndex = 3
        Me.Lbl_RTM_Temp2_Cap.Text = "IN (Neutral)"
        Me.Lbl_RTM_Temp2_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_I1_Val
        '
        Me.Lbl_RTM_I1_Val.AutoSize = True
        Me.Lbl_RTM_I1_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_I1_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_I1_Val.Location = New System.Drawing.Point(215, 1)
        Me.Lbl_RTM_I1_Val.Name = "Lbl_RTM_I1_Val"
        Me.Lbl_RTM_I1_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_I1_Val.TabIndex = 4
        Me.Lbl_RTM_I1_Val.Text = "---"
        Me.Lbl_RTM_I1_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_I2_Val
        '
        Me.Lbl_RTM_I2_Val.AutoSize = True
        Me.Lbl_RTM_I2_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_I2_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_I2_Val.Location = New System.Drawing.Point(215, 31)
        Me.Lbl_RTM_I2_Val.Name = "Lbl_RTM_I2_Val"
        Me.Lbl_RTM_I2_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_I2_Val.TabIndex = 5
        Me.Lbl_RTM_I2_Val.Text = "---"
        Me.Lbl_RTM_I2_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_I3_Val
        '
        Me.Lbl_RTM_I3_Val.AutoSize = True
        Me.Lbl_RTM_I3_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_I3_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_I3_Val.Location = New System.Drawing.Point(215, 61)
        Me.Lbl_RTM_I3_Val.Name = "Lbl_RTM_I3_Val"
        Me.Lbl_RTM_I3_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_I3_Val.TabIndex = 6
        Me.Lbl_RTM_I3_Val.Text = "---"
        Me.Lbl_RTM_I3_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_IN_Val
        '
        Me.Lbl_RTM_IN_Val.AutoSize = True
        Me.Lbl_RTM_IN_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_IN_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_IN_Val.Location = New System.Drawing.Point(215, 91)
        Me.Lbl_RTM_IN_Val.Name = "Lbl_RTM_IN_Val"
        Me.Lbl_RTM_IN_Val.Size = New System.Drawing.Size(110, 29)
        Me.Lbl_RTM_IN_Val.TabIndex = 7
        Me.Lbl_RTM_IN_Val.Text = "---"
        Me.Lbl_RTM_IN_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_I1_Unt
        '
        Me.Lbl_RTM_I1_Unt.AutoSize = True
        Me.Lbl_RTM_I1_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_I1_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_I1_Unt.Location = New System.Drawing.Point(333, 1)
        Me.Lbl_RTM_I1_Unt.Name = "Lbl_RTM_I1_Unt"
        Me.Lbl_RTM_I1_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_I1_Unt.TabIndex = 8
        Me.Lbl_RTM_I1_Unt.Text = "---"
        Me.Lbl_RTM_I1_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_I2_Unt
        '
        Me.Lbl_RTM_I2_Unt.AutoSize = True
        Me.Lbl_RTM_I2_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_I2_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_I2_Unt.Location = New System.Drawing.Point(333, 31)
        Me.Lbl_RTM_I2_Unt.Name = "Lbl_RTM_I2_Unt"
        Me.Lbl_RTM_I2_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_I2_Unt.TabIndex = 9
        Me.Lbl_RTM_I2_Unt.Text = "---"
        Me.Lbl_RTM_I2_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_I3_Unt
        '
        Me.Lbl_RTM_I3_Unt.AutoSize = True
        Me.Lbl_RTM_I3_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_I3_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_I3_Unt.Location = New System.Drawing.Point(333, 61)
        Me.Lbl_RTM_I3_Unt.Name = "Lbl_RTM_I3_Unt"
        Me.Lbl_RTM_I3_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_I3_Unt.TabIndex = 10
        Me.Lbl_RTM_I3_Unt.Text = "---"
        Me.Lbl_RTM_I3_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_IN_Unt
        '
        Me.Lbl_RTM_IN_Unt.AutoSize = True
        Me.Lbl_RTM_IN_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_IN_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_IN_Unt.Location = New System.Drawing.Point(333, 91)
        Me.Lbl_RTM_IN_Unt.Name = "Lbl_RTM_IN_Unt"
        Me.Lbl_RTM_IN_Unt.Size = New System.Drawing.Size(55, 29)
        Me.Lbl_RTM_IN_Unt.TabIndex = 11
        Me.Lbl_RTM_IN_Unt.Text = "---"
        Me.Lbl_RTM_IN_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Cap_PressTemp1
        '
        Me.Lbl_RTM_Cap_PressTemp1.BackColor = System.Drawing.Color.LightSlateGray
        Me.Lbl_RTM_Cap_PressTemp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_RTM_Cap_PressTemp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Cap_PressTemp1.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_RTM_Cap_PressTemp1.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_RTM_Cap_PressTemp1.Name = "Lbl_RTM_Cap_PressTemp1"
        Me.Lbl_RTM_Cap_PressTemp1.Size = New System.Drawing.Size(390, 25)
        Me.Lbl_RTM_Cap_PressTemp1.TabIndex = 0
        Me.Lbl_RTM_Cap_PressTemp1.Text = "PHASE CURRENT"
        Me.Lbl_RTM_Cap_PressTemp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.TabControl5)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(432, 374)
        Me.TabPage10.TabIndex = 1
        Me.TabPage10.Text = "Power"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage11)
        Me.TabControl5.Controls.Add(Me.TabPage12)
        Me.TabControl5.Controls.Add(Me.TabPage13)
        Me.TabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl5.Location = New System.Drawing.Point(3, 3)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(426, 368)
        Me.TabControl5.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.Controls.Add(Me.TableLayoutPanel8)
        Me.TabPage11.Controls.Add(Me.Label39)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(418, 342)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "Active Power"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label28, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label29, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label30, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Label31, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label32, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label33, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label34, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Label35, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label36, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label37, 2, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label38, 2, 3)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 4
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(390, 121)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label27.Location = New System.Drawing.Point(4, 1)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(203, 29)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "P1 (L1)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 31)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(203, 29)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "P2 (L2)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(203, 29)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "P3 (L3)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label30.Location = New System.Drawing.Point(4, 91)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(203, 29)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Total P"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label31.Location = New System.Drawing.Point(215, 1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 29)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "---"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label32.Location = New System.Drawing.Point(215, 31)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 29)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "---"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label33.Location = New System.Drawing.Point(215, 61)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 29)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "---"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label34.Location = New System.Drawing.Point(215, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 29)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "---"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label35.Location = New System.Drawing.Point(333, 1)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 29)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "---"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label36.Location = New System.Drawing.Point(333, 31)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 29)
        Me.Label36.TabIndex = 9
        Me.Label36.Text = "---"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label37.Location = New System.Drawing.Point(333, 61)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(55, 29)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "---"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label38.Location = New System.Drawing.Point(333, 91)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(55, 29)
        Me.Label38.TabIndex = 11
        Me.Label38.Text = "---"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label39.Location = New System.Drawing.Point(5, 15)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(390, 25)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "ACTIVE POWER"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Controls.Add(Me.TableLayoutPanel9)
        Me.TabPage12.Controls.Add(Me.Label52)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(418, 342)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "Reactive Power"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 3
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label40, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label41, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label42, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label43, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.Label44, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label45, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label46, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label47, 1, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.Label48, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label49, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label50, 2, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label51, 2, 3)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 4
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(390, 121)
        Me.TableLayoutPanel9.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 1)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(203, 29)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Q1 (L1)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label41.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 31)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(203, 29)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Q2 (L2)"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label42.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label42.Location = New System.Drawing.Point(4, 61)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(203, 29)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Q3 (L3)"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label43.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label43.Location = New System.Drawing.Point(4, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(203, 29)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "Total Q"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label44.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label44.Location = New System.Drawing.Point(215, 1)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(110, 29)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "---"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label45.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label45.Location = New System.Drawing.Point(215, 31)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(110, 29)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "---"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label46.Location = New System.Drawing.Point(215, 61)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(110, 29)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "---"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label47.Location = New System.Drawing.Point(215, 91)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(110, 29)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = "---"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label48.Location = New System.Drawing.Point(333, 1)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(55, 29)
        Me.Label48.TabIndex = 8
        Me.Label48.Text = "---"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label49.Location = New System.Drawing.Point(333, 31)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(55, 29)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "---"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label50.Location = New System.Drawing.Point(333, 61)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(55, 29)
        Me.Label50.TabIndex = 10
        Me.Label50.Text = "---"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label51.Location = New System.Drawing.Point(333, 91)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 29)
        Me.Label51.TabIndex = 11
        Me.Label51.Text = "---"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label52.Location = New System.Drawing.Point(5, 15)
        Me.Label52.Margin = New System.Windows.Forms.Padding(3)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(390, 25)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "REACTIVE POWER"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage13
        '
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPage13.Controls.Add(Me.Label65)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(418, 342)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "Apparent Power"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel10.ColumnCount = 3
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Label53, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label54, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label55, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.Label56, 0, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.Label57, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label58, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label59, 1, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.Label60, 1, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.Label61, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label62, 2, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label63, 2, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.Label64, 2, 3)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 4
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(390, 121)
        Me.TableLayoutPanel10.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label53.Location = New System.Drawing.Point(4, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(203, 29)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "S1 (L1)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label54.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label54.Location = New System.Drawing.Point(4, 31)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(203, 29)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "S2 (L2)"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label55.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 61)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(203, 29)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "S3 (L3)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label56.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label56.Location = New System.Drawing.Point(4, 91)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(203, 29)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Total S"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label57.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label57.Location = New System.Drawing.Point(215, 1)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(110, 29)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "---"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label58.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label58.Location = New System.Drawing.Point(215, 31)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(110, 29)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "---"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label59.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label59.Location = New System.Drawing.Point(215, 61)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 29)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "---"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label60.Location = New System.Drawing.Point(215, 91)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 29)
        Me.Label60.TabIndex = 7
        Me.Label60.Text = "---"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label61.Location = New System.Drawing.Point(333, 1)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(55, 29)
        Me.Label61.TabIndex = 8
        Me.Label61.Text = "---"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label62.Location = New System.Drawing.Point(333, 31)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(55, 29)
        Me.Label62.TabIndex = 9
        Me.Label62.Text = "---"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label63.Location = New System.Drawing.Point(333, 61)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(55, 29)
        Me.Label63.TabIndex = 10
        Me.Label63.Text = "---"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label64.Location = New System.Drawing.Point(333, 91)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(55, 29)
        Me.Label64.TabIndex = 11
        Me.Label64.Text = "---"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label65.Location = New System.Drawing.Point(5, 15)
        Me.Label65.Margin = New System.Windows.Forms.Padding(3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(390, 25)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "APPARENT POWER"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TabControl3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(432, 374)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Info"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Location = New System.Drawing.Point(3, 3)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(426, 368)
        Me.TabControl3.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage2.Controls.Add(Me.Lbl_Info_Conn_ConnInfo_Cap)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(418, 342)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Connection"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_ConnType_Cap, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_ComPort_Cap, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_BaudRate_Cap, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_ScanInt_Cap, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_ConnType_Val, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_ComPort_Val, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_BaudRate_Val, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Lbl_Info_Conn_ScanInt_Val, 1, 3)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(390, 121)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Lbl_Info_Conn_ConnType_Cap
        '
        Me.Lbl_Info_Conn_ConnType_Cap.AutoSize = True
        Me.Lbl_Info_Conn_ConnType_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ConnType_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ConnType_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Info_Conn_ConnType_Cap.Name = "Lbl_Info_Conn_ConnType_Cap"
        Me.Lbl_Info_Conn_ConnType_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Conn_ConnType_Cap.TabIndex = 0
        Me.Lbl_Info_Conn_ConnType_Cap.Text = "Connection Type"
        Me.Lbl_Info_Conn_ConnType_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ComPort_Cap
        '
        Me.Lbl_Info_Conn_ComPort_Cap.AutoSize = True
        Me.Lbl_Info_Conn_ComPort_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ComPort_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ComPort_Cap.Location = New System.Drawing.Point(4, 31)
        Me.Lbl_Info_Conn_ComPort_Cap.Name = "Lbl_Info_Conn_ComPort_Cap"
        Me.Lbl_Info_Conn_ComPort_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Conn_ComPort_Cap.TabIndex = 1
        Me.Lbl_Info_Conn_ComPort_Cap.Text = "Com Port"
        Me.Lbl_Info_Conn_ComPort_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_BaudRate_Cap
        '
        Me.Lbl_Info_Conn_BaudRate_Cap.AutoSize = True
        Me.Lbl_Info_Conn_BaudRate_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_BaudRate_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_BaudRate_Cap.Location = New System.Drawing.Point(4, 61)
        Me.Lbl_Info_Conn_BaudRate_Cap.Name = "Lbl_Info_Conn_BaudRate_Cap"
        Me.Lbl_Info_Conn_BaudRate_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Conn_BaudRate_Cap.TabIndex = 2
        Me.Lbl_Info_Conn_BaudRate_Cap.Text = "BaudRate"
        Me.Lbl_Info_Conn_BaudRate_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ScanInt_Cap
        '
        Me.Lbl_Info_Conn_ScanInt_Cap.AutoSize = True
        Me.Lbl_Info_Conn_ScanInt_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ScanInt_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ScanInt_Cap.Location = New System.Drawing.Point(4, 91)
        Me.Lbl_Info_Conn_ScanInt_Cap.Name = "Lbl_Info_Conn_ScanInt_Cap"
        Me.Lbl_Info_Conn_ScanInt_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Conn_ScanInt_Cap.TabIndex = 3
        Me.Lbl_Info_Conn_ScanInt_Cap.Text = "Scan Interval"
        Me.Lbl_Info_Conn_ScanInt_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ConnType_Val
        '
        Me.Lbl_Info_Conn_ConnType_Val.AutoSize = True
        Me.Lbl_Info_Conn_ConnType_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ConnType_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ConnType_Val.Location = New System.Drawing.Point(161, 1)
        Me.Lbl_Info_Conn_ConnType_Val.Name = "Lbl_Info_Conn_ConnType_Val"
        Me.Lbl_Info_Conn_ConnType_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Conn_ConnType_Val.TabIndex = 4
        Me.Lbl_Info_Conn_ConnType_Val.Text = "Serial Port"
        Me.Lbl_Info_Conn_ConnType_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ComPort_Val
        '
        Me.Lbl_Info_Conn_ComPort_Val.AutoSize = True
        Me.Lbl_Info_Conn_ComPort_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ComPort_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ComPort_Val.Location = New System.Drawing.Point(161, 31)
        Me.Lbl_Info_Conn_ComPort_Val.Name = "Lbl_Info_Conn_ComPort_Val"
        Me.Lbl_Info_Conn_ComPort_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Conn_ComPort_Val.TabIndex = 5
        Me.Lbl_Info_Conn_ComPort_Val.Text = "---"
        Me.Lbl_Info_Conn_ComPort_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_BaudRate_Val
        '
        Me.Lbl_Info_Conn_BaudRate_Val.AutoSize = True
        Me.Lbl_Info_Conn_BaudRate_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_BaudRate_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_BaudRate_Val.Location = New System.Drawing.Point(161, 61)
        Me.Lbl_Info_Conn_BaudRate_Val.Name = "Lbl_Info_Conn_BaudRate_Val"
        Me.Lbl_Info_Conn_BaudRate_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Conn_BaudRate_Val.TabIndex = 6
        Me.Lbl_Info_Conn_BaudRate_Val.Text = "9600"
        Me.Lbl_Info_Conn_BaudRate_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ScanInt_Val
        '
        Me.Lbl_Info_Conn_ScanInt_Val.AutoSize = True
        Me.Lbl_Info_Conn_ScanInt_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ScanInt_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ScanInt_Val.Location = New System.Drawing.Point(161, 91)
        Me.Lbl_Info_Conn_ScanInt_Val.Name = "Lbl_Info_Conn_ScanInt_Val"
        Me.Lbl_Info_Conn_ScanInt_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Conn_ScanInt_Val.TabIndex = 7
        Me.Lbl_Info_Conn_ScanInt_Val.Text = "---"
        Me.Lbl_Info_Conn_ScanInt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ConnInfo_Cap
        '
        Me.Lbl_Info_Conn_ConnInfo_Cap.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Lbl_Info_Conn_ConnInfo_Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Info_Conn_ConnInfo_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ConnInfo_Cap.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_Info_Conn_ConnInfo_Cap.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_Info_Conn_ConnInfo_Cap.Name = "Lbl_Info_Conn_ConnInfo_Cap"
        Me.Lbl_Info_Conn_ConnInfo_Cap.Size = New System.Drawing.Size(390, 25)
        Me.Lbl_Info_Conn_ConnInfo_Cap.TabIndex = 0
        Me.Lbl_Info_Conn_ConnInfo_Cap.Text = "Connection"
        Me.Lbl_Info_Conn_ConnInfo_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage5.Controls.Add(Me.Lbl_Info_Dev_Cap)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(418, 342)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Device"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Info_Dev_DevType_Cap, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Info_Dev_ModBusAdd_Cap, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Info_Dev_DevName_Cap, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Info_Dev_DevType_Val, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Info_Dev_ModBusAdd_Val, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Lbl_Info_Dev_DevName_Val, 1, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(390, 91)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'Lbl_Info_Dev_DevType_Cap
        '
        Me.Lbl_Info_Dev_DevType_Cap.AutoSize = True
        Me.Lbl_Info_Dev_DevType_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevType_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevType_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Info_Dev_DevType_Cap.Name = "Lbl_Info_Dev_DevType_Cap"
        Me.Lbl_Info_Dev_DevType_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Dev_DevType_Cap.TabIndex = 0
        Me.Lbl_Info_Dev_DevType_Cap.Text = "Device Type"
        Me.Lbl_Info_Dev_DevType_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_ModBusAdd_Cap
        '
        Me.Lbl_Info_Dev_ModBusAdd_Cap.AutoSize = True
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Location = New System.Drawing.Point(4, 31)
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Name = "Lbl_Info_Dev_ModBusAdd_Cap"
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Dev_ModBusAdd_Cap.TabIndex = 1
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Text = "Modbus Address"
        Me.Lbl_Info_Dev_ModBusAdd_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_DevName_Cap
        '
        Me.Lbl_Info_Dev_DevName_Cap.AutoSize = True
        Me.Lbl_Info_Dev_DevName_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevName_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevName_Cap.Location = New System.Drawing.Point(4, 61)
        Me.Lbl_Info_Dev_DevName_Cap.Name = "Lbl_Info_Dev_DevName_Cap"
        Me.Lbl_Info_Dev_DevName_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Dev_DevName_Cap.TabIndex = 2
        Me.Lbl_Info_Dev_DevName_Cap.Text = "Device Name"
        Me.Lbl_Info_Dev_DevName_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_DevType_Val
        '
        Me.Lbl_Info_Dev_DevType_Val.AutoSize = True
        Me.Lbl_Info_Dev_DevType_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevType_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevType_Val.Location = New System.Drawing.Point(161, 1)
        Me.Lbl_Info_Dev_DevType_Val.Name = "Lbl_Info_Dev_DevType_Val"
        Me.Lbl_Info_Dev_DevType_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Dev_DevType_Val.TabIndex = 3
        Me.Lbl_Info_Dev_DevType_Val.Text = "DKM-409ProAT"
        Me.Lbl_Info_Dev_DevType_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_ModBusAdd_Val
        '
        Me.Lbl_Info_Dev_ModBusAdd_Val.AutoSize = True
        Me.Lbl_Info_Dev_ModBusAdd_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_ModBusAdd_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_ModBusAdd_Val.Location = New System.Drawing.Point(161, 31)
        Me.Lbl_Info_Dev_ModBusAdd_Val.Name = "Lbl_Info_Dev_ModBusAdd_Val"
        Me.Lbl_Info_Dev_ModBusAdd_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Dev_ModBusAdd_Val.TabIndex = 4
        Me.Lbl_Info_Dev_ModBusAdd_Val.Text = "---"
        Me.Lbl_Info_Dev_ModBusAdd_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_DevName_Val
        '
        Me.Lbl_Info_Dev_DevName_Val.AutoSize = True
        Me.Lbl_Info_Dev_DevName_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevName_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevName_Val.Location = New System.Drawing.Point(161, 61)
        Me.Lbl_Info_Dev_DevName_Val.Name = "Lbl_Info_Dev_DevName_Val"
        Me.Lbl_Info_Dev_DevName_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Dev_DevName_Val.TabIndex = 5
        Me.Lbl_Info_Dev_DevName_Val.Text = "---"
        Me.Lbl_Info_Dev_DevName_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_Cap
        '
        Me.Lbl_Info_Dev_Cap.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Lbl_Info_Dev_Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Info_Dev_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_Cap.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_Info_Dev_Cap.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_Info_Dev_Cap.Name = "Lbl_Info_Dev_Cap"
        Me.Lbl_Info_Dev_Cap.Size = New System.Drawing.Size(390, 25)
        Me.Lbl_Info_Dev_Cap.TabIndex = 0
        Me.Lbl_Info_Dev_Cap.Text = "Device"
        Me.Lbl_Info_Dev_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPage6.Controls.Add(Me.Lbl_Info_Record_Cap)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(418, 342)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Record"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Record_isRec_Cap, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Rec_RecInt_Cap, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Record_isRec_Val, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Rec_RecInt_Val, 1, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(390, 61)
        Me.TableLayoutPanel5.TabIndex = 1
        '
        'Lbl_Info_Record_isRec_Cap
        '
        Me.Lbl_Info_Record_isRec_Cap.AutoSize = True
        Me.Lbl_Info_Record_isRec_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Record_isRec_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Record_isRec_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Info_Record_isRec_Cap.Name = "Lbl_Info_Record_isRec_Cap"
        Me.Lbl_Info_Record_isRec_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Record_isRec_Cap.TabIndex = 0
        Me.Lbl_Info_Record_isRec_Cap.Text = "Is Recording"
        Me.Lbl_Info_Record_isRec_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Rec_RecInt_Cap
        '
        Me.Lbl_Info_Rec_RecInt_Cap.AutoSize = True
        Me.Lbl_Info_Rec_RecInt_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Rec_RecInt_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Rec_RecInt_Cap.Location = New System.Drawing.Point(4, 31)
        Me.Lbl_Info_Rec_RecInt_Cap.Name = "Lbl_Info_Rec_RecInt_Cap"
        Me.Lbl_Info_Rec_RecInt_Cap.Size = New System.Drawing.Size(149, 29)
        Me.Lbl_Info_Rec_RecInt_Cap.TabIndex = 1
        Me.Lbl_Info_Rec_RecInt_Cap.Text = "Record Interval"
        Me.Lbl_Info_Rec_RecInt_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Record_isRec_Val
        '
        Me.Lbl_Info_Record_isRec_Val.AutoSize = True
        Me.Lbl_Info_Record_isRec_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Record_isRec_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Record_isRec_Val.Location = New System.Drawing.Point(161, 1)
        Me.Lbl_Info_Record_isRec_Val.Name = "Lbl_Info_Record_isRec_Val"
        Me.Lbl_Info_Record_isRec_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Record_isRec_Val.TabIndex = 2
        Me.Lbl_Info_Record_isRec_Val.Text = "---"
        Me.Lbl_Info_Record_isRec_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Rec_RecInt_Val
        '
        Me.Lbl_Info_Rec_RecInt_Val.AutoSize = True
        Me.Lbl_Info_Rec_RecInt_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Rec_RecInt_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Rec_RecInt_Val.Location = New System.Drawing.Point(161, 31)
        Me.Lbl_Info_Rec_RecInt_Val.Name = "Lbl_Info_Rec_RecInt_Val"
        Me.Lbl_Info_Rec_RecInt_Val.Size = New System.Drawing.Size(227, 29)
        Me.Lbl_Info_Rec_RecInt_Val.TabIndex = 3
        Me.Lbl_Info_Rec_RecInt_Val.Text = "---"
        Me.Lbl_Info_Rec_RecInt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Record_Cap
        '
        Me.Lbl_Info_Record_Cap.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Lbl_Info_Record_Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Info_Record_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Record_Cap.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_Info_Record_Cap.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_Info_Record_Cap.Name = "Lbl_Info_Record_Cap"
        Me.Lbl_Info_Record_Cap.Size = New System.Drawing.Size(390, 25)
        Me.Lbl_Info_Record_Cap.TabIndex = 0
        Me.Lbl_Info_Record_Cap.Text = "Record"
        Me.Lbl_Info_Record_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DisplayDKM409ProAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 400)
        Me.Controls.Add(Me.TabControl2)
        Me.Name = "DisplayDKM409ProAT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "DisplayDKM409ProAT"
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
