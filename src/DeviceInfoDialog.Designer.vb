<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeviceInfoDialog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblSN = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblfv = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblGuiVersion = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblUsbSupport = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl_device_options = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDriverVersion = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(151, 90)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(134, 13)
        Me.lblCopyright.TabIndex = 24
        Me.lblCopyright.Text = "(c) 2011-2013 AlroLor AG"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(149, 15)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(119, 39)
        Me.lblAddress.TabIndex = 26
        Me.lblAddress.Text = "AlroLor AG" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Samplestrasse 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CH-0000 Exampletown"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(149, 64)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(126, 13)
        Me.LinkLabel1.TabIndex = 27
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.alrolor.example"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Serial Number:"
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(152, 134)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(16, 13)
        Me.lblSN.TabIndex = 29
        Me.lblSN.Text = "---"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Firmware Version:"
        '
        'lblfv
        '
        Me.lblfv.AutoSize = True
        Me.lblfv.Location = New System.Drawing.Point(152, 156)
        Me.lblfv.Name = "lblfv"
        Me.lblfv.Size = New System.Drawing.Size(16, 13)
        Me.lblfv.TabIndex = 31
        Me.lblfv.Text = "---"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 19)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Software Version:"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(152, 112)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(16, 13)
        Me.lblModel.TabIndex = 33
        Me.lblModel.Text = "---"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Model:"
        '
        'lblGuiVersion
        '
        Me.lblGuiVersion.AutoSize = True
        Me.lblGuiVersion.Location = New System.Drawing.Point(153, 178)
        Me.lblGuiVersion.Name = "lblGuiVersion"
        Me.lblGuiVersion.Size = New System.Drawing.Size(37, 13)
        Me.lblGuiVersion.TabIndex = 35
        Me.lblGuiVersion.Text = "1.0.18"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(259, 259)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(71, 24)
        Me.btnOK.TabIndex = 36
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.alrolor_logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 65)
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "USB / GPIB support:"
        '
        'lblUsbSupport
        '
        Me.lblUsbSupport.AutoSize = True
        Me.lblUsbSupport.Location = New System.Drawing.Point(153, 223)
        Me.lblUsbSupport.Name = "lblUsbSupport"
        Me.lblUsbSupport.Size = New System.Drawing.Size(25, 13)
        Me.lblUsbSupport.TabIndex = 38
        Me.lblUsbSupport.Text = "Yes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 244)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Options:"
        '
        'lbl_device_options
        '
        Me.lbl_device_options.AutoSize = True
        Me.lbl_device_options.Location = New System.Drawing.Point(152, 244)
        Me.lbl_device_options.Name = "lbl_device_options"
        Me.lbl_device_options.Size = New System.Drawing.Size(0, 13)
        Me.lbl_device_options.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Driver Version:"
        '
        'lblDriverVersion
        '
        Me.lblDriverVersion.AutoSize = True
        Me.lblDriverVersion.Location = New System.Drawing.Point(152, 200)
        Me.lblDriverVersion.Name = "lblDriverVersion"
        Me.lblDriverVersion.Size = New System.Drawing.Size(0, 13)
        Me.lblDriverVersion.TabIndex = 42
        '
        'DeviceInfoDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(342, 295)
        Me.Controls.Add(Me.lblDriverVersion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_device_options)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblUsbSupport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblGuiVersion)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblfv)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DeviceInfoDialog"
        Me.Text = "Device Information"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblfv As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents lblGuiVersion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblUsbSupport As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lbl_device_options As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDriverVersion As System.Windows.Forms.Label
End Class
