<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Display409
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Harmonics")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Device")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Measurements")
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.VerticalLabel1 = New VerticalLabel()
        Me.MyVerticalProgressBar1 = New MyVerticalProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VerticalLabel2 = New VerticalLabel()
        Me.MyVerticalProgressBar2 = New MyVerticalProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VerticalLabel3 = New VerticalLabel()
        Me.MyVerticalProgressBar3 = New MyVerticalProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VerticalLabel4 = New VerticalLabel()
        Me.MyVerticalProgressBar4 = New MyVerticalProgressBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VerticalLabel5 = New VerticalLabel()
        Me.MyVerticalProgressBar5 = New MyVerticalProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VerticalLabel6 = New VerticalLabel()
        Me.MyVerticalProgressBar6 = New MyVerticalProgressBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.VerticalLabel7 = New VerticalLabel()
        Me.MyVerticalProgressBar7 = New MyVerticalProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VerticalLabel8 = New VerticalLabel()
        Me.MyVerticalProgressBar8 = New MyVerticalProgressBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.VerticalLabel9 = New VerticalLabel()
        Me.MyVerticalProgressBar9 = New MyVerticalProgressBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VerticalLabel10 = New VerticalLabel()
        Me.MyVerticalProgressBar10 = New MyVerticalProgressBar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VerticalLabel11 = New VerticalLabel()
        Me.MyVerticalProgressBar11 = New MyVerticalProgressBar()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VerticalLabel12 = New VerticalLabel()
        Me.MyVerticalProgressBar12 = New MyVerticalProgressBar()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VerticalLabel13 = New VerticalLabel()
        Me.MyVerticalProgressBar13 = New MyVerticalProgressBar()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.VerticalLabel14 = New VerticalLabel()
        Me.MyVerticalProgressBar14 = New MyVerticalProgressBar()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.VerticalLabel15 = New VerticalLabel()
        Me.MyVerticalProgressBar15 = New MyVerticalProgressBar()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.VerticalLabel16 = New VerticalLabel()
        Me.MyVerticalProgressBar16 = New MyVerticalProgressBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.VerticalLabel17 = New VerticalLabel()
        Me.MyVerticalProgressBar17 = New MyVerticalProgressBar()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ChcBxYes = New System.Windows.Forms.CheckBox()
        Me.ChcBxNo = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(152, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(800, 235)
        Me.GroupBox1.Text = "Harmonics"
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel1)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel2)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel3)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel4)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel5)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel6)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel7)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel8)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel9)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel10)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel11)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel12)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel13)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel14)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel15)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel16)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.VerticalLabel17)
        Me.GroupBox1.Controls.Add(Me.MyVerticalProgressBar17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Size = New System.Drawing.Size(60, 21)
        Me.Label1.Text = "Channel"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"V1", "V2", "V3", "I1", "I2", "I3"})
        Me.ComboBox1.Location = New System.Drawing.Point(72, 22)
        Me.ComboBox1.Size = New System.Drawing.Size(80, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 2
        '
        'VerticalLabel1
        '
        Me.VerticalLabel1.Location = New System.Drawing.Point(10, 55)
        Me.VerticalLabel1.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel1.Text = ""
        Me.VerticalLabel1.Name = "VerticalLabel1"
        Me.VerticalLabel1.TabIndex = 3
        '
        'MyVerticalProgressBar1
        '
        Me.MyVerticalProgressBar1.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar1.Location = New System.Drawing.Point(30, 55)
        Me.MyVerticalProgressBar1.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar1.Name = "MyVerticalProgressBar1"
        Me.MyVerticalProgressBar1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 200)
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        '
        'VerticalLabel2
        '
        Me.VerticalLabel2.Location = New System.Drawing.Point(56, 55)
        Me.VerticalLabel2.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel2.Text = ""
        Me.VerticalLabel2.Name = "VerticalLabel2"
        Me.VerticalLabel2.TabIndex = 6
        '
        'MyVerticalProgressBar2
        '
        Me.MyVerticalProgressBar2.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar2.Location = New System.Drawing.Point(76, 55)
        Me.MyVerticalProgressBar2.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar2.Name = "MyVerticalProgressBar2"
        Me.MyVerticalProgressBar2.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(56, 200)
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Text = "2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 8
        '
        'VerticalLabel3
        '
        Me.VerticalLabel3.Location = New System.Drawing.Point(102, 55)
        Me.VerticalLabel3.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel3.Text = ""
        Me.VerticalLabel3.Name = "VerticalLabel3"
        Me.VerticalLabel3.TabIndex = 9
        '
        'MyVerticalProgressBar3
        '
        Me.MyVerticalProgressBar3.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar3.Location = New System.Drawing.Point(122, 55)
        Me.MyVerticalProgressBar3.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar3.Name = "MyVerticalProgressBar3"
        Me.MyVerticalProgressBar3.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(102, 200)
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.Text = "3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 11
        '
        'VerticalLabel4
        '
        Me.VerticalLabel4.Location = New System.Drawing.Point(148, 55)
        Me.VerticalLabel4.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel4.Text = ""
        Me.VerticalLabel4.Name = "VerticalLabel4"
        Me.VerticalLabel4.TabIndex = 12
        '
        'MyVerticalProgressBar4
        '
        Me.MyVerticalProgressBar4.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar4.Location = New System.Drawing.Point(168, 55)
        Me.MyVerticalProgressBar4.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar4.Name = "MyVerticalProgressBar4"
        Me.MyVerticalProgressBar4.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(148, 200)
        Me.Label5.Size = New System.Drawing.Size(40, 20)
        Me.Label5.Text = "4"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 14
        '
        'VerticalLabel5
        '
        Me.VerticalLabel5.Location = New System.Drawing.Point(194, 55)
        Me.VerticalLabel5.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel5.Text = ""
        Me.VerticalLabel5.Name = "VerticalLabel5"
        Me.VerticalLabel5.TabIndex = 15
        '
        'MyVerticalProgressBar5
        '
        Me.MyVerticalProgressBar5.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar5.Location = New System.Drawing.Point(214, 55)
        Me.MyVerticalProgressBar5.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar5.Name = "MyVerticalProgressBar5"
        Me.MyVerticalProgressBar5.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(194, 200)
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.Text = "5"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 17
        '
        'VerticalLabel6
        '
        Me.VerticalLabel6.Location = New System.Drawing.Point(240, 55)
        Me.VerticalLabel6.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel6.Text = ""
        Me.VerticalLabel6.Name = "VerticalLabel6"
        Me.VerticalLabel6.TabIndex = 18
        '
        'MyVerticalProgressBar6
        '
        Me.MyVerticalProgressBar6.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar6.Location = New System.Drawing.Point(260, 55)
        Me.MyVerticalProgressBar6.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar6.Name = "MyVerticalProgressBar6"
        Me.MyVerticalProgressBar6.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(240, 200)
        Me.Label7.Size = New System.Drawing.Size(40, 20)
        Me.Label7.Text = "6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 20
        '
        'VerticalLabel7
        '
        Me.VerticalLabel7.Location = New System.Drawing.Point(286, 55)
        Me.VerticalLabel7.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel7.Text = ""
        Me.VerticalLabel7.Name = "VerticalLabel7"
        Me.VerticalLabel7.TabIndex = 21
        '
        'MyVerticalProgressBar7
        '
        Me.MyVerticalProgressBar7.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar7.Location = New System.Drawing.Point(306, 55)
        Me.MyVerticalProgressBar7.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar7.Name = "MyVerticalProgressBar7"
        Me.MyVerticalProgressBar7.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(286, 200)
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.Text = "7"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 23
        '
        'VerticalLabel8
        '
        Me.VerticalLabel8.Location = New System.Drawing.Point(332, 55)
        Me.VerticalLabel8.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel8.Text = ""
        Me.VerticalLabel8.Name = "VerticalLabel8"
        Me.VerticalLabel8.TabIndex = 24
        '
        'MyVerticalProgressBar8
        '
        Me.MyVerticalProgressBar8.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar8.Location = New System.Drawing.Point(352, 55)
        Me.MyVerticalProgressBar8.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar8.Name = "MyVerticalProgressBar8"
        Me.MyVerticalProgressBar8.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(332, 200)
        Me.Label9.Size = New System.Drawing.Size(40, 20)
        Me.Label9.Text = "8"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 26
        '
        'VerticalLabel9
        '
        Me.VerticalLabel9.Location = New System.Drawing.Point(378, 55)
        Me.VerticalLabel9.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel9.Text = ""
        Me.VerticalLabel9.Name = "VerticalLabel9"
        Me.VerticalLabel9.TabIndex = 27
        '
        'MyVerticalProgressBar9
        '
        Me.MyVerticalProgressBar9.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar9.Location = New System.Drawing.Point(398, 55)
        Me.MyVerticalProgressBar9.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar9.Name = "MyVerticalProgressBar9"
        Me.MyVerticalProgressBar9.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(378, 200)
        Me.Label10.Size = New System.Drawing.Size(40, 20)
        Me.Label10.Text = "9"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 29
        '
        'VerticalLabel10
        '
        Me.VerticalLabel10.Location = New System.Drawing.Point(424, 55)
        Me.VerticalLabel10.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel10.Text = ""
        Me.VerticalLabel10.Name = "VerticalLabel10"
        Me.VerticalLabel10.TabIndex = 30
        '
        'MyVerticalProgressBar10
        '
        Me.MyVerticalProgressBar10.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar10.Location = New System.Drawing.Point(444, 55)
        Me.MyVerticalProgressBar10.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar10.Name = "MyVerticalProgressBar10"
        Me.MyVerticalProgressBar10.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(424, 200)
        Me.Label11.Size = New System.Drawing.Size(40, 20)
        Me.Label11.Text = "10"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 32
        '
        'VerticalLabel11
        '
        Me.VerticalLabel11.Location = New System.Drawing.Point(470, 55)
        Me.VerticalLabel11.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel11.Text = ""
        Me.VerticalLabel11.Name = "VerticalLabel11"
        Me.VerticalLabel11.TabIndex = 33
        '
        'MyVerticalProgressBar11
        '
        Me.MyVerticalProgressBar11.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar11.Location = New System.Drawing.Point(490, 55)
        Me.MyVerticalProgressBar11.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar11.Name = "MyVerticalProgressBar11"
        Me.MyVerticalProgressBar11.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(470, 200)
        Me.Label12.Size = New System.Drawing.Size(40, 20)
        Me.Label12.Text = "11"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 35
        '
        'VerticalLabel12
        '
        Me.VerticalLabel12.Location = New System.Drawing.Point(516, 55)
        Me.VerticalLabel12.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel12.Text = ""
        Me.VerticalLabel12.Name = "VerticalLabel12"
        Me.VerticalLabel12.TabIndex = 36
        '
        'MyVerticalProgressBar12
        '
        Me.MyVerticalProgressBar12.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar12.Location = New System.Drawing.Point(536, 55)
        Me.MyVerticalProgressBar12.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar12.Name = "MyVerticalProgressBar12"
        Me.MyVerticalProgressBar12.TabIndex = 37
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(516, 200)
        Me.Label13.Size = New System.Drawing.Size(40, 20)
        Me.Label13.Text = "12"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 38
        '
        'VerticalLabel13
        '
        Me.VerticalLabel13.Location = New System.Drawing.Point(562, 55)
        Me.VerticalLabel13.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel13.Text = ""
        Me.VerticalLabel13.Name = "VerticalLabel13"
        Me.VerticalLabel13.TabIndex = 39
        '
        'MyVerticalProgressBar13
        '
        Me.MyVerticalProgressBar13.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar13.Location = New System.Drawing.Point(582, 55)
        Me.MyVerticalProgressBar13.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar13.Name = "MyVerticalProgressBar13"
        Me.MyVerticalProgressBar13.TabIndex = 40
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(562, 200)
        Me.Label14.Size = New System.Drawing.Size(40, 20)
        Me.Label14.Text = "13"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 41
        '
        'VerticalLabel14
        '
        Me.VerticalLabel14.Location = New System.Drawing.Point(608, 55)
        Me.VerticalLabel14.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel14.Text = ""
        Me.VerticalLabel14.Name = "VerticalLabel14"
        Me.VerticalLabel14.TabIndex = 42
        '
        'MyVerticalProgressBar14
        '
        Me.MyVerticalProgressBar14.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar14.Location = New System.Drawing.Point(628, 55)
        Me.MyVerticalProgressBar14.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar14.Name = "MyVerticalProgressBar14"
        Me.MyVerticalProgressBar14.TabIndex = 43
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(608, 200)
        Me.Label15.Size = New System.Drawing.Size(40, 20)
        Me.Label15.Text = "14"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 44
        '
        'VerticalLabel15
        '
        Me.VerticalLabel15.Location = New System.Drawing.Point(654, 55)
        Me.VerticalLabel15.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel15.Text = ""
        Me.VerticalLabel15.Name = "VerticalLabel15"
        Me.VerticalLabel15.TabIndex = 45
        '
        'MyVerticalProgressBar15
        '
        Me.MyVerticalProgressBar15.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar15.Location = New System.Drawing.Point(674, 55)
        Me.MyVerticalProgressBar15.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar15.Name = "MyVerticalProgressBar15"
        Me.MyVerticalProgressBar15.TabIndex = 46
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(654, 200)
        Me.Label16.Size = New System.Drawing.Size(40, 20)
        Me.Label16.Text = "15"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 47
        '
        'VerticalLabel16
        '
        Me.VerticalLabel16.Location = New System.Drawing.Point(700, 55)
        Me.VerticalLabel16.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel16.Text = ""
        Me.VerticalLabel16.Name = "VerticalLabel16"
        Me.VerticalLabel16.TabIndex = 48
        '
        'MyVerticalProgressBar16
        '
        Me.MyVerticalProgressBar16.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar16.Location = New System.Drawing.Point(720, 55)
        Me.MyVerticalProgressBar16.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar16.Name = "MyVerticalProgressBar16"
        Me.MyVerticalProgressBar16.TabIndex = 49
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(700, 200)
        Me.Label17.Size = New System.Drawing.Size(40, 20)
        Me.Label17.Text = "16"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 50
        '
        'VerticalLabel17
        '
        Me.VerticalLabel17.Location = New System.Drawing.Point(746, 55)
        Me.VerticalLabel17.Size = New System.Drawing.Size(20, 140)
        Me.VerticalLabel17.Text = ""
        Me.VerticalLabel17.Name = "VerticalLabel17"
        Me.VerticalLabel17.TabIndex = 51
        '
        'MyVerticalProgressBar17
        '
        Me.MyVerticalProgressBar17.ForeColor = System.Drawing.Color.ForestGreen
        Me.MyVerticalProgressBar17.Location = New System.Drawing.Point(766, 55)
        Me.MyVerticalProgressBar17.Size = New System.Drawing.Size(18, 140)
        Me.MyVerticalProgressBar17.Name = "MyVerticalProgressBar17"
        Me.MyVerticalProgressBar17.TabIndex = 52
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(746, 200)
        Me.Label18.Size = New System.Drawing.Size(40, 20)
        Me.Label18.Text = "17"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 53
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(958, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(250, 235)
        Me.GroupBox3.Text = "Device"
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label89)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label94)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label88)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label96)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.ChcBxYes)
        Me.GroupBox3.Controls.Add(Me.ChcBxNo)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label99)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 24)
        Me.Label19.Size = New System.Drawing.Size(110, 21)
        Me.Label19.Text = "Device Name"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 55
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(122, 24)
        Me.Label89.Size = New System.Drawing.Size(120, 21)
        Me.Label89.Text = "-"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label89.Name = "Label89"
        Me.Label89.TabIndex = 56
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 54)
        Me.Label20.Size = New System.Drawing.Size(110, 21)
        Me.Label20.Text = "Port"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 57
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(122, 54)
        Me.Label94.Size = New System.Drawing.Size(120, 21)
        Me.Label94.Text = "-"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label94.Name = "Label94"
        Me.Label94.TabIndex = 58
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 84)
        Me.Label21.Size = New System.Drawing.Size(110, 21)
        Me.Label21.Text = "Modbus Address"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 59
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(122, 84)
        Me.Label88.Size = New System.Drawing.Size(120, 21)
        Me.Label88.Text = "-"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label88.Name = "Label88"
        Me.Label88.TabIndex = 60
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(10, 114)
        Me.Label22.Size = New System.Drawing.Size(110, 21)
        Me.Label22.Text = "Scan Interval (ms)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 61
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(122, 114)
        Me.Label96.Size = New System.Drawing.Size(120, 21)
        Me.Label96.Text = "-"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label96.Name = "Label96"
        Me.Label96.TabIndex = 62
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 144)
        Me.Label23.Size = New System.Drawing.Size(110, 21)
        Me.Label23.Text = "Recording"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 63
        '
        'ChcBxYes
        '
        Me.ChcBxYes.AutoCheck = False
        Me.ChcBxYes.Location = New System.Drawing.Point(122, 144)
        Me.ChcBxYes.Size = New System.Drawing.Size(55, 21)
        Me.ChcBxYes.Text = "Yes"
        Me.ChcBxYes.UseVisualStyleBackColor = True
        Me.ChcBxYes.Name = "ChcBxYes"
        Me.ChcBxYes.TabIndex = 64
        '
        'ChcBxNo
        '
        Me.ChcBxNo.AutoCheck = False
        Me.ChcBxNo.Location = New System.Drawing.Point(180, 144)
        Me.ChcBxNo.Size = New System.Drawing.Size(55, 21)
        Me.ChcBxNo.Text = "No"
        Me.ChcBxNo.UseVisualStyleBackColor = True
        Me.ChcBxNo.Name = "ChcBxNo"
        Me.ChcBxNo.TabIndex = 65
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 174)
        Me.Label24.Size = New System.Drawing.Size(110, 21)
        Me.Label24.Text = "Record Interval"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 66
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(122, 174)
        Me.Label99.Size = New System.Drawing.Size(120, 21)
        Me.Label99.Text = "-"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label99.Name = "Label99"
        Me.Label99.TabIndex = 67
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(152, 245)
        Me.GroupBox2.Size = New System.Drawing.Size(1056, 300)
        Me.GroupBox2.Text = "Measurements"
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 68
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label65)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.TextBox22)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.TextBox23)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.TextBox24)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.TextBox25)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.TextBox18)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.TextBox15)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.TextBox19)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.TextBox16)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.TextBox20)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.TextBox17)
        Me.GroupBox2.Controls.Add(Me.Label70)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.TextBox21)
        Me.GroupBox2.Controls.Add(Me.Label71)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.TextBox26)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.Label67)
        Me.GroupBox2.Controls.Add(Me.TextBox27)
        Me.GroupBox2.Controls.Add(Me.Label68)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.TextBox28)
        Me.GroupBox2.Controls.Add(Me.Label72)
        Me.GroupBox2.Controls.Add(Me.Label73)
        Me.GroupBox2.Controls.Add(Me.TextBox29)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label76)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.TextBox32)
        Me.GroupBox2.Controls.Add(Me.Label78)
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.TextBox34)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.Label81)
        Me.GroupBox2.Controls.Add(Me.TextBox33)
        Me.GroupBox2.Controls.Add(Me.Label82)
        Me.GroupBox2.Controls.Add(Me.Label83)
        Me.GroupBox2.Controls.Add(Me.TextBox35)
        Me.GroupBox2.Controls.Add(Me.Label84)
        Me.GroupBox2.Controls.Add(Me.Label85)
        Me.GroupBox2.Controls.Add(Me.TextBox36)
        Me.GroupBox2.Controls.Add(Me.Label86)
        Me.GroupBox2.Controls.Add(Me.Label87)
        Me.GroupBox2.Controls.Add(Me.TextBox37)
        Me.GroupBox2.Controls.Add(Me.Label90)
        Me.GroupBox2.Controls.Add(Me.Label91)
        Me.GroupBox2.Controls.Add(Me.TextBox38)
        Me.GroupBox2.Controls.Add(Me.Label92)
        Me.GroupBox2.Controls.Add(Me.Label93)
        Me.GroupBox2.Controls.Add(Me.TextBox39)
        Me.GroupBox2.Controls.Add(Me.Label95)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.Label101)
        Me.GroupBox2.Controls.Add(Me.Label102)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.Label103)
        Me.GroupBox2.Controls.Add(Me.Label104)
        Me.GroupBox2.Controls.Add(Me.TextBox30)
        Me.GroupBox2.Controls.Add(Me.Label105)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(10, 22)
        Me.Label25.Size = New System.Drawing.Size(118, 21)
        Me.Label25.Text = "V1"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 69
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(130, 22)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(80, 21)
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 70
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(214, 22)
        Me.Label26.Size = New System.Drawing.Size(50, 21)
        Me.Label26.Text = "V"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 71
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 49)
        Me.Label27.Size = New System.Drawing.Size(118, 21)
        Me.Label27.Text = "V2"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 72
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(130, 49)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(80, 21)
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 73
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(214, 49)
        Me.Label28.Size = New System.Drawing.Size(50, 21)
        Me.Label28.Text = "V"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 74
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 76)
        Me.Label29.Size = New System.Drawing.Size(118, 21)
        Me.Label29.Text = "V3"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 75
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(130, 76)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(80, 21)
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 76
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(214, 76)
        Me.Label30.Size = New System.Drawing.Size(50, 21)
        Me.Label30.Text = "V"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 77
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 103)
        Me.Label31.Size = New System.Drawing.Size(118, 21)
        Me.Label31.Text = "I1"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 78
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(130, 103)
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(80, 21)
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 79
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(214, 103)
        Me.Label64.Size = New System.Drawing.Size(50, 21)
        Me.Label64.Text = "A"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 80
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 130)
        Me.Label32.Size = New System.Drawing.Size(118, 21)
        Me.Label32.Text = "I2"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 81
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(130, 130)
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(80, 21)
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 82
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(214, 130)
        Me.Label65.Size = New System.Drawing.Size(50, 21)
        Me.Label65.Text = "A"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 83
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 157)
        Me.Label33.Size = New System.Drawing.Size(118, 21)
        Me.Label33.Text = "I3"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 84
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(130, 157)
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(80, 21)
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 85
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(214, 157)
        Me.Label66.Size = New System.Drawing.Size(50, 21)
        Me.Label66.Text = "A"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 86
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 184)
        Me.Label34.Size = New System.Drawing.Size(118, 21)
        Me.Label34.Text = "U12"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 87
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(130, 184)
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(80, 21)
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 88
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(214, 184)
        Me.Label35.Size = New System.Drawing.Size(50, 21)
        Me.Label35.Text = "V"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 89
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 211)
        Me.Label36.Size = New System.Drawing.Size(118, 21)
        Me.Label36.Text = "U23"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 90
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(130, 211)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(80, 21)
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 91
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(214, 211)
        Me.Label37.Size = New System.Drawing.Size(50, 21)
        Me.Label37.Text = "V"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 92
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 238)
        Me.Label38.Size = New System.Drawing.Size(118, 21)
        Me.Label38.Text = "U31"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 93
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(130, 238)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(80, 21)
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 94
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(214, 238)
        Me.Label39.Size = New System.Drawing.Size(50, 21)
        Me.Label39.Text = "V"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 95
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(272, 22)
        Me.Label40.Size = New System.Drawing.Size(118, 21)
        Me.Label40.Text = "S1"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 96
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(392, 22)
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(80, 21)
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.TabIndex = 97
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(476, 22)
        Me.Label41.Size = New System.Drawing.Size(50, 21)
        Me.Label41.Text = "VA"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 98
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(272, 49)
        Me.Label42.Size = New System.Drawing.Size(118, 21)
        Me.Label42.Text = "S2"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 99
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(392, 49)
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(80, 21)
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.TabIndex = 100
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(476, 49)
        Me.Label43.Size = New System.Drawing.Size(50, 21)
        Me.Label43.Text = "VA"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 101
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(272, 76)
        Me.Label44.Size = New System.Drawing.Size(118, 21)
        Me.Label44.Text = "S3"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 102
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(392, 76)
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(80, 21)
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.TabIndex = 103
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(476, 76)
        Me.Label45.Size = New System.Drawing.Size(50, 21)
        Me.Label45.Text = "VA"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 104
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(272, 103)
        Me.Label46.Size = New System.Drawing.Size(118, 21)
        Me.Label46.Text = "S Total"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 105
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(392, 103)
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(80, 21)
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.TabIndex = 106
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(476, 103)
        Me.Label47.Size = New System.Drawing.Size(50, 21)
        Me.Label47.Text = "VA"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 107
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(272, 130)
        Me.Label48.Size = New System.Drawing.Size(118, 21)
        Me.Label48.Text = "P1"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 108
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(392, 130)
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(80, 21)
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TabIndex = 109
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(476, 130)
        Me.Label49.Size = New System.Drawing.Size(50, 21)
        Me.Label49.Text = "W"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 110
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(272, 157)
        Me.Label50.Size = New System.Drawing.Size(118, 21)
        Me.Label50.Text = "Q1"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 111
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(392, 157)
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(80, 21)
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.TabIndex = 112
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(476, 157)
        Me.Label51.Size = New System.Drawing.Size(50, 21)
        Me.Label51.Text = "VAr"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 113
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(272, 184)
        Me.Label52.Size = New System.Drawing.Size(118, 21)
        Me.Label52.Text = "P2"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 114
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(392, 184)
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(80, 21)
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.TabIndex = 115
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(476, 184)
        Me.Label53.Size = New System.Drawing.Size(50, 21)
        Me.Label53.Text = "W"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 116
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(272, 211)
        Me.Label54.Size = New System.Drawing.Size(118, 21)
        Me.Label54.Text = "Q2"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 117
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(392, 211)
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(80, 21)
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.TabIndex = 118
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(476, 211)
        Me.Label55.Size = New System.Drawing.Size(50, 21)
        Me.Label55.Text = "VAr"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 119
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(272, 238)
        Me.Label56.Size = New System.Drawing.Size(118, 21)
        Me.Label56.Text = "P3"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 120
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(392, 238)
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(80, 21)
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.TabIndex = 121
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(476, 238)
        Me.Label57.Size = New System.Drawing.Size(50, 21)
        Me.Label57.Text = "W"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 122
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(272, 265)
        Me.Label58.Size = New System.Drawing.Size(118, 21)
        Me.Label58.Text = "Q3"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 123
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(392, 265)
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(80, 21)
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 124
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(476, 265)
        Me.Label59.Size = New System.Drawing.Size(50, 21)
        Me.Label59.Text = "VAr"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 125
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(534, 22)
        Me.Label60.Size = New System.Drawing.Size(118, 21)
        Me.Label60.Text = "P Total"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 126
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(654, 22)
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(80, 21)
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.TabIndex = 127
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(738, 22)
        Me.Label70.Size = New System.Drawing.Size(50, 21)
        Me.Label70.Text = "W"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label70.Name = "Label70"
        Me.Label70.TabIndex = 128
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(534, 49)
        Me.Label61.Size = New System.Drawing.Size(118, 21)
        Me.Label61.Text = "Q Total"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 129
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(654, 49)
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(80, 21)
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.TabIndex = 130
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(738, 49)
        Me.Label71.Size = New System.Drawing.Size(50, 21)
        Me.Label71.Text = "VAr"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label71.Name = "Label71"
        Me.Label71.TabIndex = 131
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(534, 76)
        Me.Label62.Size = New System.Drawing.Size(118, 21)
        Me.Label62.Text = "Cos1"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 132
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(654, 76)
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(80, 21)
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.TabIndex = 133
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(738, 76)
        Me.Label63.Size = New System.Drawing.Size(50, 21)
        Me.Label63.Text = ""
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 134
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(534, 103)
        Me.Label67.Size = New System.Drawing.Size(118, 21)
        Me.Label67.Text = "Cos2"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 135
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(654, 103)
        Me.TextBox27.ReadOnly = True
        Me.TextBox27.Size = New System.Drawing.Size(80, 21)
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.TabIndex = 136
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(738, 103)
        Me.Label68.Size = New System.Drawing.Size(50, 21)
        Me.Label68.Text = ""
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 137
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(534, 130)
        Me.Label69.Size = New System.Drawing.Size(118, 21)
        Me.Label69.Text = "Cos3"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 138
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(654, 130)
        Me.TextBox28.ReadOnly = True
        Me.TextBox28.Size = New System.Drawing.Size(80, 21)
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.TabIndex = 139
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(738, 130)
        Me.Label72.Size = New System.Drawing.Size(50, 21)
        Me.Label72.Text = ""
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label72.Name = "Label72"
        Me.Label72.TabIndex = 140
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(534, 157)
        Me.Label73.Size = New System.Drawing.Size(118, 21)
        Me.Label73.Text = "Total Cos"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label73.Name = "Label73"
        Me.Label73.TabIndex = 141
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(654, 157)
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(80, 21)
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.TabIndex = 142
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(738, 157)
        Me.Label74.Size = New System.Drawing.Size(50, 21)
        Me.Label74.Text = ""
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label74.Name = "Label74"
        Me.Label74.TabIndex = 143
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(534, 184)
        Me.Label75.Size = New System.Drawing.Size(118, 21)
        Me.Label75.Text = "F"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label75.Name = "Label75"
        Me.Label75.TabIndex = 144
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(654, 184)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(80, 21)
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 145
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(738, 184)
        Me.Label76.Size = New System.Drawing.Size(50, 21)
        Me.Label76.Text = "Hz"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label76.Name = "Label76"
        Me.Label76.TabIndex = 146
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(534, 211)
        Me.Label77.Size = New System.Drawing.Size(118, 21)
        Me.Label77.Text = "Act Pow Counter1"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label77.Name = "Label77"
        Me.Label77.TabIndex = 147
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(654, 211)
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(80, 21)
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.TabIndex = 148
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(738, 211)
        Me.Label78.Size = New System.Drawing.Size(50, 21)
        Me.Label78.Text = "kWh"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label78.Name = "Label78"
        Me.Label78.TabIndex = 149
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(534, 238)
        Me.Label79.Size = New System.Drawing.Size(118, 21)
        Me.Label79.Text = "ReAct Pow Counter1"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label79.Name = "Label79"
        Me.Label79.TabIndex = 150
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(654, 238)
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(80, 21)
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.TabIndex = 151
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(738, 238)
        Me.Label80.Size = New System.Drawing.Size(50, 21)
        Me.Label80.Text = "kVArh"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label80.Name = "Label80"
        Me.Label80.TabIndex = 152
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(796, 22)
        Me.Label81.Size = New System.Drawing.Size(118, 21)
        Me.Label81.Text = "Act Pow Counter2"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label81.Name = "Label81"
        Me.Label81.TabIndex = 153
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(916, 22)
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(80, 21)
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.TabIndex = 154
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(1000, 22)
        Me.Label82.Size = New System.Drawing.Size(50, 21)
        Me.Label82.Text = "kWh"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label82.Name = "Label82"
        Me.Label82.TabIndex = 155
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(796, 49)
        Me.Label83.Size = New System.Drawing.Size(118, 21)
        Me.Label83.Text = "ReAct Pow Counter2"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label83.Name = "Label83"
        Me.Label83.TabIndex = 156
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(916, 49)
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(80, 21)
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.TabIndex = 157
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(1000, 49)
        Me.Label84.Size = New System.Drawing.Size(50, 21)
        Me.Label84.Text = "kVArh"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label84.Name = "Label84"
        Me.Label84.TabIndex = 158
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(796, 76)
        Me.Label85.Size = New System.Drawing.Size(118, 21)
        Me.Label85.Text = "User Counter1"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label85.Name = "Label85"
        Me.Label85.TabIndex = 159
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(916, 76)
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(80, 21)
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.TabIndex = 160
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(1000, 76)
        Me.Label86.Size = New System.Drawing.Size(50, 21)
        Me.Label86.Text = ""
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label86.Name = "Label86"
        Me.Label86.TabIndex = 161
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(796, 103)
        Me.Label87.Size = New System.Drawing.Size(118, 21)
        Me.Label87.Text = "User Counter2"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label87.Name = "Label87"
        Me.Label87.TabIndex = 162
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(916, 103)
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(80, 21)
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.TabIndex = 163
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(1000, 103)
        Me.Label90.Size = New System.Drawing.Size(50, 21)
        Me.Label90.Text = ""
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label90.Name = "Label90"
        Me.Label90.TabIndex = 164
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(796, 130)
        Me.Label91.Size = New System.Drawing.Size(118, 21)
        Me.Label91.Text = "User Counter3"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label91.Name = "Label91"
        Me.Label91.TabIndex = 165
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(916, 130)
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(80, 21)
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.TabIndex = 166
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(1000, 130)
        Me.Label92.Size = New System.Drawing.Size(50, 21)
        Me.Label92.Text = ""
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label92.Name = "Label92"
        Me.Label92.TabIndex = 167
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(796, 157)
        Me.Label93.Size = New System.Drawing.Size(118, 21)
        Me.Label93.Text = "User Counter4"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label93.Name = "Label93"
        Me.Label93.TabIndex = 168
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(916, 157)
        Me.TextBox39.ReadOnly = True
        Me.TextBox39.Size = New System.Drawing.Size(80, 21)
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.TabIndex = 169
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(1000, 157)
        Me.Label95.Size = New System.Drawing.Size(50, 21)
        Me.Label95.Text = ""
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label95.Name = "Label95"
        Me.Label95.TabIndex = 170
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(796, 184)
        Me.Label97.Size = New System.Drawing.Size(118, 21)
        Me.Label97.Text = "I1 max"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label97.Name = "Label97"
        Me.Label97.TabIndex = 171
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(916, 184)
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(80, 21)
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 172
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(1000, 184)
        Me.Label98.Size = New System.Drawing.Size(50, 21)
        Me.Label98.Text = "A"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label98.Name = "Label98"
        Me.Label98.TabIndex = 173
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(796, 211)
        Me.Label100.Size = New System.Drawing.Size(118, 21)
        Me.Label100.Text = "I2 max"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label100.Name = "Label100"
        Me.Label100.TabIndex = 174
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(916, 211)
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(80, 21)
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 175
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(1000, 211)
        Me.Label101.Size = New System.Drawing.Size(50, 21)
        Me.Label101.Text = "A"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label101.Name = "Label101"
        Me.Label101.TabIndex = 176
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(796, 238)
        Me.Label102.Size = New System.Drawing.Size(118, 21)
        Me.Label102.Text = "I3 max"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label102.Name = "Label102"
        Me.Label102.TabIndex = 177
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(916, 238)
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(80, 21)
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.TabIndex = 178
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(1000, 238)
        Me.Label103.Size = New System.Drawing.Size(50, 21)
        Me.Label103.Text = "A"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label103.Name = "Label103"
        Me.Label103.TabIndex = 179
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(796, 265)
        Me.Label104.Size = New System.Drawing.Size(118, 21)
        Me.Label104.Text = "P max"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label104.Name = "Label104"
        Me.Label104.TabIndex = 180
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(916, 265)
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(80, 21)
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.TabIndex = 181
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(1000, 265)
        Me.Label105.Size = New System.Drawing.Size(50, 21)
        Me.Label105.Text = "W"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label105.Name = "Label105"
        Me.Label105.TabIndex = 182
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(6, 6)
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Me.TreeView1.Size = New System.Drawing.Size(140, 539)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.TabIndex = 183
        '
        'Display409
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1214, 551)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TreeView1)
        Me.Name = "Display409"
        Me.Text = "DKM-409"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel1 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar1 As MyVerticalProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel2 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar2 As MyVerticalProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel3 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar3 As MyVerticalProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel4 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar4 As MyVerticalProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel5 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar5 As MyVerticalProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel6 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar6 As MyVerticalProgressBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel7 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar7 As MyVerticalProgressBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel8 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar8 As MyVerticalProgressBar
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel9 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar9 As MyVerticalProgressBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel10 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar10 As MyVerticalProgressBar
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel11 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar11 As MyVerticalProgressBar
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel12 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar12 As MyVerticalProgressBar
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel13 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar13 As MyVerticalProgressBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel14 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar14 As MyVerticalProgressBar
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel15 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar15 As MyVerticalProgressBar
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel16 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar16 As MyVerticalProgressBar
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents VerticalLabel17 As VerticalLabel
    Friend WithEvents MyVerticalProgressBar17 As MyVerticalProgressBar
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
End Class
