<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class InteractiveIO
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InteractiveIO))
        Me.gbIO = New System.Windows.Forms.GroupBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.cb_SendAndQuery = New System.Windows.Forms.CheckBox()
        Me.lblCommandLog = New System.Windows.Forms.Label()
        Me.tbAnswer = New System.Windows.Forms.TextBox()
        Me.btnQuery = New System.Windows.Forms.Button()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.tbCommand = New System.Windows.Forms.TextBox()
        Me.lblCommand = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbIO.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbIO
        '
        Me.gbIO.Controls.Add(Me.btnClear)
        Me.gbIO.Controls.Add(Me.cb_SendAndQuery)
        Me.gbIO.Controls.Add(Me.lblCommandLog)
        Me.gbIO.Controls.Add(Me.tbAnswer)
        Me.gbIO.Controls.Add(Me.btnQuery)
        Me.gbIO.Controls.Add(Me.btnRead)
        Me.gbIO.Controls.Add(Me.btnSend)
        Me.gbIO.Controls.Add(Me.tbCommand)
        Me.gbIO.Controls.Add(Me.lblCommand)
        Me.gbIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbIO.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.gbIO.Location = New System.Drawing.Point(12, 12)
        Me.gbIO.Name = "gbIO"
        Me.gbIO.Size = New System.Drawing.Size(461, 418)
        Me.gbIO.TabIndex = 43
        Me.gbIO.TabStop = False
        Me.gbIO.Text = "Send SCPI commands to connected device"
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnClear.Location = New System.Drawing.Point(346, 122)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(95, 23)
        Me.btnClear.TabIndex = 8
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'cb_SendAndQuery
        '
        Me.cb_SendAndQuery.AutoSize = True
        Me.cb_SendAndQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.75!, System.Drawing.FontStyle.Bold)
        Me.cb_SendAndQuery.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cb_SendAndQuery.Location = New System.Drawing.Point(101, 87)
        Me.cb_SendAndQuery.Name = "cb_SendAndQuery"
        Me.cb_SendAndQuery.Size = New System.Drawing.Size(220, 17)
        Me.cb_SendAndQuery.TabIndex = 7
        Me.cb_SendAndQuery.Text = "Auto-Query after Send [Ctrl+Enter]"
        Me.cb_SendAndQuery.UseVisualStyleBackColor = True
        '
        'lblCommandLog
        '
        Me.lblCommandLog.AutoSize = True
        Me.lblCommandLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommandLog.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblCommandLog.Location = New System.Drawing.Point(17, 125)
        Me.lblCommandLog.Name = "lblCommandLog"
        Me.lblCommandLog.Size = New System.Drawing.Size(106, 16)
        Me.lblCommandLog.TabIndex = 6
        Me.lblCommandLog.Text = "Command Log"
        '
        'tbAnswer
        '
        Me.tbAnswer.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbAnswer.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAnswer.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tbAnswer.Location = New System.Drawing.Point(19, 148)
        Me.tbAnswer.Multiline = True
        Me.tbAnswer.Name = "tbAnswer"
        Me.tbAnswer.ReadOnly = True
        Me.tbAnswer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbAnswer.Size = New System.Drawing.Size(422, 252)
        Me.tbAnswer.TabIndex = 5
        '
        'btnQuery
        '
        Me.btnQuery.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnQuery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuery.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnQuery.Location = New System.Drawing.Point(302, 58)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(95, 23)
        Me.btnQuery.TabIndex = 4
        Me.btnQuery.Text = "Query"
        Me.btnQuery.UseVisualStyleBackColor = False
        '
        'btnRead
        '
        Me.btnRead.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRead.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnRead.Location = New System.Drawing.Point(201, 58)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(95, 23)
        Me.btnRead.TabIndex = 3
        Me.btnRead.Text = "Read"
        Me.btnRead.UseVisualStyleBackColor = False
        '
        'btnSend
        '
        Me.btnSend.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnSend.Location = New System.Drawing.Point(100, 58)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(95, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = False
        '
        'tbCommand
        '
        Me.tbCommand.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbCommand.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCommand.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.tbCommand.Location = New System.Drawing.Point(100, 30)
        Me.tbCommand.Name = "tbCommand"
        Me.tbCommand.Size = New System.Drawing.Size(341, 24)
        Me.tbCommand.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbCommand, "Press Enter to send or query" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Press Ctrl+Enter to send followed by a query")
        '
        'lblCommand
        '
        Me.lblCommand.AutoSize = True
        Me.lblCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommand.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblCommand.Location = New System.Drawing.Point(17, 33)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.Size = New System.Drawing.Size(76, 16)
        Me.lblCommand.TabIndex = 0
        Me.lblCommand.Text = "Command"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnOK.Location = New System.Drawing.Point(8, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.806452!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 94.19355!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(393, 438)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(80, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.SystemColors.ControlText
        Me.ToolTip1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'InteractiveIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(488, 479)
        Me.Controls.Add(Me.gbIO)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InteractiveIO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Interactive IO"
        Me.gbIO.ResumeLayout(False)
        Me.gbIO.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbIO As System.Windows.Forms.GroupBox
    Friend WithEvents lblCommandLog As System.Windows.Forms.Label
    Friend WithEvents tbAnswer As System.Windows.Forms.TextBox
    Friend WithEvents btnQuery As System.Windows.Forms.Button
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents tbCommand As System.Windows.Forms.TextBox
    Friend WithEvents lblCommand As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_SendAndQuery As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
