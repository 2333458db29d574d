''' <summary>
''' Drives the Settings dialog through the main window's toolbar button and checks what ends up in
''' SISettings.xml, in SIHistory.xml and on the main window. Each test opens the main window and
''' uses FromMain to set up a dialog handler before the click that opens Settings. The handler both
''' edits the form and closes it. Saved values are checked through XMLSettings and by reopening the
''' dialog, while cancel and reset are checked by comparing the whole settings file text.
''' </summary>
Public Class SettingsTests
    Inherits ProgramFolder

    ''' <summary>Opens Settings from the main window and runs act on it.</summary>
    Private Shared Sub FromMain(ByVal m As frmMain, ByVal act As Action(Of frmSettings))
        ' The handler is set up before the click and disposed only after the click returns.
        Using OnDialog(act)
            m.TSbtnSettings.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SaveStoresTheControlsAndTheMainWindowAppliesThem()
        Using m = OpenMain()
            FromMain(m, Sub(s)
                            ' The asserts below expect a trackbar value of 85 to be stored and
                            ' applied as an opacity of 0.85.
                            s.TB1.Value = 85
                            Raise(s.TB1, "OnScroll", EventArgs.Empty)
                            s.cbOnTop.Checked = True
                            ' A nested handler for the form titled "Color" sets CD1's colour and
                            ' closes it with OK, so the stored NSBC value should be "1,2,3".
                            Using OnDialog(Of Form)(Sub(c)
                                                       s.CD1.Color = Color.FromArgb(1, 2, 3)
                                                       c.DialogResult = DialogResult.OK
                                                   End Sub, "Color")
                                s.btnPickColor2.PerformClick()
                            End Using
                            s.cbKeepHistory.Checked = False
                            s.cbSAYT.Checked = False
                            s.cbStartupLoadList.Checked = True
                            s.TSbtnSave.PerformClick()
                        End Sub)
            Assert.Equal(0.85, XMLSettings.GetSettings("Program", "Opacity", Nothing, GetType(Double)))
            Assert.Equal("1,2,3", XMLSettings.GetSettings("Program", "NSBC", Nothing, GetType(String)))
            Assert.True(XMLSettings.GetSettings("Program", "StartupLoadList", Nothing, GetType(Boolean)))
            Assert.Equal(0.85, m.Opacity, 2)
            Assert.True(m.TopMost)
            Assert.Equal(Color.FromArgb(1, 2, 3), m.txtSearch.BackColor)
            ' History was switched off above, so a search submitted with Enter must not create
            ' SIHistory.xml.
            m.txtSearch.Text = "report"
            Raise(m.txtSearch, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            Assert.False(File.Exists("SIHistory.xml"))
            Dim shown As Boolean()() = Nothing
            FromMain(m, Sub(s)
                            ' The values are copied inside the handler because the form is already
                            ' closed once FromMain returns.
                            shown = {New Boolean() {s.cbOnTop.Checked, s.cbKeepHistory.Checked, s.cbSAYT.Checked, s.NUDTimeHistory.Enabled}}
                            s.TSbtnCancel.PerformClick()
                        End Sub)
            Assert.Equal({True, False, False, False}, shown(0))
        End Using
    End Sub

    <Fact>
    Public Sub CancelAndResetStoreNothing()
        Using m = OpenMain()
            ' Sums NUD1 after a cancelled edit to 40, then NUD1 and NUDHistory after Reset,
            ' expecting 100 + 100 + 10 = 210.
            Dim opacity As Decimal
            FromMain(m, Sub(s)
                            s.NUD1.Value = 40
                            s.TSbtnCancel.PerformClick()
                        End Sub)
            ' Snapshot taken after a cancelled edit, so reset followed by cancel must leave the
            ' file byte-identical.
            Dim stored As String = File.ReadAllText("SISettings.xml")
            FromMain(m, Sub(s)
                            opacity = s.NUD1.Value
                            s.NUD1.Value = 40
                            s.NUDHistory.Value = 3
                            s.btnReset.PerformClick()
                            opacity += s.NUD1.Value + s.NUDHistory.Value
                            s.TSbtnCancel.PerformClick()
                        End Sub)
            Assert.Equal(100D + 100D + 10D, opacity)
            Assert.Equal(stored, File.ReadAllText("SISettings.xml"))
            Assert.Equal(1.0, m.Opacity, 2)
        End Using
    End Sub

    <Fact>
    Public Sub ClearHistoryRemovesTheFile()
        File.WriteAllText("SIHistory.xml", "<DocumentElement />")
        Using m = OpenMain()
            FromMain(m, Sub(s)
                            s.btnClearHistory.PerformClick()
                            s.TSbtnCancel.PerformClick()
                        End Sub)
            Assert.False(File.Exists("SIHistory.xml"))
            File.WriteAllText("SIHistory.xml", "<DocumentElement />")
            ' With KeepHistory written as False directly, the test expects the recreated file to
            ' be gone after only opening and cancelling the dialog.
            XMLSettings.WriteSettings("Program", "KeepHistory", False, GetType(Boolean))
            FromMain(m, Sub(s) s.TSbtnCancel.PerformClick())
            Assert.False(File.Exists("SIHistory.xml"))
        End Using
    End Sub
End Class
