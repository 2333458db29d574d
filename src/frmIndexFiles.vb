''' <summary>
''' Keeps two editable lists, folders in DGrid1 and file filters in DGrid2, and indexes the files
''' they select. Each list is a DataTable bound to its grid and is written to SIDirs.xml or
''' SIFilters.xml after every add, remove or filter edit, and again on close. ReIndex joins the
''' folder paths and filter patterns into "|"-separated strings, passes them to GetListOfFiles, and
''' stores the returned table in ListOfFiles and SIData.xml. During indexing the controls are
''' disabled and DisableClose makes FormClosing cancel any close. Load reads both files before
''' FormLoaded is set, so filter edits only start saving once loading is done.
''' </summary>
Public Class frmIndexFiles
    ''' <summary>
    ''' Set by ReIndex for the length of a run, so a second call while one is running returns at
    ''' once.
    ''' </summary>
    Dim IndexingInProgress As Boolean
    ''' <summary>
    ''' While true, FormClosing cancels the close; TSbtnIndex_Click sets it around ReIndex, and the
    ''' cancel and exit buttons clear it.
    ''' </summary>
    Dim DisableClose As Boolean

    Private Sub cmsFiltersAddFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsFiltersAddFilter.Click
        Call AddFilter()
    End Sub
    ''' <summary>
    ''' Shows the filter dialog and expects NewFilter as "description|pattern", so "Text
    ''' files|*.txt" gives txt(0) = "Text files" and txt(1) = "*.txt"; an empty NewFilter means
    ''' nothing was entered.
    ''' </summary>
    Private Sub AddFilter()
        frmNewFilter.ShowDialog(Me)
        If frmNewFilter.NewFilter <> "" Then
            Dim txt() As String = Split(frmNewFilter.NewFilter, "|")
            ' Duplicates are judged by the pattern alone, so the same pattern under another
            ' description is still refused.
            Dim FilterExistsAt As Integer = FilterExists(txt(1))
            If FilterExistsAt >= 0 Then
                Call cMsgBox("Filter already on the list!")
                ' Disposing the dialog on every exit path means the next use of frmNewFilter gets
                ' a fresh instance rather than the last NewFilter.
                frmNewFilter.Dispose()
                Exit Sub
            End If
            Dim dtTable As DataTable = DGrid2.DataSource
            ' A grid filled by hand-added columns has no DataSource; those columns are cleared and
            ' a new bound table is built, so rows always go into a DataTable that SaveFilters can
            ' read back by column name.
            If IsNothing(dtTable) Then
                DGrid2.DataSource = Nothing
                DGrid2.Columns.Clear()
                dtTable = New DataTable("SIFilters")
                dtTable.Columns.Add("Description")
                dtTable.Columns.Add("Filter")
            End If
            dtTable.Rows.Add(txt(0), txt(1))
            DGrid2.DataSource = dtTable
            ' Mono raises RowsAdded before a newly bound row is counted, so the warnings are set here.
            ShowWarnnings()
            DGrid2.Columns("Description").FillWeight = 100
            DGrid2.Columns("Filter").FillWeight = 50
            SaveFilters()
        End If
        frmNewFilter.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the index of the first grid row whose Filter cell equals the text, or -1 when there
    ''' is none or reading the grid throws.
    ''' </summary>
    Private Function FilterExists(ByVal txtExtension As String) As Integer
        Try
            Dim intDgrid As Integer
            For intDGrid = 0 To DGrid2.Rows.Count - 1
                With DGrid2.Rows.Item(intDGrid)
                    If .Cells("Filter").Value = txtExtension Then
                        Return intDGrid
                    End If
                End With
            Next
            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds a table from the grid's FullPath cells and writes it, so the file always mirrors
    ''' the grid; an empty grid writes a table with no rows, which clears the saved list.
    ''' </summary>
    Private Sub SaveDirs()
        Try
            Dim dtTable As New DataTable("SIDirs")
            dtTable.Columns.Add("FullPath")
            If DGrid1.Rows.Count = 0 Then
            Else
                ' Commits any cell still being edited, so its new value is the one written.
                DGrid1.EndEdit()
                For i = 0 To DGrid1.Rows.Count - 1
                    dtTable.Rows.Add(DGrid1.Rows(i).Cells("FullPath").Value)
                Next
            End If
            dtTable.WriteXml("SIDirs.xml")
        Catch ex As Exception
            Call cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' When ReadXMLFile returns Nothing, the grid gets an unbound column; when the file has no
    ''' usable SIDirs table, binding gives zero columns and the grid falls back to an unbound column
    ''' too.
    ''' </summary>
    Private Sub LoadDirs()
        Try
            Dim dsDst As New DataSet
            dsDst = ReadXMLFile("SIDirs.xml")
            If IsNothing(dsDst) Then
                DGrid1.DataSource = Nothing
                DGrid1.Columns.Add("Full path", "FullPath")
                DGrid1.Columns("FullPath").FillWeight = 100
            Else
                DGrid1.Columns.Clear()
                DGrid1.DataSource = dsDst.Tables("SIDirs")
                If DGrid1.Columns.Count > 0 Then
                    DGrid1.Columns("FullPath").FillWeight = 100
                Else
                    DGrid1.DataSource = Nothing
                    DGrid1.Columns.Add("FullPath", "Full path")
                    DGrid1.Columns("FullPath").FillWeight = 100
                End If
            End If
        Catch ex As Exception
            Call cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Same scheme as SaveDirs, taking the Description and Filter cells of each row.
    ''' </summary>
    Private Sub SaveFilters()
        Try
            Dim dtTable As New DataTable("SIFilters")
            dtTable.Columns.Add("Description")
            dtTable.Columns.Add("Filter")
            If DGrid2.Rows.Count = 0 Then
            Else
                DGrid2.EndEdit()
                For i = 0 To DGrid2.Rows.Count - 1
                    dtTable.Rows.Add(DGrid2.Rows(i).Cells("Description").Value, DGrid2.Rows(i).Cells("Filter").Value)
                Next
            End If
            dtTable.WriteXml("SIFilters.xml")
        Catch ex As Exception
            Call cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors LoadDirs for filters, giving Description a fill weight of 100 and Filter 50, so the
    ''' description column gets about two thirds of the width.
    ''' </summary>
    Private Sub LoadFilters()
        Try
            Dim dsDst As New DataSet
            dsDst = ReadXMLFile("SIFilters.xml")
            If IsNothing(dsDst) Then
                DGrid2.DataSource = Nothing
                DGrid2.Columns.Add("Description", "Description")
                DGrid2.Columns.Add("Filter", "Filter")
            Else
                DGrid2.Columns.Clear()
                DGrid2.DataSource = dsDst.Tables("SIFilters")
                If DGrid2.Columns.Count > 0 Then
                    DGrid2.Columns("Description").FillWeight = 100
                    DGrid2.Columns("Filter").FillWeight = 50
                Else
                    DGrid2.DataSource = Nothing
                    DGrid2.Columns.Add("Description", "Description")
                    DGrid2.Columns.Add("Filter", "Filter")
                    DGrid2.Columns("Description").FillWeight = 100
                    DGrid2.Columns("Filter").FillWeight = 50
                End If
            End If
        Catch ex As Exception
            Call cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the calling thread and gives GetListOfFiles the progress bar and count label to
    ''' update; CancelIndexing is reset first so an earlier cancel does not stop this run.
    ''' </summary>
    Private Sub ReIndex()
        Try
            If IndexingInProgress Then
                Exit Sub
            Else
                TSbtnCancelIndexing.Enabled = True
                TSbtnIndex.Enabled = False
                DGrid1.Enabled = False
                DGrid2.Enabled = False
                btnAddFilter.Enabled = False
                btnAddPath.Enabled = False
                TSbtnExit.Enabled = False
                TSbtnSaveChanges.Enabled = False
                CancelIndexing = False
            End If
            Dim FolderList As String = ""
            Dim FilterList As String = ""
            Dim dtSIData As DataTable
            IndexingInProgress = True
            ' An Exit Sub inside Try still runs the Finally block, so the controls are re-enabled
            ' after these messages.
            If DGrid1.Rows.Count = 0 Then
                Call cMsgBox("No folders selected to index!" & vbNewLine & "Add folders to list.")
                Exit Sub
            End If
            If DGrid2.Rows.Count = 0 Then
                Call cMsgBox("No filters selected to index!" & vbNewLine & "Add filters to list.")
                Exit Sub
            End If

            ' Paths are joined with "|", e.g. rows "C:\A" and "D:\B" give "C:\A|D:\B".
            For i = 0 To DGrid1.Rows.Count - 1
                If i = 0 Then
                    FolderList = DGrid1.Rows(i).Cells("FullPath").Value
                Else
                    FolderList += "|" & DGrid1.Rows(i).Cells("FullPath").Value
                End If
            Next
            For i = 0 To DGrid2.Rows.Count - 1
                ' A "*.*" row replaces everything gathered so far and stops the loop, e.g.
                ' "*.txt", "*.*", "*.doc" gives just "*.*".
                If DGrid2.Rows(i).Cells("Filter").Value = "*.*" Then
                    FilterList = "*.*"
                    Exit For
                End If
                If i = 0 Then
                    FilterList = DGrid2.Rows(i).Cells("Filter").Value
                Else
                    FilterList += "|" & DGrid2.Rows(i).Cells("Filter").Value
                End If
            Next
            lblStatus.Text = "Status: Indexing in progress"
            lblStatus.Refresh()
            dtSIData = GetListOfFiles(FolderList, FilterList, PB1, lblFilesIndexed, cbSubfolders.Checked)
            ' A Nothing result leaves the earlier ListOfFiles in place, and that earlier list is
            ' what gets written again.
            If Not IsNothing(dtSIData) Then ListOfFiles = dtSIData
            If Not IsNothing(ListOfFiles) Then
                ListOfFiles.WriteXml("SIData.xml")
            End If
            lblStatus.Text = "Status: Indexing finished"
            lblStatus.Refresh()
            IndexingInProgress = False
        Catch ex As Exception
            Call cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        Finally
            IndexingInProgress = False
            TSbtnCancelIndexing.Enabled = False
            TSbtnIndex.Enabled = True
            DGrid1.Enabled = True
            DGrid2.Enabled = True
            btnAddFilter.Enabled = True
            btnAddPath.Enabled = True
            TSbtnExit.Enabled = True
            TSbtnSaveChanges.Enabled = True
        End Try
    End Sub
    Private Sub TSbtnIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSbtnIndex.Click
        Try
            ' Closing is blocked only while ReIndex runs; the Finally clears the flag even if
            ' ReIndex throws.
            DisableClose = True
            ReIndex()
            DisableClose = False
        Catch ex As Exception
            Call cMsgBox(ex.Message & vbNewLine & ex.StackTrace)
        Finally
            DisableClose = False
        End Try
    End Sub

    Private Sub frmIndexFiles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Setting Cancel keeps the form open, and the saves below are skipped until the close goes
        ' through.
        If DisableClose Then
            e.Cancel = True : Exit Sub
        End If
        SaveDirs()
        SaveFilters()
    End Sub
    ''' <summary>
    ''' False until LoadSettings has run, so the grid's value changes while loading trigger no save.
    ''' </summary>
    Dim FormLoaded As Boolean
    Private Sub frmIndexFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
        FormLoaded = True
    End Sub
    Private Sub LoadSettings()
        ' AOT is applied first, then both lists load, and the warnings are set last from the
        ' loaded row counts.
        Me.TopMost = AOT
        LoadDirs()
        LoadFilters()
        ShowWarnnings()
    End Sub
    Private Sub cmsFoldersAddFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsFoldersAddFolder.Click
        Call AddFolder()
    End Sub
    ''' <summary>
    ''' Same flow as AddFilter: the path is refused if present, a bound SIDirs table is created when
    ''' the grid has none, the row is added and the list is saved.
    ''' </summary>
    Private Sub AddFolder()
        If FBD1.ShowDialog() = DialogResult.OK Then
            Dim dtTable As DataTable = DGrid1.DataSource
            ' The check compares the exact path string, so paths differing only in case or a
            ' trailing separator both get through.
            If FolderExists(FBD1.SelectedPath) >= 0 Then
                Call cMsgBox("Folder already on the list!")
                Exit Sub
            End If
            If IsNothing(dtTable) Then
                DGrid1.DataSource = Nothing
                DGrid1.Columns.Clear()
                dtTable = New DataTable("SIDirs")
                dtTable.Columns.Add("FullPath")
            End If
            dtTable.Rows.Add(FBD1.SelectedPath)
            DGrid1.DataSource = dtTable
            ShowWarnnings()
            DGrid1.Columns("FullPath").FillWeight = 100
            SaveDirs()
        End If
    End Sub
    ''' <summary>
    ''' Returns the first row whose FullPath equals the text, or -1 when absent or on error.
    ''' </summary>
    Private Function FolderExists(ByVal txtFolder As String) As Integer
        Try
            Dim intDGrid As Integer
            For intDGrid = 0 To DGrid1.Rows.Count - 1
                With DGrid1.Rows.Item(intDGrid)
                    If .Cells("FullPath").Value = txtFolder Then
                        Return intDGrid
                    End If
                End With
            Next
            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Each warning label shows only while its grid has no rows; only the folder label is sent
    ''' behind the other controls.
    ''' </summary>
    Private Sub ShowWarnnings()
        If DGrid1.Rows.Count = 0 Then
            lblWarningFolder.Visible = True
            lblWarningFolder.SendToBack()
        Else
            lblWarningFolder.Visible = False
        End If
        If DGrid2.Rows.Count = 0 Then
            lblWarningFilter.Visible = True
        Else
            lblWarningFilter.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' A right-click on a data row makes that cell current, so the remove item acts on it via
    ''' CurrentRow; clicks on the column header row, index -1, are ignored.
    ''' </summary>
    Private Sub DGrid1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGrid1.CellMouseClick
        Dim pCur As Point
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells(e.ColumnIndex)
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            ' The menu opens at the screen cursor position, converted to grid coordinates.
            pCur = sender.PointToClient(getCursor)
            cmsFoldersRemoveFolder.Enabled = True
            cmsFolders.Show(sender, pCur.X, pCur.Y)
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
        End If
    End Sub
    ''' <summary>
    ''' A right-click where no cell handler has opened the menu, such as empty grid space, opens it
    ''' with remove disabled, since no row is chosen.
    ''' </summary>
    Private Sub DGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGrid1.MouseUp
        Dim pCur As Point
        If e.Button = Windows.Forms.MouseButtons.Right And cmsFolders.Visible = False Then
            pCur = sender.PointToClient(getCursor)
            cmsFoldersRemoveFolder.Enabled = False
            cmsFolders.Show(sender, pCur.X, pCur.Y)
        End If
    End Sub

    ''' <summary>
    ''' Same as the folder grid handler, for the filter grid and its menu.
    ''' </summary>
    Private Sub DGrid2_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGrid2.CellMouseClick
        Dim pCur As Point
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            sender.CurrentCell = sender.Rows(e.RowIndex).Cells(e.ColumnIndex)
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            pCur = sender.PointToClient(getCursor)
            cmsFiltersRemoveFilter.Enabled = True
            cmsFilters.Show(sender, pCur.X, pCur.Y)
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
        End If
    End Sub
    ''' <summary>
    ''' Same as DGrid1_MouseUp, for filters.
    ''' </summary>
    Private Sub DGrid2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGrid2.MouseUp
        Dim pCur As Point
        If e.Button = Windows.Forms.MouseButtons.Right And cmsFilters.Visible = False Then
            pCur = sender.PointToClient(getCursor)
            cmsFiltersRemoveFilter.Enabled = False
            cmsFilters.Show(sender, pCur.X, pCur.Y)
        End If
    End Sub


    Private Sub cmsFoldersRemoveFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsFoldersRemoveFolder.Click
        ' Removing raises RowsRemoved, which updates the warnings, and the file is saved straight
        ' away. The row goes through its bound DataRowView: under Mono, Rows.RemoveAt leaves the
        ' table's row, and a delete while a cell of the row is edited takes the next row.
        DGrid1.EndEdit()
        DGrid1.CurrentRow.DataBoundItem.Delete()
        SaveDirs()
    End Sub
    ''' <summary>
    ''' Same removal path as for folders, then the filter list is saved.
    ''' </summary>
    Private Sub cmsFiltersRemoveFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsFiltersRemoveFilter.Click
        DGrid2.EndEdit()
        DGrid2.CurrentRow.DataBoundItem.Delete()
        SaveFilters()
    End Sub

    ''' <summary>
    ''' Clears DisableClose so FormClosing lets the close through and saves both lists.
    ''' </summary>
    Private Sub TSbtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSbtnExit.Click
        DisableClose = False
        Me.Close()
    End Sub


    Private Sub TSbtnSaveChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSbtnSaveChanges.Click
        SaveFilters()
        SaveDirs()
    End Sub

    ''' <summary>
    ''' Sets the shared flag for GetListOfFiles to see and lets the form close again.
    ''' </summary>
    Private Sub TSbtnCancelIndexing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSbtnCancelIndexing.Click
        CancelIndexing = True
        DisableClose = False
    End Sub
    Private Sub btnAddPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPath.Click
        AddFolder()
    End Sub
    Private Sub btnAddFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFilter.Click
        AddFilter()
    End Sub
    ''' <summary>
    ''' One handler serves both grids, since ShowWarnnings checks both row counts each time.
    ''' </summary>
    Private Sub DGrid1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGrid1.RowsAdded, DGrid2.RowsAdded
        Call ShowWarnnings()
    End Sub
    Private Sub DGrid1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DGrid1.RowsRemoved, DGrid2.RowsRemoved
        Call ShowWarnnings()
    End Sub
    ''' <summary>
    ''' Saves the filter list on every cell edit once loading is done.
    ''' </summary>
    Private Sub DGrid2_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGrid2.CellValueChanged
        ' Cleared while saving: SaveFilters' EndEdit raises this event again under Mono.
        If FormLoaded Then
            FormLoaded = False
            SaveFilters()
            FormLoaded = True
        End If
    End Sub
End Class
