<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fcpListEditor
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gb_main = New System.Windows.Forms.GroupBox()
        Me.btnUploadFCPList = New System.Windows.Forms.Button()
        Me.listEditor = New System.Windows.Forms.DataGridView()
        Me.Freq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnListSave = New System.Windows.Forms.Button()
        Me.btnListOpen = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.gb_main.SuspendLayout()
        CType(Me.listEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb_main
        '
        Me.gb_main.Controls.Add(Me.btnUploadFCPList)
        Me.gb_main.Controls.Add(Me.listEditor)
        Me.gb_main.Controls.Add(Me.btnListSave)
        Me.gb_main.Controls.Add(Me.btnListOpen)
        Me.gb_main.Location = New System.Drawing.Point(12, 12)
        Me.gb_main.Name = "gb_main"
        Me.gb_main.Size = New System.Drawing.Size(374, 529)
        Me.gb_main.TabIndex = 17
        Me.gb_main.TabStop = False
        Me.gb_main.Text = "Frequency List Editor"
        '
        'btnUploadFCPList
        '
        Me.btnUploadFCPList.Location = New System.Drawing.Point(259, 500)
        Me.btnUploadFCPList.Name = "btnUploadFCPList"
        Me.btnUploadFCPList.Size = New System.Drawing.Size(109, 23)
        Me.btnUploadFCPList.TabIndex = 7
        Me.btnUploadFCPList.Text = "Synchronised"
        Me.btnUploadFCPList.UseVisualStyleBackColor = True
        '
        'listEditor
        '
        Me.listEditor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = """0"""
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.listEditor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.listEditor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.listEditor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Freq})
        Me.listEditor.Location = New System.Drawing.Point(6, 19)
        Me.listEditor.Name = "listEditor"
        Me.listEditor.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.listEditor.RowHeadersWidth = 60
        Me.listEditor.RowTemplate.Height = 18
        Me.listEditor.Size = New System.Drawing.Size(362, 475)
        Me.listEditor.TabIndex = 4
        '
        'Freq
        '
        Me.Freq.HeaderText = "Frequency [Hz]"
        Me.Freq.Name = "Freq"
        Me.Freq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Freq.Width = 300
        '
        'btnListSave
        '
        Me.btnListSave.Location = New System.Drawing.Point(121, 500)
        Me.btnListSave.Name = "btnListSave"
        Me.btnListSave.Size = New System.Drawing.Size(109, 23)
        Me.btnListSave.TabIndex = 5
        Me.btnListSave.Text = "Save list file (*.csv)"
        Me.btnListSave.UseVisualStyleBackColor = True
        '
        'btnListOpen
        '
        Me.btnListOpen.Location = New System.Drawing.Point(6, 500)
        Me.btnListOpen.Name = "btnListOpen"
        Me.btnListOpen.Size = New System.Drawing.Size(109, 23)
        Me.btnListOpen.TabIndex = 6
        Me.btnListOpen.Text = "Open list file (*.csv)"
        Me.btnListOpen.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'fcpListEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 554)
        Me.Controls.Add(Me.gb_main)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(416, 593)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(416, 593)
        Me.Name = "fcpListEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FCP List Editor"
        Me.gb_main.ResumeLayout(False)
        CType(Me.listEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb_main As System.Windows.Forms.GroupBox
    Friend WithEvents listEditor As System.Windows.Forms.DataGridView
    Friend WithEvents btnListSave As System.Windows.Forms.Button
    Friend WithEvents btnListOpen As System.Windows.Forms.Button
    Friend WithEvents Freq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnUploadFCPList As System.Windows.Forms.Button
End Class
