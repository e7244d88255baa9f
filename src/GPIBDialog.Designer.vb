<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GPIBDialog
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
    Me.AdressLabel = New System.Windows.Forms.Label
    Me.TextBox1 = New System.Windows.Forms.TextBox
    Me.btnGPIBDiscard = New System.Windows.Forms.Button
    Me.btnGPIBSave = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'AdressLabel
    '
    Me.AdressLabel.AutoSize = True
    Me.AdressLabel.Location = New System.Drawing.Point(12, 39)
    Me.AdressLabel.Name = "AdressLabel"
    Me.AdressLabel.Size = New System.Drawing.Size(67, 13)
    Me.AdressLabel.TabIndex = 0
    Me.AdressLabel.Text = "GPIB Adress"
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(93, 36)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(108, 20)
    Me.TextBox1.TabIndex = 1
    '
    'btnGPIBDiscard
    '
    Me.btnGPIBDiscard.Location = New System.Drawing.Point(128, 200)
    Me.btnGPIBDiscard.Name = "btnGPIBDiscard"
    Me.btnGPIBDiscard.Size = New System.Drawing.Size(73, 25)
    Me.btnGPIBDiscard.TabIndex = 2
    Me.btnGPIBDiscard.Text = "cancel"
    Me.btnGPIBDiscard.UseVisualStyleBackColor = True
    '
    'btnGPIBSave
    '
    Me.btnGPIBSave.Location = New System.Drawing.Point(18, 200)
    Me.btnGPIBSave.Name = "btnGPIBSave"
    Me.btnGPIBSave.Size = New System.Drawing.Size(73, 25)
    Me.btnGPIBSave.TabIndex = 3
    Me.btnGPIBSave.Text = "Save"
    Me.btnGPIBSave.UseVisualStyleBackColor = True
    '
    'GPIBDialog
    '
    Me.AcceptButton = Me.btnGPIBSave
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(217, 236)
    Me.ControlBox = False
    Me.Controls.Add(Me.btnGPIBSave)
    Me.Controls.Add(Me.btnGPIBDiscard)
    Me.Controls.Add(Me.TextBox1)
    Me.Controls.Add(Me.AdressLabel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Name = "GPIBDialog"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "GPIB Address"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
    Friend WithEvents AdressLabel As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnGPIBDiscard As System.Windows.Forms.Button
    Friend WithEvents btnGPIBSave As System.Windows.Forms.Button
End Class
