<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ethconf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbIp = New System.Windows.Forms.TextBox()
        Me.tbSubn = New System.Windows.Forms.TextBox()
        Me.tbGate = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.lblfv = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.lblFw = New System.Windows.Forms.Label()
        Me.tbId = New System.Windows.Forms.Label()
        Me.AddressingMode_Manual = New System.Windows.Forms.RadioButton()
        Me.AddressingMode = New System.Windows.Forms.GroupBox()
        Me.AddressingMode_Auto = New System.Windows.Forms.RadioButton()
        Me.AddressingMode_DHCP = New System.Windows.Forms.RadioButton()
        Me.tbPort = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbMultiSession = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbMacAddr = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.AddressingMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "IP Adress:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Netmask:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Gateway:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 248)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Device Name:"
        '
        'tbIp
        '
        Me.tbIp.Location = New System.Drawing.Point(115, 111)
        Me.tbIp.Name = "tbIp"
        Me.tbIp.Size = New System.Drawing.Size(108, 20)
        Me.tbIp.TabIndex = 5
        '
        'tbSubn
        '
        Me.tbSubn.Location = New System.Drawing.Point(115, 137)
        Me.tbSubn.Name = "tbSubn"
        Me.tbSubn.Size = New System.Drawing.Size(108, 20)
        Me.tbSubn.TabIndex = 6
        '
        'tbGate
        '
        Me.tbGate.Location = New System.Drawing.Point(115, 164)
        Me.tbGate.Name = "tbGate"
        Me.tbGate.Size = New System.Drawing.Size(108, 20)
        Me.tbGate.TabIndex = 7
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(19, 348)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(73, 25)
        Me.btn_save.TabIndex = 9
        Me.btn_save.Text = "&Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(129, 348)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(73, 26)
        Me.btn_cancel.TabIndex = 10
        Me.btn_cancel.Text = "&Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 291)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Serial:"
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(91, 291)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(0, 13)
        Me.lblSN.TabIndex = 12
        '
        'lblfv
        '
        Me.lblfv.AutoSize = True
        Me.lblfv.Location = New System.Drawing.Point(91, 314)
        Me.lblfv.Name = "lblfv"
        Me.lblfv.Size = New System.Drawing.Size(0, 13)
        Me.lblfv.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 314)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Firmware:"
        '
        'lblSerial
        '
        Me.lblSerial.AutoSize = True
        Me.lblSerial.Location = New System.Drawing.Point(115, 291)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(16, 13)
        Me.lblSerial.TabIndex = 15
        Me.lblSerial.Text = "---"
        '
        'lblFw
        '
        Me.lblFw.AutoSize = True
        Me.lblFw.Location = New System.Drawing.Point(115, 314)
        Me.lblFw.Name = "lblFw"
        Me.lblFw.Size = New System.Drawing.Size(16, 13)
        Me.lblFw.TabIndex = 16
        Me.lblFw.Text = "---"
        '
        'tbId
        '
        Me.tbId.AutoSize = True
        Me.tbId.Location = New System.Drawing.Point(115, 248)
        Me.tbId.Name = "tbId"
        Me.tbId.Size = New System.Drawing.Size(16, 13)
        Me.tbId.TabIndex = 17
        Me.tbId.Text = "---"
        '
        'AddressingMode_Manual
        '
        Me.AddressingMode_Manual.AutoSize = True
        Me.AddressingMode_Manual.Location = New System.Drawing.Point(10, 19)
        Me.AddressingMode_Manual.Name = "AddressingMode_Manual"
        Me.AddressingMode_Manual.Size = New System.Drawing.Size(60, 17)
        Me.AddressingMode_Manual.TabIndex = 18
        Me.AddressingMode_Manual.TabStop = True
        Me.AddressingMode_Manual.Text = "Manual"
        Me.AddressingMode_Manual.UseVisualStyleBackColor = True
        '
        'AddressingMode
        '
        Me.AddressingMode.Controls.Add(Me.AddressingMode_Auto)
        Me.AddressingMode.Controls.Add(Me.AddressingMode_DHCP)
        Me.AddressingMode.Controls.Add(Me.AddressingMode_Manual)
        Me.AddressingMode.Location = New System.Drawing.Point(12, 11)
        Me.AddressingMode.Name = "AddressingMode"
        Me.AddressingMode.Size = New System.Drawing.Size(211, 88)
        Me.AddressingMode.TabIndex = 19
        Me.AddressingMode.TabStop = False
        Me.AddressingMode.Text = "Addressing Mode"
        '
        'AddressingMode_Auto
        '
        Me.AddressingMode_Auto.AutoSize = True
        Me.AddressingMode_Auto.Location = New System.Drawing.Point(10, 65)
        Me.AddressingMode_Auto.Name = "AddressingMode_Auto"
        Me.AddressingMode_Auto.Size = New System.Drawing.Size(134, 17)
        Me.AddressingMode_Auto.TabIndex = 20
        Me.AddressingMode_Auto.TabStop = True
        Me.AddressingMode_Auto.Text = "Auto (DHCP/Zeroconf)"
        Me.AddressingMode_Auto.UseVisualStyleBackColor = True
        '
        'AddressingMode_DHCP
        '
        Me.AddressingMode_DHCP.AutoSize = True
        Me.AddressingMode_DHCP.Location = New System.Drawing.Point(10, 42)
        Me.AddressingMode_DHCP.Name = "AddressingMode_DHCP"
        Me.AddressingMode_DHCP.Size = New System.Drawing.Size(77, 17)
        Me.AddressingMode_DHCP.TabIndex = 19
        Me.AddressingMode_DHCP.TabStop = True
        Me.AddressingMode_DHCP.Text = "DHCP only"
        Me.AddressingMode_DHCP.UseVisualStyleBackColor = True
        '
        'tbPort
        '
        Me.tbPort.Location = New System.Drawing.Point(115, 192)
        Me.tbPort.Name = "tbPort"
        Me.tbPort.Size = New System.Drawing.Size(63, 20)
        Me.tbPort.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Port:"
        '
        'cbMultiSession
        '
        Me.cbMultiSession.AutoSize = True
        Me.cbMultiSession.Location = New System.Drawing.Point(116, 222)
        Me.cbMultiSession.Name = "cbMultiSession"
        Me.cbMultiSession.Size = New System.Drawing.Size(64, 17)
        Me.cbMultiSession.TabIndex = 23
        Me.cbMultiSession.Text = "(enable)"
        Me.cbMultiSession.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Multi-Session:"
        '
        'tbMacAddr
        '
        Me.tbMacAddr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbMacAddr.Location = New System.Drawing.Point(119, 271)
        Me.tbMacAddr.Name = "tbMacAddr"
        Me.tbMacAddr.ReadOnly = True
        Me.tbMacAddr.Size = New System.Drawing.Size(108, 13)
        Me.tbMacAddr.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 271)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "MAC Address:"
        '
        'ethconf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 386)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbMacAddr)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cbMultiSession)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbPort)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbId)
        Me.Controls.Add(Me.lblFw)
        Me.Controls.Add(Me.lblSerial)
        Me.Controls.Add(Me.lblfv)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.tbGate)
        Me.Controls.Add(Me.tbSubn)
        Me.Controls.Add(Me.tbIp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AddressingMode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "ethconf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network Configuration"
        Me.AddressingMode.ResumeLayout(False)
        Me.AddressingMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbIp As System.Windows.Forms.TextBox
    Friend WithEvents tbSubn As System.Windows.Forms.TextBox
    Friend WithEvents tbGate As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents lblfv As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents lblFw As System.Windows.Forms.Label
    Friend WithEvents tbId As System.Windows.Forms.Label
    Friend WithEvents AddressingMode_Manual As System.Windows.Forms.RadioButton
    Friend WithEvents AddressingMode As System.Windows.Forms.GroupBox
    Friend WithEvents AddressingMode_Auto As System.Windows.Forms.RadioButton
    Friend WithEvents AddressingMode_DHCP As System.Windows.Forms.RadioButton
    Friend WithEvents tbPort As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbMultiSession As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tbMacAddr As TextBox
    Friend WithEvents Label9 As Label
End Class
