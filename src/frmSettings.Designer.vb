<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSbtnSave = New System.Windows.Forms.ToolStripButton
        Me.TSbtnCancel = New System.Windows.Forms.ToolStripButton
        Me.CD1 = New System.Windows.Forms.ColorDialog
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnClearHistory = New System.Windows.Forms.Button
        Me.NUDHistory = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbKeepHistory = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnDownloadKey = New System.Windows.Forms.Button
        Me.NUDKeyLength = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbRemindKey = New System.Windows.Forms.CheckBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbOnTop = New System.Windows.Forms.CheckBox
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.btnPickColor2 = New System.Windows.Forms.Button
        Me.txtNSBC = New System.Windows.Forms.TextBox
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.btnPickColor1 = New System.Windows.Forms.Button
        Me.txtSBC = New System.Windows.Forms.TextBox
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.NUD1 = New System.Windows.Forms.NumericUpDown
        Me.TB1 = New System.Windows.Forms.TrackBar
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cbSAYT = New System.Windows.Forms.CheckBox
        Me.cbStartupLoadList = New System.Windows.Forms.CheckBox
        Me.NUDTimeHistory = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TS1.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NUDHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NUDKeyLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB2.SuspendLayout()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NUDTimeHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS1
        '
        Me.TS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSbtnSave, Me.TSbtnCancel})
        Me.TS1.Location = New System.Drawing.Point(0, 432)
        Me.TS1.MinimumSize = New System.Drawing.Size(0, 40)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(535, 40)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 99
        Me.TS1.Text = "ToolStrip1"
        '
        'TSbtnSave
        '
        Me.TSbtnSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TSbtnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnSave.Image = CType(resources.GetObject("TSbtnSave.Image"), System.Drawing.Image)
        Me.TSbtnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnSave.Name = "TSbtnSave"
        Me.TSbtnSave.Size = New System.Drawing.Size(55, 37)
        Me.TSbtnSave.Text = "Save"
        '
        'TSbtnCancel
        '
        Me.TSbtnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSbtnCancel.Image = CType(resources.GetObject("TSbtnCancel.Image"), System.Drawing.Image)
        Me.TSbtnCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSbtnCancel.Name = "TSbtnCancel"
        Me.TSbtnCancel.Size = New System.Drawing.Size(64, 37)
        Me.TSbtnCancel.Text = "Cancel"
        '
        'CD1
        '
        Me.CD1.AnyColor = True
        Me.CD1.FullOpen = True
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.GroupBox7)
        Me.GB1.Controls.Add(Me.GroupBox4)
        Me.GB1.Controls.Add(Me.GroupBox3)
        Me.GB1.Controls.Add(Me.btnReset)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GB1.Location = New System.Drawing.Point(12, 12)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(511, 410)
        Me.GB1.TabIndex = 100
        Me.GB1.TabStop = False
        Me.GB1.Text = "Settings"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbSAYT)
        Me.GroupBox3.Controls.Add(Me.NUDTimeHistory)
        Me.GroupBox3.Controls.Add(Me.btnClearHistory)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.NUDHistory)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cbKeepHistory)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 218)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(240, 159)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search & History"
        '
        'btnClearHistory
        '
        Me.btnClearHistory.Location = New System.Drawing.Point(5, 128)
        Me.btnClearHistory.Name = "btnClearHistory"
        Me.btnClearHistory.Size = New System.Drawing.Size(229, 23)
        Me.btnClearHistory.TabIndex = 5
        Me.btnClearHistory.Text = "Clear history"
        Me.btnClearHistory.UseVisualStyleBackColor = True
        '
        'NUDHistory
        '
        Me.NUDHistory.Location = New System.Drawing.Point(191, 51)
        Me.NUDHistory.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDHistory.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDHistory.Name = "NUDHistory"
        Me.NUDHistory.Size = New System.Drawing.Size(43, 20)
        Me.NUDHistory.TabIndex = 4
        Me.NUDHistory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDHistory.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nubmer of items to keep:"
        '
        'cbKeepHistory
        '
        Me.cbKeepHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbKeepHistory.Location = New System.Drawing.Point(6, 23)
        Me.cbKeepHistory.Name = "cbKeepHistory"
        Me.cbKeepHistory.Size = New System.Drawing.Size(196, 24)
        Me.cbKeepHistory.TabIndex = 0
        Me.cbKeepHistory.Text = "Keep search history"
        Me.cbKeepHistory.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDownloadKey)
        Me.GroupBox2.Controls.Add(Me.NUDKeyLength)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cbRemindKey)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 131)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 111)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Key reminder"
        '
        'btnDownloadKey
        '
        Me.btnDownloadKey.Location = New System.Drawing.Point(6, 82)
        Me.btnDownloadKey.Name = "btnDownloadKey"
        Me.btnDownloadKey.Size = New System.Drawing.Size(228, 23)
        Me.btnDownloadKey.TabIndex = 3
        Me.btnDownloadKey.Text = "Download now"
        Me.btnDownloadKey.UseVisualStyleBackColor = True
        '
        'NUDKeyLength
        '
        Me.NUDKeyLength.Location = New System.Drawing.Point(191, 52)
        Me.NUDKeyLength.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUDKeyLength.Name = "NUDKeyLength"
        Me.NUDKeyLength.Size = New System.Drawing.Size(43, 20)
        Me.NUDKeyLength.TabIndex = 2
        Me.NUDKeyLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDKeyLength.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Days before expiration:"
        '
        'cbRemindKey
        '
        Me.cbRemindKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRemindKey.Location = New System.Drawing.Point(6, 19)
        Me.cbRemindKey.Name = "cbRemindKey"
        Me.cbRemindKey.Size = New System.Drawing.Size(228, 32)
        Me.cbRemindKey.TabIndex = 0
        Me.cbRemindKey.Text = "Remind me before key expires"
        Me.cbRemindKey.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(6, 383)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(499, 23)
        Me.btnReset.TabIndex = 7
        Me.btnReset.Text = "Reset to defaults"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbOnTop)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 50)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Always on top"
        '
        'cbOnTop
        '
        Me.cbOnTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOnTop.Location = New System.Drawing.Point(6, 19)
        Me.cbOnTop.Name = "cbOnTop"
        Me.cbOnTop.Size = New System.Drawing.Size(228, 24)
        Me.cbOnTop.TabIndex = 0
        Me.cbOnTop.Text = "Make ""Always on top"""
        Me.cbOnTop.UseVisualStyleBackColor = True
        '
        'GB4
        '
        Me.GB4.Controls.Add(Me.btnPickColor2)
        Me.GB4.Controls.Add(Me.txtNSBC)
        Me.GB4.Location = New System.Drawing.Point(6, 71)
        Me.GB4.Name = "GB4"
        Me.GB4.Size = New System.Drawing.Size(228, 46)
        Me.GB4.TabIndex = 5
        Me.GB4.TabStop = False
        Me.GB4.Text = "Color of box when not selected"
        '
        'btnPickColor2
        '
        Me.btnPickColor2.Location = New System.Drawing.Point(195, 18)
        Me.btnPickColor2.Name = "btnPickColor2"
        Me.btnPickColor2.Size = New System.Drawing.Size(27, 21)
        Me.btnPickColor2.TabIndex = 5
        Me.btnPickColor2.Text = "..."
        Me.btnPickColor2.UseVisualStyleBackColor = True
        '
        'txtNSBC
        '
        Me.txtNSBC.Location = New System.Drawing.Point(6, 19)
        Me.txtNSBC.Name = "txtNSBC"
        Me.txtNSBC.ReadOnly = True
        Me.txtNSBC.Size = New System.Drawing.Size(183, 20)
        Me.txtNSBC.TabIndex = 3
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.btnPickColor1)
        Me.GB3.Controls.Add(Me.txtSBC)
        Me.GB3.Location = New System.Drawing.Point(6, 19)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(228, 46)
        Me.GB3.TabIndex = 4
        Me.GB3.TabStop = False
        Me.GB3.Text = "Color of box when selected"
        '
        'btnPickColor1
        '
        Me.btnPickColor1.Location = New System.Drawing.Point(195, 18)
        Me.btnPickColor1.Name = "btnPickColor1"
        Me.btnPickColor1.Size = New System.Drawing.Size(27, 21)
        Me.btnPickColor1.TabIndex = 5
        Me.btnPickColor1.Text = "..."
        Me.btnPickColor1.UseVisualStyleBackColor = True
        '
        'txtSBC
        '
        Me.txtSBC.Location = New System.Drawing.Point(6, 19)
        Me.txtSBC.Name = "txtSBC"
        Me.txtSBC.ReadOnly = True
        Me.txtSBC.Size = New System.Drawing.Size(183, 20)
        Me.txtSBC.TabIndex = 3
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.NUD1)
        Me.GB2.Controls.Add(Me.TB1)
        Me.GB2.Location = New System.Drawing.Point(6, 123)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(228, 63)
        Me.GB2.TabIndex = 2
        Me.GB2.TabStop = False
        Me.GB2.Text = "Visibility (Transparency)"
        '
        'NUD1
        '
        Me.NUD1.Location = New System.Drawing.Point(167, 27)
        ' Mono's TrackBar ignores BeginInit, so its range is set before NUD1's handler copies values into it.
        Me.TB1.Maximum = 100
        Me.TB1.Minimum = 15
        Me.NUD1.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(55, 20)
        Me.NUD1.TabIndex = 2
        Me.NUD1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'TB1
        '
        Me.TB1.AutoSize = False
        Me.TB1.Location = New System.Drawing.Point(6, 19)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(155, 36)
        Me.TB1.TabIndex = 1
        Me.TB1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TB1.Value = 100
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Location = New System.Drawing.Point(252, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(253, 358)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Misc options"
        '
        'cbSAYT
        '
        Me.cbSAYT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSAYT.Location = New System.Drawing.Point(6, 77)
        Me.cbSAYT.Name = "cbSAYT"
        Me.cbSAYT.Size = New System.Drawing.Size(188, 24)
        Me.cbSAYT.TabIndex = 0
        Me.cbSAYT.Text = "Search as you type"
        Me.cbSAYT.UseVisualStyleBackColor = True
        '
        'cbStartupLoadList
        '
        Me.cbStartupLoadList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbStartupLoadList.Location = New System.Drawing.Point(7, 19)
        Me.cbStartupLoadList.Name = "cbStartupLoadList"
        Me.cbStartupLoadList.Size = New System.Drawing.Size(227, 24)
        Me.cbStartupLoadList.TabIndex = 1
        Me.cbStartupLoadList.Text = "Load last list on startup"
        Me.cbStartupLoadList.UseVisualStyleBackColor = True
        '
        'NUDTimeHistory
        '
        Me.NUDTimeHistory.Location = New System.Drawing.Point(191, 102)
        Me.NUDTimeHistory.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDTimeHistory.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDTimeHistory.Name = "NUDTimeHistory"
        Me.NUDTimeHistory.Size = New System.Drawing.Size(43, 20)
        Me.NUDTimeHistory.TabIndex = 6
        Me.NUDTimeHistory.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDTimeHistory.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(182, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Time before save history (sec):"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cbStartupLoadList)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 75)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(240, 50)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Startup"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GB3)
        Me.GroupBox7.Controls.Add(Me.GB4)
        Me.GroupBox7.Controls.Add(Me.GB2)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(240, 193)
        Me.GroupBox7.TabIndex = 11
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Appearance"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(535, 472)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.TS1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NUDHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NUDKeyLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GB4.ResumeLayout(False)
        Me.GB4.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB2.ResumeLayout(False)
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.NUDTimeHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSbtnCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents CD1 As System.Windows.Forms.ColorDialog
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDownloadKey As System.Windows.Forms.Button
    Friend WithEvents NUDKeyLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbRemindKey As System.Windows.Forms.CheckBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents GB4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPickColor2 As System.Windows.Forms.Button
    Friend WithEvents txtNSBC As System.Windows.Forms.TextBox
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPickColor1 As System.Windows.Forms.Button
    Friend WithEvents txtSBC As System.Windows.Forms.TextBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents NUD1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TB1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbKeepHistory As System.Windows.Forms.CheckBox
    Friend WithEvents NUDHistory As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClearHistory As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cbSAYT As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartupLoadList As System.Windows.Forms.CheckBox
    Friend WithEvents NUDTimeHistory As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
End Class
