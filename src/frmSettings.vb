''' <summary>
''' Settings dialog: on load it fills its controls from the shared globals (OpacityLevel, SBC, NSBC,
''' AOT) and from XMLSettings, with a default for each key that has no stored value. Edits stay only
''' in the controls and in tmpSBC/tmpNSBC until Save is clicked. Save copies them into the globals,
''' then SaveSettings writes them back to the "Program" section. Cancel simply closes the form, so
''' nothing pending is applied. The opacity trackbar and numeric box mirror each other as a
''' percentage.
''' </summary>
Public Class frmSettings

#Region "Declarations"
    Dim FormLoaded As Boolean
    Dim tmpSBC, tmpNSBC As Color
#End Region

#Region "Methods"
    ''' <summary>
    ''' Writes every setting under the "Program" section. Opacity and both colours are read from the
    ''' globals, not the controls, so TSbtnSave_Click must assign those globals first. Each colour
    ''' is stored as an "R,G,B" string such as "255,255,225", with alpha dropped.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            XMLSettings.WriteSettings("Program", "Opacity", OpacityLevel, GetType(System.Double))
            XMLSettings.WriteSettings("Program", "AOT", cbOnTop.Checked, GetType(System.Boolean))
            XMLSettings.WriteSettings("Program", "SBC", SBC.R & "," & SBC.G & "," & SBC.B, GetType(System.String))
            XMLSettings.WriteSettings("Program", "NSBC", NSBC.R & "," & NSBC.G & "," & NSBC.B, GetType(System.String))
            XMLSettings.WriteSettings("Program", "RemindKeyLength", NUDKeyLength.Value, GetType(System.Int32))
            XMLSettings.WriteSettings("Program", "RemindKey", cbRemindKey.Checked, GetType(System.Boolean))
            XMLSettings.WriteSettings("Program", "HistoryDays", NUDHistory.Value, GetType(System.Int32))
            XMLSettings.WriteSettings("Program", "KeepHistory", cbKeepHistory.Checked, GetType(System.Boolean))
            XMLSettings.WriteSettings("Program", "TimeSaveHistory", NUDTimeHistory.Value, GetType(System.Int32))
            XMLSettings.WriteSettings("Program", "SearchAsYouType", cbSAYT.Checked, GetType(System.Boolean))
            XMLSettings.WriteSettings("Program", "StartupLoadList", cbStartupLoadList.Checked, GetType(System.Boolean))
        Catch ex As Exception
            ' Any write failure is shown with its stack trace and not rethrown, so the form still
            ' closes afterwards.
            cMsgBox(ex.Message + vbCrLf + ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opacity is a 0–1 fraction shown as a percentage, so 0.85 becomes 85 on both NUD1 and TB1.
    ''' </summary>
    Private Sub LoadSettings()
        NUD1.Value = OpacityLevel * 100
        TB1.Value = OpacityLevel * 100
        cbOnTop.Checked = XMLSettings.GetSettings("Program", "AOT", False, GetType(System.Boolean))

        FormLoaded = True

        Me.Opacity = OpacityLevel

        ApplyColors(Me)

        ' The text shows the stored string, but the preview colour below comes from the SBC/NSBC
        ' globals.
        txtSBC.Text = XMLSettings.GetSettings("Program", "SBC", "255,255,225", GetType(System.String))
        txtNSBC.Text = XMLSettings.GetSettings("Program", "NSBC", "255,255,255", GetType(System.String))
        txtSBC.BackColor = SBC
        txtNSBC.BackColor = NSBC

        cbRemindKey.Checked = XMLSettings.GetSettings("Program", "RemindKey", True, GetType(System.Boolean))
        NUDKeyLength.Value = XMLSettings.GetSettings("Program", "RemindKeyLength", 7, GetType(System.Int32))

        cbKeepHistory.Checked = XMLSettings.GetSettings("Program", "KeepHistory", True, GetType(System.Boolean))
        NUDHistory.Value = XMLSettings.GetSettings("Program", "HistoryDays", 10, GetType(System.Int32))
        cbSAYT.Checked = XMLSettings.GetSettings("Program", "SearchAsYouType", True, GetType(System.Boolean))
        cbStartupLoadList.Checked = XMLSettings.GetSettings("Program", "StartupLoadList", False, GetType(System.Boolean))
        NUDTimeHistory.Value = XMLSettings.GetSettings("Program", "TimeSaveHistory", 2, GetType(System.Int32))
        ' Turning history off takes effect as soon as this dialog opens. An existing SIHistory.xml
        ' in the current directory is deleted even if the user then cancels.
        If Not (cbKeepHistory.Checked) Then
            If FileIO.FileSystem.FileExists("SIHistory.xml") Then Kill("SIHistory.xml")
        End If

        ' The save-interval box is usable only while search-as-you-type is on, matching
        ' cbSAYT_CheckedChanged.
        NUDTimeHistory.Enabled = cbSAYT.Checked

    End Sub

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Setting NUD1 here raises its ValueChanged, which writes the same value back to TB1. Scroll
    ''' fires only on user movement, so this does not loop.
    ''' </summary>
    Private Sub TB1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB1.Scroll
        NUD1.Value = TB1.Value
    End Sub

    Private Sub NUD1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD1.ValueChanged
        TB1.Value = NUD1.Value
    End Sub

    Private Sub TSbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnSave.Click
        AOT = cbOnTop.Checked
        ' Converts the percentage back to a fraction, for example 85 becomes 0.85.
        OpacityLevel = NUD1.Value / 100
        tmpSBC = txtSBC.BackColor
        tmpNSBC = txtNSBC.BackColor
        SBC = tmpSBC
        NSBC = tmpNSBC
        SAYT = cbSAYT.Checked
        SaveSettings()
        Me.Close()
    End Sub

    Private Sub TSbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TopMost is applied before LoadSettings, so the dialog follows the current global and not
        ' the checkbox.
        Me.TopMost = AOT
        LoadSettings()
    End Sub

    Private Sub btnPickColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickColor1.Click
        Dim result As New DialogResult
        ' The picker starts from the saved colour, not from a pending unsaved choice. Only OK
        ' updates the preview and tmpSBC.
        CD1.Color = SBC
        result = CD1.ShowDialog(Me)
        If result = Windows.Forms.DialogResult.OK Then
            tmpSBC = CD1.Color
            txtSBC.BackColor = tmpSBC
            txtSBC.Text = tmpSBC.R & "," & tmpSBC.G & "," & tmpSBC.B
        End If
    End Sub

    Private Sub btnPickColor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPickColor2.Click
        Dim result As New DialogResult
        CD1.Color = NSBC
        result = CD1.ShowDialog(Me)
        If result = Windows.Forms.DialogResult.OK Then
            tmpNSBC = CD1.Color
            txtNSBC.BackColor = tmpNSBC
            txtNSBC.Text = tmpNSBC.R & "," & tmpNSBC.G & "," & tmpNSBC.B
        End If
    End Sub

    ''' <summary>
    ''' Restores defaults only in the controls and temporaries, and nothing is stored until Save.
    ''' Search-as-you-type, startup loading and the save interval are left unchanged.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        cbOnTop.Checked = False
        tmpSBC = Color.FromArgb(255, 255, 225)
        txtSBC.BackColor = tmpSBC
        txtSBC.Text = tmpSBC.R & "," & tmpSBC.G & "," & tmpSBC.B
        tmpNSBC = Color.FromArgb(255, 255, 255)
        txtNSBC.BackColor = tmpNSBC
        txtNSBC.Text = tmpNSBC.R & "," & tmpNSBC.G & "," & tmpNSBC.B
        NUD1.BackColor = tmpNSBC
        NUD1.Value = 100
        TB1.Value = 100
        NUDKeyLength.Value = 7
        cbRemindKey.Checked = True
        NUDHistory.Value = 10
        cbKeepHistory.Checked = True
    End Sub

    Private Sub btnDownloadKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadKey.Click
        ' Shows the form's default instance modally, then disposes it, so the next click gets a
        ' fresh instance.
        frmDownloading.ShowDialog()
        frmDownloading.Dispose()
    End Sub

    Private Sub btnClearHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearHistory.Click
        ' Deletes the history file at once, whether or not the settings are later saved.
        If FileIO.FileSystem.FileExists("SIHistory.xml") Then Kill("SIHistory.xml")
    End Sub

    Private Sub cbSAYT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSAYT.CheckedChanged
        NUDTimeHistory.Enabled = cbSAYT.Checked
    End Sub

#End Region

End Class
