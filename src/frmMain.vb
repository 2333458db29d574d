''' <summary>
''' Runs the main window of a file-index search. It reads the index table from SIData.xml into
''' ListOfFiles, filters it by the words typed in txtSearch, and shows the matches in DGrid1, where
''' files can be passed to RunFile, inspected or dragged out. LoadSettings runs on the first Load
''' and ends by setting FormLoaded; the handlers of rbShowLimited, rbShowAllFiles and txtFilesShown,
''' and SearchList, do nothing before that. With search-as-you-type on, each edit restarts tmrSearch
''' and tmrSaveHistory, whose ticks call SearchList and SaveHistory; SearchList goes through
''' ShowData, which builds a new table of at most the capped number of rows for DGrid1. Search
''' history is kept in SIHistory.xml and in txtSearch's items, and window options are written
''' through XMLSettings on closing or on exit from the menu.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Applied to the FullPath column by every SizeFilesColumns call. It is read from and written
    ''' to the HideFullPath setting as it stands, and cmsFilesShowHidePath keeps it in step with the
    ''' column.
    ''' </summary>
    Private FullPathVisible As Boolean
    ''' <summary>
    ''' False until the end of LoadSettings. While it is False, setting rbShowAllFiles,
    ''' rbShowLimited or txtFilesShown during loading writes no setting and reloads no grid.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Row cap for ShowData: -1 shows every match, and any other value comes from txtFilesShown.
    ''' </summary>
    Private ShowNumber As Long = -1

    Private Sub LoadSettings()
        TSbtnAbout.Image = Me.Icon.ToBitmap
        Me.Text = "SimpleIndexing - Rev. " & My.Application.Info.Version.Major & "." & _
            My.Application.Info.Version.Minor & "." & _
            My.Application.Info.Version.Build & "." & _
            My.Application.Info.Version.Revision & " / Key valid for next " & KeyValidFor() & " days"
        NI1.Icon = Me.Icon
        Dim ColorParts() As String
        Dim rgb(2) As Integer
        ' SBC is parsed from an "R,G,B" string, the same form SaveSettings writes. The value needs
        ' at least three comma-separated whole numbers: "255,255,225" gives red 255, green 255,
        ' blue 225.
        ColorParts = Split(XMLSettings.GetSettings("Program", "SBC", "255,255,225", GetType(String)), ",")
        rgb(0) = CInt(ColorParts(0))
        rgb(1) = CInt(ColorParts(1))
        rgb(2) = CInt(ColorParts(2))
        SBC = Color.FromArgb(rgb(0), rgb(1), rgb(2))

        ReDim ColorParts(2)
        ColorParts(0) = "0"
        ColorParts(1) = "0"
        ColorParts(2) = "0"
        ' NSBC is parsed the same way. txtFilesShown takes NSBC as its back colour when it loses
        ' focus, and SBC when it gets focus; SBC is also the grid's selection colour.
        ColorParts = Split(XMLSettings.GetSettings("Program", "NSBC", "255,255,255", GetType(String)), ",")
        rgb(0) = CInt(ColorParts(0))
        rgb(1) = CInt(ColorParts(1))
        rgb(2) = CInt(ColorParts(2))
        NSBC = Color.FromArgb(rgb(0), rgb(1), rgb(2))

        ' Size and splitter are restored before centring, so the centring below uses the restored
        ' size.
        Me.Width = XMLSettings.GetSettings("Program", "Width", Me.Width, GetType(String))
        Me.Height = XMLSettings.GetSettings("Program", "Height", Me.Height, GetType(String))
        SC1.SplitterDistance = XMLSettings.GetSettings("Program", "Splitter", SC1.SplitterDistance, GetType(String))
        ' Centres the window on the primary screen. With a screen 1920 pixels wide and a width of
        ' 800, Left is 960 - 400 = 560.
        Me.Left = Screen.PrimaryScreen.Bounds.Width / 2 - Me.Width / 2
        Me.Top = Screen.PrimaryScreen.Bounds.Height / 2 - Me.Height / 2

        NI1.BalloonTipTitle = "Simple Indexing"
        NI1.BalloonTipText = "Ver. " & My.Application.Info.Version.Major & "." & _
            My.Application.Info.Version.Minor & "." & _
            My.Application.Info.Version.Build & "." & _
            My.Application.Info.Version.Revision & vbCr & vbLf & _
            "http://www.lormerex.example"
        NI1.Text = "Simple Indexing" & vbCr & vbLf & "Ver. " & My.Application.Info.Version.Major & "." & _
            My.Application.Info.Version.Minor & "." & _
            My.Application.Info.Version.Build & "." & _
            My.Application.Info.Version.Revision

        ' The HideFullPath value goes straight into FullPathVisible. SaveSettings writes the same
        ' field back under the same key, so the pair round-trips unchanged.
        FullPathVisible = XMLSettings.GetSettings("Program", "HideFullPath", False, GetType(Boolean))
        ' ShowDisplayOptions holds the collapsed state of SC1's second panel, which is how
        ' TSbtnDisplay_Click and SaveSettings store it.
        SC1.Panel2Collapsed = XMLSettings.GetSettings("Program", "ShowDisplayOptions", False, GetType(Boolean))

        If XMLSettings.GetSettings("Program", "ShowAllFiles", False, GetType(Boolean)) Then
            rbShowAllFiles.Checked = True
        Else
            rbShowLimited.Checked = True
        End If
        txtFilesShown.Text = XMLSettings.GetSettings("Program", "ShowNumber", 100, GetType(Long))


        ' ShowNumber follows the chosen button. Limited with the text "100" gives 100, and all
        ' files gives -1.
        If rbShowLimited.Checked Then
            ShowNumber = CLng(txtFilesShown.Text)
        Else
            ShowNumber = -1
        End If


        OpacityLevel = XMLSettings.GetSettings("Program", "Opacity", "1", GetType(Double))
        ' Opacity has a floor: a stored 0.05 is raised to 0.2, and 1 leaves the window fully
        ' opaque.
        If OpacityLevel < 0.2 Then OpacityLevel = 0.2
        Me.Opacity = OpacityLevel

        AOT = XMLSettings.GetSettings("Program", "AOT", False, GetType(Boolean))

        DGrid1.RowTemplate.DefaultCellStyle.SelectionBackColor = SBC
        ' The setting is in seconds and the timer interval in milliseconds, so the stored 2
        ' becomes 2000.
        tmrSaveHistory.Interval = XMLSettings.GetSettings("Program", "TimeSaveHistory", 2, GetType(Integer)) * 1000

        ' SAYT decides whether txtSearch_TextChanged restarts the search and history timers on
        ' each edit.
        SAYT = XMLSettings.GetSettings("Program", "SearchAsYouType", True, GetType(Boolean))

        LoadHistory()
        ' The index is loaded into ListOfFiles here but not shown. The grid is filled only by a
        ' later LoadData(True) or a search, or by tmrLoadData when the list is to load on startup.
        LoadData(False)
        If XMLSettings.GetSettings("Program", "StartupLoadList", False, GetType(Boolean)) Then tmrLoadData.Start()

        Me.TopMost = AOT
        FormLoaded = True
        If lblFilesShown.Text = "" Then lblFilesShown.Text = "Files shown: 0"
    End Sub
    ''' <summary>
    ''' Fills txtSearch's item list from the Name column of the Files table in SIHistory.xml, which
    ''' is the table SaveHistory writes. When history is off, the file gives Nothing or the table is
    ''' absent, the list is only cleared. Every path clears the items first, so no entries remain
    ''' from an earlier call.
    ''' </summary>
    Private Sub LoadHistory()
        If XMLSettings.GetSettings("Program", "KeepHistory", True, GetType(Boolean)) = True Then
            txtSearch.AutoCompleteSource = AutoCompleteSource.ListItems
            txtSearch.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            Dim xml As New DataSet
            xml = ReadXMLFile("SIHistory.xml")
            If Not IsNothing(xml) Then
                Dim xmlDT As DataTable = xml.Tables("Files")
                If Not IsNothing(xmlDT) Then
                    txtSearch.Items.Clear()
                    For i As Integer = 0 To xmlDT.Rows.Count - 1
                        txtSearch.Items.Add(xml.Tables("Files").Rows(i)("Name"))
                    Next
                Else
                    txtSearch.Items.Clear()
                End If
            Else
                txtSearch.Items.Clear()
            End If
        Else
            txtSearch.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Size, splitter and path visibility are not written while the window is maximized or
    ''' minimized, so the stored size stays the normal one.
    ''' </summary>
    Private Sub SaveSettings()
        If Me.WindowState = FormWindowState.Normal Then
            XMLSettings.WriteSettings("Program", "Width", Me.Width, GetType(String))
            XMLSettings.WriteSettings("Program", "Height", Me.Height, GetType(String))
            XMLSettings.WriteSettings("Program", "Splitter", SC1.SplitterDistance, GetType(String))
            XMLSettings.WriteSettings("Program", "HideFullPath", FullPathVisible, GetType(Boolean))

        End If
        ' Colours are written as "R,G,B" text, the form LoadSettings splits back. White, for
        ' example, is written "255,255,255".
        XMLSettings.WriteSettings("Program", "SBC", SBC.R & "," & SBC.G & "," & SBC.B, GetType(String))
        XMLSettings.WriteSettings("Program", "NSBC", NSBC.R & "," & NSBC.G & "," & NSBC.B, GetType(String))

        XMLSettings.WriteSettings("Program", "ShowDisplayOptions", SC1.Panel2Collapsed, GetType(Boolean))

        XMLSettings.WriteSettings("Program", "Opacity", OpacityLevel, GetType(Double))

        XMLSettings.WriteSettings("Program", "AOT", AOT, GetType(Boolean))
    End Sub
    ''' <summary>
    ''' Reads SIData.xml afresh into ListOfFiles on each call. With DisplayData False the grid gets
    ''' no rows; with True, ShowData("") lists the index with the row cap and no word filter,
    ''' whatever txtSearch holds. If ReadXMLFile returns Nothing, ListOfFiles becomes Nothing, and
    ''' SearchList then does nothing.
    ''' </summary>
    Private Sub LoadData(ByVal DisplayData As Boolean)
        Dim xmlData As New DataSet
        xmlData = ReadXMLFile("SIData.xml")
        If Not IsNothing(xmlData) Then
            ListOfFiles = xmlData.Tables("Files")
            ' Columns are cleared here so that SizeFilesColumns, below, recreates the three named
            ' columns even when no data is shown.
            DGrid1.Columns.Clear()
            If DisplayData Then ShowData("")
        Else
            ListOfFiles = Nothing
            DGrid1.DataSource = Nothing
        End If
        ' Runs in both branches, so the FullPath, Filename and Type columns exist when LoadData
        ' returns.
        SizeFilesColumns()
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation puts the focus back in the search box.
        txtSearch.Focus()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+T toggles AOT. Ctrl+Q minimises, and frmMain_SizeChanged then takes the window off
        ' the taskbar.
        If e.KeyCode = Keys.T And e.Control Then
            ' Handled, so that Mono's search box does not hand the key on to the form a second time.
            e.Handled = True
            SetAOT()
        ElseIf e.KeyCode = Keys.Q And e.Control Then
            Me.WindowState = FormWindowState.Minimized
        ElseIf e.KeyCode = Keys.Enter And DGrid1.Focused Then
            ' Handled here, before the grid sees it: Mono's grid moves to the next row on Enter even
            ' when its own KeyDown is handled.
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Flips AOT, applies it to TopMost and stores it at once instead of waiting for SaveSettings.
    ''' </summary>
    Private Sub SetAOT()
        AOT = Not AOT
        Me.TopMost = AOT
        XMLSettings.WriteSettings("Program", "AOT", AOT, GetType(Boolean))
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again whenever the window is made anew, as ShowInTaskbar does on
        ' minimising to the tray and restoring; the settings are loaded once.
        If FormLoaded Then Exit Sub
        LoadSettings()

        ApplyColors(Me)
    End Sub
    ''' <summary>
    ''' After the indexing dialog closes, the grid is bound directly to ListOfFiles as it then
    ''' stands, so all its rows show with no word filter or row cap. Disposing the default instance
    ''' makes the next use of frmIndexFiles create a new form. Any exception is shown with its stack
    ''' trace.
    ''' </summary>
    Private Sub TSbtnIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnIndex.Click
        Try
            frmIndexFiles.ShowDialog(Me)
            frmIndexFiles.Dispose()
            ' The source is detached and the columns removed first, so the new binding builds its
            ' columns from ListOfFiles' schema.
            DGrid1.DataSource = Nothing
            DGrid1.Columns.Clear()
            DGrid1.DataSource = ListOfFiles
            SizeFilesColumns()
        Catch ex As Exception
            cMsgBox(ex.Message & vbCr & vbLf & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub
    Private Sub DGrid1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGrid1.CellDoubleClick
        ' A header double-click (row index -1) opens nothing.
        If e.RowIndex <> -1 Then RunFile(DGrid1.CurrentRow.Cells("FullPath").Value)
    End Sub

    Private Sub DGrid1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGrid1.DataError
        cMsgBox(e.Exception.Message, MsgBoxStyle.OkOnly, "", "")
    End Sub

    ''' <summary>
    ''' A right-click opens the menu with Open and File info disabled. Dgrid1_CellMouseClick enables
    ''' them when the click hits a row. While the menu is visible, this handler leaves it and its
    ''' items alone.
    ''' </summary>
    Private Sub DGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGrid1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right And Not cmsFiles.Visible Then
            cmsFilesOpenFile.Enabled = False
            cmsFilesFileInfo.Enabled = False
            ' The point from getCursor is converted with PointToClient, so the menu is placed
            ' relative to DGrid1.
            Dim location As Point = DGrid1.PointToClient(getCursor())
            cmsFiles.Show(DGrid1, location.X, location.Y)
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking a row opens the menu for that row. A header click (row index -1) is ignored.
    ''' With zero or one row selected, the current row and the selection move to the clicked row, so
    ''' the menu's actions take that row. A larger selection is kept.
    ''' </summary>
    Private Sub Dgrid1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGrid1.CellMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            ' sender is DGrid1, reached here through late binding.
            If sender.selectedrows.count <= 1 Then
                For selection As Integer = 0 To DGrid1.SelectedRows.Count - 1
                    DGrid1.SelectedRows(selection).Selected = False
                Next
                sender.CurrentCell = sender.Rows(e.RowIndex).Cells(e.ColumnIndex)
                sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
            End If
            Dim location As Point = DGrid1.PointToClient(getCursor())
            cmsFilesOpenFile.Enabled = True
            cmsFilesFileInfo.Enabled = True
            cmsFiles.Show(DGrid1, location.X, location.Y)
        End If
    End Sub
    ''' <summary>
    ''' Dragging with the left button while one row is selected: the row under the pointer is
    ''' selected too, then every selected FullPath value goes out as a file-drop list. Drags that
    ''' begin with several rows selected start in DGrid1_CellMouseDown instead.
    ''' </summary>
    Private Sub DGrid1_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGrid1.CellMouseMove
        If e.Button = Windows.Forms.MouseButtons.Left And DGrid1.SelectedRows.Count = 1 Then
            Dim hti As DataGridView.HitTestInfo = DGrid1.HitTest(e.X, e.Y)
            If hti.RowIndex <> -1 Then
                DGrid1.Rows(DGrid1.HitTest(e.X, e.Y).RowIndex).Selected = True
            End If
            Dim obj As New DataObject
            Dim col As New Specialized.StringCollection
            For i As Integer = 0 To DGrid1.SelectedRows.Count - 1
                col.Add(DGrid1.SelectedRows(i).Cells("FullPath").Value.ToString())
            Next

            ' SetFileDropList puts the paths in the file-drop format, and DoDragDrop offers only
            ' the Copy effect.
            obj.SetFileDropList(col)
            DGrid1.DoDragDrop(obj, DragDropEffects.Copy)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the FullPath column and records the result in FullPathVisible, which the next
    ''' SizeFilesColumns applies and SaveSettings stores.
    ''' </summary>
    Private Sub cmsFilesShowHidePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFilesShowHidePath.Click
        DGrid1.Columns("FullPath").Visible = Not DGrid1.Columns("FullPath").Visible
        FullPathVisible = DGrid1.Columns("FullPath").Visible
    End Sub

    Private Sub txtFilesShown_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilesShown.GotFocus
        sender.backcolor = SBC
    End Sub
    ''' <summary>
    ''' Adds the current search text to the history and rewrites SIHistory.xml. It runs after Enter
    ''' in the search box and from tmrSaveHistory. It returns without writing when the text is
    ''' empty, is already in the list, or history is switched off.
    ''' </summary>
    Private Sub SaveHistory()
        Try

            If txtSearch.Text = "" Then Exit Sub
            If CheckHistory(txtSearch.Text) = True Then Exit Sub
            If Not XMLSettings.GetSettings("Program", "KeepHistory", True, GetType(Boolean)) Then Exit Sub

            Dim DaysToKeep As Integer
            DaysToKeep = XMLSettings.GetSettings("Program", "HistoryDays", 10, GetType(Integer))
            ' The table and column names match what LoadHistory reads back: table Files, column
            ' Name.
            Dim DT As New DataTable("Files")
            DT.Columns.Add("Name")
            txtSearch.AutoCompleteCustomSource.Add(txtSearch.Text)
            txtSearch.Items.Add(txtSearch.Text)

            ' HistoryDays caps the number of entries. The oldest entries are at the start and are
            ' dropped down to the cap. For example, with a cap of 10 and 11 items, the first is
            ' removed and 10 are written.
            Do While txtSearch.Items.Count > DaysToKeep
                txtSearch.Items.RemoveAt(0)
            Loop

            ' After trimming, the count is at most the cap, so the loop writes every remaining
            ' item. With a cap of 10 and 4 items, rows 0 to 3 are written. A cap of 0 empties the
            ' list and writes a table with no rows.
            If DaysToKeep > txtSearch.Items.Count Then DaysToKeep = txtSearch.Items.Count
            For i As Integer = 0 To DaysToKeep - 1
                DT.Rows.Add(txtSearch.Items(i))
            Next
            ' The path is relative, so it is resolved against the working directory.
            DT.WriteXml("SIHistory.xml")
        Catch ex As Exception
            cMsgBox(ex.Message & vbCr & vbLf & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True at the first item equal to strSearch, and False for an empty list or no match.
    ''' An exception is shown and counts as no match, so SaveHistory goes on to add the text.
    ''' </summary>
    Private Function CheckHistory(ByVal strSearch As String) As Boolean
        Try
            For i As Integer = 0 To txtSearch.Items.Count - 1
                If txtSearch.Items(i) = strSearch Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            cMsgBox(ex.Message & vbCr & vbLf & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Enter is marked handled in KeyDown, KeyPress and KeyUp. The search runs from KeyPress and
    ''' again from KeyUp, where the text is also saved to history.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub
    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        ' Escape empties the box. With search-as-you-type on, that edit restarts the timers, so
        ' the grid then lists the index up to the cap, and SaveHistory returns on the empty text.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            txtSearch.Text = ""
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SearchList()
            SaveHistory()
        End If
    End Sub
    Private Sub txtFilesShown_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilesShown.LostFocus
        sender.backcolor = NSBC
    End Sub

    ''' <summary>
    ''' Debounce: each edit stops and restarts both timers, so SearchList and SaveHistory run only
    ''' when typing pauses for each timer's interval.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If SAYT = True Then
            tmrSearch.Stop()
            tmrSearch.Start()
            tmrSaveHistory.Stop()
            tmrSaveHistory.Start()
        End If
    End Sub
    ''' <summary>
    ''' Adds any of FullPath, Filename and Type that the grid lacks, as unbound columns. When a
    ''' bound table has already generated them, nothing is added. When the grid has no source, it
    ''' still gives SizeFilesColumns columns to look up by name.
    ''' </summary>
    Private Sub RebuildFilesColumns()
        If Not DGrid1.Columns.Contains("FullPath") Then
            DGrid1.Columns.Add("FullPath", "FullPath")
            DGrid1.Columns("FullPath").FillWeight = 100
        End If
        If Not DGrid1.Columns.Contains("Filename") Then
            DGrid1.Columns.Add("Filename", "Filename")
            DGrid1.Columns("Filename").FillWeight = 100
        End If
        If Not DGrid1.Columns.Contains("Type") Then
            DGrid1.Columns.Add("Type", "Type")
            DGrid1.Columns("Type").FillWeight = 100
        End If
    End Sub
    ''' <summary>
    ''' Prepares one search word for a quoted LIKE pattern in a DataTable filter, so that it matches
    ''' literally. The wildcards * and % and the escaping brackets are each wrapped in brackets, and
    ''' a single quote is doubled. For example, a*b's becomes a[*]b''s.
    ''' </summary>
    Private Function EscapeFilterValue(ByVal Value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In Value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Filters ListOfFiles by the words in Filter and shows the matches in DGrid1 through a new
    ''' three-column table. Every space-separated word must occur somewhere in FullPath: "foo bar"
    ''' becomes FullPath LIKE '%foo%' AND FullPath LIKE '%bar%'. Repeated spaces give empty words,
    ''' which are skipped, and no words at all selects every row. ListOfFiles must not be Nothing.
    ''' </summary>
    Private Sub ShowData(Optional ByVal Filter As String = "")
        Dim dr() As DataRow
        Dim Filters() As String = Split(Filter, " ")
        Filter = ""
        Dim i As Long = 0
        For l As Long = 0 To Filters.Length - 1
            If Filters(l) <> "" Then
                If Filter = "" Then
                    Filter = String.Format(" LIKE '%{0}%'", EscapeFilterValue(Filters(l)))
                Else
                    Filter += String.Format(" AND FullPath LIKE '%{0}%'", EscapeFilterValue(Filters(l)))
                End If
            End If
        Next
        ' The first condition was built without the column name, which is added here once. Text
        ' made only of spaces leaves Filter empty.
        If Filter <> "" Then Filter = "FullPath " & Filter
        If Filter = "" Then
            dr = ListOfFiles.Select()
        Else
            dr = ListOfFiles.Select(Filter)
        End If

        ' The grid is detached before filling, so DataSourceChanged fires here and again at the
        ' binding below, where the label gets the final count.
        DGrid1.DataSource = Nothing
        DGrid1.Rows.Clear()
        DGrid1.Columns.Clear()
        DGrid1.SuspendLayout()
        Dim DGs As New DataTable("Files")
        DGs.Columns.Add("FullPath")
        DGs.Columns.Add("Filename")
        DGs.Columns.Add("Type")
        ' MaxDisplay is the last index shown. With 250 matches and a cap of 100 it is 99, which
        ' gives 100 rows. With 30 matches it is 29. With no matches, or a cap of 0, it is -1 and
        ' the loop adds nothing.
        Dim MaxDisplay As Long = 0
        ' ShowNumber -1 means no cap. Otherwise the cap is read from txtFilesShown's text.
        If ShowNumber = -1 Then
            MaxDisplay = dr.Length - 1
        Else
            If CDbl(txtFilesShown.Text) > dr.Length - 1 Then
                MaxDisplay = dr.Length - 1
            Else
                MaxDisplay = CDbl(txtFilesShown.Text) - 1
            End If
        End If
        For i = 0 To MaxDisplay
            DGs.Rows.Add(dr(i).Item("FullPath"), dr(i).Item("Filename"), dr(i).Item("Type"))
        Next
        DGrid1.DataSource = DGs
        SizeFilesColumns()
        DGrid1.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Each tick runs one search and stops the timer on every path, so a pause in typing gives one
    ''' search.
    ''' </summary>
    Private Sub tmrSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSearch.Tick
        Try
            SearchList()
        Catch ex As Exception
            tmrSearch.Stop()
            cMsgBox(ex.Message & vbCr & vbLf & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        Finally
            tmrSearch.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the rows of ListOfFiles that match txtSearch's text. It does nothing while there is no
    ''' index or loading is unfinished. The timer is stopped on every path, so a search started by
    ''' Enter also cancels a pending timed one.
    ''' </summary>
    Private Sub SearchList()
        Try
            If IsNothing(ListOfFiles) Or FormLoaded = False Then
                tmrSearch.Stop()
                Exit Sub
            End If
            tmrSearch.Stop()
            ShowData(txtSearch.Text)
        Catch ex As Exception
            tmrSearch.Stop()
            cMsgBox(ex.Message & vbCr & vbLf & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        Finally
            tmrSearch.Stop()
            DGrid1.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Fires on each DataSource change, so the columns are re-sized and the count label follows
    ''' whatever the grid holds.
    ''' </summary>
    Private Sub DGrid1_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGrid1.DataSourceChanged
        SizeFilesColumns()
        lblFilesShown.Text = "Files shown: " & DGrid1.Rows.Count
    End Sub
    ''' <summary>
    ''' Makes sure the three columns exist, then applies FullPathVisible and the fill weights. The
    ''' weights are relative, 100 : 100 : 20. When the grid fills its width with all three columns
    ''' visible, Type gets 20 of 220 parts, one part in eleven.
    ''' </summary>
    Private Sub SizeFilesColumns()
        RebuildFilesColumns()
        DGrid1.Columns("FullPath").Visible = FullPathVisible
        DGrid1.Columns("FullPath").FillWeight = 100
        DGrid1.Columns("Filename").FillWeight = 100
        DGrid1.Columns("Type").FillWeight = 20
    End Sub

    ''' <summary>
    ''' Keeps SC1's second panel 72 pixels high after a resize, provided the panel is shown and SC1
    ''' is taller than 73. At a height of 500 the splitter goes to 428.
    ''' </summary>
    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        If (SC1.Height - 72) > 1 Then
            If Not SC1.Panel2Collapsed Then
                SC1.SplitterDistance = (SC1.Height - 72)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Minimising makes NI1 visible and takes the window off the taskbar; any other state reverses
    ''' both.
    ''' </summary>
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            NI1.Visible = True
            Me.ShowInTaskbar = False
        Else
            NI1.Visible = False
            Me.ShowInTaskbar = True
        End If
    End Sub

    Private Sub NI1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NI1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            NI1.ShowBalloonTip(3000)
        End If
    End Sub

    ''' <summary>
    ''' Undoes the minimised state: the taskbar entry comes back, NI1 is hidden and the window
    ''' returns to normal, as in mnubtnRestore_Click.
    ''' </summary>
    Private Sub NI1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NI1.MouseDoubleClick
        Me.ShowInTaskbar = True
        NI1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub mnubtnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubtnRestore.Click
        Me.ShowInTaskbar = True
        NI1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' The tray icon is hidden before End, so it does not stay in the notification area after the
    ''' process ends. End raises no FormClosing, so the settings are saved here.
    ''' </summary>
    Private Sub mnubtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubtnExit.Click
        SaveSettings()
        NI1.Visible = False
        End
    End Sub

    Private Sub cmsFilesFileInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFilesFileInfo.Click
        ShowFileInfo()
    End Sub
    ''' <summary>
    ''' Passes the current row's FullPath to frmFileInfo through its FileName member, shows the form
    ''' modally, then disposes it so the next call gets a new instance. A current row must exist.
    ''' </summary>
    Private Sub ShowFileInfo()
        frmFileInfo.FileName = DGrid1.CurrentRow.Cells("FullPath").Value
        frmFileInfo.ShowDialog(Me)
        frmFileInfo.Dispose()
    End Sub

    Private Sub cmsFilesOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsFilesOpenFile.Click
        RunFile(DGrid1.CurrentRow.Cells("FullPath").Value)
    End Sub

    ''' <summary>
    ''' Runs once: the timer is stopped before the question is asked, so it does not tick again
    ''' while the box is open. The question appears only when SIData.xml exists in the working
    ''' directory, and Yes loads and shows the index.
    ''' </summary>
    Private Sub tmrLoadData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoadData.Tick
        tmrLoadData.Stop()
        tmrLoadData.Enabled = False

        If FileIO.FileSystem.FileExists("SIData.xml") Then
            If cMsgBox("Show indexed files?", MsgBoxStyle.YesNo, "", "") = MsgBoxResult.Yes Then
                LoadData(True)
            End If
        End If
        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Choosing the limited mode takes the cap from txtFilesShown, stores the mode and reloads the
    ''' index from file. The grid is then redrawn with the cap and without the current search words.
    ''' </summary>
    Private Sub rbShowLimited_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShowLimited.CheckedChanged
        If FormLoaded = False Then Exit Sub
        If rbShowLimited.Checked Then
            ShowNumber = CLng(txtFilesShown.Text)
            XMLSettings.WriteSettings("Program", "ShowAllFiles", False, GetType(Boolean))
            LoadData(True)
        End If
    End Sub

    ''' <summary>
    ''' Each button acts only when it becomes checked, so one change of mode reloads once.
    ''' </summary>
    Private Sub rbShowAllFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbShowAllFiles.CheckedChanged
        If FormLoaded = False Then Exit Sub
        If rbShowAllFiles.Checked Then
            ShowNumber = -1
            XMLSettings.WriteSettings("Program", "ShowAllFiles", True, GetType(Boolean))
            LoadData(True)
        End If
    End Sub

    ''' <summary>
    ''' When the panel is shown, the splitter is first set to leave it 72 pixels, as in
    ''' frmMain_ResizeEnd. The panel is then toggled and its collapsed state stored at once.
    ''' </summary>
    Private Sub TSbtnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnDisplay.Click
        If (SC1.Height - 72) > 1 Then
            If Not SC1.Panel2Collapsed Then
                SC1.SplitterDistance = (SC1.Height - 72)
            End If
        End If
        SC1.Panel2Collapsed = Not SC1.Panel2Collapsed

        XMLSettings.WriteSettings("Program", "ShowDisplayOptions", SC1.Panel2Collapsed, GetType(Boolean))
    End Sub

    ''' <summary>
    ''' NumPad0 opens the file information dialog for the current row when at least one row is
    ''' selected.
    ''' </summary>
    Private Sub DGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGrid1.KeyDown
        If e.KeyCode = Keys.NumPad0 Then
            If DGrid1.SelectedRows.Count > 0 Then
                ShowFileInfo()
            End If
        End If
    End Sub
    Private Sub txtFilesShown_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilesShown.KeyDown
        ' Only digits (on the main keys without Shift, or on the keypad), editing keys and Enter are
        ' let through. Enter reloads the grid with the new cap.
        If ((e.KeyCode >= Keys.D0) And (e.KeyCode <= Keys.D9) And Not e.Shift) Or ((e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9)) Or
            e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            If e.KeyCode = Keys.Enter Then
                LoadData(True)
            End If
        Else
            ' SuppressKeyPress keeps a rejected key's character out of the box; Shift+5, for
            ' example, is rejected.
            e.SuppressKeyPress = True
            e.Handled = True
        End If
    End Sub

    Private Sub txtFilesShown_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFilesShown.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFilesShown_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilesShown.KeyUp
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub

    ''' <summary>
    ''' An emptied box is set to "0" and selected, so the next digit typed replaces it; that
    ''' assignment raises this event again with "0". Any other text selects the limited mode. If
    ''' that mode was not already checked, rbShowLimited_CheckedChanged fires and reloads the grid
    ''' with the new number before it is stored here.
    ''' </summary>
    Private Sub txtFilesShown_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilesShown.TextChanged
        If FormLoaded = False Then Exit Sub
        If sender.text = "" Then
            sender.text = 0
            sender.SelectAll()
        Else
            rbShowLimited.Checked = True
            ShowNumber = CLng(sender.text)
            XMLSettings.WriteSettings("Program", "ShowNumber", ShowNumber, GetType(Long))
        End If
    End Sub
    ''' <summary>
    ''' After the settings dialog, the options are read back and applied, the history list is
    ''' refilled and the current search runs again.
    ''' </summary>
    Private Sub TSbtnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnSettings.Click
        frmSettings.ShowDialog(Me)
        OpacityLevel = XMLSettings.GetSettings("Program", "Opacity", "1", GetType(Double))
        If OpacityLevel < 0.2 Then OpacityLevel = 0.2
        AOT = XMLSettings.GetSettings("Program", "AOT", False, GetType(Boolean))
        Me.Opacity = OpacityLevel
        Me.TopMost = AOT
        ApplyColors(Me)
        DGrid1.RowTemplate.DefaultCellStyle.SelectionBackColor = SBC
        tmrSaveHistory.Interval = XMLSettings.GetSettings("Program", "TimeSaveHistory", 2, GetType(Integer)) * 1000
        LoadHistory()
        SearchList()
    End Sub

    ''' <summary>
    ''' Enter with a row selected passes the current row's FullPath to RunFile. KeyPress is the only
    ''' grid handler that acts on Enter; DGrid1_KeyUp only marks it handled.
    ''' </summary>
    Private Sub DGrid1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGrid1.KeyPress
        If DGrid1.SelectedRows.Count = 0 Then Exit Sub
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            RunFile(DGrid1.CurrentRow.Cells("FullPath").Value)
        End If
    End Sub

    Private Sub DGrid1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGrid1.KeyUp
        If e.KeyCode = Keys.Enter Then e.Handled = True
    End Sub
    ''' <summary>
    ''' With more than one row selected, a left press starts a copy drag of every selected FullPath
    ''' value at once. Drags of a single row start in DGrid1_CellMouseMove.
    ''' </summary>
    Private Sub DGrid1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGrid1.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And DGrid1.SelectedRows.Count > 1 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim obj As New DataObject
                Dim col As New Specialized.StringCollection
                For i As Integer = 0 To DGrid1.SelectedRows.Count - 1
                    col.Add(DGrid1.SelectedRows(i).Cells("FullPath").Value.ToString())
                Next
                obj.SetFileDropList(col)
                DGrid1.DoDragDrop(obj, DragDropEffects.Copy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Showing the dialog and then disposing it means each opening uses a new default instance.
    ''' </summary>
    Private Sub TSbtnLegend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnLegend.Click
        frmLegend.ShowDialog()
        frmLegend.Dispose()
    End Sub

    Private Sub TSbtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnAbout.Click
        frmAbout.ShowDialog()
        frmAbout.Dispose()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SearchList()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fires after typing pauses for TimeSaveHistory seconds. The timer is stopped on every path,
    ''' so one pause saves at most one entry.
    ''' </summary>
    Private Sub tmrSaveHistory_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSaveHistory.Tick
        Try
            tmrSaveHistory.Stop()
            SaveHistory()
        Catch ex As Exception
            tmrSaveHistory.Stop()
            cMsgBox(ex.Message & vbCr & vbLf & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        Finally
            tmrSaveHistory.Stop()
        End Try
    End Sub

    Private Sub txtSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.SelectedIndexChanged

    End Sub
End Class
