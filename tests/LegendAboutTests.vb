Public Class LegendAboutTests
    Inherits ProgramFolder

    <Fact>
    Public Sub LegendListsTheMainWindowsKeys()
        Using f As New frmLegend
            f.Show()
            Dim keys = f.DGrid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
            Assert.Equal(9, keys.Count)
            Assert.Contains("Ctrl+T", keys)
            Assert.Contains("NumPad0 on a row", keys)
            f.btnOK.PerformClick()
            Assert.False(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsNameVersionAndAddress()
        Using f As New frmAbout
            f.Show()
            Assert.Contains("SimpleIndexing", f.lblAbout.Text)
            Assert.Contains("Ver. 1.0.0.0", f.lblAbout.Text)
            Assert.Contains("http://www.lormerex.example", f.lblAbout.Text)
        End Using
    End Sub
End Class
