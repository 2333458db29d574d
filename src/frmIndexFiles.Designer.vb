<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndexFiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIndexFiles))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmsFolders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsFoldersAddFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsFoldersRemoveFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnIndex = New System.Windows.Forms.ToolStripButton
        Me.TSbtnExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnCancelIndexing = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnSaveChanges = New System.Windows.Forms.ToolStripButton
        Me.SC1 = New System.Windows.Forms.SplitContainer
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.DGrid1 = New System.Windows.Forms.DataGridView
        Me.FullPath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cbSubfolders = New System.Windows.Forms.CheckBox
        Me.btnAddPath = New System.Windows.Forms.Button
        Me.lblWarningFolder = New System.Windows.Forms.Label
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.DGrid2 = New System.Windows.Forms.DataGridView
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filter = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAddFilter = New System.Windows.Forms.Button
        Me.lblWarningFilter = New System.Windows.Forms.Label
        Me.cmsFilters = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsFiltersAddFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsFiltersRemoveFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.SC2 = New System.Windows.Forms.SplitContainer
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblFilesIndexed = New System.Windows.Forms.Label
        Me.PB1 = New System.Windows.Forms.ProgressBar
        Me.cmsFolders.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SC1.Panel1.SuspendLayout()
        Me.SC1.Panel2.SuspendLayout()
        Me.SC1.SuspendLayout()
        Me.GB1.SuspendLayout()
        CType(Me.DGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB2.SuspendLayout()
        CType(Me.DGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFilters.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.SC2.Panel1.SuspendLayout()
        Me.SC2.Panel2.SuspendLayout()
        Me.SC2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsFolders
        '
        Me.cmsFolders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsFoldersAddFolder, Me.ToolStripMenuItem1, Me.cmsFoldersRemoveFolder})
        Me.cmsFolders.Name = "cmsFolders"
        Me.cmsFolders.Size = New System.Drawing.Size(169, 54)
        '
        'cmsFoldersAddFolder
        '
        Me.cmsFoldersAddFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFoldersAddFolder.Image = CType(resources.GetObject("cmsFoldersAddFolder.Image"), System.Drawing.Image)
        Me.cmsFoldersAddFolder.Name = "cmsFoldersAddFolder"
        Me.cmsFoldersAddFolder.Size = New System.Drawing.Size(168, 22)
        Me.cmsFoldersAddFolder.Text = "Add folder"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(165, 6)
        '
        'cmsFoldersRemoveFolder
        '
        Me.cmsFoldersRemoveFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFoldersRemoveFolder.Image = CType(resources.GetObject("cmsFoldersRemoveFolder.Image"), System.Drawing.Image)
        Me.cmsFoldersRemoveFolder.Name = "cmsFoldersRemoveFolder"
        Me.cmsFoldersRemoveFolder.Size = New System.Drawing.Size(168, 22)
        Me.cmsFoldersRemoveFolder.Text = "Remove folder"
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnIndex, Me.TSbtnExit, Me.ToolStripSeparator1, Me.TSbtnCancelIndexing, Me.ToolStripSeparator4, Me.TSbtnSaveChanges})
        Me.TS1.Location = New System.Drawing.Point(0, 391)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(477, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 5
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnIndex
        '
        Me.TSbtnIndex.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnIndex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnIndex.Image = CType(resources.GetObject("TSbtnIndex.Image"), System.Drawing.Image)
        Me.TSbtnIndex.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnIndex.Name = "TSbtnIndex"
        Me.TSbtnIndex.Size = New System.Drawing.Size(107, 37)
        Me.TSbtnIndex.Text = "Start indexing"
        '
        'TSbtnExit
        '
        Me.TSbtnExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnExit.Image = CType(resources.GetObject("TSbtnExit.Image"), System.Drawing.Image)
        Me.TSbtnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnExit.Name = "TSbtnExit"
        Me.TSbtnExit.Size = New System.Drawing.Size(57, 37)
        Me.TSbtnExit.Text = "Close"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnCancelIndexing
        '
        Me.TSbtnCancelIndexing.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnCancelIndexing.Enabled = False
        Me.TSbtnCancelIndexing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnCancelIndexing.Image = CType(resources.GetObject("TSbtnCancelIndexing.Image"), System.Drawing.Image)
        Me.TSbtnCancelIndexing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnCancelIndexing.Name = "TSbtnCancelIndexing"
        Me.TSbtnCancelIndexing.Size = New System.Drawing.Size(64, 37)
        Me.TSbtnCancelIndexing.Text = "Cancel"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnSaveChanges
        '
        Me.TSbtnSaveChanges.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnSaveChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnSaveChanges.Image = CType(resources.GetObject("TSbtnSaveChanges.Image"), System.Drawing.Image)
        Me.TSbtnSaveChanges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnSaveChanges.Name = "TSbtnSaveChanges"
        Me.TSbtnSaveChanges.Size = New System.Drawing.Size(105, 37)
        Me.TSbtnSaveChanges.Text = "&Save changes"
        Me.TSbtnSaveChanges.ToolTipText = "CTRL + S"
        '
        'SC1
        '
        Me.SC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SC1.Location = New System.Drawing.Point(0, 62)
        Me.SC1.Name = "SC1"
        '
        'SC1.Panel1
        '
        Me.SC1.Panel1.Controls.Add(Me.GB1)
        '
        'SC1.Panel2
        '
        Me.SC1.Panel2.Controls.Add(Me.GB2)
        Me.SC1.Panel2MinSize = 0
        Me.SC1.Size = New System.Drawing.Size(477, 329)
        Me.SC1.SplitterDistance = 235
        Me.SC1.TabIndex = 104
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.DGrid1)
        Me.GB1.Controls.Add(Me.cbSubfolders)
        Me.GB1.Controls.Add(Me.btnAddPath)
        Me.GB1.Controls.Add(Me.lblWarningFolder)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(235, 329)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "Folders to index"
        '
        'DGrid1
        '
        Me.DGrid1.AllowUserToAddRows = False
        Me.DGrid1.AllowUserToDeleteRows = False
        Me.DGrid1.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DGrid1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGrid1.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.DGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FullPath})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGrid1.EnableHeadersVisualStyles = False
        Me.DGrid1.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid1.Location = New System.Drawing.Point(3, 50)
        Me.DGrid1.MultiSelect = False
        Me.DGrid1.Name = "DGrid1"
        Me.DGrid1.RowHeadersVisible = False
        Me.DGrid1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid1.RowTemplate.DefaultCellStyle.Format = "#0.00"
        Me.DGrid1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.DGrid1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGrid1.Size = New System.Drawing.Size(229, 236)
        Me.DGrid1.TabIndex = 2
        '
        'FullPath
        '
        Me.FullPath.FillWeight = 169.5432!
        Me.FullPath.HeaderText = "Full path"
        Me.FullPath.Name = "FullPath"
        Me.FullPath.ReadOnly = True
        '
        'cbSubfolders
        '
        Me.cbSubfolders.Checked = True
        Me.cbSubfolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSubfolders.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cbSubfolders.Location = New System.Drawing.Point(3, 286)
        Me.cbSubfolders.Name = "cbSubfolders"
        Me.cbSubfolders.Size = New System.Drawing.Size(229, 17)
        Me.cbSubfolders.TabIndex = 5
        Me.cbSubfolders.Text = "Also search subfolders"
        Me.cbSubfolders.UseVisualStyleBackColor = True
        '
        'btnAddPath
        '
        Me.btnAddPath.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btnAddPath.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddPath.FlatAppearance.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnAddPath.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAddPath.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Info
        Me.btnAddPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAddPath.ForeColor = System.Drawing.Color.Red
        Me.btnAddPath.Location = New System.Drawing.Point(3, 303)
        Me.btnAddPath.Name = "btnAddPath"
        Me.btnAddPath.Size = New System.Drawing.Size(229, 23)
        Me.btnAddPath.TabIndex = 3
        Me.btnAddPath.Text = "Select (add) folder"
        Me.btnAddPath.UseVisualStyleBackColor = False
        '
        'lblWarningFolder
        '
        Me.lblWarningFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWarningFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWarningFolder.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWarningFolder.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWarningFolder.Location = New System.Drawing.Point(3, 16)
        Me.lblWarningFolder.Name = "lblWarningFolder"
        Me.lblWarningFolder.Size = New System.Drawing.Size(229, 34)
        Me.lblWarningFolder.TabIndex = 4
        Me.lblWarningFolder.Text = "No folders selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select folders to index"
        Me.lblWarningFolder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarningFolder.Visible = False
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.DGrid2)
        Me.GB2.Controls.Add(Me.btnAddFilter)
        Me.GB2.Controls.Add(Me.lblWarningFilter)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB2.Location = New System.Drawing.Point(0, 0)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(238, 329)
        Me.GB2.TabIndex = 1
        Me.GB2.TabStop = False
        Me.GB2.Text = "Filters"
        '
        'DGrid2
        '
        Me.DGrid2.AllowUserToAddRows = False
        Me.DGrid2.AllowUserToDeleteRows = False
        Me.DGrid2.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.DGrid2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGrid2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGrid2.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGrid2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.DGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Description, Me.Filter})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGrid2.EnableHeadersVisualStyles = False
        Me.DGrid2.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGrid2.Location = New System.Drawing.Point(3, 50)
        Me.DGrid2.MultiSelect = False
        Me.DGrid2.Name = "DGrid2"
        Me.DGrid2.RowHeadersVisible = False
        Me.DGrid2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGrid2.RowTemplate.DefaultCellStyle.Format = "#0.00"
        Me.DGrid2.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.DGrid2.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.DGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGrid2.Size = New System.Drawing.Size(232, 253)
        Me.DGrid2.TabIndex = 2
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        '
        'Filter
        '
        Me.Filter.FillWeight = 50.0!
        Me.Filter.HeaderText = "Filter"
        Me.Filter.Name = "Filter"
        '
        'btnAddFilter
        '
        Me.btnAddFilter.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btnAddFilter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddFilter.FlatAppearance.BorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnAddFilter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAddFilter.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Info
        Me.btnAddFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnAddFilter.ForeColor = System.Drawing.Color.Red
        Me.btnAddFilter.Location = New System.Drawing.Point(3, 303)
        Me.btnAddFilter.Name = "btnAddFilter"
        Me.btnAddFilter.Size = New System.Drawing.Size(232, 23)
        Me.btnAddFilter.TabIndex = 4
        Me.btnAddFilter.Text = "Create filter"
        Me.btnAddFilter.UseVisualStyleBackColor = False
        '
        'lblWarningFilter
        '
        Me.lblWarningFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblWarningFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWarningFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblWarningFilter.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWarningFilter.Location = New System.Drawing.Point(3, 16)
        Me.lblWarningFilter.Name = "lblWarningFilter"
        Me.lblWarningFilter.Size = New System.Drawing.Size(232, 34)
        Me.lblWarningFilter.TabIndex = 5
        Me.lblWarningFilter.Text = "No filters created" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Create filter"
        Me.lblWarningFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWarningFilter.Visible = False
        '
        'cmsFilters
        '
        Me.cmsFilters.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsFiltersAddFilter, Me.ToolStripSeparator2, Me.cmsFiltersRemoveFilter})
        Me.cmsFilters.Name = "cmsFilters"
        Me.cmsFilters.Size = New System.Drawing.Size(163, 54)
        '
        'cmsFiltersAddFilter
        '
        Me.cmsFiltersAddFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFiltersAddFilter.Image = CType(resources.GetObject("cmsFiltersAddFilter.Image"), System.Drawing.Image)
        Me.cmsFiltersAddFilter.Name = "cmsFiltersAddFilter"
        Me.cmsFiltersAddFilter.Size = New System.Drawing.Size(162, 22)
        Me.cmsFiltersAddFilter.Text = "Add filter"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'cmsFiltersRemoveFilter
        '
        Me.cmsFiltersRemoveFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmsFiltersRemoveFilter.Image = CType(resources.GetObject("cmsFiltersRemoveFilter.Image"), System.Drawing.Image)
        Me.cmsFiltersRemoveFilter.Name = "cmsFiltersRemoveFilter"
        Me.cmsFiltersRemoveFilter.Size = New System.Drawing.Size(162, 22)
        Me.cmsFiltersRemoveFilter.Text = "Remove filter"
        '
        'FBD1
        '
        Me.FBD1.Description = "Select folder you want to add to indexing list"
        Me.FBD1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FBD1.ShowNewFolderButton = False
        '
        'Timer1
        '
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.SC2)
        Me.GB3.Controls.Add(Me.PB1)
        Me.GB3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB3.Location = New System.Drawing.Point(0, 0)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(477, 62)
        Me.GB3.TabIndex = 105
        Me.GB3.TabStop = False
        Me.GB3.Text = "Indexing progress"
        '
        'SC2
        '
        Me.SC2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SC2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SC2.IsSplitterFixed = True
        Me.SC2.Location = New System.Drawing.Point(3, 33)
        Me.SC2.Name = "SC2"
        '
        'SC2.Panel1
        '
        Me.SC2.Panel1.Controls.Add(Me.lblStatus)
        '
        'SC2.Panel2
        '
        Me.SC2.Panel2.Controls.Add(Me.lblFilesIndexed)
        Me.SC2.Size = New System.Drawing.Size(471, 22)
        Me.SC2.SplitterDistance = 217
        Me.SC2.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(0, 4)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(217, 18)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Status: waiting"
        '
        'lblFilesIndexed
        '
        Me.lblFilesIndexed.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lblFilesIndexed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFilesIndexed.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFilesIndexed.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFilesIndexed.Location = New System.Drawing.Point(0, 4)
        Me.lblFilesIndexed.Name = "lblFilesIndexed"
        Me.lblFilesIndexed.Size = New System.Drawing.Size(250, 18)
        Me.lblFilesIndexed.TabIndex = 1
        Me.lblFilesIndexed.Text = "Files indexed: 0"
        '
        'PB1
        '
        Me.PB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PB1.Location = New System.Drawing.Point(3, 16)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(471, 17)
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.TabIndex = 1
        '
        'frmIndexFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(477, 431)
        Me.Controls.Add(Me.SC1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GB3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmIndexFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Indexing files | Options"
        Me.cmsFolders.ResumeLayout(False)
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.SC1.Panel1.ResumeLayout(False)
        Me.SC1.Panel2.ResumeLayout(False)
        Me.SC1.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        CType(Me.DGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB2.ResumeLayout(False)
        CType(Me.DGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFilters.ResumeLayout(False)
        Me.GB3.ResumeLayout(False)
        Me.SC2.Panel1.ResumeLayout(False)
        Me.SC2.Panel2.ResumeLayout(False)
        Me.SC2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmsFolders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsFoldersAddFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsFoldersRemoveFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnIndex As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSbtnSaveChanges As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SC1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents DGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmsFilters As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsFiltersAddFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsFiltersRemoveFilter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FullPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents SC2 As System.Windows.Forms.SplitContainer
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblFilesIndexed As System.Windows.Forms.Label
    Friend WithEvents TSbtnCancelIndexing As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAddPath As System.Windows.Forms.Button
    Friend WithEvents btnAddFilter As System.Windows.Forms.Button
    Friend WithEvents lblWarningFolder As System.Windows.Forms.Label
    Friend WithEvents lblWarningFilter As System.Windows.Forms.Label
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbSubfolders As CheckBox
End Class
