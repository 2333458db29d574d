<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewFilter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewFilter))
        Me.TSbtnAdd = New System.Windows.Forms.ToolStripButton
        Me.TSbtnCancel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSbtnScanAll = New System.Windows.Forms.ToolStripButton
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.cboDescription = New System.Windows.Forms.ComboBox
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.GB2.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TSbtnAdd
        '
        Me.TSbtnAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnAdd.Image = CType(resources.GetObject("TSbtnAdd.Image"), System.Drawing.Image)
        Me.TSbtnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnAdd.Name = "TSbtnAdd"
        Me.TSbtnAdd.Size = New System.Drawing.Size(109, 37)
        Me.TSbtnAdd.Text = "Okay, add new"
        '
        'TSbtnCancel
        '
        Me.TSbtnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnCancel.Image = CType(resources.GetObject("TSbtnCancel.Image"), System.Drawing.Image)
        Me.TSbtnCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnCancel.Name = "TSbtnCancel"
        Me.TSbtnCancel.Size = New System.Drawing.Size(130, 37)
        Me.TSbtnCancel.Text = "No way, don't do it"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'TSbtnScanAll
        '
        Me.TSbtnScanAll.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnScanAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnScanAll.Image = CType(resources.GetObject("TSbtnScanAll.Image"), System.Drawing.Image)
        Me.TSbtnScanAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnScanAll.Name = "TSbtnScanAll"
        Me.TSbtnScanAll.Size = New System.Drawing.Size(96, 37)
        Me.TSbtnScanAll.Text = "Scan all files"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.GB3)
        Me.GB2.Controls.Add(Me.GB4)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.Location = New System.Drawing.Point(0, 0)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(507, 60)
        Me.GB2.TabIndex = 0
        Me.GB2.TabStop = False
        Me.GB2.Text = "Input for new entry"
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.cboDescription)
        Me.GB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB3.Location = New System.Drawing.Point(3, 16)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(412, 41)
        Me.GB3.TabIndex = 1
        Me.GB3.TabStop = False
        Me.GB3.Text = "Description"
        '
        'cboDescription
        '
        Me.cboDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDescription.FormattingEnabled = True
        Me.cboDescription.Items.AddRange(New Object() {"All files", "Audio", "Video", "Documents"})
        Me.cboDescription.Location = New System.Drawing.Point(3, 16)
        Me.cboDescription.Name = "cboDescription"
        Me.cboDescription.Size = New System.Drawing.Size(406, 21)
        Me.cboDescription.TabIndex = 0
        '
        'GB4
        '
        Me.GB4.Controls.Add(Me.cboFilter)
        Me.GB4.Controls.Add(Me.TextBox1)
        Me.GB4.Dock = System.Windows.Forms.DockStyle.Right
        Me.GB4.Location = New System.Drawing.Point(415, 16)
        Me.GB4.Name = "GB4"
        Me.GB4.Size = New System.Drawing.Size(89, 41)
        Me.GB4.TabIndex = 2
        Me.GB4.TabStop = False
        Me.GB4.Text = "Filter"
        '
        'cboFilter
        '
        Me.cboFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"*", "MP3", "OGG", "WMA", "AVI", "MPG", "MPEG", "WMV", "ASF"})
        Me.cboFilter.Location = New System.Drawing.Point(21, 16)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(65, 21)
        Me.cboFilter.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(3, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(18, 20)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "*."
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnAdd, Me.TSbtnCancel, Me.TSbtnScanAll})
        Me.TS1.Location = New System.Drawing.Point(0, 63)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(507, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 100
        Me.TS1.Text = "ToolStrip1"
        '
        'frmNewFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(507, 103)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.GB2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewFilter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New filter"
        Me.GB2.ResumeLayout(False)
        Me.GB3.ResumeLayout(False)
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TSbtnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cboDescription As System.Windows.Forms.ComboBox
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSbtnScanAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
End Class
