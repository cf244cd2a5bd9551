Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ManageDevicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDeviceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackGroundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecordDeviceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tmr_Poll = New System.Windows.Forms.Timer(Me.components)
        Me.Tmr_TimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSSLbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLbl2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLbl3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLBL4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CihazEkleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CihazıBurayaTaşıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CihazıKaldırToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CihazınYeriniDeğiştirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowAllValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tmr_RecordFile = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManageDevicesToolStripMenuItem, Me.ConfigToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.WindowsMenu, Me.LanguageToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1037, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'ManageDevicesToolStripMenuItem
        '
        Me.ManageDevicesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddDeviceToolStripMenuItem1, Me.RemoveDeviceToolStripMenuItem})
        Me.ManageDevicesToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ManageDevicesToolStripMenuItem.Name = "ManageDevicesToolStripMenuItem"
        Me.ManageDevicesToolStripMenuItem.Size = New System.Drawing.Size(99, 20)
        Me.ManageDevicesToolStripMenuItem.Text = "Manage Devices"
        '
        'AddDeviceToolStripMenuItem1
        '
        Me.AddDeviceToolStripMenuItem1.Name = "AddDeviceToolStripMenuItem1"
        Me.AddDeviceToolStripMenuItem1.Size = New System.Drawing.Size(149, 22)
        Me.AddDeviceToolStripMenuItem1.Text = "Add Device"
        '
        'RemoveDeviceToolStripMenuItem
        '
        Me.RemoveDeviceToolStripMenuItem.Name = "RemoveDeviceToolStripMenuItem"
        Me.RemoveDeviceToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.RemoveDeviceToolStripMenuItem.Text = "Remove Device"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem1, Me.LoadToolStripMenuItem1})
        Me.ConfigToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.SaveToolStripMenuItem1.Text = "Save Configuration"
        '
        'LoadToolStripMenuItem1
        '
        Me.LoadToolStripMenuItem1.Name = "LoadToolStripMenuItem1"
        Me.LoadToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.LoadToolStripMenuItem1.Text = "Load Configuration"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackGroundToolStripMenuItem, Me.RecordDeviceToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'BackGroundToolStripMenuItem
        '
        Me.BackGroundToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeToolStripMenuItem, Me.ClearToolStripMenuItem})
        Me.BackGroundToolStripMenuItem.Name = "BackGroundToolStripMenuItem"
        Me.BackGroundToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BackGroundToolStripMenuItem.Text = "Background"
        '
        'ChangeToolStripMenuItem
        '
        Me.ChangeToolStripMenuItem.Name = "ChangeToolStripMenuItem"
        Me.ChangeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ChangeToolStripMenuItem.Text = "Change"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'RecordDeviceToolStripMenuItem
        '
        Me.RecordDeviceToolStripMenuItem.Name = "RecordDeviceToolStripMenuItem"
        Me.RecordDeviceToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RecordDeviceToolStripMenuItem.Text = "Record"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem})
        Me.WindowsMenu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(65, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.LanguageToolStripMenuItem.Text = "Language"
        Me.LanguageToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Enabled = False
        Me.HelpToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Tmr_Poll
        '
        Me.Tmr_Poll.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLbl, Me.TSSLbl2, Me.TSSLbl3, Me.TSSLBL4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 627)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1037, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSSLbl
        '
        Me.TSSLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TSSLbl.Name = "TSSLbl"
        Me.TSSLbl.Size = New System.Drawing.Size(0, 17)
        '
        'TSSLbl2
        '
        Me.TSSLbl2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TSSLbl2.Name = "TSSLbl2"
        Me.TSSLbl2.Size = New System.Drawing.Size(0, 17)
        '
        'TSSLbl3
        '
        Me.TSSLbl3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TSSLbl3.ForeColor = System.Drawing.Color.Black
        Me.TSSLbl3.Name = "TSSLbl3"
        Me.TSSLbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSSLbl3.Size = New System.Drawing.Size(0, 17)
        Me.TSSLbl3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSSLBL4
        '
        Me.TSSLBL4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TSSLBL4.Name = "TSSLBL4"
        Me.TSSLBL4.Size = New System.Drawing.Size(0, 17)
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TreeView1.Location = New System.Drawing.Point(885, 24)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(152, 603)
        Me.TreeView1.TabIndex = 9
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CihazEkleToolStripMenuItem, Me.CihazıBurayaTaşıToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(209, 48)
        '
        'CihazEkleToolStripMenuItem
        '
        Me.CihazEkleToolStripMenuItem.Name = "CihazEkleToolStripMenuItem"
        Me.CihazEkleToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CihazEkleToolStripMenuItem.Text = "Diyagrama Cihaz Yerleştir"
        '
        'CihazıBurayaTaşıToolStripMenuItem
        '
        Me.CihazıBurayaTaşıToolStripMenuItem.Enabled = False
        Me.CihazıBurayaTaşıToolStripMenuItem.Name = "CihazıBurayaTaşıToolStripMenuItem"
        Me.CihazıBurayaTaşıToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CihazıBurayaTaşıToolStripMenuItem.Text = "Cihazı Buraya Taşı"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CihazıKaldırToolStripMenuItem, Me.CihazınYeriniDeğiştirToolStripMenuItem, Me.ShowAllValuesToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(190, 70)
        '
        'CihazıKaldırToolStripMenuItem
        '
        Me.CihazıKaldırToolStripMenuItem.Name = "CihazıKaldırToolStripMenuItem"
        Me.CihazıKaldırToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CihazıKaldırToolStripMenuItem.Text = "Cihazı Kaldır"
        '
        'CihazınYeriniDeğiştirToolStripMenuItem
        '
        Me.CihazınYeriniDeğiştirToolStripMenuItem.Name = "CihazınYeriniDeğiştirToolStripMenuItem"
        Me.CihazınYeriniDeğiştirToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CihazınYeriniDeğiştirToolStripMenuItem.Text = "Cihazın Yerini Değiştir"
        '
        'ShowAllValuesToolStripMenuItem
        '
        Me.ShowAllValuesToolStripMenuItem.Name = "ShowAllValuesToolStripMenuItem"
        Me.ShowAllValuesToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ShowAllValuesToolStripMenuItem.Text = "Show All Values"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1037, 649)
        Me.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RAINBOW+"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents Tmr_Poll As System.Windows.Forms.Timer
    Friend WithEvents Tmr_TimeOut As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSSLbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLbl2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ManageDevicesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddDeviceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveDeviceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSSLbl3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLBL4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackGroundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
