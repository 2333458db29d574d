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
    ''' next step opens.
    ''' </summary>
    Protected Shared Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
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
    End Sub
End Class
