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
    End Sub

    ''' <summary>
    ''' Runs act on the first visible form of type T once it shows, e.g. a modal dialog that the
    ''' next step opens. Disposing the returned timer stops the watch.
    ''' </summary>
    Protected Shared Function OnDialog(Of T As Form)(ByVal act As Action(Of T)) As Timer
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If TypeOf f Is T AndAlso f.Visible Then
                                         tmr.Stop()
                                         act(CType(f, T))
                                         Exit For
                                     End If
                                 Next
                             End Sub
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
