''' <summary>
''' Fills the label with the application's product name, its assembly version and a web address,
''' keeps the form on top when AOT is set, and closes on OK.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = AOT
        lblAbout.Text = My.Application.Info.ProductName & vbNewLine & _
            "Ver. " & My.Application.Info.Version.ToString() & vbNewLine & vbNewLine & _
            "http://www.lormerex.example"
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
