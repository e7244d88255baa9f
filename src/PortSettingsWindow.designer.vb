<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PortSettingsWindow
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
        Me.lblPort = New System.Windows.Forms.Label()
        Me.gbPort = New System.Windows.Forms.GroupBox()
        Me.btn_set_port_default = New System.Windows.Forms.Button()
        Me.tbPort = New System.Windows.Forms.TextBox()
        Me.network_interface = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPort
        '
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(12, 28)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(102, 29)
        Me.lblPort.TabIndex = 132
        Me.lblPort.Text = "Port " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[default=18]"
        '
        'gbPort
        '
        Me.gbPort.Controls.Add(Me.btn_set_port_default)
        Me.gbPort.Controls.Add(Me.tbPort)
        Me.gbPort.Location = New System.Drawing.Point(135, 25)
        Me.gbPort.Name = "gbPort"
        Me.gbPort.Size = New System.Drawing.Size(185, 46)
        Me.gbPort.TabIndex = 133
        Me.gbPort.TabStop = False
        '
        'btn_set_port_default
        '
        Me.btn_set_port_default.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_set_port_default.Location = New System.Drawing.Point(67, 6)
        Me.btn_set_port_default.Name = "btn_set_port_default"
        Me.btn_set_port_default.Size = New System.Drawing.Size(112, 38)
        Me.btn_set_port_default.TabIndex = 130
        Me.btn_set_port_default.Text = "Set Default"
        Me.btn_set_port_default.UseVisualStyleBackColor = True
        '
        'tbPort
        '
        Me.tbPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbPort.Location = New System.Drawing.Point(6, 15)
        Me.tbPort.Name = "tbPort"
        Me.tbPort.Size = New System.Drawing.Size(55, 20)
        Me.tbPort.TabIndex = 127
        '
        'network_interface
        '
        Me.network_interface.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.network_interface.FormattingEnabled = True
        Me.network_interface.Location = New System.Drawing.Point(135, 103)
        Me.network_interface.Name = "network_interface"
        Me.network_interface.Size = New System.Drawing.Size(168, 21)
        Me.network_interface.TabIndex = 134
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 26)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "Network Interface to Scan"
        '
        'PortSettingsWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 161)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.network_interface)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.gbPort)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(360, 200)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(360, 200)
        Me.Name = "PortSettingsWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Network Settings"
        Me.gbPort.ResumeLayout(False)
        Me.gbPort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents gbPort As System.Windows.Forms.GroupBox
    Friend WithEvents btn_set_port_default As System.Windows.Forms.Button
    Friend WithEvents tbPort As System.Windows.Forms.TextBox
    Friend WithEvents network_interface As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
