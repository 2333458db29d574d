Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs in a new empty folder, since the program keeps its files in the current folder.
''' </summary>
Public MustInherit Class ProgramFolder
    Protected ReadOnly Folder As String

    Protected Sub New()
        Folder = Path.Combine(Path.GetTempPath(), "SimpleIndexing.Tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        XMLSettings = New modXMLManager("SISettings.xml")
        AOT = False
        SAYT = True
    End Sub

    ''' <summary>Writes SIData.xml as indexing does, one row for each path.</summary>
    Protected Shared Sub WriteIndex(ByVal ParamArray paths As String())
        Dim dt As New DataTable("Files")
        dt.Columns.Add("FullPath")
        dt.Columns.Add("Filename")
        dt.Columns.Add("Type")
        For Each p In paths
            dt.Rows.Add(p, Path.GetFileName(p), Path.GetExtension(p))
        Next
        dt.WriteXml("SIData.xml")
    End Sub

    Protected Shared Function OpenMain() As frmMain
        Dim m As New frmMain
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    Protected Shared Function Grid(ByVal m As frmMain) As DataGridView
        Return CType(m.Controls.Find("DGrid1", True)(0), DataGridView)
    End Function

    ''' <summary>
    ''' Raises a control's event as Windows Forms does for a real key or mouse action, e.g.
    ''' Raise(box, "OnKeyUp", New KeyEventArgs(Keys.Escape)).
    ''' </summary>
    Protected Shared Sub Raise(ByVal ctl As Control, ByVal method As String, ByVal args As EventArgs)
        ctl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing).Invoke(ctl, {args})
    End Sub

    ''' <summary>
    ''' Puts an xdg-open first on PATH that only notes what it is asked to open, one line each, in
    ''' the returned file.
    ''' </summary>
    Protected Function NoteOpenedFiles() As String
        Dim bin As String = Path.Combine(Folder, "bin")
        Dim noted As String = Path.Combine(Folder, "opened.txt")
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & noted & """" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return noted
    End Function

    ''' <summary>
    ''' Runs act on each visible form of type T (with the given title, if one is given) as it
    ''' shows, e.g. a modal dialog that the next step opens. The act comes through the form's
    ''' message queue, as a click would, so the dialog's loop sees the close that it makes.
    ''' Disposing the returned timer stops the watch.
    ''' </summary>
    Protected Shared Function OnDialog(Of T As Form)(ByVal act As Action(Of T), Optional ByVal title As String = Nothing) As Timer
        Dim tmr As New Timer With {.Interval = 50}
        Dim seen As New List(Of Form), done As New List(Of Form)
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                     If TypeOf f Is T AndAlso f.Visible AndAlso (title Is Nothing OrElse f.Text = title) Then
                                         If done.Contains(f) Then
                                             ' The act closed the dialog, but Mono refuses a close while
                                             ' another modal form is still the active one (focus comes
                                             ' late under Xvfb): the dialog is ended with its result.
                                             f.BeginInvoke(New MethodInvoker(Sub() f.DialogResult = If(f.DialogResult = DialogResult.None, DialogResult.Cancel, f.DialogResult)))
                                         ElseIf Not seen.Contains(f) Then
                                             seen.Add(f)
                                             f.BeginInvoke(New MethodInvoker(Sub()
                                                                                 act(CType(f, T))
                                                                                 done.Add(f)
                                                                             End Sub))
                                         End If
                                     End If
                                 Next
                             End Sub
        ' Mono attaches a timer only to a thread that already has a message queue.
        Application.DoEvents()
        tmr.Start()
        Return tmr
    End Function

    ''' <summary>Lets the form's timers and events run until done() or the time is up.</summary>
    Protected Shared Sub PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until done() OrElse sw.ElapsedMilliseconds > milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Class
