<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnIndex = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnAbout = New System.Windows.Forms.ToolStripButton
        Me.TSbtnDisplay = New System.Windows.Forms.ToolStripButton
        Me.TSbtnLegend = New System.Windows.Forms.ToolStripButton
        Me.TSbtnSettings = New System.Windows.Forms.ToolStripButton
        Me.SC1 = New System.Windows.Forms.SplitContainer
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.DGrid1 = New System.Windows.Forms.DataGridView
        Me.FullPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblFilesShown = New System.Windows.Forms.Label
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.txtFilesShown = New System.Windows.Forms.TextBox
        Me.rbShowLimited = New System.Windows.Forms.RadioButton
        Me.rbShowAllFiles = New System.Windows.Forms.RadioButton
        Me.cmsFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsFilesOpenFile = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFilesFileInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFilesShowHidePath = New System.Windows.Forms.ToolStripMenuItem
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.txtSearch = New System.Windows.Forms.ComboBox
        Me.tmrSearch = New System.Windows.Forms.Timer(Me.components)
        Me.NI1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnubtnRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.mnubtnExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrLoadData = New System.Windows.Forms.Timer(Me.components)
        Me.TT1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrSaveHistory = New System.Windows.Forms.Timer(Me.components)
        Me.TS1.SuspendLayout()
        Me.SC1.Panel1.SuspendLayout()
        Me.SC1.Panel2.SuspendLayout()
        Me.SC1.SuspendLayout()
        Me.GB1.SuspendLayout()
        CType(Me.DGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB2.SuspendLayout()
        Me.cmsFiles.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.mnuTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnIndex, Me.ToolStripSeparator4, Me.TSbtnDisplay, Me.ToolStripSeparator5, Me.TSbtnLegend, Me.ToolStripSeparator6, Me.TSbtnAbout, Me.TSbtnSettings})
        Me.TS1.Location = New System.Drawing.Point(0, 327)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(475, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 4
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnIndex
        '
        Me.TSbtnIndex.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnIndex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnIndex.Image = CType(resources.GetObject("TSbtnIndex.Image"), System.Drawing.Image)
        Me.TSbtnIndex.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnIndex.Name = "TSbtnIndex"
        Me.TSbtnIndex.Size = New System.Drawing.Size(86, 37)
        Me.TSbtnIndex.Text = "Index files"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(127, 6)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnAbout
        '
        Me.TSbtnAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnAbout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnAbout.Name = "TSbtnAbout"
        Me.TSbtnAbout.Size = New System.Drawing.Size(45, 37)
        Me.TSbtnAbout.Text = "About"
        '
        'TSbtnDisplay
        '
        Me.TSbtnDisplay.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnDisplay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnDisplay.Image = CType(resources.GetObject("TSbtnDisplay.Image"), System.Drawing.Image)
        Me.TSbtnDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnDisplay.Name = "TSbtnDisplay"
        Me.TSbtnDisplay.Size = New System.Drawing.Size(68, 37)
        Me.TSbtnDisplay.Text = "Display"
        '
        'TSbtnLegend
        '
        Me.TSbtnLegend.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnLegend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnLegend.Image = CType(resources.GetObject("TSbtnLegend.Image"), System.Drawing.Image)
        Me.TSbtnLegend.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnLegend.Name = "TSbtnLegend"
        Me.TSbtnLegend.Size = New System.Drawing.Size(68, 37)
        Me.TSbtnLegend.Text = "Legend"
        '
        'TSbtnSettings
        '
        Me.TSbtnSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnSettings.Image = CType(resources.GetObject("TSbtnSettings.Image"), System.Drawing.Image)
        Me.TSbtnSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnSettings.Name = "TSbtnSettings"
        Me.TSbtnSettings.Size = New System.Drawing.Size(74, 37)
        Me.TSbtnSettings.Text = "Settings"
        Me.TSbtnSettings.ToolTipText = "CTRL + S" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the changes made to Notes, Description, User" & _
            " and Pass"
        '
        'SC1
        '
        Me.SC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SC1.IsSplitterFixed = True
        Me.SC1.Location = New System.Drawing.Point(0, 39)
        Me.SC1.Name = "SC1"
        Me.SC1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SC1.Panel1
        '
        Me.SC1.Panel1.Controls.Add(Me.GB1)
        '
        'SC1.Panel2
        '
        Me.SC1.Panel2.Controls.Add(Me.GB2)
        Me.SC1.Panel2MinSize = 0
        Me.SC1.Size = New System.Drawing.Size(475, 288)
        Me.SC1.SplitterDistance = 210
        Me.SC1.TabIndex = 103
        Me.SC1.TabStop = False
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.DGrid1)
        Me.GB1.Controls.Add(Me.lblFilesShown)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(475, 210)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "List of files"
        '
        'DGrid1
        '
        Me.DGrid1.AllowUserToAddRows = False
        Me.DGrid1.AllowUserToDeleteRows = False
        Me.DGrid1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DGrid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGrid1.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FullPath, Me.Filename, Me.Type})
        Me.DGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGrid1.EnableHeadersVisualStyles = False
        Me.DGrid1.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid1.Location = New System.Drawing.Point(3, 16)
        Me.DGrid1.Name = "DGrid1"
        Me.DGrid1.ReadOnly = True
        Me.DGrid1.RowHeadersVisible = False
        Me.DGrid1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid1.RowTemplate.DefaultCellStyle.Format = "#0.00"
        Me.DGrid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Info
        Me.DGrid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGrid1.Size = New System.Drawing.Size(469, 178)
        Me.DGrid1.TabIndex = 2
        Me.DGrid1.TabStop = False
        '
        'FullPath
        '
        Me.FullPath.FillWeight = 169.5432!
        Me.FullPath.HeaderText = "Full path"
        Me.FullPath.Name = "FullPath"
        Me.FullPath.ReadOnly = True
        Me.FullPath.Visible = False
        '
        'Filename
        '
        Me.Filename.FillWeight = 30.0!
        Me.Filename.HeaderText = "Filename"
        Me.Filename.Name = "Filename"
        Me.Filename.ReadOnly = True
        '
        'Type
        '
        Me.Type.FillWeight = 30.0!
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        '
        'lblFilesShown
        '
        Me.lblFilesShown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFilesShown.Location = New System.Drawing.Point(3, 194)
        Me.lblFilesShown.Name = "lblFilesShown"
        Me.lblFilesShown.Size = New System.Drawing.Size(469, 13)
        Me.lblFilesShown.TabIndex = 3
        Me.lblFilesShown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.txtFilesShown)
        Me.GB2.Controls.Add(Me.rbShowLimited)
        Me.GB2.Controls.Add(Me.rbShowAllFiles)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB2.Location = New System.Drawing.Point(0, 0)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(475, 74)
        Me.GB2.TabIndex = 0
        Me.GB2.TabStop = False
        Me.GB2.Text = "Display options"
        '
        'txtFilesShown
        '
        Me.txtFilesShown.Location = New System.Drawing.Point(130, 39)
        Me.txtFilesShown.Name = "txtFilesShown"
        Me.txtFilesShown.Size = New System.Drawing.Size(64, 20)
        Me.txtFilesShown.TabIndex = 2
        Me.txtFilesShown.Text = "100"
        Me.txtFilesShown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbShowLimited
        '
        Me.rbShowLimited.AutoSize = True
        Me.rbShowLimited.Checked = True
        Me.rbShowLimited.Location = New System.Drawing.Point(12, 42)
        Me.rbShowLimited.Name = "rbShowLimited"
        Me.rbShowLimited.Size = New System.Drawing.Size(112, 17)
        Me.rbShowLimited.TabIndex = 1
        Me.rbShowLimited.TabStop = True
        Me.rbShowLimited.Text = "Show only first:"
        Me.rbShowLimited.UseVisualStyleBackColor = True
        '
        'rbShowAllFiles
        '
        Me.rbShowAllFiles.AutoSize = True
        Me.rbShowAllFiles.Location = New System.Drawing.Point(12, 19)
        Me.rbShowAllFiles.Name = "rbShowAllFiles"
        Me.rbShowAllFiles.Size = New System.Drawing.Size(291, 17)
        Me.rbShowAllFiles.TabIndex = 0
        Me.rbShowAllFiles.Text = "Show all files (not recommended for many files)"
        Me.rbShowAllFiles.UseVisualStyleBackColor = True
        '
        'cmsFiles
        '
        Me.cmsFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsFilesOpenFile, Me.cmsFilesFileInfo, Me.ToolStripSeparator2, Me.cmsFilesShowHidePath})
        Me.cmsFiles.Name = "cmsFiles"
        Me.cmsFiles.Size = New System.Drawing.Size(176, 76)
        '
        'cmsFilesOpenFile
        '
        Me.cmsFilesOpenFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFilesOpenFile.Image = CType(resources.GetObject("cmsFilesOpenFile.Image"), System.Drawing.Image)
        Me.cmsFilesOpenFile.Name = "cmsFilesOpenFile"
        Me.cmsFilesOpenFile.Size = New System.Drawing.Size(175, 22)
        Me.cmsFilesOpenFile.Text = "Open file"
        Me.cmsFilesOpenFile.ToolTipText = "Opens file with default application for that type of file"
        '
        'cmsFilesFileInfo
        '
        Me.cmsFilesFileInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFilesFileInfo.Image = CType(resources.GetObject("cmsFilesFileInfo.Image"), System.Drawing.Image)
        Me.cmsFilesFileInfo.Name = "cmsFilesFileInfo"
        Me.cmsFilesFileInfo.Size = New System.Drawing.Size(175, 22)
        Me.cmsFilesFileInfo.Text = "File info"
        '
        'cmsFilesShowHidePath
        '
        Me.cmsFilesShowHidePath.CheckOnClick = True
        Me.cmsFilesShowHidePath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFilesShowHidePath.Image = CType(resources.GetObject("cmsFilesShowHidePath.Image"), System.Drawing.Image)
        Me.cmsFilesShowHidePath.Name = "cmsFilesShowHidePath"
        Me.cmsFilesShowHidePath.Size = New System.Drawing.Size(175, 22)
        Me.cmsFilesShowHidePath.Text = "Show/Hide path"
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.txtSearch)
        Me.GB3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB3.Location = New System.Drawing.Point(0, 0)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(475, 39)
        Me.GB3.TabIndex = 104
        Me.GB3.TabStop = False
        Me.GB3.Text = "Search - enter text to search"
        '
        'txtSearch
        '
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.FormattingEnabled = True
        Me.txtSearch.Location = New System.Drawing.Point(3, 16)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(469, 21)
        Me.txtSearch.TabIndex = 13
        '
        'tmrSearch
        '
        Me.tmrSearch.Interval = 200
        '
        'NI1
        '
        Me.NI1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NI1.ContextMenuStrip = Me.mnuTray
        Me.NI1.Text = "SimpleIndexing"
        Me.NI1.Visible = True
        '
        'mnuTray
        '
        Me.mnuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnubtnRestore, Me.ToolStripSeparator3, Me.mnubtnExit})
        Me.mnuTray.Name = "mnuTray"
        Me.mnuTray.Size = New System.Drawing.Size(131, 54)
        '
        'mnubtnRestore
        '
        Me.mnubtnRestore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnubtnRestore.Image = CType(resources.GetObject("mnubtnRestore.Image"), System.Drawing.Image)
        Me.mnubtnRestore.Name = "mnubtnRestore"
        Me.mnubtnRestore.Size = New System.Drawing.Size(130, 22)
        Me.mnubtnRestore.Text = "Restore"
        '
        'mnubtnExit
        '
        Me.mnubtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnubtnExit.Image = CType(resources.GetObject("mnubtnExit.Image"), System.Drawing.Image)
        Me.mnubtnExit.Name = "mnubtnExit"
        Me.mnubtnExit.Size = New System.Drawing.Size(130, 22)
        Me.mnubtnExit.Text = "Exit"
        '
        'TT1
        '
        Me.TT1.IsBalloon = True
        Me.TT1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TT1.ToolTipTitle = "SimpleIndexing"
        '
        'tmrSaveHistory
        '
        Me.tmrSaveHistory.Interval = 2000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(475, 367)
        Me.Controls.Add(Me.SC1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GB3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SimpleIndexing"
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.SC1.Panel1.ResumeLayout(False)
        Me.SC1.Panel2.ResumeLayout(False)
        Me.SC1.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        CType(Me.DGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.cmsFiles.ResumeLayout(False)
        Me.GB3.ResumeLayout(False)
        Me.mnuTray.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnIndex As System.Windows.Forms.ToolStripButton
    Friend WithEvents SC1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmsFiles As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsFilesOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsFilesShowHidePath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFilesFileInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents tmrSearch As System.Windows.Forms.Timer
    Friend WithEvents NI1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnubtnRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnubtnExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFilesShown As System.Windows.Forms.Label
    Friend WithEvents tmrLoadData As System.Windows.Forms.Timer
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbShowLimited As System.Windows.Forms.RadioButton
    Friend WithEvents rbShowAllFiles As System.Windows.Forms.RadioButton
    Friend WithEvents txtFilesShown As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSbtnSettings As System.Windows.Forms.ToolStripButton
    Private WithEvents DGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents TSbtnDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSbtnLegend As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TT1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtSearch As System.Windows.Forms.ComboBox
    Friend WithEvents tmrSaveHistory As System.Windows.Forms.Timer

End Class
