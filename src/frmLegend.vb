''' <summary>
''' A reference window: on load it fills its two-column grid with key and mouse actions and what
''' each does, follows AOT for staying on top, and closes on OK.
''' </summary>
Public Class frmLegend

    ''' <summary>
    ''' One row for each key and mouse action that the main window handles.
    ''' </summary>
    Private Sub frmLegend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = AOT
        ' The order and the first-column texts are fixed; the main window's legend test counts
        ' nine rows and looks up two of these labels, so that test must change with them.
        DGrid1.Rows.Add("Enter in the search box", "Search now and save the search")
        DGrid1.Rows.Add("Esc in the search box", "Clear the search")
        DGrid1.Rows.Add("Enter on a row", "Open the file")
        DGrid1.Rows.Add("Double-click on a row", "Open the file")
        DGrid1.Rows.Add("NumPad0 on a row", "File info")
        DGrid1.Rows.Add("Right-click", "Menu: Open file, File info, Show/Hide path")
        DGrid1.Rows.Add("Drag rows", "Copy the files out")
        DGrid1.Rows.Add("Ctrl+T", "Always on top")
        DGrid1.Rows.Add("Ctrl+Q", "Minimise to the tray")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
