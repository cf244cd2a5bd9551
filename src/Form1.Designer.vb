<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label_ConnType = New System.Windows.Forms.Label()
        Me.RadioBtn_SerialPort = New System.Windows.Forms.RadioButton()
        Me.RadioBtn_Network = New System.Windows.Forms.RadioButton()
        Me.Label_ConnName = New System.Windows.Forms.Label()
        Me.TextBox_ConnName = New System.Windows.Forms.TextBox()
        Me.Label_ComPort = New System.Windows.Forms.Label()
        Me.ComboBox_Comport = New System.Windows.Forms.ComboBox()
        Me.Label_IP = New System.Windows.Forms.Label()
        Me.TextBox_IP = New System.Windows.Forms.TextBox()
        Me.Label_BaudRate = New System.Windows.Forms.Label()
        Me.ComboBox_BaudRate = New System.Windows.Forms.ComboBox()
        Me.Label1_Interval = New System.Windows.Forms.Label()
        Me.Label1_ms = New System.Windows.Forms.Label()
        Me.Label_ModbusPort = New System.Windows.Forms.Label()
        Me.TextBox_ModbusPort = New System.Windows.Forms.TextBox()
        Me.Label_SlctDevice = New System.Windows.Forms.Label()
        Me.ComboBox_SlcDevice = New System.Windows.Forms.ComboBox()
        Me.Label_DeviceAdr = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox1_Interval = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btnOK.Location = New System.Drawing.Point(127, 310)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(389, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label_ConnType
        '
        Me.Label_ConnType.AutoSize = True
        Me.Label_ConnType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_ConnType.Location = New System.Drawing.Point(15, 154)
        Me.Label_ConnType.Name = "Label_ConnType"
        Me.Label_ConnType.Size = New System.Drawing.Size(99, 14)
        Me.Label_ConnType.TabIndex = 2
        Me.Label_ConnType.Text = "Connection Type"
        '
        'RadioBtn_SerialPort
        '
        Me.RadioBtn_SerialPort.AutoSize = True
        Me.RadioBtn_SerialPort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioBtn_SerialPort.Location = New System.Drawing.Point(127, 152)
        Me.RadioBtn_SerialPort.Name = "RadioBtn_SerialPort"
        Me.RadioBtn_SerialPort.Size = New System.Drawing.Size(82, 18)
        Me.RadioBtn_SerialPort.TabIndex = 3
        Me.RadioBtn_SerialPort.TabStop = True
        Me.RadioBtn_SerialPort.Text = "Serial Port"
        Me.RadioBtn_SerialPort.UseVisualStyleBackColor = True
        '
        'RadioBtn_Network
        '
        Me.RadioBtn_Network.AutoSize = True
        Me.RadioBtn_Network.Enabled = False
        Me.RadioBtn_Network.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioBtn_Network.Location = New System.Drawing.Point(389, 150)
        Me.RadioBtn_Network.Name = "RadioBtn_Network"
        Me.RadioBtn_Network.Size = New System.Drawing.Size(72, 18)
        Me.RadioBtn_Network.TabIndex = 4
        Me.RadioBtn_Network.TabStop = True
        Me.RadioBtn_Network.Text = "Network"
        Me.RadioBtn_Network.UseVisualStyleBackColor = True
        '
        'Label_ConnName
        '
        Me.Label_ConnName.AutoSize = True
        Me.Label_ConnName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_ConnName.Location = New System.Drawing.Point(15, 82)
        Me.Label_ConnName.Name = "Label_ConnName"
        Me.Label_ConnName.Size = New System.Drawing.Size(77, 14)
        Me.Label_ConnName.TabIndex = 5
        Me.Label_ConnName.Text = "Device Name"
        '
        'TextBox_ConnName
        '
        Me.TextBox_ConnName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox_ConnName.Location = New System.Drawing.Point(127, 79)
        Me.TextBox_ConnName.Name = "TextBox_ConnName"
        Me.TextBox_ConnName.Size = New System.Drawing.Size(110, 20)
        Me.TextBox_ConnName.TabIndex = 6
        '
        'Label_ComPort
        '
        Me.Label_ComPort.AutoSize = True
        Me.Label_ComPort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_ComPort.Location = New System.Drawing.Point(15, 199)
        Me.Label_ComPort.Name = "Label_ComPort"
        Me.Label_ComPort.Size = New System.Drawing.Size(59, 14)
        Me.Label_ComPort.TabIndex = 7
        Me.Label_ComPort.Text = "Com Port"
        '
        'ComboBox_Comport
        '
        Me.ComboBox_Comport.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.ComboBox_Comport.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboBox_Comport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Comport.Enabled = False
        Me.ComboBox_Comport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox_Comport.FormattingEnabled = True
        Me.ComboBox_Comport.Location = New System.Drawing.Point(127, 196)
        Me.ComboBox_Comport.Name = "ComboBox_Comport"
        Me.ComboBox_Comport.Size = New System.Drawing.Size(110, 22)
        Me.ComboBox_Comport.TabIndex = 8
        '
        'Label_IP
        '
        Me.Label_IP.AutoSize = True
        Me.Label_IP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_IP.Location = New System.Drawing.Point(282, 196)
        Me.Label_IP.Name = "Label_IP"
        Me.Label_IP.Size = New System.Drawing.Size(74, 14)
        Me.Label_IP.TabIndex = 9
        Me.Label_IP.Text = "IP Address :"
        '
        'TextBox_IP
        '
        Me.TextBox_IP.Enabled = False
        Me.TextBox_IP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox_IP.Location = New System.Drawing.Point(389, 197)
        Me.TextBox_IP.Name = "TextBox_IP"
        Me.TextBox_IP.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_IP.TabIndex = 10
        '
        'Label_BaudRate
        '
        Me.Label_BaudRate.AutoSize = True
        Me.Label_BaudRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_BaudRate.Location = New System.Drawing.Point(15, 250)
        Me.Label_BaudRate.Name = "Label_BaudRate"
        Me.Label_BaudRate.Size = New System.Drawing.Size(58, 14)
        Me.Label_BaudRate.TabIndex = 11
        Me.Label_BaudRate.Text = "BaudRate"
        '
        'ComboBox_BaudRate
        '
        Me.ComboBox_BaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_BaudRate.Enabled = False
        Me.ComboBox_BaudRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox_BaudRate.FormattingEnabled = True
        Me.ComboBox_BaudRate.Items.AddRange(New Object() {"600", "1200", "2400", "4800", "9600", "19200", "38400"})
        Me.ComboBox_BaudRate.Location = New System.Drawing.Point(127, 241)
        Me.ComboBox_BaudRate.Name = "ComboBox_BaudRate"
        Me.ComboBox_BaudRate.Size = New System.Drawing.Size(110, 22)
        Me.ComboBox_BaudRate.TabIndex = 12
        '
        'Label1_Interval
        '
        Me.Label1_Interval.AutoSize = True
        Me.Label1_Interval.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1_Interval.Location = New System.Drawing.Point(273, 86)
        Me.Label1_Interval.Name = "Label1_Interval"
        Me.Label1_Interval.Size = New System.Drawing.Size(83, 14)
        Me.Label1_Interval.TabIndex = 15
        Me.Label1_Interval.Text = "Scan Interval :"
        '
        'Label1_ms
        '
        Me.Label1_ms.AutoSize = True
        Me.Label1_ms.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1_ms.Location = New System.Drawing.Point(495, 85)
        Me.Label1_ms.Name = "Label1_ms"
        Me.Label1_ms.Size = New System.Drawing.Size(25, 14)
        Me.Label1_ms.TabIndex = 17
        Me.Label1_ms.Text = "ms"
        '
        'Label_ModbusPort
        '
        Me.Label_ModbusPort.AutoSize = True
        Me.Label_ModbusPort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_ModbusPort.Location = New System.Drawing.Point(282, 250)
        Me.Label_ModbusPort.Name = "Label_ModbusPort"
        Me.Label_ModbusPort.Size = New System.Drawing.Size(81, 14)
        Me.Label_ModbusPort.TabIndex = 18
        Me.Label_ModbusPort.Text = "ModbusPort :"
        '
        'TextBox_ModbusPort
        '
        Me.TextBox_ModbusPort.Enabled = False
        Me.TextBox_ModbusPort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox_ModbusPort.Location = New System.Drawing.Point(389, 247)
        Me.TextBox_ModbusPort.Name = "TextBox_ModbusPort"
        Me.TextBox_ModbusPort.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_ModbusPort.TabIndex = 19
        '
        'Label_SlctDevice
        '
        Me.Label_SlctDevice.AutoSize = True
        Me.Label_SlctDevice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_SlctDevice.Location = New System.Drawing.Point(15, 32)
        Me.Label_SlctDevice.Name = "Label_SlctDevice"
        Me.Label_SlctDevice.Size = New System.Drawing.Size(80, 14)
        Me.Label_SlctDevice.TabIndex = 20
        Me.Label_SlctDevice.Text = "Select Device"
        '
        'ComboBox_SlcDevice
        '
        Me.ComboBox_SlcDevice.DisplayMember = "0"
        Me.ComboBox_SlcDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SlcDevice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox_SlcDevice.FormattingEnabled = True
        Me.ComboBox_SlcDevice.Items.AddRange(New Object() {"EC-30", "EC-40", "EC-70", "EC-80", "EC-90"})
        Me.ComboBox_SlcDevice.Location = New System.Drawing.Point(127, 29)
        Me.ComboBox_SlcDevice.Name = "ComboBox_SlcDevice"
        Me.ComboBox_SlcDevice.Size = New System.Drawing.Size(110, 22)
        Me.ComboBox_SlcDevice.TabIndex = 21
        '
        'Label_DeviceAdr
        '
        Me.Label_DeviceAdr.AutoSize = True
        Me.Label_DeviceAdr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label_DeviceAdr.Location = New System.Drawing.Point(273, 30)
        Me.Label_DeviceAdr.Name = "Label_DeviceAdr"
        Me.Label_DeviceAdr.Size = New System.Drawing.Size(109, 28)
        Me.Label_DeviceAdr.TabIndex = 25
        Me.Label_DeviceAdr.Text = "ModBus Address :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     (Slave ID)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(389, 30)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown1.TabIndex = 27
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ComboBox1_Interval
        '
        Me.ComboBox1_Interval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1_Interval.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1_Interval.FormattingEnabled = True
        Me.ComboBox1_Interval.Items.AddRange(New Object() {"500", "1000", "1500", "2000", "2500", "3000", "4000", "5000", "6000", "7000", "8000", "9000", "10000"})
        Me.ComboBox1_Interval.Location = New System.Drawing.Point(389, 79)
        Me.ComboBox1_Interval.Name = "ComboBox1_Interval"
        Me.ComboBox1_Interval.Size = New System.Drawing.Size(100, 22)
        Me.ComboBox1_Interval.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(273, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 14)
        Me.Label1.TabIndex = 30
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 352)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1_Interval)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label_DeviceAdr)
        Me.Controls.Add(Me.ComboBox_SlcDevice)
        Me.Controls.Add(Me.Label_SlctDevice)
        Me.Controls.Add(Me.TextBox_ModbusPort)
        Me.Controls.Add(Me.Label_ModbusPort)
        Me.Controls.Add(Me.Label1_ms)
        Me.Controls.Add(Me.Label1_Interval)
        Me.Controls.Add(Me.ComboBox_BaudRate)
        Me.Controls.Add(Me.Label_BaudRate)
        Me.Controls.Add(Me.TextBox_IP)
        Me.Controls.Add(Me.Label_IP)
        Me.Controls.Add(Me.ComboBox_Comport)
        Me.Controls.Add(Me.Label_ComPort)
        Me.Controls.Add(Me.TextBox_ConnName)
        Me.Controls.Add(Me.Label_ConnName)
        Me.Controls.Add(Me.RadioBtn_Network)
        Me.Controls.Add(Me.RadioBtn_SerialPort)
        Me.Controls.Add(Me.Label_ConnType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Device Config"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label_ConnType As System.Windows.Forms.Label
    Friend WithEvents RadioBtn_SerialPort As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtn_Network As System.Windows.Forms.RadioButton
    Friend WithEvents Label_ConnName As System.Windows.Forms.Label
    Friend WithEvents TextBox_ConnName As System.Windows.Forms.TextBox
    Friend WithEvents Label_ComPort As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Comport As System.Windows.Forms.ComboBox
    Friend WithEvents Label_IP As System.Windows.Forms.Label
    Friend WithEvents TextBox_IP As System.Windows.Forms.TextBox
    Friend WithEvents Label_BaudRate As System.Windows.Forms.Label
    Friend WithEvents ComboBox_BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1_Interval As System.Windows.Forms.Label
    Friend WithEvents Label1_ms As System.Windows.Forms.Label
    Friend WithEvents Label_ModbusPort As System.Windows.Forms.Label
    Friend WithEvents TextBox_ModbusPort As System.Windows.Forms.TextBox
    Friend WithEvents Label_SlctDevice As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SlcDevice As System.Windows.Forms.ComboBox
    Friend WithEvents Label_DeviceAdr As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1_Interval As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
