<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEQF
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEQF))
        Me.btnLeftEQF = New System.Windows.Forms.Button()
        Me.btnRightEQF = New System.Windows.Forms.Button()
        Me.lbxFiles = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblCountLabel = New System.Windows.Forms.Label()
        Me.lblCounter = New System.Windows.Forms.Label()
        Me.lblOutputSettings = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxMonoInputTo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbxFilenameModfr = New System.Windows.Forms.ComboBox()
        Me.tbxFilenameModfr = New System.Windows.Forms.TextBox()
        Me.btnBrowseOutputFolder = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.lblOutputFolder = New System.Windows.Forms.Label()
        Me.lblRightEQF = New System.Windows.Forms.Label()
        Me.lblLeftEQF = New System.Windows.Forms.Label()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLeftEQF
        '
        Me.btnLeftEQF.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnLeftEQF.DataBindings.Add(New System.Windows.Forms.Binding("Tag", My.MySettings.Default, "LeftFiltDirectory", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnLeftEQF.ForeColor = System.Drawing.Color.White
        Me.btnLeftEQF.Location = New System.Drawing.Point(37, 110)
        Me.btnLeftEQF.Name = "btnLeftEQF"
        Me.btnLeftEQF.Size = New System.Drawing.Size(120, 25)
        Me.btnLeftEQF.TabIndex = 1
        Me.btnLeftEQF.Tag = My.MySettings.Default.LeftFiltDirectory
        Me.btnLeftEQF.Text = "Select Left EQ Filter"
        Me.ToolTip1.SetToolTip(Me.btnLeftEQF, "Click to Select the EQ Filter for the Left earphone.")
        Me.btnLeftEQF.UseVisualStyleBackColor = False
        '
        'btnRightEQF
        '
        Me.btnRightEQF.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnRightEQF.DataBindings.Add(New System.Windows.Forms.Binding("Tag", My.MySettings.Default, "RightFiltDirectory", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnRightEQF.ForeColor = System.Drawing.Color.White
        Me.btnRightEQF.Location = New System.Drawing.Point(37, 142)
        Me.btnRightEQF.Name = "btnRightEQF"
        Me.btnRightEQF.Size = New System.Drawing.Size(120, 25)
        Me.btnRightEQF.TabIndex = 3
        Me.btnRightEQF.Tag = My.MySettings.Default.RightFiltDirectory
        Me.btnRightEQF.Text = "Select Right EQ Filter"
        Me.ToolTip1.SetToolTip(Me.btnRightEQF, "Click to Select the EQ Filter for the Right earphone.")
        Me.btnRightEQF.UseVisualStyleBackColor = False
        '
        'lbxFiles
        '
        Me.lbxFiles.BackColor = System.Drawing.Color.White
        Me.lbxFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.lbxFiles.FormattingEnabled = True
        Me.lbxFiles.Location = New System.Drawing.Point(118, 207)
        Me.lbxFiles.Name = "lbxFiles"
        Me.lbxFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbxFiles.Size = New System.Drawing.Size(545, 95)
        Me.lbxFiles.TabIndex = 8
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.btnAdd.DataBindings.Add(New System.Windows.Forms.Binding("Tag", My.MySettings.Default, "AddFilesDirectory", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.btnAdd.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(37, 207)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 25)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Tag = My.MySettings.Default.AddFilesDirectory
        Me.btnAdd.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Click to add files to the list. ")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnRemove.ForeColor = System.Drawing.Color.White
        Me.btnRemove.Location = New System.Drawing.Point(37, 238)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 25)
        Me.btnRemove.TabIndex = 6
        Me.btnRemove.Text = "Remove"
        Me.ToolTip1.SetToolTip(Me.btnRemove, "Click to remove selected files from the list.")
        Me.btnRemove.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(37, 269)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 25)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Remove All"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Click to remove all files.")
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'lblCountLabel
        '
        Me.lblCountLabel.AutoSize = True
        Me.lblCountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblCountLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountLabel.ForeColor = System.Drawing.Color.White
        Me.lblCountLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCountLabel.Location = New System.Drawing.Point(607, 309)
        Me.lblCountLabel.Name = "lblCountLabel"
        Me.lblCountLabel.Size = New System.Drawing.Size(38, 14)
        Me.lblCountLabel.TabIndex = 9
        Me.lblCountLabel.Text = "Count:"
        '
        'lblCounter
        '
        Me.lblCounter.AutoSize = True
        Me.lblCounter.BackColor = System.Drawing.Color.Transparent
        Me.lblCounter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter.ForeColor = System.Drawing.Color.White
        Me.lblCounter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCounter.Location = New System.Drawing.Point(644, 309)
        Me.lblCounter.Name = "lblCounter"
        Me.lblCounter.Size = New System.Drawing.Size(31, 14)
        Me.lblCounter.TabIndex = 0
        Me.lblCounter.Text = "        "
        Me.lblCounter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOutputSettings
        '
        Me.lblOutputSettings.AutoSize = True
        Me.lblOutputSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblOutputSettings.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputSettings.ForeColor = System.Drawing.Color.White
        Me.lblOutputSettings.Location = New System.Drawing.Point(33, 314)
        Me.lblOutputSettings.Name = "lblOutputSettings"
        Me.lblOutputSettings.Size = New System.Drawing.Size(154, 22)
        Me.lblOutputSettings.TabIndex = 12
        Me.lblOutputSettings.Text = "Output Settings"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(33, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(159, 22)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Files to Process"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(33, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 22)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "EQ Filters"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(34, 338)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Mono Input To:"
        '
        'cbxMonoInputTo
        '
        Me.cbxMonoInputTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cbxMonoInputTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMonoInputTo.ForeColor = System.Drawing.Color.White
        Me.cbxMonoInputTo.FormattingEnabled = True
        Me.cbxMonoInputTo.Items.AddRange(New Object() {"Left Only", "Right Only", "Left and Right"})
        Me.cbxMonoInputTo.Location = New System.Drawing.Point(37, 357)
        Me.cbxMonoInputTo.Name = "cbxMonoInputTo"
        Me.cbxMonoInputTo.Size = New System.Drawing.Size(120, 21)
        Me.cbxMonoInputTo.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cbxMonoInputTo, "This determines how a one-channel signal will be processed for output. ")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(34, 381)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Filename Modifier:"
        '
        'cbxFilenameModfr
        '
        Me.cbxFilenameModfr.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.cbxFilenameModfr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFilenameModfr.ForeColor = System.Drawing.Color.White
        Me.cbxFilenameModfr.FormattingEnabled = True
        Me.cbxFilenameModfr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxFilenameModfr.Items.AddRange(New Object() {"None", "Prefix", "Suffix"})
        Me.cbxFilenameModfr.Location = New System.Drawing.Point(37, 400)
        Me.cbxFilenameModfr.Name = "cbxFilenameModfr"
        Me.cbxFilenameModfr.Size = New System.Drawing.Size(120, 21)
        Me.cbxFilenameModfr.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cbxFilenameModfr, "Attach a fixed modifier to each output filename.")
        '
        'tbxFilenameModfr
        '
        Me.tbxFilenameModfr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.tbxFilenameModfr.Location = New System.Drawing.Point(164, 401)
        Me.tbxFilenameModfr.Name = "tbxFilenameModfr"
        Me.tbxFilenameModfr.Size = New System.Drawing.Size(100, 20)
        Me.tbxFilenameModfr.TabIndex = 21
        Me.tbxFilenameModfr.TabStop = False
        Me.ToolTip1.SetToolTip(Me.tbxFilenameModfr, "Enter the prefix or suffix here.")
        '
        'btnBrowseOutputFolder
        '
        Me.btnBrowseOutputFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnBrowseOutputFolder.ForeColor = System.Drawing.Color.White
        Me.btnBrowseOutputFolder.Location = New System.Drawing.Point(37, 432)
        Me.btnBrowseOutputFolder.Name = "btnBrowseOutputFolder"
        Me.btnBrowseOutputFolder.Size = New System.Drawing.Size(120, 25)
        Me.btnBrowseOutputFolder.TabIndex = 11
        Me.btnBrowseOutputFolder.Text = "Select Output Folder"
        Me.ToolTip1.SetToolTip(Me.btnBrowseOutputFolder, "Select the folder where all processed output files will be stored. ")
        Me.btnBrowseOutputFolder.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(161, 477)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 14)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Status:"
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.White
        Me.btnStart.Location = New System.Drawing.Point(37, 470)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(120, 36)
        Me.btnStart.TabIndex = 13
        Me.btnStart.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.btnStart, "Click to start processing after all selections and entries have been made.")
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(164, 494)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(499, 12)
        Me.ProgressBar1.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.Tag = ""
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(698, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.BackColor = System.Drawing.Color.Transparent
        Me.AboutToolStripMenuItem1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AboutToolStripMenuItem1.Checked = True
        Me.AboutToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AboutToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AboutToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.HelpToolStripMenuItem.Text = "Instructions"
        '
        'lblOutputFolder
        '
        Me.lblOutputFolder.AutoEllipsis = True
        Me.lblOutputFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblOutputFolder.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "OutputFolder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblOutputFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputFolder.ForeColor = System.Drawing.Color.White
        Me.lblOutputFolder.Location = New System.Drawing.Point(163, 437)
        Me.lblOutputFolder.MinimumSize = New System.Drawing.Size(500, 20)
        Me.lblOutputFolder.Name = "lblOutputFolder"
        Me.lblOutputFolder.Size = New System.Drawing.Size(500, 20)
        Me.lblOutputFolder.TabIndex = 12
        Me.lblOutputFolder.Text = My.MySettings.Default.OutputFolder
        Me.lblOutputFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRightEQF
        '
        Me.lblRightEQF.AutoEllipsis = True
        Me.lblRightEQF.BackColor = System.Drawing.Color.Transparent
        Me.lblRightEQF.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "RightFilt", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblRightEQF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRightEQF.ForeColor = System.Drawing.Color.White
        Me.lblRightEQF.Location = New System.Drawing.Point(163, 148)
        Me.lblRightEQF.MinimumSize = New System.Drawing.Size(500, 20)
        Me.lblRightEQF.Name = "lblRightEQF"
        Me.lblRightEQF.Size = New System.Drawing.Size(500, 20)
        Me.lblRightEQF.TabIndex = 4
        Me.lblRightEQF.Text = My.MySettings.Default.RightFilt
        Me.lblRightEQF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLeftEQF
        '
        Me.lblLeftEQF.AutoEllipsis = True
        Me.lblLeftEQF.BackColor = System.Drawing.Color.Transparent
        Me.lblLeftEQF.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LeftFilter", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblLeftEQF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeftEQF.ForeColor = System.Drawing.Color.White
        Me.lblLeftEQF.Location = New System.Drawing.Point(163, 116)
        Me.lblLeftEQF.MinimumSize = New System.Drawing.Size(500, 20)
        Me.lblLeftEQF.Name = "lblLeftEQF"
        Me.lblLeftEQF.Size = New System.Drawing.Size(500, 20)
        Me.lblLeftEQF.TabIndex = 2
        Me.lblLeftEQF.Text = My.MySettings.Default.LeftFilter
        Me.lblLeftEQF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'frmEQF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.EQ_Filter_Background_7_2012
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(698, 529)
        Me.Controls.Add(Me.lblOutputFolder)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnBrowseOutputFolder)
        Me.Controls.Add(Me.tbxFilenameModfr)
        Me.Controls.Add(Me.cbxFilenameModfr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbxMonoInputTo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblRightEQF)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblOutputSettings)
        Me.Controls.Add(Me.lblCounter)
        Me.Controls.Add(Me.lblCountLabel)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lbxFiles)
        Me.Controls.Add(Me.btnRightEQF)
        Me.Controls.Add(Me.lblLeftEQF)
        Me.Controls.Add(Me.btnLeftEQF)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmEQF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EQ Filtering"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnLeftEQF As System.Windows.Forms.Button
    Friend WithEvents lblLeftEQF As System.Windows.Forms.Label
    Friend WithEvents btnRightEQF As System.Windows.Forms.Button
    Friend WithEvents lbxFiles As System.Windows.Forms.ListBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblCountLabel As System.Windows.Forms.Label
    Friend WithEvents lblCounter As System.Windows.Forms.Label
    Friend WithEvents lblOutputSettings As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRightEQF As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxMonoInputTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbxFilenameModfr As System.Windows.Forms.ComboBox
    Friend WithEvents tbxFilenameModfr As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseOutputFolder As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblOutputFolder As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher

End Class
