''' <summary>
''' Opens the main window over a seeded index, settings and history, and checks searching, search
''' history, display options, opening files, file info, the tray and what closing saves. Each test
''' writes its files into its own folder before OpenMain, since the window reads them while loading.
''' Keys are either raised straight on a control through Raise or sent through the message loop
''' where focus matters, and dialogs are answered by OnDialog watchers armed beforehand.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramFolder

    ''' <summary>
    ''' The paths carry a space, digits, a percent sign and an apostrophe, so searches can show that
    ''' these are matched literally.
    ''' </summary>
    Private Shared ReadOnly Index As String() = {"/d/a/report 2024.txt", "/d/b/report.doc", "/d/b/50% off.txt", "/d/c/O'Neil.txt"}

    ''' <summary>Searches with Enter in the search box and returns the full paths shown.</summary>
    Private Shared Function Search(ByVal m As frmMain, ByVal text As String) As String()
        m.txtSearch.Text = text
        ' Enter is raised as a key press, which this helper relies on to run the search.
        Raise(m.txtSearch, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        ' Rows are not sorted, so the result keeps the grid's order.
        Return Grid(m).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("FullPath").Value)).ToArray()
    End Function

    <Fact>
    Public Sub OpensWithSavedSettingsHistoryAndIndex()
        WriteIndex(Index)
        ' Width and Height are stored as strings, and SBC as a comma-separated triple that becomes
        ' Color.FromArgb(1, 2, 3).
        XMLSettings.WriteSettings("Program", "Width", 600, GetType(String))
        XMLSettings.WriteSettings("Program", "Height", 420, GetType(String))
        XMLSettings.WriteSettings("Program", "Opacity", 0.85, GetType(Double))
        XMLSettings.WriteSettings("Program", "AOT", True, GetType(Boolean))
        XMLSettings.WriteSettings("Program", "SBC", "1,2,3", GetType(String))
        Dim history As New DataTable("Files")
        history.Columns.Add("Name")
        history.Rows.Add("report")
        history.WriteXml("SIHistory.xml")
        Using m = OpenMain()
            PumpUntil(Function() False, 300)
            Assert.Equal(New Size(600, 420), m.Size)
            Assert.Equal(0.85, m.Opacity, 2)
            Assert.True(m.TopMost)
            Assert.Equal(Color.FromArgb(1, 2, 3), SBC)
            Assert.Equal({"report"}, m.txtSearch.Items.Cast(Of String)())
            ' The index is loaded into ListOfFiles at start, yet the grid stays empty until a
            ' search.
            Assert.Equal(4, ListOfFiles.Rows.Count)
            Assert.Equal(0, Grid(m).Rows.Count)
            Assert.Equal("Files shown: 0", m.lblFilesShown.Text)
            Assert.Contains("Key valid for next", m.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoadLastListOnStartupAsksAndFillsTheGrid()
        WriteIndex(Index)
        ' With StartupLoadList set, the window asks first and fills the grid only after OK.
        XMLSettings.WriteSettings("Program", "StartupLoadList", True, GetType(Boolean))
        Dim asked As String = Nothing
        Using OnDialog(Of frmcMsgBox)(Sub(b)
                                          asked = b.txtMessage.Text
                                          b.btnOK.PerformClick()
                                      End Sub)
            Using m = OpenMain()
                PumpUntil(Function() Grid(m).Rows.Count > 0, 3000)
                Assert.Equal("Show indexed files?", asked)
                Assert.Equal(4, Grid(m).Rows.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TypingSearchesAndEscapeShowsAllAgain()
        WriteIndex(Index)
        Using m = OpenMain()
            ' Setting the text alone searches, because the base class turns SAYT on; report
            ' matches two of the four paths.
            m.txtSearch.Text = "report"
            PumpUntil(Function() m.lblFilesShown.Text = "Files shown: 2", 3000)
            Assert.Equal("Files shown: 2", m.lblFilesShown.Text)
            Raise(m.txtSearch, "OnKeyUp", New KeyEventArgs(Keys.Escape))
            PumpUntil(Function() m.lblFilesShown.Text = "Files shown: 4", 3000)
            Assert.Equal("", m.txtSearch.Text)
            Assert.Equal(4, Grid(m).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EnterSearchesForEveryWordLiterally()
        WriteIndex(Index)
        Using m = OpenMain()
            ' Every word must match: report alone hits two paths, and b, which appears only in a
            ' folder name, narrows them to /d/b/report.doc, so words are matched against the full
            ' path.
            Assert.Equal({"/d/b/report.doc"}, Search(m, "report b"))
            ' The percent sign is literal; as a wildcard, 0% would also match report 2024.txt.
            Assert.Equal({"/d/b/50% off.txt"}, Search(m, "0%"))
            Assert.Equal({"/d/c/O'Neil.txt"}, Search(m, "O'N"))
            Assert.Empty(Search(m, "zzz"))
            ' An empty search shows the whole index in its stored order.
            Assert.Equal(Index, Search(m, ""))
            Assert.Equal("Files shown: 4", m.lblFilesShown.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HistoryKeepsTheLastSearchesOnce()
        WriteIndex(Index)
        XMLSettings.WriteSettings("Program", "HistoryDays", 2, GetType(Integer))
        Using m = OpenMain()
            For Each typed In {"a1", "a2", "a2", "a3"}
                m.txtSearch.Text = typed
                ' Enter on key up records the search; with HistoryDays at 2 and the repeated a2
                ' stored once, a1, a2, a2, a3 leaves a2 and a3, both in the box and in
                ' SIHistory.xml.
                Raise(m.txtSearch, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            Next
            Assert.Equal({"a2", "a3"}, m.txtSearch.Items.Cast(Of String)())
            Assert.Equal({"a2", "a3"}, ReadXMLFile("SIHistory.xml").Tables("Files").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Name"))))
        End Using
    End Sub

    <Fact>
    Public Sub HistoryIsSavedAfterTheIdleTimeOnlyWhenKept()
        WriteIndex(Index)
        ' With TimeSaveHistory at 1, typing alone saves the history after the idle time, within
        ' the 3-second wait.
        XMLSettings.WriteSettings("Program", "TimeSaveHistory", 1, GetType(Integer))
        Using m = OpenMain()
            m.txtSearch.Text = "report"
            PumpUntil(Function() File.Exists("SIHistory.xml"), 3000)
            Assert.True(File.Exists("SIHistory.xml"))
        End Using
        File.Delete("SIHistory.xml")
        ' With KeepHistory off, neither the idle time nor Enter writes the file.
        XMLSettings.WriteSettings("Program", "KeepHistory", False, GetType(Boolean))
        Using m = OpenMain()
            m.txtSearch.Text = "report"
            PumpUntil(Function() False, 1500)
            Raise(m.txtSearch, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            Assert.False(File.Exists("SIHistory.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub DisplayOptionsChangeTheGridAndAreSaved()
        WriteIndex(Index)
        Using m = OpenMain()
            Dim collapsed As Boolean = m.SC1.Panel2Collapsed
            ' The Display button flips the options panel and saves the new state at once.
            m.TSbtnDisplay.PerformClick()
            Assert.NotEqual(collapsed, m.SC1.Panel2Collapsed)
            Assert.Equal(m.SC1.Panel2Collapsed, XMLSettings.GetSettings("Program", "ShowDisplayOptions", Nothing, GetType(Boolean)))
            m.rbShowAllFiles.Checked = True
            Assert.Equal(4, Grid(m).Rows.Count)
            Assert.True(XMLSettings.GetSettings("Program", "ShowAllFiles", Nothing, GetType(Boolean)))
            ' The count box takes digits only: a letter and Shift+1 are suppressed, a plain 1 is
            ' not.
            Dim letter As New KeyEventArgs(Keys.A), digit As New KeyEventArgs(Keys.D1), symbol As New KeyEventArgs(Keys.D1 Or Keys.Shift)
            Raise(m.txtFilesShown, "OnKeyDown", letter)
            Raise(m.txtFilesShown, "OnKeyDown", digit)
            Raise(m.txtFilesShown, "OnKeyDown", symbol)
            Assert.True(letter.SuppressKeyPress)
            Assert.True(symbol.SuppressKeyPress)
            Assert.False(digit.SuppressKeyPress)
            m.txtFilesShown.Text = "1"
            ' Enter with 1 typed switches to the limited view, shows one row and saves the number
            ' as a Long.
            Raise(m.txtFilesShown, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.True(m.rbShowLimited.Checked)
            Assert.Equal(1, Grid(m).Rows.Count)
            Assert.Equal(1L, XMLSettings.GetSettings("Program", "ShowNumber", Nothing, GetType(Long)))
        End Using
    End Sub

    <Fact>
    Public Sub OpenFileHandsTheRowsPathToTheDesktop()
        ' Each open becomes one line in the noted file, written by the xdg-open put first on PATH.
        Dim opened As String = NoteOpenedFiles()
        ' The space in the name shows that the path reaches the desktop as one argument.
        Dim first As String = Path.Combine(Folder, "a b.txt")
        WriteIndex(first, Path.Combine(Folder, "second.txt"))
        Using m = OpenMain()
            Search(m, "")
            ' Once the window manager activates the window, frmMain_Activated moves the focus to the
            ' search box; the grid is focused after that.
            PumpUntil(Function() Form.ActiveForm Is m, 5000)
            Grid(m).Focus()
            ' With the grid focused and row 0 current, the menu, the Enter key and the
            ' double-click each open it.
            Grid(m).CurrentCell = Grid(m).Rows(0).Cells(1)
            m.cmsFilesOpenFile.PerformClick()
            ' Enter goes through the message loop to the focused grid, as a real key press does.
            SendKeys.SendWait("{ENTER}")
            ' Enter opens the file without moving the current row down.
            Assert.Equal(0, Grid(m).CurrentRow.Index)
            Raise(Grid(m), "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        End Using
        ' The opener runs as a separate process, so the file is polled until all three lines
        ' arrive.
        PumpUntil(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 3, 5000)
        Assert.Equal({first, first, first}, File.ReadAllLines(opened))
    End Sub

    <Fact>
    Public Sub NumPad0ShowsFileInfo()
        Dim target As String = Path.Combine(Folder, "big.bin")
        ' An array with upper bound 1048575 holds 1048576 bytes, exactly 1 MB, so the size row
        ' reads 1048576.00 bytes (1.00) MB.
        File.WriteAllBytes(target, New Byte(1048575) {})
        WriteIndex(target)
        Using m = OpenMain()
            Search(m, "")
            Dim shown As String() = Nothing
            Using OnDialog(Of frmFileInfo)(Sub(f)
                                               shown = {f.txtFullPath.Text, CStr(f.DGrid1.Rows(0).Cells(1).Value), CStr(f.DGrid1.Rows(2).Cells(1).Value), CStr(f.DGrid1.Rows(6).Cells(1).Value)}
                                               f.btnOK.PerformClick()
                                           End Sub)
                ' NumPad0 on the grid opens the info box for the current row.
                Raise(Grid(m), "OnKeyDown", New KeyEventArgs(Keys.NumPad0))
            End Using
            Assert.Equal({target, "big.bin", "1048576.00 bytes (1.00) MB", "No"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub ShowHidePathIsRememberedAfterARestart()
        WriteIndex(Index)
        Using m = OpenMain()
            Search(m, "")
            Assert.False(Grid(m).Columns("FullPath").Visible)
            m.cmsFilesShowHidePath.PerformClick()
            Assert.True(Grid(m).Columns("FullPath").Visible)
            m.Close()
        End Using
        ' A new settings manager reads SISettings.xml again, so the second window sees what the
        ' close wrote to disk.
        XMLSettings = New modXMLManager("SISettings.xml")
        Using m = OpenMain()
            Search(m, "")
            Assert.True(Grid(m).Columns("FullPath").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub KeysAndTrayAndClosingSaveTheWindow()
        Using m = OpenMain()
            ' The window manager takes the window in hand first; it minimises only a managed window.
            PumpUntil(Function() False, 500)
            ' Ctrl+T goes through the message loop to the search box, which has the focus at start.
            m.txtSearch.Focus()
            ' Ctrl+T turns on always-on-top and saves it under AOT at once.
            SendKeys.SendWait("^t")
            Assert.True(m.TopMost)
            Assert.True(XMLSettings.GetSettings("Program", "AOT", Nothing, GetType(Boolean)))
            m.Size = New Size(640, 480)
            ' Ctrl+Q sends the window to the tray: the tray icon shows and the taskbar entry goes,
            ' and Restore reverses both.
            Raise(m, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Q))
            PumpUntil(Function() m.NI1.Visible, 3000)
            Assert.True(m.NI1.Visible)
            Assert.False(m.ShowInTaskbar)
            m.mnubtnRestore.PerformClick()
            Assert.Equal(FormWindowState.Normal, m.WindowState)
            Assert.False(m.NI1.Visible)
            Assert.True(m.ShowInTaskbar)
            ' SBC and OpacityLevel are changed on the shared values rather than on the window, and
            ' closing still saves them.
            SBC = Color.FromArgb(9, 8, 7)
            OpacityLevel = 0.5
            m.Close()
        End Using
        ' Settings are read again from the file, so these checks see only what closing wrote.
        XMLSettings = New modXMLManager("SISettings.xml")
        Assert.Equal("640", XMLSettings.GetSettings("Program", "Width", Nothing, GetType(String)))
        Assert.Equal("480", XMLSettings.GetSettings("Program", "Height", Nothing, GetType(String)))
        Assert.Equal("9,8,7", XMLSettings.GetSettings("Program", "SBC", Nothing, GetType(String)))
        Assert.Equal(0.5, XMLSettings.GetSettings("Program", "Opacity", Nothing, GetType(Double)))
    End Sub

    <Fact>
    Public Sub LegendListsTheMainWindowsKeys()
        Using m = OpenMain()
            Dim keys As List(Of String) = Nothing
            Using OnDialog(Of frmLegend)(Sub(f)
                                             keys = f.DGrid1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToList()
                                             f.btnOK.PerformClick()
                                         End Sub)
                m.TSbtnLegend.PerformClick()
            End Using
            Assert.Equal(9, keys.Count)
            Assert.Contains("Ctrl+T", keys)
            Assert.Contains("NumPad0 on a row", keys)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsNameVersionAndAddress()
        Using m = OpenMain()
            Dim text As String = Nothing
            Using OnDialog(Of frmAbout)(Sub(f)
                                            text = f.lblAbout.Text
                                            f.btnOK.PerformClick()
                                        End Sub)
                m.TSbtnAbout.PerformClick()
            End Using
            Assert.Contains("SimpleIndexing", text)
            ' The version comes from the assembly info.
            Assert.Contains("Ver. 1.0.0.0", text)
            Assert.Contains("http://www.lormerex.example", text)
        End Using
    End Sub
End Class
