''' <summary>
''' Checks the custom message box's key handling, its link and its copy key, with each box answered
''' by an OnDialog watcher while cMsgBox waits.
''' </summary>
Public Class MessageBoxTests
    Inherits ProgramFolder

    Private Shared Function Answer(ByVal buttons As MsgBoxStyle, ByVal key As Keys) As MsgBoxResult
        ' The key arrives through the box's preview key event: Enter gives the affirmative answer
        ' for the buttons shown, Ok or Yes, and Escape gives No.
        Using OnDialog(Of frmcMsgBox)(Sub(b) Raise(b, "OnPreviewKeyDown", New PreviewKeyDownEventArgs(key)))
            Return cMsgBox("Sure?", buttons)
        End Using
    End Function

    <Fact>
    Public Sub EnterAcceptsAndEscapeCancels()
        Assert.Equal(MsgBoxResult.Ok, Answer(MsgBoxStyle.OkOnly, Keys.Enter))
        Assert.Equal(MsgBoxResult.Yes, Answer(MsgBoxStyle.YesNo, Keys.Enter))
        Assert.Equal(MsgBoxResult.No, Answer(MsgBoxStyle.YesNo, Keys.Escape))
    End Sub

    <Fact>
    Public Sub LinkOpensInTheBrowserAndCtrlCCopies()
        Dim opened As String = NoteOpenedFiles()
        Dim copied As String = Nothing
        Using OnDialog(Of frmcMsgBox)(Sub(b)
                                          Raise(b.txtLinkMessage, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(b.txtLinkMessage.Links(0), MouseButtons.Left))
                                          Raise(b, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
                                          copied = Clipboard.GetText()
                                          b.Close()
                                      End Sub)
            cMsgBox("Get a key", MsgBoxStyle.OkOnly, , "www.key-vendor.example")
        End Using
        PumpUntil(Function() File.Exists(opened), 5000)
        Assert.Equal({"http://www.key-vendor.example"}, File.ReadAllLines(opened))
        Assert.Equal("Get a key", copied)
    End Sub
End Class
