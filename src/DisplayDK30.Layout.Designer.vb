Partial Public Class DisplayDK30
    Inherits System.Windows.Forms.Form

    'NOTA: L'istruzione che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Nd_RTM_0 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pressure/Temp")
        Dim Nd_RTM_Engine As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Engine")
        Dim Node_TreeView_RTM As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Real Time Metering", New System.Windows.Forms.TreeNode() {Nd_RTM_0, Nd_RTM_Engine})
        Dim Node_TreeView_Counters As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Counters")
        Dim Nd_Tree_Info_Conn As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Connection")
        Dim Nd_Tree_Info_Device As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Device")
        Dim Nd_Tree_Info_Record As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Record")
        Dim Node_TreeView_Info As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Info", New System.Windows.Forms.TreeNode() {Nd_Tree_Info_Conn, Nd_Tree_Info_Device, Nd_Tree_Info_Record})
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TbCntrl_Reading = New System.Windows.Forms.TabControl()
        Me.TbPg_Readings = New System.Windows.Forms.TabPage()
        Me.TreeView_Readings = New System.Windows.Forms.TreeView()
        Me.TbCntrl_Values = New System.Windows.Forms.TabControl()
        Me.TbPg_RTM = New System.Windows.Forms.TabPage()
        Me.TbCntrl_RTM = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RTM_Status_CompSta_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Status_CurrAlm_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Status_CompSta_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Status_CurrAlm_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Cap_Status = New System.Windows.Forms.Label()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RTM_Press1_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp1_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Press2_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp2_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Press1_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp1_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Press2_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp2_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Press1_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp1_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Press2_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Temp2_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Cap_PressTemp1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RTM_Engine_EngSpeed_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_OilPress_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_FuelLvl_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_BattVolt_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_ChrgVolt_Cap = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_EngSpeed_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_OilPress_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_FuelLvl_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_BattVolt_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_ChrgVolt_Val = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_EngSpeed_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_OilPress_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_FuelLvl_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_BattVolt_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Engine_ChrgVolt_Unt = New System.Windows.Forms.Label()
        Me.Lbl_RTM_Cap_Engine = New System.Windows.Forms.Label()
        Me.TbPg_Counters = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_TotHours_Cap_TotRunHour = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Cap_LoadRunHour = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Cap_LoadRunRatio = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Val_TotRunHour = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Val_LoadRunHour = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Val_LoadRunRatio = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Unt_TotRunHour = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Unt_LoadRunHour = New System.Windows.Forms.Label()
        Me.Lbl_TotHours_Unt_LoadRunRatio = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Cap_TotHours = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Cntrs_Cap_ServE = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Cap_ServD = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Cap_ServC = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Cap_ServB = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Cap_ServA = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Val_ServA = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Val_ServB = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Val_ServC = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Val_ServD = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Val_ServE = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Unt_ServA = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Unt_ServB = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Unt_ServC = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Unt_ServD = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Unt_ServE = New System.Windows.Forms.Label()
        Me.Lbl_Cntrs_Cap_ServCntrs = New System.Windows.Forms.Label()
        Me.TbPg_ConnInfo = New System.Windows.Forms.TabPage()
        Me.TbCntrl_Info = New System.Windows.Forms.TabControl()
        Me.TbPg_Info_Conn = New System.Windows.Forms.TabPage()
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
        Me.TbPg_Info_Device = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Info_Dev_DevType_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_ModBusAdd_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_DevName_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_DevType_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_ModBusAdd_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_DevName_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Dev_Cap = New System.Windows.Forms.Label()
        Me.TbPg_Info_Record = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Info_Record_isRec_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Rec_RecInt_Cap = New System.Windows.Forms.Label()
        Me.Lbl_Info_Rec_RecInt_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Record_isRec_Val = New System.Windows.Forms.Label()
        Me.Lbl_Info_Record_Cap = New System.Windows.Forms.Label()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TbCntrl_Reading.SuspendLayout()
        Me.TbPg_Readings.SuspendLayout()
        Me.TbCntrl_Values.SuspendLayout()
        Me.TbPg_RTM.SuspendLayout()
        Me.TbCntrl_RTM.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutStatus.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TbPg_Counters.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TbPg_ConnInfo.SuspendLayout()
        Me.TbCntrl_Info.SuspendLayout()
        Me.TbPg_Info_Conn.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TbPg_Info_Device.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TbPg_Info_Record.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TbCntrl_Reading)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TbCntrl_Values)
        Me.SplitContainer1.Size = New System.Drawing.Size(620, 496)
        Me.SplitContainer1.SplitterDistance = 191
        Me.SplitContainer1.TabIndex = 0
        '
        'TbCntrl_Reading
        '
        Me.TbCntrl_Reading.Controls.Add(Me.TbPg_Readings)
        Me.TbCntrl_Reading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbCntrl_Reading.Location = New System.Drawing.Point(0, 0)
        Me.TbCntrl_Reading.Name = "TbCntrl_Reading"
        Me.TbCntrl_Reading.SelectedIndex = 0
        Me.TbCntrl_Reading.Size = New System.Drawing.Size(191, 496)
        Me.TbCntrl_Reading.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TbCntrl_Reading.TabIndex = 1
        '
        'TbPg_Readings
        '
        Me.TbPg_Readings.Controls.Add(Me.TreeView_Readings)
        Me.TbPg_Readings.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_Readings.Name = "TbPg_Readings"
        Me.TbPg_Readings.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPg_Readings.Size = New System.Drawing.Size(183, 470)
        Me.TbPg_Readings.TabIndex = 0
        Me.TbPg_Readings.Text = "Readings"
        Me.TbPg_Readings.UseVisualStyleBackColor = True
        '
        'TreeView_Readings
        '
        Me.TreeView_Readings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView_Readings.BackColor = System.Drawing.Color.White
        Me.TreeView_Readings.HideSelection = False
        Me.TreeView_Readings.Location = New System.Drawing.Point(3, 3)
        Me.TreeView_Readings.Name = "TreeView_Readings"
        Nd_RTM_0.Name = "Nd_RTM_0"
        Nd_RTM_0.Tag = "11"
        Nd_RTM_0.Text = "Pressure/Temp"
        Nd_RTM_Engine.Name = "Nd_RTM_Engine"
        Nd_RTM_Engine.Tag = "12"
        Nd_RTM_Engine.Text = "Engine"
        Node_TreeView_RTM.Name = "Node_TreeView_RTM"
        Node_TreeView_RTM.Tag = "10"
        Node_TreeView_RTM.Text = "Real Time Metering"
        Node_TreeView_Counters.Name = "Node_TreeView_Counters"
        Node_TreeView_Counters.Tag = "20"
        Node_TreeView_Counters.Text = "Counters"
        Nd_Tree_Info_Conn.Name = "Nd_Tree_Info_Conn"
        Nd_Tree_Info_Conn.Tag = "31"
        Nd_Tree_Info_Conn.Text = "Connection"
        Nd_Tree_Info_Device.Name = "Nd_Tree_Info_Device"
        Nd_Tree_Info_Device.Tag = "32"
        Nd_Tree_Info_Device.Text = "Device"
        Nd_Tree_Info_Record.Name = "Nd_Tree_Info_Record"
        Nd_Tree_Info_Record.Tag = "33"
        Nd_Tree_Info_Record.Text = "Record"
        Node_TreeView_Info.Name = "Node_TreeView_Info"
        Node_TreeView_Info.Tag = "30"
        Node_TreeView_Info.Text = "Info"
        Me.TreeView_Readings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {Node_TreeView_RTM, Node_TreeView_Counters, Node_TreeView_Info})
        Me.TreeView_Readings.Size = New System.Drawing.Size(174, 461)
        Me.TreeView_Readings.TabIndex = 0
        '
        'TbCntrl_Values
        '
        Me.TbCntrl_Values.Controls.Add(Me.TbPg_RTM)
        Me.TbCntrl_Values.Controls.Add(Me.TbPg_Counters)
        Me.TbCntrl_Values.Controls.Add(Me.TbPg_ConnInfo)
        Me.TbCntrl_Values.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbCntrl_Values.Location = New System.Drawing.Point(0, 0)
        Me.TbCntrl_Values.Name = "TbCntrl_Values"
        Me.TbCntrl_Values.SelectedIndex = 0
        Me.TbCntrl_Values.Size = New System.Drawing.Size(425, 496)
        Me.TbCntrl_Values.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TbCntrl_Values.TabIndex = 2
        '
        'TbPg_RTM
        '
        Me.TbPg_RTM.BackColor = System.Drawing.Color.White
        Me.TbPg_RTM.Controls.Add(Me.TbCntrl_RTM)
        Me.TbPg_RTM.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_RTM.Name = "TbPg_RTM"
        Me.TbPg_RTM.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPg_RTM.Size = New System.Drawing.Size(417, 470)
        Me.TbPg_RTM.TabIndex = 0
        Me.TbPg_RTM.Text = "Real Time Metering"
        '
        'TbCntrl_RTM
        '
        Me.TbCntrl_RTM.Controls.Add(Me.TabPage1)
        Me.TbCntrl_RTM.Controls.Add(Me.TabPage2)
        Me.TbCntrl_RTM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbCntrl_RTM.Location = New System.Drawing.Point(3, 3)
        Me.TbCntrl_RTM.Name = "TbCntrl_RTM"
        Me.TbCntrl_RTM.SelectedIndex = 0
        Me.TbCntrl_RTM.Size = New System.Drawing.Size(411, 464)
        Me.TbCntrl_RTM.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.TableLayoutStatus)
        Me.TabPage1.Controls.Add(Me.Lbl_RTM_Cap_Status)
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage1.Controls.Add(Me.Lbl_RTM_Cap_PressTemp1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(403, 438)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "11"
        Me.TabPage1.Text = "Pressure/Temp"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutStatus
        '
        Me.TableLayoutStatus.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutStatus.ColumnCount = 2
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutStatus.Controls.Add(Me.Lbl_RTM_Status_CompSta_Cap, 0, 0)
        Me.TableLayoutStatus.Controls.Add(Me.Lbl_RTM_Status_CurrAlm_Cap, 0, 1)
        Me.TableLayoutStatus.Controls.Add(Me.Lbl_RTM_Status_CompSta_Val, 1, 0)
        Me.TableLayoutStatus.Controls.Add(Me.Lbl_RTM_Status_CurrAlm_Val, 1, 1)
        Me.TableLayoutStatus.Location = New System.Drawing.Point(6, 220)
        Me.TableLayoutStatus.Name = "TableLayoutStatus"
        Me.TableLayoutStatus.RowCount = 2
        Me.TableLayoutStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutStatus.Size = New System.Drawing.Size(300, 90)
        Me.TableLayoutStatus.TabIndex = 15
        '
        'Lbl_RTM_Status_CompSta_Cap
        '
        Me.Lbl_RTM_Status_CompSta_Cap.AutoSize = True
        Me.Lbl_RTM_Status_CompSta_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Status_CompSta_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Status_CompSta_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_RTM_Status_CompSta_Cap.Name = "Lbl_RTM_Status_CompSta_Cap"
        Me.Lbl_RTM_Status_CompSta_Cap.Size = New System.Drawing.Size(68, 43)
        Me.Lbl_RTM_Status_CompSta_Cap.TabIndex = 0
        Me.Lbl_RTM_Status_CompSta_Cap.Text = "Comp. Status"
        Me.Lbl_RTM_Status_CompSta_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Status_CurrAlm_Cap
        '
        Me.Lbl_RTM_Status_CurrAlm_Cap.AutoSize = True
        Me.Lbl_RTM_Status_CurrAlm_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Status_CurrAlm_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Status_CurrAlm_Cap.Location = New System.Drawing.Point(4, 45)
        Me.Lbl_RTM_Status_CurrAlm_Cap.Name = "Lbl_RTM_Status_CurrAlm_Cap"
        Me.Lbl_RTM_Status_CurrAlm_Cap.Size = New System.Drawing.Size(68, 44)
        Me.Lbl_RTM_Status_CurrAlm_Cap.TabIndex = 1
        Me.Lbl_RTM_Status_CurrAlm_Cap.Text = "Current Alarm"
        Me.Lbl_RTM_Status_CurrAlm_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Status_CompSta_Val
        '
        Me.Lbl_RTM_Status_CompSta_Val.AutoSize = True
        Me.Lbl_RTM_Status_CompSta_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Status_CompSta_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Status_CompSta_Val.Location = New System.Drawing.Point(79, 1)
        Me.Lbl_RTM_Status_CompSta_Val.Name = "Lbl_RTM_Status_CompSta_Val"
        Me.Lbl_RTM_Status_CompSta_Val.Size = New System.Drawing.Size(217, 43)
        Me.Lbl_RTM_Status_CompSta_Val.TabIndex = 2
        Me.Lbl_RTM_Status_CompSta_Val.Text = "---"
        Me.Lbl_RTM_Status_CompSta_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Status_CurrAlm_Val
        '
        Me.Lbl_RTM_Status_CurrAlm_Val.AutoSize = True
        Me.Lbl_RTM_Status_CurrAlm_Val.BackColor = System.Drawing.Color.White
        Me.Lbl_RTM_Status_CurrAlm_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Status_CurrAlm_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Status_CurrAlm_Val.Location = New System.Drawing.Point(79, 45)
        Me.Lbl_RTM_Status_CurrAlm_Val.Name = "Lbl_RTM_Status_CurrAlm_Val"
        Me.Lbl_RTM_Status_CurrAlm_Val.Size = New System.Drawing.Size(217, 44)
        Me.Lbl_RTM_Status_CurrAlm_Val.TabIndex = 3
        Me.Lbl_RTM_Status_CurrAlm_Val.Text = "---"
        Me.Lbl_RTM_Status_CurrAlm_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Cap_Status
        '
        Me.Lbl_RTM_Cap_Status.BackColor = System.Drawing.Color.LightSlateGray
        Me.Lbl_RTM_Cap_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_RTM_Cap_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Cap_Status.Location = New System.Drawing.Point(6, 190)
        Me.Lbl_RTM_Cap_Status.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_RTM_Cap_Status.Name = "Lbl_RTM_Cap_Status"
        Me.Lbl_RTM_Cap_Status.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_RTM_Cap_Status.TabIndex = 14
        Me.Lbl_RTM_Cap_Status.Text = "STATUS"
        Me.Lbl_RTM_Cap_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Press1_Cap, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Temp1_Cap, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Press2_Cap, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Temp2_Cap, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Press1_Val, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Temp1_Val, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Press2_Val, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Temp2_Val, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Press1_Unt, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Temp1_Unt, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Press2_Unt, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Lbl_RTM_Temp2_Unt, 2, 3)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(6, 45)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 4
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(300, 120)
        Me.TableLayoutPanel6.TabIndex = 13
        '
        'Lbl_RTM_Press1_Cap
        '
        Me.Lbl_RTM_Press1_Cap.AutoSize = True
        Me.Lbl_RTM_Press1_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press1_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press1_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_RTM_Press1_Cap.Name = "Lbl_RTM_Press1_Cap"
        Me.Lbl_RTM_Press1_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Press1_Cap.TabIndex = 0
        Me.Lbl_RTM_Press1_Cap.Text = "Pressure1"
        Me.Lbl_RTM_Press1_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp1_Cap
        '
        Me.Lbl_RTM_Temp1_Cap.AutoSize = True
        Me.Lbl_RTM_Temp1_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp1_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp1_Cap.Location = New System.Drawing.Point(4, 30)
        Me.Lbl_RTM_Temp1_Cap.Name = "Lbl_RTM_Temp1_Cap"
        Me.Lbl_RTM_Temp1_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Temp1_Cap.TabIndex = 1
        Me.Lbl_RTM_Temp1_Cap.Text = "Temperature1"
        Me.Lbl_RTM_Temp1_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Press2_Cap
        '
        Me.Lbl_RTM_Press2_Cap.AutoSize = True
        Me.Lbl_RTM_Press2_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press2_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press2_Cap.Location = New System.Drawing.Point(4, 59)
        Me.Lbl_RTM_Press2_Cap.Name = "Lbl_RTM_Press2_Cap"
        Me.Lbl_RTM_Press2_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Press2_Cap.TabIndex = 2
        Me.Lbl_RTM_Press2_Cap.Text = "Pressure2"
        Me.Lbl_RTM_Press2_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp2_Cap
        '
        Me.Lbl_RTM_Temp2_Cap.AutoSize = True
        Me.Lbl_RTM_Temp2_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp2_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp2_Cap.Location = New System.Drawing.Point(4, 88)
        Me.Lbl_RTM_Temp2_Cap.Name = "Lbl_RTM_Temp2_Cap"
        Me.Lbl_RTM_Temp2_Cap.Size = New System.Drawing.Size(112, 31)
        Me.Lbl_RTM_Temp2_Cap.TabIndex = 3
        Me.Lbl_RTM_Temp2_Cap.Text = "Temperature2"
        Me.Lbl_RTM_Temp2_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Press1_Val
        '
        Me.Lbl_RTM_Press1_Val.AutoSize = True
        Me.Lbl_RTM_Press1_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press1_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press1_Val.Location = New System.Drawing.Point(123, 1)
        Me.Lbl_RTM_Press1_Val.Name = "Lbl_RTM_Press1_Val"
        Me.Lbl_RTM_Press1_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Press1_Val.TabIndex = 4
        Me.Lbl_RTM_Press1_Val.Text = "---"
        Me.Lbl_RTM_Press1_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp1_Val
        '
        Me.Lbl_RTM_Temp1_Val.AutoSize = True
        Me.Lbl_RTM_Temp1_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp1_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp1_Val.Location = New System.Drawing.Point(123, 30)
        Me.Lbl_RTM_Temp1_Val.Name = "Lbl_RTM_Temp1_Val"
        Me.Lbl_RTM_Temp1_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Temp1_Val.TabIndex = 5
        Me.Lbl_RTM_Temp1_Val.Text = "---"
        Me.Lbl_RTM_Temp1_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Press2_Val
        '
        Me.Lbl_RTM_Press2_Val.AutoSize = True
        Me.Lbl_RTM_Press2_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press2_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press2_Val.Location = New System.Drawing.Point(123, 59)
        Me.Lbl_RTM_Press2_Val.Name = "Lbl_RTM_Press2_Val"
        Me.Lbl_RTM_Press2_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Press2_Val.TabIndex = 6
        Me.Lbl_RTM_Press2_Val.Text = "---"
        Me.Lbl_RTM_Press2_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp2_Val
        '
        Me.Lbl_RTM_Temp2_Val.AutoSize = True
        Me.Lbl_RTM_Temp2_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp2_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp2_Val.Location = New System.Drawing.Point(123, 88)
        Me.Lbl_RTM_Temp2_Val.Name = "Lbl_RTM_Temp2_Val"
        Me.Lbl_RTM_Temp2_Val.Size = New System.Drawing.Size(127, 31)
        Me.Lbl_RTM_Temp2_Val.TabIndex = 7
        Me.Lbl_RTM_Temp2_Val.Text = "---"
        Me.Lbl_RTM_Temp2_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Press1_Unt
        '
        Me.Lbl_RTM_Press1_Unt.AutoSize = True
        Me.Lbl_RTM_Press1_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press1_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press1_Unt.Location = New System.Drawing.Point(257, 1)
        Me.Lbl_RTM_Press1_Unt.Name = "Lbl_RTM_Press1_Unt"
        Me.Lbl_RTM_Press1_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Press1_Unt.TabIndex = 8
        Me.Lbl_RTM_Press1_Unt.Text = "---"
        Me.Lbl_RTM_Press1_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp1_Unt
        '
        Me.Lbl_RTM_Temp1_Unt.AutoSize = True
        Me.Lbl_RTM_Temp1_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp1_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp1_Unt.Location = New System.Drawing.Point(257, 30)
        Me.Lbl_RTM_Temp1_Unt.Name = "Lbl_RTM_Temp1_Unt"
        Me.Lbl_RTM_Temp1_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Temp1_Unt.TabIndex = 9
        Me.Lbl_RTM_Temp1_Unt.Text = "---"
        Me.Lbl_RTM_Temp1_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Press2_Unt
        '
        Me.Lbl_RTM_Press2_Unt.AutoSize = True
        Me.Lbl_RTM_Press2_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Press2_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Press2_Unt.Location = New System.Drawing.Point(257, 59)
        Me.Lbl_RTM_Press2_Unt.Name = "Lbl_RTM_Press2_Unt"
        Me.Lbl_RTM_Press2_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Press2_Unt.TabIndex = 10
        Me.Lbl_RTM_Press2_Unt.Text = "---"
        Me.Lbl_RTM_Press2_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Temp2_Unt
        '
        Me.Lbl_RTM_Temp2_Unt.AutoSize = True
        Me.Lbl_RTM_Temp2_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Temp2_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Temp2_Unt.Location = New System.Drawing.Point(257, 88)
        Me.Lbl_RTM_Temp2_Unt.Name = "Lbl_RTM_Temp2_Unt"
        Me.Lbl_RTM_Temp2_Unt.Size = New System.Drawing.Size(39, 31)
        Me.Lbl_RTM_Temp2_Unt.TabIndex = 11
        Me.Lbl_RTM_Temp2_Unt.Text = "---"
        Me.Lbl_RTM_Temp2_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Cap_PressTemp1
        '
        Me.Lbl_RTM_Cap_PressTemp1.BackColor = System.Drawing.Color.LightSlateGray
        Me.Lbl_RTM_Cap_PressTemp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_RTM_Cap_PressTemp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Cap_PressTemp1.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_RTM_Cap_PressTemp1.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_RTM_Cap_PressTemp1.Name = "Lbl_RTM_Cap_PressTemp1"
        Me.Lbl_RTM_Cap_PressTemp1.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_RTM_Cap_PressTemp1.TabIndex = 12
        Me.Lbl_RTM_Cap_PressTemp1.Text = "PRESSURE / TEMPERATURE"
        Me.Lbl_RTM_Cap_PressTemp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel8)
        Me.TabPage2.Controls.Add(Me.Lbl_RTM_Cap_Engine)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(403, 438)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "12"
        Me.TabPage2.Text = "Engine"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 3
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_EngSpeed_Cap, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_OilPress_Cap, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_FuelLvl_Cap, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_BattVolt_Cap, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_ChrgVolt_Cap, 0, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_EngSpeed_Val, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_OilPress_Val, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_FuelLvl_Val, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_BattVolt_Val, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_ChrgVolt_Val, 1, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_EngSpeed_Unt, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_OilPress_Unt, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_FuelLvl_Unt, 2, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_BattVolt_Unt, 2, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Lbl_RTM_Engine_ChrgVolt_Unt, 2, 4)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 5
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(300, 150)
        Me.TableLayoutPanel8.TabIndex = 14
        '
        'Lbl_RTM_Engine_EngSpeed_Cap
        '
        Me.Lbl_RTM_Engine_EngSpeed_Cap.AutoSize = True
        Me.Lbl_RTM_Engine_EngSpeed_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_EngSpeed_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_EngSpeed_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_RTM_Engine_EngSpeed_Cap.Name = "Lbl_RTM_Engine_EngSpeed_Cap"
        Me.Lbl_RTM_Engine_EngSpeed_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Engine_EngSpeed_Cap.TabIndex = 0
        Me.Lbl_RTM_Engine_EngSpeed_Cap.Text = "Engine Speed"
        Me.Lbl_RTM_Engine_EngSpeed_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_OilPress_Cap
        '
        Me.Lbl_RTM_Engine_OilPress_Cap.AutoSize = True
        Me.Lbl_RTM_Engine_OilPress_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_OilPress_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_OilPress_Cap.Location = New System.Drawing.Point(4, 30)
        Me.Lbl_RTM_Engine_OilPress_Cap.Name = "Lbl_RTM_Engine_OilPress_Cap"
        Me.Lbl_RTM_Engine_OilPress_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Engine_OilPress_Cap.TabIndex = 1
        Me.Lbl_RTM_Engine_OilPress_Cap.Text = "Oil Pressure"
        Me.Lbl_RTM_Engine_OilPress_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_FuelLvl_Cap
        '
        Me.Lbl_RTM_Engine_FuelLvl_Cap.AutoSize = True
        Me.Lbl_RTM_Engine_FuelLvl_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_FuelLvl_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_FuelLvl_Cap.Location = New System.Drawing.Point(4, 59)
        Me.Lbl_RTM_Engine_FuelLvl_Cap.Name = "Lbl_RTM_Engine_FuelLvl_Cap"
        Me.Lbl_RTM_Engine_FuelLvl_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Engine_FuelLvl_Cap.TabIndex = 2
        Me.Lbl_RTM_Engine_FuelLvl_Cap.Text = "Fuel Level"
        Me.Lbl_RTM_Engine_FuelLvl_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_BattVolt_Cap
        '
        Me.Lbl_RTM_Engine_BattVolt_Cap.AutoSize = True
        Me.Lbl_RTM_Engine_BattVolt_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_BattVolt_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_BattVolt_Cap.Location = New System.Drawing.Point(4, 88)
        Me.Lbl_RTM_Engine_BattVolt_Cap.Name = "Lbl_RTM_Engine_BattVolt_Cap"
        Me.Lbl_RTM_Engine_BattVolt_Cap.Size = New System.Drawing.Size(112, 28)
        Me.Lbl_RTM_Engine_BattVolt_Cap.TabIndex = 3
        Me.Lbl_RTM_Engine_BattVolt_Cap.Text = "Battery Voltage"
        Me.Lbl_RTM_Engine_BattVolt_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_ChrgVolt_Cap
        '
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.AutoSize = True
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.Location = New System.Drawing.Point(4, 117)
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.Name = "Lbl_RTM_Engine_ChrgVolt_Cap"
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.Size = New System.Drawing.Size(112, 32)
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.TabIndex = 4
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.Text = "Charge Voltage"
        Me.Lbl_RTM_Engine_ChrgVolt_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_EngSpeed_Val
        '
        Me.Lbl_RTM_Engine_EngSpeed_Val.AutoSize = True
        Me.Lbl_RTM_Engine_EngSpeed_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_EngSpeed_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_EngSpeed_Val.Location = New System.Drawing.Point(123, 1)
        Me.Lbl_RTM_Engine_EngSpeed_Val.Name = "Lbl_RTM_Engine_EngSpeed_Val"
        Me.Lbl_RTM_Engine_EngSpeed_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Engine_EngSpeed_Val.TabIndex = 5
        Me.Lbl_RTM_Engine_EngSpeed_Val.Text = "---"
        Me.Lbl_RTM_Engine_EngSpeed_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_OilPress_Val
        '
        Me.Lbl_RTM_Engine_OilPress_Val.AutoSize = True
        Me.Lbl_RTM_Engine_OilPress_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_OilPress_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_OilPress_Val.Location = New System.Drawing.Point(123, 30)
        Me.Lbl_RTM_Engine_OilPress_Val.Name = "Lbl_RTM_Engine_OilPress_Val"
        Me.Lbl_RTM_Engine_OilPress_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Engine_OilPress_Val.TabIndex = 6
        Me.Lbl_RTM_Engine_OilPress_Val.Text = "---"
        Me.Lbl_RTM_Engine_OilPress_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_FuelLvl_Val
        '
        Me.Lbl_RTM_Engine_FuelLvl_Val.AutoSize = True
        Me.Lbl_RTM_Engine_FuelLvl_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_FuelLvl_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_FuelLvl_Val.Location = New System.Drawing.Point(123, 59)
        Me.Lbl_RTM_Engine_FuelLvl_Val.Name = "Lbl_RTM_Engine_FuelLvl_Val"
        Me.Lbl_RTM_Engine_FuelLvl_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Engine_FuelLvl_Val.TabIndex = 7
        Me.Lbl_RTM_Engine_FuelLvl_Val.Text = "---"
        Me.Lbl_RTM_Engine_FuelLvl_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_BattVolt_Val
        '
        Me.Lbl_RTM_Engine_BattVolt_Val.AutoSize = True
        Me.Lbl_RTM_Engine_BattVolt_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_BattVolt_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_BattVolt_Val.Location = New System.Drawing.Point(123, 88)
        Me.Lbl_RTM_Engine_BattVolt_Val.Name = "Lbl_RTM_Engine_BattVolt_Val"
        Me.Lbl_RTM_Engine_BattVolt_Val.Size = New System.Drawing.Size(127, 28)
        Me.Lbl_RTM_Engine_BattVolt_Val.TabIndex = 8
        Me.Lbl_RTM_Engine_BattVolt_Val.Text = "---"
        Me.Lbl_RTM_Engine_BattVolt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_ChrgVolt_Val
        '
        Me.Lbl_RTM_Engine_ChrgVolt_Val.AutoSize = True
        Me.Lbl_RTM_Engine_ChrgVolt_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_ChrgVolt_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_ChrgVolt_Val.Location = New System.Drawing.Point(123, 117)
        Me.Lbl_RTM_Engine_ChrgVolt_Val.Name = "Lbl_RTM_Engine_ChrgVolt_Val"
        Me.Lbl_RTM_Engine_ChrgVolt_Val.Size = New System.Drawing.Size(127, 32)
        Me.Lbl_RTM_Engine_ChrgVolt_Val.TabIndex = 9
        Me.Lbl_RTM_Engine_ChrgVolt_Val.Text = "---"
        Me.Lbl_RTM_Engine_ChrgVolt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_EngSpeed_Unt
        '
        Me.Lbl_RTM_Engine_EngSpeed_Unt.AutoSize = True
        Me.Lbl_RTM_Engine_EngSpeed_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_EngSpeed_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_EngSpeed_Unt.Location = New System.Drawing.Point(257, 1)
        Me.Lbl_RTM_Engine_EngSpeed_Unt.Name = "Lbl_RTM_Engine_EngSpeed_Unt"
        Me.Lbl_RTM_Engine_EngSpeed_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Engine_EngSpeed_Unt.TabIndex = 10
        Me.Lbl_RTM_Engine_EngSpeed_Unt.Text = "---"
        Me.Lbl_RTM_Engine_EngSpeed_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_OilPress_Unt
        '
        Me.Lbl_RTM_Engine_OilPress_Unt.AutoSize = True
        Me.Lbl_RTM_Engine_OilPress_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_OilPress_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_OilPress_Unt.Location = New System.Drawing.Point(257, 30)
        Me.Lbl_RTM_Engine_OilPress_Unt.Name = "Lbl_RTM_Engine_OilPress_Unt"
        Me.Lbl_RTM_Engine_OilPress_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Engine_OilPress_Unt.TabIndex = 11
        Me.Lbl_RTM_Engine_OilPress_Unt.Text = "---"
        Me.Lbl_RTM_Engine_OilPress_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_FuelLvl_Unt
        '
        Me.Lbl_RTM_Engine_FuelLvl_Unt.AutoSize = True
        Me.Lbl_RTM_Engine_FuelLvl_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_FuelLvl_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_FuelLvl_Unt.Location = New System.Drawing.Point(257, 59)
        Me.Lbl_RTM_Engine_FuelLvl_Unt.Name = "Lbl_RTM_Engine_FuelLvl_Unt"
        Me.Lbl_RTM_Engine_FuelLvl_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Engine_FuelLvl_Unt.TabIndex = 12
        Me.Lbl_RTM_Engine_FuelLvl_Unt.Text = "---"
        Me.Lbl_RTM_Engine_FuelLvl_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_BattVolt_Unt
        '
        Me.Lbl_RTM_Engine_BattVolt_Unt.AutoSize = True
        Me.Lbl_RTM_Engine_BattVolt_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_BattVolt_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_BattVolt_Unt.Location = New System.Drawing.Point(257, 88)
        Me.Lbl_RTM_Engine_BattVolt_Unt.Name = "Lbl_RTM_Engine_BattVolt_Unt"
        Me.Lbl_RTM_Engine_BattVolt_Unt.Size = New System.Drawing.Size(39, 28)
        Me.Lbl_RTM_Engine_BattVolt_Unt.TabIndex = 13
        Me.Lbl_RTM_Engine_BattVolt_Unt.Text = "---"
        Me.Lbl_RTM_Engine_BattVolt_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Engine_ChrgVolt_Unt
        '
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.AutoSize = True
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.Location = New System.Drawing.Point(257, 117)
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.Name = "Lbl_RTM_Engine_ChrgVolt_Unt"
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.Size = New System.Drawing.Size(39, 32)
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.TabIndex = 14
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.Text = "---"
        Me.Lbl_RTM_Engine_ChrgVolt_Unt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_RTM_Cap_Engine
        '
        Me.Lbl_RTM_Cap_Engine.BackColor = System.Drawing.Color.LightSlateGray
        Me.Lbl_RTM_Cap_Engine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_RTM_Cap_Engine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_RTM_Cap_Engine.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_RTM_Cap_Engine.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_RTM_Cap_Engine.Name = "Lbl_RTM_Cap_Engine"
        Me.Lbl_RTM_Cap_Engine.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_RTM_Cap_Engine.TabIndex = 13
        Me.Lbl_RTM_Cap_Engine.Text = "ENGINE"
        Me.Lbl_RTM_Cap_Engine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbPg_Counters
        '
        Me.TbPg_Counters.AutoScroll = True
        Me.TbPg_Counters.BackColor = System.Drawing.SystemColors.Window
        Me.TbPg_Counters.Controls.Add(Me.TableLayoutPanel2)
        Me.TbPg_Counters.Controls.Add(Me.Lbl_Cntrs_Cap_TotHours)
        Me.TbPg_Counters.Controls.Add(Me.TableLayoutPanel1)
        Me.TbPg_Counters.Controls.Add(Me.Lbl_Cntrs_Cap_ServCntrs)
        Me.TbPg_Counters.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_Counters.Name = "TbPg_Counters"
        Me.TbPg_Counters.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPg_Counters.Size = New System.Drawing.Size(417, 470)
        Me.TbPg_Counters.TabIndex = 1
        Me.TbPg_Counters.Text = "Counters"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Cap_TotRunHour, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Cap_LoadRunHour, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Cap_LoadRunRatio, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Val_TotRunHour, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Val_LoadRunHour, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Val_LoadRunRatio, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Unt_TotRunHour, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Unt_LoadRunHour, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Lbl_TotHours_Unt_LoadRunRatio, 2, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(5, 285)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(300, 75)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'Lbl_TotHours_Cap_TotRunHour
        '
        Me.Lbl_TotHours_Cap_TotRunHour.AutoSize = True
        Me.Lbl_TotHours_Cap_TotRunHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Cap_TotRunHour.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Cap_TotRunHour.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_TotHours_Cap_TotRunHour.Name = "Lbl_TotHours_Cap_TotRunHour"
        Me.Lbl_TotHours_Cap_TotRunHour.Size = New System.Drawing.Size(142, 23)
        Me.Lbl_TotHours_Cap_TotRunHour.TabIndex = 0
        Me.Lbl_TotHours_Cap_TotRunHour.Text = "Total Running Hour"
        Me.Lbl_TotHours_Cap_TotRunHour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TotHours_Cap_LoadRunHour
        '
        Me.Lbl_TotHours_Cap_LoadRunHour.AutoSize = True
        Me.Lbl_TotHours_Cap_LoadRunHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Cap_LoadRunHour.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Cap_LoadRunHour.Location = New System.Drawing.Point(4, 25)
        Me.Lbl_TotHours_Cap_LoadRunHour.Name = "Lbl_TotHours_Cap_LoadRunHour"
        Me.Lbl_TotHours_Cap_LoadRunHour.Size = New System.Drawing.Size(142, 23)
        Me.Lbl_TotHours_Cap_LoadRunHour.TabIndex = 1
        Me.Lbl_TotHours_Cap_LoadRunHour.Text = "Load Running Hour"
        Me.Lbl_TotHours_Cap_LoadRunHour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TotHours_Cap_LoadRunRatio
        '
        Me.Lbl_TotHours_Cap_LoadRunRatio.AutoSize = True
        Me.Lbl_TotHours_Cap_LoadRunRatio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Cap_LoadRunRatio.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Cap_LoadRunRatio.Location = New System.Drawing.Point(4, 49)
        Me.Lbl_TotHours_Cap_LoadRunRatio.Name = "Lbl_TotHours_Cap_LoadRunRatio"
        Me.Lbl_TotHours_Cap_LoadRunRatio.Size = New System.Drawing.Size(142, 25)
        Me.Lbl_TotHours_Cap_LoadRunRatio.TabIndex = 2
        Me.Lbl_TotHours_Cap_LoadRunRatio.Text = "Load Running Ratio"
        Me.Lbl_TotHours_Cap_LoadRunRatio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TotHours_Val_TotRunHour
        '
        Me.Lbl_TotHours_Val_TotRunHour.AutoSize = True
        Me.Lbl_TotHours_Val_TotRunHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Val_TotRunHour.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Val_TotRunHour.Location = New System.Drawing.Point(153, 1)
        Me.Lbl_TotHours_Val_TotRunHour.Name = "Lbl_TotHours_Val_TotRunHour"
        Me.Lbl_TotHours_Val_TotRunHour.Size = New System.Drawing.Size(112, 23)
        Me.Lbl_TotHours_Val_TotRunHour.TabIndex = 3
        Me.Lbl_TotHours_Val_TotRunHour.Text = "---"
        Me.Lbl_TotHours_Val_TotRunHour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TotHours_Val_LoadRunHour
        '
        Me.Lbl_TotHours_Val_LoadRunHour.AutoSize = True
        Me.Lbl_TotHours_Val_LoadRunHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Val_LoadRunHour.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Val_LoadRunHour.Location = New System.Drawing.Point(153, 25)
        Me.Lbl_TotHours_Val_LoadRunHour.Name = "Lbl_TotHours_Val_LoadRunHour"
        Me.Lbl_TotHours_Val_LoadRunHour.Size = New System.Drawing.Size(112, 23)
        Me.Lbl_TotHours_Val_LoadRunHour.TabIndex = 4
        Me.Lbl_TotHours_Val_LoadRunHour.Text = "---"
        Me.Lbl_TotHours_Val_LoadRunHour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TotHours_Val_LoadRunRatio
        '
        Me.Lbl_TotHours_Val_LoadRunRatio.AutoSize = True
        Me.Lbl_TotHours_Val_LoadRunRatio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Val_LoadRunRatio.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Val_LoadRunRatio.Location = New System.Drawing.Point(153, 49)
        Me.Lbl_TotHours_Val_LoadRunRatio.Name = "Lbl_TotHours_Val_LoadRunRatio"
        Me.Lbl_TotHours_Val_LoadRunRatio.Size = New System.Drawing.Size(112, 25)
        Me.Lbl_TotHours_Val_LoadRunRatio.TabIndex = 5
        Me.Lbl_TotHours_Val_LoadRunRatio.Text = "---"
        Me.Lbl_TotHours_Val_LoadRunRatio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_TotHours_Unt_TotRunHour
        '
        Me.Lbl_TotHours_Unt_TotRunHour.AutoSize = True
        Me.Lbl_TotHours_Unt_TotRunHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Unt_TotRunHour.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Unt_TotRunHour.Location = New System.Drawing.Point(272, 1)
        Me.Lbl_TotHours_Unt_TotRunHour.Name = "Lbl_TotHours_Unt_TotRunHour"
        Me.Lbl_TotHours_Unt_TotRunHour.Size = New System.Drawing.Size(24, 23)
        Me.Lbl_TotHours_Unt_TotRunHour.TabIndex = 6
        Me.Lbl_TotHours_Unt_TotRunHour.Text = "h"
        Me.Lbl_TotHours_Unt_TotRunHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_TotHours_Unt_LoadRunHour
        '
        Me.Lbl_TotHours_Unt_LoadRunHour.AutoSize = True
        Me.Lbl_TotHours_Unt_LoadRunHour.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Unt_LoadRunHour.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Unt_LoadRunHour.Location = New System.Drawing.Point(272, 25)
        Me.Lbl_TotHours_Unt_LoadRunHour.Name = "Lbl_TotHours_Unt_LoadRunHour"
        Me.Lbl_TotHours_Unt_LoadRunHour.Size = New System.Drawing.Size(24, 23)
        Me.Lbl_TotHours_Unt_LoadRunHour.TabIndex = 7
        Me.Lbl_TotHours_Unt_LoadRunHour.Text = "h"
        Me.Lbl_TotHours_Unt_LoadRunHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_TotHours_Unt_LoadRunRatio
        '
        Me.Lbl_TotHours_Unt_LoadRunRatio.AutoSize = True
        Me.Lbl_TotHours_Unt_LoadRunRatio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotHours_Unt_LoadRunRatio.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_TotHours_Unt_LoadRunRatio.Location = New System.Drawing.Point(272, 49)
        Me.Lbl_TotHours_Unt_LoadRunRatio.Name = "Lbl_TotHours_Unt_LoadRunRatio"
        Me.Lbl_TotHours_Unt_LoadRunRatio.Size = New System.Drawing.Size(24, 25)
        Me.Lbl_TotHours_Unt_LoadRunRatio.TabIndex = 8
        Me.Lbl_TotHours_Unt_LoadRunRatio.Text = "h"
        Me.Lbl_TotHours_Unt_LoadRunRatio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Cntrs_Cap_TotHours
        '
        Me.Lbl_Cntrs_Cap_TotHours.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Lbl_Cntrs_Cap_TotHours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Cntrs_Cap_TotHours.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_TotHours.Location = New System.Drawing.Point(5, 255)
        Me.Lbl_Cntrs_Cap_TotHours.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_Cntrs_Cap_TotHours.Name = "Lbl_Cntrs_Cap_TotHours"
        Me.Lbl_Cntrs_Cap_TotHours.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_Cntrs_Cap_TotHours.TabIndex = 5
        Me.Lbl_Cntrs_Cap_TotHours.Text = "Total Hours"
        Me.Lbl_Cntrs_Cap_TotHours.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Cap_ServE, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Cap_ServD, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Cap_ServC, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Cap_ServB, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Cap_ServA, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Val_ServA, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Val_ServB, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Val_ServC, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Val_ServD, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Val_ServE, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Unt_ServA, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Unt_ServB, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Unt_ServC, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Unt_ServD, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Cntrs_Unt_ServE, 2, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(300, 180)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Lbl_Cntrs_Cap_ServE
        '
        Me.Lbl_Cntrs_Cap_ServE.AutoSize = True
        Me.Lbl_Cntrs_Cap_ServE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Cap_ServE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_ServE.Location = New System.Drawing.Point(4, 141)
        Me.Lbl_Cntrs_Cap_ServE.Name = "Lbl_Cntrs_Cap_ServE"
        Me.Lbl_Cntrs_Cap_ServE.Size = New System.Drawing.Size(142, 38)
        Me.Lbl_Cntrs_Cap_ServE.TabIndex = 5
        Me.Lbl_Cntrs_Cap_ServE.Text = "Service E Remaining Hours:"
        Me.Lbl_Cntrs_Cap_ServE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Cap_ServD
        '
        Me.Lbl_Cntrs_Cap_ServD.AutoSize = True
        Me.Lbl_Cntrs_Cap_ServD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Cap_ServD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_ServD.Location = New System.Drawing.Point(4, 106)
        Me.Lbl_Cntrs_Cap_ServD.Name = "Lbl_Cntrs_Cap_ServD"
        Me.Lbl_Cntrs_Cap_ServD.Size = New System.Drawing.Size(142, 34)
        Me.Lbl_Cntrs_Cap_ServD.TabIndex = 4
        Me.Lbl_Cntrs_Cap_ServD.Text = "Service D Remaining Hours:"
        Me.Lbl_Cntrs_Cap_ServD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Cap_ServC
        '
        Me.Lbl_Cntrs_Cap_ServC.AutoSize = True
        Me.Lbl_Cntrs_Cap_ServC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Cap_ServC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_ServC.Location = New System.Drawing.Point(4, 71)
        Me.Lbl_Cntrs_Cap_ServC.Name = "Lbl_Cntrs_Cap_ServC"
        Me.Lbl_Cntrs_Cap_ServC.Size = New System.Drawing.Size(142, 34)
        Me.Lbl_Cntrs_Cap_ServC.TabIndex = 3
        Me.Lbl_Cntrs_Cap_ServC.Text = "Service C Remaining Hours:"
        Me.Lbl_Cntrs_Cap_ServC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Cap_ServB
        '
        Me.Lbl_Cntrs_Cap_ServB.AutoSize = True
        Me.Lbl_Cntrs_Cap_ServB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Cap_ServB.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_ServB.Location = New System.Drawing.Point(4, 36)
        Me.Lbl_Cntrs_Cap_ServB.Name = "Lbl_Cntrs_Cap_ServB"
        Me.Lbl_Cntrs_Cap_ServB.Size = New System.Drawing.Size(142, 34)
        Me.Lbl_Cntrs_Cap_ServB.TabIndex = 2
        Me.Lbl_Cntrs_Cap_ServB.Text = "Service B Remaining Hours:"
        Me.Lbl_Cntrs_Cap_ServB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Cap_ServA
        '
        Me.Lbl_Cntrs_Cap_ServA.AutoSize = True
        Me.Lbl_Cntrs_Cap_ServA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Cap_ServA.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_ServA.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Cntrs_Cap_ServA.Name = "Lbl_Cntrs_Cap_ServA"
        Me.Lbl_Cntrs_Cap_ServA.Size = New System.Drawing.Size(142, 34)
        Me.Lbl_Cntrs_Cap_ServA.TabIndex = 1
        Me.Lbl_Cntrs_Cap_ServA.Text = "Service A Remaining Hours:"
        Me.Lbl_Cntrs_Cap_ServA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Val_ServA
        '
        Me.Lbl_Cntrs_Val_ServA.AutoSize = True
        Me.Lbl_Cntrs_Val_ServA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Val_ServA.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Val_ServA.Location = New System.Drawing.Point(153, 1)
        Me.Lbl_Cntrs_Val_ServA.Name = "Lbl_Cntrs_Val_ServA"
        Me.Lbl_Cntrs_Val_ServA.Size = New System.Drawing.Size(112, 34)
        Me.Lbl_Cntrs_Val_ServA.TabIndex = 6
        Me.Lbl_Cntrs_Val_ServA.Text = "---"
        Me.Lbl_Cntrs_Val_ServA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Val_ServB
        '
        Me.Lbl_Cntrs_Val_ServB.AutoSize = True
        Me.Lbl_Cntrs_Val_ServB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Val_ServB.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Val_ServB.Location = New System.Drawing.Point(153, 36)
        Me.Lbl_Cntrs_Val_ServB.Name = "Lbl_Cntrs_Val_ServB"
        Me.Lbl_Cntrs_Val_ServB.Size = New System.Drawing.Size(112, 34)
        Me.Lbl_Cntrs_Val_ServB.TabIndex = 7
        Me.Lbl_Cntrs_Val_ServB.Text = "---"
        Me.Lbl_Cntrs_Val_ServB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Val_ServC
        '
        Me.Lbl_Cntrs_Val_ServC.AutoSize = True
        Me.Lbl_Cntrs_Val_ServC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Val_ServC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Val_ServC.Location = New System.Drawing.Point(153, 71)
        Me.Lbl_Cntrs_Val_ServC.Name = "Lbl_Cntrs_Val_ServC"
        Me.Lbl_Cntrs_Val_ServC.Size = New System.Drawing.Size(112, 34)
        Me.Lbl_Cntrs_Val_ServC.TabIndex = 8
        Me.Lbl_Cntrs_Val_ServC.Text = "---"
        Me.Lbl_Cntrs_Val_ServC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Val_ServD
        '
        Me.Lbl_Cntrs_Val_ServD.AutoSize = True
        Me.Lbl_Cntrs_Val_ServD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Val_ServD.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Val_ServD.Location = New System.Drawing.Point(153, 106)
        Me.Lbl_Cntrs_Val_ServD.Name = "Lbl_Cntrs_Val_ServD"
        Me.Lbl_Cntrs_Val_ServD.Size = New System.Drawing.Size(112, 34)
        Me.Lbl_Cntrs_Val_ServD.TabIndex = 9
        Me.Lbl_Cntrs_Val_ServD.Text = "---"
        Me.Lbl_Cntrs_Val_ServD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Val_ServE
        '
        Me.Lbl_Cntrs_Val_ServE.AutoSize = True
        Me.Lbl_Cntrs_Val_ServE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Val_ServE.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Val_ServE.Location = New System.Drawing.Point(153, 141)
        Me.Lbl_Cntrs_Val_ServE.Name = "Lbl_Cntrs_Val_ServE"
        Me.Lbl_Cntrs_Val_ServE.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Cntrs_Val_ServE.TabIndex = 10
        Me.Lbl_Cntrs_Val_ServE.Text = "---"
        Me.Lbl_Cntrs_Val_ServE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cntrs_Unt_ServA
        '
        Me.Lbl_Cntrs_Unt_ServA.AutoSize = True
        Me.Lbl_Cntrs_Unt_ServA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Unt_ServA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Unt_ServA.Location = New System.Drawing.Point(272, 1)
        Me.Lbl_Cntrs_Unt_ServA.Name = "Lbl_Cntrs_Unt_ServA"
        Me.Lbl_Cntrs_Unt_ServA.Size = New System.Drawing.Size(24, 34)
        Me.Lbl_Cntrs_Unt_ServA.TabIndex = 11
        Me.Lbl_Cntrs_Unt_ServA.Text = "h"
        Me.Lbl_Cntrs_Unt_ServA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Cntrs_Unt_ServB
        '
        Me.Lbl_Cntrs_Unt_ServB.AutoSize = True
        Me.Lbl_Cntrs_Unt_ServB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Unt_ServB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Unt_ServB.Location = New System.Drawing.Point(272, 36)
        Me.Lbl_Cntrs_Unt_ServB.Name = "Lbl_Cntrs_Unt_ServB"
        Me.Lbl_Cntrs_Unt_ServB.Size = New System.Drawing.Size(24, 34)
        Me.Lbl_Cntrs_Unt_ServB.TabIndex = 12
        Me.Lbl_Cntrs_Unt_ServB.Text = "h"
        Me.Lbl_Cntrs_Unt_ServB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Cntrs_Unt_ServC
        '
        Me.Lbl_Cntrs_Unt_ServC.AutoSize = True
        Me.Lbl_Cntrs_Unt_ServC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Unt_ServC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Unt_ServC.Location = New System.Drawing.Point(272, 71)
        Me.Lbl_Cntrs_Unt_ServC.Name = "Lbl_Cntrs_Unt_ServC"
        Me.Lbl_Cntrs_Unt_ServC.Size = New System.Drawing.Size(24, 34)
        Me.Lbl_Cntrs_Unt_ServC.TabIndex = 13
        Me.Lbl_Cntrs_Unt_ServC.Text = "h"
        Me.Lbl_Cntrs_Unt_ServC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Cntrs_Unt_ServD
        '
        Me.Lbl_Cntrs_Unt_ServD.AutoSize = True
        Me.Lbl_Cntrs_Unt_ServD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Unt_ServD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Unt_ServD.Location = New System.Drawing.Point(272, 106)
        Me.Lbl_Cntrs_Unt_ServD.Name = "Lbl_Cntrs_Unt_ServD"
        Me.Lbl_Cntrs_Unt_ServD.Size = New System.Drawing.Size(24, 34)
        Me.Lbl_Cntrs_Unt_ServD.TabIndex = 14
        Me.Lbl_Cntrs_Unt_ServD.Text = "h"
        Me.Lbl_Cntrs_Unt_ServD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Cntrs_Unt_ServE
        '
        Me.Lbl_Cntrs_Unt_ServE.AutoSize = True
        Me.Lbl_Cntrs_Unt_ServE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Cntrs_Unt_ServE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Unt_ServE.Location = New System.Drawing.Point(272, 141)
        Me.Lbl_Cntrs_Unt_ServE.Name = "Lbl_Cntrs_Unt_ServE"
        Me.Lbl_Cntrs_Unt_ServE.Size = New System.Drawing.Size(24, 38)
        Me.Lbl_Cntrs_Unt_ServE.TabIndex = 15
        Me.Lbl_Cntrs_Unt_ServE.Text = "h"
        Me.Lbl_Cntrs_Unt_ServE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Cntrs_Cap_ServCntrs
        '
        Me.Lbl_Cntrs_Cap_ServCntrs.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Lbl_Cntrs_Cap_ServCntrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Cntrs_Cap_ServCntrs.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cntrs_Cap_ServCntrs.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_Cntrs_Cap_ServCntrs.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_Cntrs_Cap_ServCntrs.Name = "Lbl_Cntrs_Cap_ServCntrs"
        Me.Lbl_Cntrs_Cap_ServCntrs.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_Cntrs_Cap_ServCntrs.TabIndex = 3
        Me.Lbl_Cntrs_Cap_ServCntrs.Text = "Service Counters"
        Me.Lbl_Cntrs_Cap_ServCntrs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbPg_ConnInfo
        '
        Me.TbPg_ConnInfo.Controls.Add(Me.TbCntrl_Info)
        Me.TbPg_ConnInfo.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_ConnInfo.Name = "TbPg_ConnInfo"
        Me.TbPg_ConnInfo.Size = New System.Drawing.Size(417, 470)
        Me.TbPg_ConnInfo.TabIndex = 2
        Me.TbPg_ConnInfo.Text = "Info"
        Me.TbPg_ConnInfo.UseVisualStyleBackColor = True
        '
        'TbCntrl_Info
        '
        Me.TbCntrl_Info.Controls.Add(Me.TbPg_Info_Conn)
        Me.TbCntrl_Info.Controls.Add(Me.TbPg_Info_Device)
        Me.TbCntrl_Info.Controls.Add(Me.TbPg_Info_Record)
        Me.TbCntrl_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbCntrl_Info.Location = New System.Drawing.Point(0, 0)
        Me.TbCntrl_Info.Name = "TbCntrl_Info"
        Me.TbCntrl_Info.SelectedIndex = 0
        Me.TbCntrl_Info.Size = New System.Drawing.Size(417, 470)
        Me.TbCntrl_Info.TabIndex = 0
        Me.TbCntrl_Info.Tag = ""
        '
        'TbPg_Info_Conn
        '
        Me.TbPg_Info_Conn.AutoScroll = True
        Me.TbPg_Info_Conn.Controls.Add(Me.TableLayoutPanel3)
        Me.TbPg_Info_Conn.Controls.Add(Me.Lbl_Info_Conn_ConnInfo_Cap)
        Me.TbPg_Info_Conn.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_Info_Conn.Name = "TbPg_Info_Conn"
        Me.TbPg_Info_Conn.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPg_Info_Conn.Size = New System.Drawing.Size(409, 444)
        Me.TbPg_Info_Conn.TabIndex = 0
        Me.TbPg_Info_Conn.Tag = "31"
        Me.TbPg_Info_Conn.Text = "Connection"
        Me.TbPg_Info_Conn.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(300, 160)
        Me.TableLayoutPanel3.TabIndex = 4
        '
        'Lbl_Info_Conn_ConnType_Cap
        '
        Me.Lbl_Info_Conn_ConnType_Cap.AutoSize = True
        Me.Lbl_Info_Conn_ConnType_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ConnType_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ConnType_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Info_Conn_ConnType_Cap.Name = "Lbl_Info_Conn_ConnType_Cap"
        Me.Lbl_Info_Conn_ConnType_Cap.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Info_Conn_ConnType_Cap.TabIndex = 0
        Me.Lbl_Info_Conn_ConnType_Cap.Text = "Connection Type"
        Me.Lbl_Info_Conn_ConnType_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ComPort_Cap
        '
        Me.Lbl_Info_Conn_ComPort_Cap.AutoSize = True
        Me.Lbl_Info_Conn_ComPort_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ComPort_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ComPort_Cap.Location = New System.Drawing.Point(4, 40)
        Me.Lbl_Info_Conn_ComPort_Cap.Name = "Lbl_Info_Conn_ComPort_Cap"
        Me.Lbl_Info_Conn_ComPort_Cap.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Info_Conn_ComPort_Cap.TabIndex = 1
        Me.Lbl_Info_Conn_ComPort_Cap.Text = "Com Port"
        Me.Lbl_Info_Conn_ComPort_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_BaudRate_Cap
        '
        Me.Lbl_Info_Conn_BaudRate_Cap.AutoSize = True
        Me.Lbl_Info_Conn_BaudRate_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_BaudRate_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_BaudRate_Cap.Location = New System.Drawing.Point(4, 79)
        Me.Lbl_Info_Conn_BaudRate_Cap.Name = "Lbl_Info_Conn_BaudRate_Cap"
        Me.Lbl_Info_Conn_BaudRate_Cap.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Info_Conn_BaudRate_Cap.TabIndex = 2
        Me.Lbl_Info_Conn_BaudRate_Cap.Text = "BaudRate"
        Me.Lbl_Info_Conn_BaudRate_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ScanInt_Cap
        '
        Me.Lbl_Info_Conn_ScanInt_Cap.AutoSize = True
        Me.Lbl_Info_Conn_ScanInt_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ScanInt_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ScanInt_Cap.Location = New System.Drawing.Point(4, 118)
        Me.Lbl_Info_Conn_ScanInt_Cap.Name = "Lbl_Info_Conn_ScanInt_Cap"
        Me.Lbl_Info_Conn_ScanInt_Cap.Size = New System.Drawing.Size(112, 41)
        Me.Lbl_Info_Conn_ScanInt_Cap.TabIndex = 3
        Me.Lbl_Info_Conn_ScanInt_Cap.Text = "Scan Interval"
        Me.Lbl_Info_Conn_ScanInt_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ConnType_Val
        '
        Me.Lbl_Info_Conn_ConnType_Val.AutoSize = True
        Me.Lbl_Info_Conn_ConnType_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ConnType_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ConnType_Val.Location = New System.Drawing.Point(123, 1)
        Me.Lbl_Info_Conn_ConnType_Val.Name = "Lbl_Info_Conn_ConnType_Val"
        Me.Lbl_Info_Conn_ConnType_Val.Size = New System.Drawing.Size(173, 38)
        Me.Lbl_Info_Conn_ConnType_Val.TabIndex = 4
        Me.Lbl_Info_Conn_ConnType_Val.Text = "Serial Port"
        Me.Lbl_Info_Conn_ConnType_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ComPort_Val
        '
        Me.Lbl_Info_Conn_ComPort_Val.AutoSize = True
        Me.Lbl_Info_Conn_ComPort_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ComPort_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ComPort_Val.Location = New System.Drawing.Point(123, 40)
        Me.Lbl_Info_Conn_ComPort_Val.Name = "Lbl_Info_Conn_ComPort_Val"
        Me.Lbl_Info_Conn_ComPort_Val.Size = New System.Drawing.Size(173, 38)
        Me.Lbl_Info_Conn_ComPort_Val.TabIndex = 5
        Me.Lbl_Info_Conn_ComPort_Val.Text = "---"
        Me.Lbl_Info_Conn_ComPort_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_BaudRate_Val
        '
        Me.Lbl_Info_Conn_BaudRate_Val.AutoSize = True
        Me.Lbl_Info_Conn_BaudRate_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_BaudRate_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_BaudRate_Val.Location = New System.Drawing.Point(123, 79)
        Me.Lbl_Info_Conn_BaudRate_Val.Name = "Lbl_Info_Conn_BaudRate_Val"
        Me.Lbl_Info_Conn_BaudRate_Val.Size = New System.Drawing.Size(173, 38)
        Me.Lbl_Info_Conn_BaudRate_Val.TabIndex = 6
        Me.Lbl_Info_Conn_BaudRate_Val.Text = "9600"
        Me.Lbl_Info_Conn_BaudRate_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Conn_ScanInt_Val
        '
        Me.Lbl_Info_Conn_ScanInt_Val.AutoSize = True
        Me.Lbl_Info_Conn_ScanInt_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Conn_ScanInt_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Conn_ScanInt_Val.Location = New System.Drawing.Point(123, 118)
        Me.Lbl_Info_Conn_ScanInt_Val.Name = "Lbl_Info_Conn_ScanInt_Val"
        Me.Lbl_Info_Conn_ScanInt_Val.Size = New System.Drawing.Size(173, 41)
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
        Me.Lbl_Info_Conn_ConnInfo_Cap.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_Info_Conn_ConnInfo_Cap.TabIndex = 3
        Me.Lbl_Info_Conn_ConnInfo_Cap.Text = "Connection"
        Me.Lbl_Info_Conn_ConnInfo_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbPg_Info_Device
        '
        Me.TbPg_Info_Device.AutoScroll = True
        Me.TbPg_Info_Device.Controls.Add(Me.TableLayoutPanel4)
        Me.TbPg_Info_Device.Controls.Add(Me.Lbl_Info_Dev_Cap)
        Me.TbPg_Info_Device.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_Info_Device.Name = "TbPg_Info_Device"
        Me.TbPg_Info_Device.Padding = New System.Windows.Forms.Padding(3)
        Me.TbPg_Info_Device.Size = New System.Drawing.Size(409, 444)
        Me.TbPg_Info_Device.TabIndex = 1
        Me.TbPg_Info_Device.Tag = "32"
        Me.TbPg_Info_Device.Text = "Device"
        Me.TbPg_Info_Device.UseVisualStyleBackColor = True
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
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(300, 120)
        Me.TableLayoutPanel4.TabIndex = 5
        '
        'Lbl_Info_Dev_DevType_Cap
        '
        Me.Lbl_Info_Dev_DevType_Cap.AutoSize = True
        Me.Lbl_Info_Dev_DevType_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevType_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevType_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Info_Dev_DevType_Cap.Name = "Lbl_Info_Dev_DevType_Cap"
        Me.Lbl_Info_Dev_DevType_Cap.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Info_Dev_DevType_Cap.TabIndex = 0
        Me.Lbl_Info_Dev_DevType_Cap.Text = "Device Type"
        Me.Lbl_Info_Dev_DevType_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_ModBusAdd_Cap
        '
        Me.Lbl_Info_Dev_ModBusAdd_Cap.AutoSize = True
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Location = New System.Drawing.Point(4, 40)
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Name = "Lbl_Info_Dev_ModBusAdd_Cap"
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Info_Dev_ModBusAdd_Cap.TabIndex = 1
        Me.Lbl_Info_Dev_ModBusAdd_Cap.Text = "Modbus Address"
        Me.Lbl_Info_Dev_ModBusAdd_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_DevName_Cap
        '
        Me.Lbl_Info_Dev_DevName_Cap.AutoSize = True
        Me.Lbl_Info_Dev_DevName_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevName_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevName_Cap.Location = New System.Drawing.Point(4, 79)
        Me.Lbl_Info_Dev_DevName_Cap.Name = "Lbl_Info_Dev_DevName_Cap"
        Me.Lbl_Info_Dev_DevName_Cap.Size = New System.Drawing.Size(112, 40)
        Me.Lbl_Info_Dev_DevName_Cap.TabIndex = 2
        Me.Lbl_Info_Dev_DevName_Cap.Text = "Device Name"
        Me.Lbl_Info_Dev_DevName_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_DevType_Val
        '
        Me.Lbl_Info_Dev_DevType_Val.AutoSize = True
        Me.Lbl_Info_Dev_DevType_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevType_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevType_Val.Location = New System.Drawing.Point(123, 1)
        Me.Lbl_Info_Dev_DevType_Val.Name = "Lbl_Info_Dev_DevType_Val"
        Me.Lbl_Info_Dev_DevType_Val.Size = New System.Drawing.Size(173, 38)
        Me.Lbl_Info_Dev_DevType_Val.TabIndex = 3
        Me.Lbl_Info_Dev_DevType_Val.Text = "EC-30"
        Me.Lbl_Info_Dev_DevType_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_ModBusAdd_Val
        '
        Me.Lbl_Info_Dev_ModBusAdd_Val.AutoSize = True
        Me.Lbl_Info_Dev_ModBusAdd_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_ModBusAdd_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_ModBusAdd_Val.Location = New System.Drawing.Point(123, 40)
        Me.Lbl_Info_Dev_ModBusAdd_Val.Name = "Lbl_Info_Dev_ModBusAdd_Val"
        Me.Lbl_Info_Dev_ModBusAdd_Val.Size = New System.Drawing.Size(173, 38)
        Me.Lbl_Info_Dev_ModBusAdd_Val.TabIndex = 4
        Me.Lbl_Info_Dev_ModBusAdd_Val.Text = "---"
        Me.Lbl_Info_Dev_ModBusAdd_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Dev_DevName_Val
        '
        Me.Lbl_Info_Dev_DevName_Val.AutoSize = True
        Me.Lbl_Info_Dev_DevName_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Dev_DevName_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Dev_DevName_Val.Location = New System.Drawing.Point(123, 79)
        Me.Lbl_Info_Dev_DevName_Val.Name = "Lbl_Info_Dev_DevName_Val"
        Me.Lbl_Info_Dev_DevName_Val.Size = New System.Drawing.Size(173, 40)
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
        Me.Lbl_Info_Dev_Cap.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_Info_Dev_Cap.TabIndex = 4
        Me.Lbl_Info_Dev_Cap.Text = "Device"
        Me.Lbl_Info_Dev_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbPg_Info_Record
        '
        Me.TbPg_Info_Record.AutoScroll = True
        Me.TbPg_Info_Record.Controls.Add(Me.TableLayoutPanel5)
        Me.TbPg_Info_Record.Controls.Add(Me.Lbl_Info_Record_Cap)
        Me.TbPg_Info_Record.Location = New System.Drawing.Point(4, 22)
        Me.TbPg_Info_Record.Name = "TbPg_Info_Record"
        Me.TbPg_Info_Record.Size = New System.Drawing.Size(409, 444)
        Me.TbPg_Info_Record.TabIndex = 2
        Me.TbPg_Info_Record.Tag = "33"
        Me.TbPg_Info_Record.Text = "Record"
        Me.TbPg_Info_Record.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Record_isRec_Cap, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Rec_RecInt_Cap, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Rec_RecInt_Val, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Lbl_Info_Record_isRec_Val, 1, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(5, 45)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(300, 80)
        Me.TableLayoutPanel5.TabIndex = 5
        '
        'Lbl_Info_Record_isRec_Cap
        '
        Me.Lbl_Info_Record_isRec_Cap.AutoSize = True
        Me.Lbl_Info_Record_isRec_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Record_isRec_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Record_isRec_Cap.Location = New System.Drawing.Point(4, 1)
        Me.Lbl_Info_Record_isRec_Cap.Name = "Lbl_Info_Record_isRec_Cap"
        Me.Lbl_Info_Record_isRec_Cap.Size = New System.Drawing.Size(112, 38)
        Me.Lbl_Info_Record_isRec_Cap.TabIndex = 0
        Me.Lbl_Info_Record_isRec_Cap.Text = "Is Recording"
        Me.Lbl_Info_Record_isRec_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Rec_RecInt_Cap
        '
        Me.Lbl_Info_Rec_RecInt_Cap.AutoSize = True
        Me.Lbl_Info_Rec_RecInt_Cap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Rec_RecInt_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Rec_RecInt_Cap.Location = New System.Drawing.Point(4, 40)
        Me.Lbl_Info_Rec_RecInt_Cap.Name = "Lbl_Info_Rec_RecInt_Cap"
        Me.Lbl_Info_Rec_RecInt_Cap.Size = New System.Drawing.Size(112, 39)
        Me.Lbl_Info_Rec_RecInt_Cap.TabIndex = 1
        Me.Lbl_Info_Rec_RecInt_Cap.Text = "Record Interval"
        Me.Lbl_Info_Rec_RecInt_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Rec_RecInt_Val
        '
        Me.Lbl_Info_Rec_RecInt_Val.AutoSize = True
        Me.Lbl_Info_Rec_RecInt_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Rec_RecInt_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Rec_RecInt_Val.Location = New System.Drawing.Point(123, 40)
        Me.Lbl_Info_Rec_RecInt_Val.Name = "Lbl_Info_Rec_RecInt_Val"
        Me.Lbl_Info_Rec_RecInt_Val.Size = New System.Drawing.Size(173, 39)
        Me.Lbl_Info_Rec_RecInt_Val.TabIndex = 2
        Me.Lbl_Info_Rec_RecInt_Val.Text = "---"
        Me.Lbl_Info_Rec_RecInt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Record_isRec_Val
        '
        Me.Lbl_Info_Record_isRec_Val.AutoSize = True
        Me.Lbl_Info_Record_isRec_Val.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Info_Record_isRec_Val.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Record_isRec_Val.Location = New System.Drawing.Point(123, 1)
        Me.Lbl_Info_Record_isRec_Val.Name = "Lbl_Info_Record_isRec_Val"
        Me.Lbl_Info_Record_isRec_Val.Size = New System.Drawing.Size(173, 38)
        Me.Lbl_Info_Record_isRec_Val.TabIndex = 3
        Me.Lbl_Info_Record_isRec_Val.Text = "---"
        Me.Lbl_Info_Record_isRec_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Info_Record_Cap
        '
        Me.Lbl_Info_Record_Cap.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Lbl_Info_Record_Cap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Info_Record_Cap.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Info_Record_Cap.Location = New System.Drawing.Point(5, 15)
        Me.Lbl_Info_Record_Cap.Margin = New System.Windows.Forms.Padding(3)
        Me.Lbl_Info_Record_Cap.Name = "Lbl_Info_Record_Cap"
        Me.Lbl_Info_Record_Cap.Size = New System.Drawing.Size(300, 25)
        Me.Lbl_Info_Record_Cap.TabIndex = 4
        Me.Lbl_Info_Record_Cap.Text = "Record"
        Me.Lbl_Info_Record_Cap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DisplayDK30
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 496)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "DisplayDK30"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "DisplayDK30"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TbCntrl_Reading.ResumeLayout(False)
        Me.TbPg_Readings.ResumeLayout(False)
        Me.TbCntrl_Values.ResumeLayout(False)
        Me.TbPg_RTM.ResumeLayout(False)
        Me.TbCntrl_RTM.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutStatus.ResumeLayout(False)
        Me.TableLayoutStatus.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TbPg_Counters.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TbPg_ConnInfo.ResumeLayout(False)
        Me.TbCntrl_Info.ResumeLayout(False)
        Me.TbPg_Info_Conn.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TbPg_Info_Device.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TbPg_Info_Record.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
