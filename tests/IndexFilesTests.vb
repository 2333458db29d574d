''' <summary>
''' Drives the Index files dialog through the main window and checks what indexing writes to
''' SIData.xml, what the main grid then shows, and how the folder and filter lists are edited and
''' saved. Each test seeds SIDirs.xml and SIFilters.xml with WriteLists. FromMain then opens the
''' main window, arms a watcher that runs the test's steps on the dialog and exits it, and clicks
''' Index. Dialogs that those steps open in turn, such as the folder browser, the new-filter box and
''' message boxes, are answered by nested OnDialog watchers, which must be armed before the click
''' that shows them.
''' </summary>
Public Class IndexFilesTests
    Inherits ProgramFolder

    ''' <summary>Folder d holds a.txt, b.mp3 and sub/c.txt.</summary>
    Private Function MakeTree() As String
        ' Built under the test's own folder, so each test gets a fresh tree; the subfolder and the
        ' .mp3 file give the subfolder and filter options something to leave out.
        Dim d As String = Path.Combine(Folder, "d")
        Directory.CreateDirectory(Path.Combine(d, "sub"))
        For Each f In {"a.txt", "b.mp3", Path.Combine("sub", "c.txt")}
            File.WriteAllText(Path.Combine(d, f), f)
        Next
        Return d
    End Function

    ''' <summary>
    ''' Writes the lists in the shape the program loads them from, as relative files in the current
    ''' folder that ProgramFolder set; descriptions stay empty because the tests check only
    ''' patterns.
    ''' </summary>
    Private Shared Sub WriteLists(ByVal dirs As String(), ByVal filters As String())
        Dim dt As New DataTable("SIDirs")
        dt.Columns.Add("FullPath")
        For Each d In dirs
            dt.Rows.Add(d)
        Next
        dt.WriteXml("SIDirs.xml")
        dt = New DataTable("SIFilters")
        dt.Columns.Add("Description")
        dt.Columns.Add("Filter")
        For Each f In filters
            dt.Rows.Add("", f)
        Next
        dt.WriteXml("SIFilters.xml")
    End Sub

    ''' <summary>
    ''' Opens "Index files" from the main window, runs act on the dialog, closes it and returns the
    ''' full paths that the main grid then shows.
    ''' </summary>
    Private Shared Function FromMain(ByVal act As Action(Of frmIndexFiles)) As String()
        ' The watcher is armed before Index is clicked, so it is already polling when the dialog
        ' appears, and the Exit click at the end of act closes the dialog so the steps after it
        ' run.
        Using m = OpenMain()
            Using OnDialog(Of frmIndexFiles)(Sub(f)
                                                 act(f)
                                                 f.TSbtnExit.PerformClick()
                                             End Sub)
                m.TSbtnIndex.PerformClick()
            End Using
            ' Paths are sorted, so the comparison does not depend on the grid's row order.
            Return Grid(m).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FullPath").Value)).OrderBy(Function(p) p).ToArray()
        End Using
    End Function

    Private Shared Function Indexed() As String()
        ' Each row is flattened to FullPath|Filename|Type and sorted; d/a.txt gives
        ' ".../d/a.txt|a.txt|.txt", and the Type keeps its leading dot.
        Return ReadXMLFile("SIData.xml").Tables("Files").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("FullPath") & "|" & r("Filename") & "|" & r("Type"))).OrderBy(Function(p) p).ToArray()
    End Function

    ''' <summary>A right mouse button pressed and let go on a cell, sent to the grid's window as a real one arrives.</summary>
    Private Shared Sub RightClick(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer)
        Dim cell As Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        ' The point is packed with y in the high word and x in the low word, 5 pixels inside the
        ' cell: a cell at X=10, Y=20 gives (25 << 16) Or 15 = 1638415.
        Dim at As New IntPtr((cell.Y + 5) << 16 Or (cell.X + 5))
        ' WndProc is protected, so it is found by reflection and called with the right-button down
        ' message and then the up message, wParam 2 marking the right button as held.
        Dim wndProc = grid.GetType().GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        wndProc.Invoke(grid, {Message.Create(grid.Handle, &H204, New IntPtr(2), at)})
        wndProc.Invoke(grid, {Message.Create(grid.Handle, &H205, IntPtr.Zero, at)})
    End Sub

    ''' <summary>Picks the folder in the folder browser that "Select (add) folder" opens, and OK.</summary>
    Private Shared Sub AddFolder(ByVal f As frmIndexFiles, ByVal picked As String)
        ' The path is put on the browser component before the click, so accepting the browser
        ' hands back this folder.
        f.FBD1.SelectedPath = picked
        ' The browser is matched by its title because it is watched as a plain Form.
        Using OnDialog(Of Form)(Sub(browser) browser.DialogResult = DialogResult.OK, "Browse For Folder")
            f.btnAddPath.PerformClick()
        End Using
    End Sub

    ''' <summary>Types the filter in the dialog that "Create filter" opens, and adds it.</summary>
    Private Shared Sub AddFilter(ByVal f As frmIndexFiles, ByVal typed As String)
        ' Typing and Add run inside the new-filter box once it shows; any message box that the add
        ' brings up must be answered by a watcher the caller armed.
        Using OnDialog(Of frmNewFilter)(Sub(n)
                                            n.cboFilter.Text = typed
                                            n.TSbtnAdd.PerformClick()
                                        End Sub)
            f.btnAddFilter.PerformClick()
        End Using
    End Sub

    Private Shared Function SavedList(ByVal table As String, ByVal column As String) As String()
        ' Unlike Indexed, the values keep the file's order, so tests can check where a removed or
        ' added entry ended up.
        Return ReadXMLFile(table & ".xml").Tables(table).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column))).ToArray()
    End Function

    <Fact>
    Public Sub StartIndexingFindsTheFilteredFilesAndTheMainGridShowsThem()
        Dim d As String = MakeTree()
        WriteLists({d}, {"*.txt"})
        Dim status As String = Nothing
        Dim shown = FromMain(Sub(f)
                                 ' Unchecking subfolders leaves out sub/c.txt and the *.txt filter
                                 ' leaves out b.mp3, so exactly a.txt is indexed.
                                 f.cbSubfolders.Checked = False
                                 f.TSbtnIndex.PerformClick()
                                 status = f.lblFilesIndexed.Text & " " & f.lblStatus.Text
                             End Sub)
        Assert.Equal("Files indexed: 1 Status: Indexing finished", status)
        Assert.Equal({Path.Combine(d, "a.txt") & "|a.txt|.txt"}, Indexed())
        Assert.Equal({Path.Combine(d, "a.txt")}, shown)
    End Sub

    <Fact>
    Public Sub SubfoldersAndAllFilesWidenTheIndex()
        Dim d As String = MakeTree()
        WriteLists({d}, {"*.txt"})
        ' Subfolders keeps its default here, and sub/c.txt is found.
        FromMain(Sub(f) f.TSbtnIndex.PerformClick())
        Assert.Equal({Path.Combine(d, "a.txt"), Path.Combine(d, "sub", "c.txt")}, Indexed().Select(Function(r) r.Split("|"c)(0)))
        ' *.mp3 matches b.mp3 and *.* matches all three files, yet the count is 3, not 4: each
        ' file is indexed once, and the earlier two rows are replaced rather than added to.
        WriteLists({d}, {"*.mp3", "*.*"})
        FromMain(Sub(f) f.TSbtnIndex.PerformClick())
        Assert.Equal(3, Indexed().Length)
    End Sub

    <Fact>
    Public Sub EmptyListsAreWarnedAndRefused()
        Dim said As New List(Of String)
        ' Holds the warning labels' visibility as {folder, filter}, once before a filter is added
        ' and once after.
        Dim warned As Boolean()() = Nothing
        Using OnDialog(Of frmcMsgBox)(Sub(b)
                                          said.Add(b.txtMessage.Text)
                                          b.btnOK.PerformClick()
                                      End Sub)
            FromMain(Sub(f)
                         ' No list files were written, so both lists start empty and both warnings
                         ' show.
                         warned = {New Boolean() {f.lblWarningFolder.Visible, f.lblWarningFilter.Visible}}
                         ' Scan all adds the all-files filter, which hides the filter warning but
                         ' not the folder warning.
                         Using OnDialog(Of frmNewFilter)(Sub(n) n.TSbtnScanAll.PerformClick())
                             f.btnAddFilter.PerformClick()
                         End Using
                         warned = {warned(0), New Boolean() {f.lblWarningFolder.Visible, f.lblWarningFilter.Visible}}
                         ' Indexing now is refused with the folder message alone, which the outer
                         ' watcher answers.
                         f.TSbtnIndex.PerformClick()
                     End Sub)
        End Using
        Assert.Equal({True, True}, warned(0))
        Assert.Equal({True, False}, warned(1))
        Assert.Equal({"No folders selected to index!" & vbNewLine & "Add folders to list."}, said)
        said.Clear()
        ' The second half has a folder but no filters, and the refusal must leave SIData.xml
        ' unwritten.
        WriteLists({MakeTree()}, {})
        Using OnDialog(Of frmcMsgBox)(Sub(b)
                                          said.Add(b.txtMessage.Text)
                                          b.btnOK.PerformClick()
                                      End Sub)
            FromMain(Sub(f) f.TSbtnIndex.PerformClick())
        End Using
        Assert.Equal({"No filters selected to index!" & vbNewLine & "Add filters to list."}, said)
        Assert.False(File.Exists("SIData.xml"))
    End Sub

    <Fact>
    Public Sub AFolderOrFilterTwiceIsRefused()
        Dim d As String = MakeTree()
        WriteLists({d}, {"*.txt"})
        Dim said As New List(Of String)
        Using OnDialog(Of frmcMsgBox)(Sub(b)
                                          said.Add(b.txtMessage.Text)
                                          b.btnOK.PerformClick()
                                      End Sub)
            FromMain(Sub(f)
                         ' d is already listed and ".txt" becomes *.txt, so both adds are refused,
                         ' the folder first and then the filter.
                         AddFolder(f, d)
                         AddFilter(f, ".txt")
                     End Sub)
        End Using
        Assert.Equal({"Folder already on the list!", "Filter already on the list!"}, said)
    End Sub

    <Fact>
    Public Sub AfterARefusalTheNextNewFilterStartsEmptyAndItsCloseAddsNothing()
        WriteLists({MakeTree()}, {"*.txt"})
        Dim reopened As String = Nothing
        Using OnDialog(Of frmcMsgBox)(Sub(b) b.btnOK.PerformClick())
            FromMain(Sub(f)
                         ' "txt" becomes *.txt, a duplicate, so this add is refused and its
                         ' message box is answered with OK.
                         AddFilter(f, "txt")
                         Using OnDialog(Of frmNewFilter)(Sub(n)
                                                             ' The box reopens empty instead of keeping the
                                                             ' refused text, and closing it with png typed adds
                                                             ' nothing, so the saved list stays *.txt alone.
                                                             reopened = n.cboFilter.Text
                                                             n.cboFilter.Text = "png"
                                                             n.Close()
                                                         End Sub)
                             f.btnAddFilter.PerformClick()
                         End Using
                     End Sub)
        End Using
        Assert.Equal("", reopened)
        Assert.Equal({"*.txt"}, SavedList("SIFilters", "Filter"))
    End Sub

    <Fact>
    Public Sub ListsAreSavedAndLoadedAgain()
        Dim d As String = MakeTree()
        WriteLists({d, Path.Combine(d, "sub")}, {"*.txt"})
        Dim rows As Integer
        FromMain(Sub(f)
                     ' Making row 1 current picks the sub folder for removal.
                     f.DGrid1.CurrentCell = f.DGrid1.Rows(1).Cells(0)
                     f.cmsFoldersRemoveFolder.PerformClick()
                     Using OnDialog(Of frmNewFilter)(Sub(n) n.TSbtnScanAll.PerformClick())
                         f.btnAddFilter.PerformClick()
                     End Using
                 End Sub)
        ' Both counts are packed into one number, folders times ten plus filters: 1 folder and 2
        ' filters give 12.
        FromMain(Sub(f) rows = f.DGrid1.Rows.Count * 10 + f.DGrid2.Rows.Count)
        Assert.Equal(12, rows)
        ' The second window loads what the first saved, with *.* appended after *.txt.
        Assert.Equal({"*.txt", "*.*"}, SavedList("SIFilters", "Filter"))
    End Sub

    <Fact>
    Public Sub RemoveTakesThePickedEntryAndTheNextAddKeepsIt()
        Dim d As String = MakeTree()
        WriteLists({d, Path.Combine(d, "sub")}, {"*.a", "*.b", "*.c"})
        FromMain(Sub(f)
                     ' The first folder is current at the start, so Mono starts editing it on the click.
                     RightClick(f.DGrid1, 0, 0)
                     ' The right-clicked row is the one removed: taking out row 0 leaves the sub
                     ' folder, and Folder is appended after it.
                     f.cmsFoldersRemoveFolder.PerformClick()
                     AddFolder(f, Folder)
                     ' Row 1 of the filters is *.b; removing it and then adding d, which becomes
                     ' *.d, gives *.a, *.c, *.d in that order.
                     RightClick(f.DGrid2, 1, 0)
                     f.cmsFiltersRemoveFilter.PerformClick()
                     AddFilter(f, "d")
                 End Sub)
        Assert.Equal({Path.Combine(d, "sub"), Folder}, SavedList("SIDirs", "FullPath"))
        Assert.Equal({"*.a", "*.c", "*.d"}, SavedList("SIFilters", "Filter"))
    End Sub

    <Fact>
    Public Sub AFilterEditedInItsCellIsSavedAtOnce()
        WriteLists({MakeTree()}, {"*.a", "*.b", "*.c"})
        Dim saved As String() = Nothing
        FromMain(Sub(f)
                     ' Row 1 holds *.b, and the edit replaces it with *.bx.
                     f.DGrid2.CurrentCell = f.DGrid2.Rows(1).Cells("Filter")
                     f.DGrid2.BeginEdit(True)
                     f.DGrid2.EditingControl.Text = "*.bx"
                     ' Enter reaches the cell's editor as the message loop hands on a real key press,
                     ' through PreProcessMessage, where the grid commits the edit.
                     f.DGrid2.EditingControl.PreProcessMessage(Message.Create(f.DGrid2.EditingControl.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero))
                     ' The file is read while the dialog is still open, so the save must happen
                     ' when the edit is committed, not on exit.
                     saved = SavedList("SIFilters", "Filter")
                 End Sub)
        Assert.Equal({"*.a", "*.bx", "*.c"}, saved)
    End Sub
