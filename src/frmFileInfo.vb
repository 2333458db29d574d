' Lists a file's properties in a two-column grid. The caller sets FileName before showing the
' form. On load, the grid's columns are rebuilt and then one row is added for each FileInfo
' property.
Imports System.IO

Public Class frmFileInfo


    ''' <summary>
    ''' Only the form's Load handler reads this, so the caller must set FileName before the form is
    ''' shown.
    ''' </summary>
    Private _FileName As String
    Public WriteOnly Property FileName() As String
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    Private Sub frmFileInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = AOT
        Call RebuildColumns()
        Dim f As New FileInfo(_FileName)
        txtFullPath.Text = _FileName
        DGrid1.Rows.Add("Name", f.Name)
        DGrid1.Rows.Add("Extension", f.Extension)

        ' For example, a 2,097,152-byte file shows "2097152.00 bytes (2.00) MB".
        If f.Length <> 0 Then
            DGrid1.Rows.Add("Size", String.Format("{0} bytes ({1}) MB", Format(f.Length, "#0.00"), Format(f.Length / 1024 / 1024, "#0.00")))
        Else
            DGrid1.Rows.Add("Size", String.Format("{0} bytes ({1}) MB", 0, 0))
        End If

        DGrid1.Rows.Add("Created", Format(f.CreationTime, "Short Date"))
        DGrid1.Rows.Add("Last write", Format(f.LastWriteTime, "Short Date"))
        DGrid1.Rows.Add("Last access", Format(f.LastAccessTime, "Short Date"))
        DGrid1.Rows.Add("ReadOnly", Format(f.IsReadOnly, "Yes/No"))
    End Sub

    Private Sub RebuildColumns()
        ' Unbinding first lets the columns be cleared and rows be added by hand.
        DGrid1.DataSource = Nothing
        DGrid1.Columns.Clear()

        DGrid1.Columns.Add("Description", "Description")
        ' With fill sizing, weights of 30 and 100 give Description about 23% of the width.
        DGrid1.Columns("Description").FillWeight = 30

        DGrid1.Columns.Add("Value", "Value")
        DGrid1.Columns("Value").FillWeight = 100
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
