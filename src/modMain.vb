Imports System.IO

''' <summary>
''' Holds shared program state and helpers: the settings file, the indexing cancel flag, display
''' options, form utilities, a custom message box, and launching of links and files. GetListOfFiles
''' drives indexing. It splits a pipe-separated folder list, can add every subfolder, and drops
''' duplicate paths. ListFiles then adds one table row per matching file while updating a progress
''' bar and label. When CancelIndexing is set during the run, the walk stops and returns Nothing,
''' and the flag is cleared.
''' </summary>
Module modMain
    Public CurrentGroup As String
    ''' <summary>
    ''' Created when the module loads, so SISettings.xml exists before any setting is read.
    ''' </summary>
    Public XMLSettings As New modXMLManager("SISettings.xml")
    Public MasterPass As String = ""
    ''' <summary>
    ''' Ends with the application's revision number, so the activation key depends on the build
    ''' revision.
    ''' </summary>
    Public CheckPassString As String = "@SimpleIndexing@" & My.Application.Info.Version.Revision
    Public ListOfFiles As New DataTable("Files")
    Public CancelIndexing As Boolean
    Public OpacityLevel As Double = 1.0R
    Public AOT As Boolean = False
    Public SAYT As Boolean = True

#Region "API"

    Function getCursor() As Point
        Dim cursorPos As Point


        cursorPos.X = Cursor.Position.X
        cursorPos.Y = Cursor.Position.Y


        Return cursorPos
    End Function

#End Region

    Public Function ClearTxtBox(ByRef frm As Form) As Boolean
        ' The form itself is the top of the walk, so boxes placed directly on it are cleared too.
        ClearBoxes(frm)
    End Function

    Private Sub ClearBoxes(ByVal actl As Control)
        ' this sub clears the text property of the control which has the child property
        Dim chilCtl As Control
        For Each chilCtl In actl.Controls
            If TypeOf chilCtl Is TextBox Then
                chilCtl.Text = ""
            End If
            If chilCtl.HasChildren Then ClearBoxes(chilCtl) ' recursive call
        Next
    End Sub

    ''' <summary>
    ''' Shows frmcMsgBox modally, with the title defaulting to the application title. It reads
    ''' Result into a MsgBoxResult before disposing the form.
    ''' </summary>
    Function cMsgBox(ByVal Prompt As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = "", Optional ByVal LinkClick As String = "") As MsgBoxResult
        Dim o As New frmcMsgBox
        o.Prompt = Prompt
        o.Buttons = Buttons
        If Title = "" Then Title = My.Application.Info.Title
        o.Link = LinkClick
        o.Title = Title
        o.ShowDialog()
        Dim ret As MsgBoxResult = CType(CInt(o.Result), MsgBoxResult)
        o.Dispose()
        Return ret
    End Function

    ''' <summary>
    ''' Dir and Pattern are pipe-separated lists. The function returns Nothing on cancel or on any
    ''' error.
    ''' </summary>
    Public Function GetListOfFiles(ByVal Dir As String, ByVal Pattern As String, ByRef PB As ProgressBar, ByRef lblFilesIndexed As Label, ByVal SubFolders As Boolean) As System.Data.DataTable
        Try
            Dim FullToIndex() As String
            Dim dtRez As New DataTable("Files")
            dtRez.Columns.Add("FullPath")
            dtRez.Columns.Add("Filename")
            dtRez.Columns.Add("Type")
            Dim iLen As Long

            FullToIndex = Split(Dir, "|")

            ' Starts as the same array as FullToIndex, so when SubFolders is off only the given
            ' folders are scanned.
            Dim FullToIndexFinal() As String = FullToIndex

            If SubFolders = True Then

                For ircounter As Integer = 0 To FullToIndex.Length - 1
                    Dim di As New IO.DirectoryInfo(FullToIndex(ircounter))
                    If Not IsNothing(FullToIndexFinal) Then
                        iLen = FullToIndexFinal.Length
                    Else
                        iLen = 0
                    End If
                    ' Each root is added here and again inside AddSubFolders, on top of its
                    ' starting entry. For example, "A|B" with subfolder A\X grows to A,B,A,A,X,B,B
                    ' before deduplication leaves A,B,X.
                    ReDim Preserve FullToIndexFinal(iLen)
                    FullToIndexFinal(iLen) = FullToIndex(ircounter)
                    AddSubFolders(FullToIndexFinal, di)
                Next
            End If

            ' Comparison uses the exact string, so paths that differ only in letter case stay
            ' separate; first-seen order is kept.
            FullToIndexFinal = DeleteDuplicates(FullToIndexFinal)

            For Counter As Integer = 0 To FullToIndexFinal.Length - 1
                ' Checked between folders. The flag is cleared so the next indexing run starts
                ' normally.
                If CancelIndexing Then
                    CancelIndexing = False
                    Return Nothing
                End If

                Dim dr As New DirectoryInfo(FullToIndexFinal(Counter))
                ListFiles(dtRez, Pattern, dr, PB, lblFilesIndexed)

            Next

            lblFilesIndexed.Text = "Files indexed: " & dtRez.Rows.Count
            ' ListFiles leaves the flag set when it stops, so a cancel during the last folder is
            ' caught here.
            If CancelIndexing Then
                CancelIndexing = False
                Return Nothing
            Else
                Return dtRez
            End If

        Catch ex As Exception
            cMsgBox(ex.Message + vbNewLine + ex.StackTrace)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' FTI is ByRef because ReDim Preserve replaces the array. The folder's own path is added
    ''' before its subfolders are listed, so it stays in the list even if listing them fails.
    ''' </summary>
    Private Sub AddSubFolders(ByRef FTI() As String, ByVal dir_info As System.IO.DirectoryInfo)
        Try
            Dim iLen As Long = FTI.Length
            ReDim Preserve FTI(iLen)
            FTI(iLen) = dir_info.FullName

            ' Get subdirectories.
            Dim sub_dirs() As System.IO.DirectoryInfo = dir_info.GetDirectories
            Dim sub_dir As System.IO.DirectoryInfo

            ' Recursively add them.
            For Each sub_dir In sub_dirs
                AddSubFolders(FTI, sub_dir)
            Next sub_dir
        Catch ex As Exception
            cMsgBox(ex.Message + vbNewLine + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the first occurrence of each element in order. The result has the input's element
    ''' type, so a String array comes back as a String array.
    ''' </summary>
    Private Function DeleteDuplicates(ByVal arr As Array) As Array
        If arr.Rank <> 1 Then Throw New ArgumentException("Multiple-dimension arrays are not supported")

        Dim uniqueItems As New Hashtable(arr.Length * 2)
        Dim uniqueList As New ArrayList

        For Each obj As Object In arr
            If Not uniqueItems.Contains(obj) Then
                ' add item to both the hashtable & arraylist: 
                uniqueList.Add(obj)
                uniqueItems.Add(obj, Nothing)
            End If
        Next

        ' convert the arraylist to an array, using the original array type: 
        Return uniqueList.ToArray(arr.GetType.GetElementType)
    End Function

    ''' <summary>
    ''' Only files directly in dir_info are checked; GetListOfFiles has already listed the
    ''' subfolders separately.
    ''' </summary>
    Private Sub ListFiles(ByVal data As DataTable, ByVal pattern As String, ByVal dir_info As System.IO.DirectoryInfo, ByRef PB As ProgressBar, ByRef lblFilesIndexed As Label)
        Try
            ' Verify valid folder.
            If Not CanOpenFolder(dir_info) Then Exit Sub

            ' Parse through all the Extensions, put them into extension format.
            Dim thesplit() As String = Split(pattern, "|")
            Dim intLoop As Integer = 0
            For intLoop = 0 To thesplit.Length - 1
                ' Each pattern is cut to start at its first dot: "*.txt" and "txt" both become
                ' ".txt", and "*.*" becomes ".*", which matches every file.
                If InStr(thesplit(intLoop), ".") > 0 Then
                    thesplit(intLoop) = Mid(thesplit(intLoop), InStr(thesplit(intLoop), "."))
                Else
                    thesplit(intLoop) = "." & thesplit(intLoop)
                End If
            Next

            ' Get directory info and check each file.
            Dim files() As System.IO.FileInfo = dir_info.GetFiles
            ' The progress bar restarts for each folder that has files.
            If files.Length > 0 Then
                PB.Value = 0
                PB.Maximum = files.Length
            End If
            For Each file As System.IO.FileInfo In files
                If CancelIndexing Then Exit Sub
                ' Go through each extension and try to match.
                For intLoop = 0 To thesplit.Length - 1
                    ' FileInfo.Extension includes the dot, and case is ignored, so ".TXT" matches
                    ' "*.txt".
                    If LCase$(file.Extension) = LCase(thesplit(intLoop)) Or LCase(thesplit(intLoop)) = ".*" Then
                        data.Rows.Add(New Object() {file.FullName, file.Name, file.Extension})
                        ' The label update and DoEvents run only when the row count is a multiple
                        ' of ten (10, 20, ...). DoEvents is also what lets a cancel arrive.
                        If data.Rows.Count Mod 10 <> 0 Then Exit For
                        lblFilesIndexed.Text = "Files indexed: " & data.Rows.Count & " Folder: " & dir_info.Name
                        Application.DoEvents()
                        lblFilesIndexed.Refresh()
                        Exit For
                    End If
                Next intLoop

                ' Advances once per file whether or not it matched, so the bar reaches Maximum at
                ' the end of the folder.
                PB.Value += 1

            Next

            files = Nothing
        Catch ex As UnauthorizedAccessException
            cMsgBox(ex.Message + vbNewLine + ex.StackTrace)
        Catch ex As Exception
            cMsgBox(ex.Message + vbNewLine + ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Probes the folder by listing its subfolders. On failure, for example denied access, it shows
    ''' the message and the folder is skipped.
    ''' </summary>
    Private Function CanOpenFolder(ByVal dir_info As System.IO.DirectoryInfo) As Boolean
        ' Return whether the folder can be viewed.
        Try
            Dim files() As System.IO.DirectoryInfo = dir_info.GetDirectories
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Loads using the schema stored in the file itself. A missing file, or one with no root
    ''' element, gives Nothing.
    ''' </summary>
    Function ReadXMLFile(ByVal Path As String) As DataSet

        Dim DS As New DataSet
        Try
            DS.ReadXmlSchema(Path)
            DS.ReadXml(Path, XmlReadMode.IgnoreSchema)
        Catch ex As Xml.XmlException
            If ex.Message = "Root element is missing." Then
                Return Nothing
            End If
        Catch ex As System.IO.FileNotFoundException
            Return Nothing
        End Try

        Return DS
    End Function

    Public Sub ApplyColors(ByRef frm As Form)
        Try
            ' The form itself is the top of the walk, so boxes placed directly on it are coloured too.
            ColorBoxes(frm)
        Catch ex As Exception
            cMsgBox(ex.Message + vbNewLine + ex.StackTrace)
        End Try
    End Sub

    Private Sub ColorBoxes(ByVal actl As Control)
        ' this sub colors the backcolor property of the control which has the child property
        Dim chilCtl As Control
        For Each chilCtl In actl.Controls
            If TypeOf chilCtl Is TextBox Or _
               TypeOf chilCtl Is ComboBox Or _
               TypeOf chilCtl Is RichTextBox Then
                chilCtl.BackColor = NSBC
            End If
            If chilCtl.HasChildren Then ColorBoxes(chilCtl) ' recursive call
        Next
    End Sub

    Public Sub RunInBrowser(ByVal link As String)
        Try
            Dim myProcessStartInfo As New ProcessStartInfo(link)
            ' Mono's shell execute hands no document or link on to xdg-open, so xdg-open is started itself,
            ' with a web address: it takes a link with no scheme for a file name.
            If Environment.OSVersion.Platform = PlatformID.Unix Then myProcessStartInfo = New ProcessStartInfo("xdg-open", """" & If(link.Contains("://"), link, "http://" & link) & """")
            myProcessStartInfo.UseShellExecute = True
            Process.Start(myProcessStartInfo)
        Catch ex As Exception
            cMsgBox("Not a valid link!")
        End Try
    End Sub

    ''' <summary>
    ''' On Unix the path is quoted for xdg-open so spaces survive. Errors are not caught here and
    ''' reach the caller.
    ''' </summary>
    Public Sub RunFile(ByVal FilePath As String)
        Dim p As New Process
        Dim PSI As ProcessStartInfo

        PSI = New ProcessStartInfo(FilePath)
        If Environment.OSVersion.Platform = PlatformID.Unix Then PSI = New ProcessStartInfo("xdg-open", """" & FilePath & """")
        p.StartInfo = PSI

        p.Start()
    End Sub

End Module