End Class

''' <summary>
''' Opens the new-filter box on its own and checks the Description|Pattern string that NewFilter
''' holds after Add, Scan all, Cancel or Close.
''' </summary>
Public Class NewFilterTests
    Inherits ProgramFolder

    Private Shared Function Added(ByVal act As Action(Of frmNewFilter)) As String
        ' ShowDialog blocks until the act closes the box; NewFilter is read afterwards, before the
        ' form is disposed.
        Using n As New frmNewFilter
            Using OnDialog(act)
                n.ShowDialog()
            End Using
            Return n.NewFilter
        End Using
    End Function

    <Fact>
    Public Sub AddMakesEveryFormOfAnExtensionOnePattern()
        ' A bare extension, one with a dot and one with *. all give the same pattern, with the
        ' case kept and an empty description before the bar.
        For Each typed In {"MP3", ".MP3", "*.MP3"}
            Assert.Equal("|*.MP3", Added(Sub(n)
                                             n.cboFilter.Text = typed
                                             n.TSbtnAdd.PerformClick()
                                         End Sub))
        Next
        Assert.Equal("All files|*.*", Added(Sub(n)
                                                ' Picking the first description gives the all-files
                                                ' entry with its description, while typing *.* alone
                                                ' gives the same pattern with none.
                                                n.cboDescription.SelectedIndex = 0
                                                n.TSbtnAdd.PerformClick()
                                            End Sub))
        Assert.Equal("|*.*", Added(Sub(n)
                                       n.cboFilter.Text = "*.*"
                                       n.TSbtnAdd.PerformClick()
                                   End Sub))
    End Sub

    <Fact>
    Public Sub ScanAllAddsAllFilesAndCancelOrCloseAddNothing()
        Assert.Equal("All files|*.*", Added(Sub(n) n.TSbtnScanAll.PerformClick()))
        ' Cancel and Close leave NewFilter empty even with text typed.
        Assert.Equal("", Added(Sub(n)
                                   n.cboFilter.Text = "MP3"
                                   n.TSbtnCancel.PerformClick()
                               End Sub))
        Assert.Equal("", Added(Sub(n)
                                   n.cboFilter.Text = "MP3"
                                   n.Close()
                               End Sub))
    End Sub
End Class
