<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class APSINFMPMCAL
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
        Me.apFmPmDac = New apcontrol.apsmall()
        Me.btnFM = New System.Windows.Forms.Button()
        Me.btnPM = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDac24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDevFact = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFgInt = New System.Windows.Forms.Label()
        Me.tbPmCal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbFmCal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbAmpl = New System.Windows.Forms.TextBox()
        Me.tbFreq = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'apFmPmDac
        '
        Me.apFmPmDac.AutoSize = True
        Me.apFmPmDac.DigitsInt = 4
        Me.apFmPmDac.Location = New System.Drawing.Point(15, 60)
        Me.apFmPmDac.MaxVal = 1023.0R
        Me.apFmPmDac.MinVal = 0.0R
        Me.apFmPmDac.Name = "apFmPmDac"
        Me.apFmPmDac.Size = New System.Drawing.Size(112, 82)
        Me.apFmPmDac.TabIndex = 1
        '
        'btnFM
        '
        Me.btnFM.Location = New System.Drawing.Point(133, 98)
        Me.btnFM.Name = "btnFM"
        Me.btnFM.Size = New System.Drawing.Size(75, 23)
        Me.btnFM.TabIndex = 2
        Me.btnFM.Text = "FM"
        Me.btnFM.UseVisualStyleBackColor = True
        '
        'btnPM
        '
        Me.btnPM.Location = New System.Drawing.Point(133, 69)
        Me.btnPM.Name = "btnPM"
        Me.btnPM.Size = New System.Drawing.Size(75, 23)
        Me.btnPM.TabIndex = 3
        Me.btnPM.Text = "PM"
        Me.btnPM.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "PM DAC value for 2.4 rad deviation:"
        '
        'lblDac24
        '
        Me.lblDac24.AutoSize = True
        Me.lblDac24.Location = New System.Drawing.Point(195, 169)
        Me.lblDac24.Name = "lblDac24"
        Me.lblDac24.Size = New System.Drawing.Size(13, 13)
        Me.lblDac24.TabIndex = 5
        Me.lblDac24.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Synthesizer deviation factor:"
        '
        'lblDevFact
        '
        Me.lblDevFact.AutoSize = True
        Me.lblDevFact.Location = New System.Drawing.Point(195, 154)
        Me.lblDevFact.Name = "lblDevFact"
        Me.lblDevFact.Size = New System.Drawing.Size(13, 13)
        Me.lblDevFact.TabIndex = 7
        Me.lblDevFact.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "FM integrator G=1 frequency:"
        '
        'lblFgInt
        '
        Me.lblFgInt.AutoSize = True
        Me.lblFgInt.Location = New System.Drawing.Point(195, 184)
        Me.lblFgInt.Name = "lblFgInt"
        Me.lblFgInt.Size = New System.Drawing.Size(13, 13)
        Me.lblFgInt.TabIndex = 9
        Me.lblFgInt.Text = "0"
        '
        'tbPmCal
        '
        Me.tbPmCal.Location = New System.Drawing.Point(15, 223)
        Me.tbPmCal.Name = "tbPmCal"
        Me.tbPmCal.ReadOnly = True
        Me.tbPmCal.Size = New System.Drawing.Size(131, 20)
        Me.tbPmCal.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "PM_DAC_1RADV"
        '
        'tbFmCal
        '
        Me.tbFmCal.Location = New System.Drawing.Point(152, 223)
        Me.tbFmCal.Name = "tbFmCal"
        Me.tbFmCal.ReadOnly = True
        Me.tbFmCal.Size = New System.Drawing.Size(131, 20)
        Me.tbFmCal.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(149, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "FM_INTEGRATOR_T_2PI"
        '
        'tbAmpl
        '
        Me.tbAmpl.Location = New System.Drawing.Point(15, 25)
        Me.tbAmpl.Name = "tbAmpl"
        Me.tbAmpl.Size = New System.Drawing.Size(100, 20)
        Me.tbAmpl.TabIndex = 14
        Me.tbAmpl.Text = "1"
        '
        'tbFreq
        '
        Me.tbFreq.Location = New System.Drawing.Point(121, 25)
        Me.tbFreq.Name = "tbFreq"
        Me.tbFreq.Size = New System.Drawing.Size(100, 20)
        Me.tbFreq.TabIndex = 15
        Me.tbFreq.Text = "10000"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Input Amplitude [V]"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(118, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Input Frequency [Hz]"
        '
        'APSINFMPMCAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 257)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tbFreq)
        Me.Controls.Add(Me.tbAmpl)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbFmCal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbPmCal)
        Me.Controls.Add(Me.lblFgInt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblDevFact)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDac24)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnPM)
        Me.Controls.Add(Me.btnFM)
        Me.Controls.Add(Me.apFmPmDac)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "APSINFMPMCAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "APSINFMPMCAL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents apFmPmDac As apcontrol.apsmall
    Friend WithEvents btnFM As System.Windows.Forms.Button
    Friend WithEvents btnPM As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDac24 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDevFact As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFgInt As System.Windows.Forms.Label
    Friend WithEvents tbPmCal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbFmCal As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbAmpl As System.Windows.Forms.TextBox
    Friend WithEvents tbFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
