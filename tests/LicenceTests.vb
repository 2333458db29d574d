Imports System.Net

''' <summary>
''' Checks that a refused key download is reported and leaves no key, and that a missing, empty or
''' unreadable key file counts as no key without showing a message box.
''' </summary>
Public Class LicenceTests
    Inherits ProgramFolder

    <Fact>
    Public Sub KeyDownloadRefusedWith404ShowsItInDarkRedAndCloses()
        ' Port 0 lets the listener take any free port, read back from LocalEndpoint for the proxy;
        ' the thread is a background thread, so it cannot keep the test run alive.
        Dim server = KeyServer.Listen(0)
        Dim serving As New Threading.Thread(Sub()
                                                Try
                                                    KeyServer.Serve(server)
                                                Catch ex As Sockets.SocketException
                                                    ' Stopping the listener ends Serve.
                                                End Try
                                            End Sub) With {.IsBackground = True}
        serving.Start()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port)
        DownloadKeyError = False
        Using f As New frmDownloading
            f.Show()
            Assert.Equal("SIKey.xml", f.DGrid1.Rows(0).Cells(1).Value)
            ' The download runs while the form is shown; pumping lets it fail on the 404 and set
            ' DownloadKeyError.
            PumpUntil(Function() DownloadKeyError)
            Assert.Equal("The remote server returned an error: (404) Not Found.", f.lblStatus.Text)
            Assert.Equal(Color.DarkRed, f.lblStatus.ForeColor)
            ' After the error the form hides itself within four seconds.
            PumpUntil(Function() Not f.Visible, 4000)
            Assert.False(f.Visible)
        End Using
        server.Stop()
        ' A KeyValidFor of zero or less is what these tests take as no key.
        Assert.True(KeyValidFor() <= 0)
    End Sub

    <Fact>
    Public Sub MissingEmptyOrGarbageKeyFileIsNoKey()
        Dim boxShown As Boolean
        Using OnDialog(Of frmcMsgBox)(Sub(m)
                                          boxShown = True
                                          m.Close()
                                      End Sub)
            Assert.True(KeyValidFor() <= 0)
            File.WriteAllText("SIKey.xml", "")
            Assert.True(KeyValidFor() <= 0)
            File.WriteAllText("SIKey.xml", "no key here")
            Assert.True(KeyValidFor() <= 0)
        End Using
        Assert.False(boxShown)
    End Sub
End Class
