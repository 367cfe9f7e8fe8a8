<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OverwriteDialog
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblOverwriteText = New System.Windows.Forms.Label()
        Me.btnOverwrite = New System.Windows.Forms.Button()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.btnOverwriteAll = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblOverwriteText
        '
        Me.lblOverwriteText.BackColor = System.Drawing.Color.Transparent
        Me.lblOverwriteText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverwriteText.ForeColor = System.Drawing.Color.White
        Me.lblOverwriteText.Location = New System.Drawing.Point(12, 12)
        Me.lblOverwriteText.Name = "lblOverwriteText"
        Me.lblOverwriteText.Size = New System.Drawing.Size(476, 90)
        Me.lblOverwriteText.TabIndex = 0
        '
        'btnOverwrite
        '
        Me.btnOverwrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnOverwrite.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnOverwrite.ForeColor = System.Drawing.Color.White
        Me.btnOverwrite.Location = New System.Drawing.Point(12, 110)
        Me.btnOverwrite.Name = "btnOverwrite"
        Me.btnOverwrite.Size = New System.Drawing.Size(110, 25)
        Me.btnOverwrite.TabIndex = 1
        Me.btnOverwrite.Text = "Overwrite"
        Me.btnOverwrite.UseVisualStyleBackColor = False
        '
        'btnSkip
        '
        Me.btnSkip.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnSkip.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnSkip.ForeColor = System.Drawing.Color.White
        Me.btnSkip.Location = New System.Drawing.Point(134, 110)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(110, 25)
        Me.btnSkip.TabIndex = 2
        Me.btnSkip.Text = "Skip"
        Me.btnSkip.UseVisualStyleBackColor = False
        '
        'btnOverwriteAll
        '
        Me.btnOverwriteAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnOverwriteAll.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.btnOverwriteAll.ForeColor = System.Drawing.Color.White
        Me.btnOverwriteAll.Location = New System.Drawing.Point(256, 110)
        Me.btnOverwriteAll.Name = "btnOverwriteAll"
        Me.btnOverwriteAll.Size = New System.Drawing.Size(110, 25)
        Me.btnOverwriteAll.TabIndex = 3
        Me.btnOverwriteAll.Text = "Overwrite All"
        Me.btnOverwriteAll.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(378, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel Batch"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'OverwriteDialog
        '
        Me.AcceptButton = Me.btnOverwrite
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(500, 147)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOverwriteAll)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.btnOverwrite)
        Me.Controls.Add(Me.lblOverwriteText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OverwriteDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Exists"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblOverwriteText As System.Windows.Forms.Label
    Friend WithEvents btnOverwrite As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnOverwriteAll As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
