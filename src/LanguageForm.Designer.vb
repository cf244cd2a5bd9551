<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanguageForm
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
        Me.cmbBx_LngSelect = New System.Windows.Forms.ComboBox()
        Me.lbl_LngSelect = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmbBx_LngSelect
        '
        Me.cmbBx_LngSelect.FormattingEnabled = True
        Me.cmbBx_LngSelect.Location = New System.Drawing.Point(101, 56)
        Me.cmbBx_LngSelect.Name = "cmbBx_LngSelect"
        Me.cmbBx_LngSelect.Size = New System.Drawing.Size(137, 21)
        Me.cmbBx_LngSelect.TabIndex = 3
        '
        'lbl_LngSelect
        '
        Me.lbl_LngSelect.AutoSize = True
        Me.lbl_LngSelect.Location = New System.Drawing.Point(34, 59)
        Me.lbl_LngSelect.Name = "lbl_LngSelect"
        Me.lbl_LngSelect.Size = New System.Drawing.Size(61, 13)
        Me.lbl_LngSelect.TabIndex = 2
        Me.lbl_LngSelect.Text = "Language :"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(37, 111)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(201, 34)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LanguageForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 195)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmbBx_LngSelect)
        Me.Controls.Add(Me.lbl_LngSelect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LanguageForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LanguageForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbBx_LngSelect As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_LngSelect As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
