''' <summary>
''' On load, fills a two-column grid with the file's name, source, size and bytes received, then
''' starts an asynchronous download of SIKey.xml into the working directory. Progress events update
''' the size and byte rows and the progress bar. The completion event reports either the error or
''' the key's validity, then starts tmrUnload, whose first tick closes the form.
''' </summary>
Public Class frmDownloading

    Public Sub DownloadKey()
        ' Row order matters, because DownloadProgress writes to rows 2 and 3 by index, so Size and
        ' Downloaded must stay third and fourth.
        DGrid1.Rows.Add("File", "SIKey.xml")
        DGrid1.Rows.Add("URL", "http://www.vendor.example/download/siindexing/SIKey.xml")
        DGrid1.Rows.Add("Size", "0")
        DGrid1.Rows.Add("Downloaded", "0")

        TopMost = AOT
        lblStatus.Text = "Connecting to http://www.vendor.example"
        Refresh()
        Dim Client As Net.WebClient = New Net.WebClient()
        AddHandler Client.DownloadFileCompleted, AddressOf CompletedDownload
        AddHandler Client.DownloadProgressChanged, AddressOf DownloadProgress
        ' BypassCache makes each request go to the server rather than reuse a cached copy.
        Client.CachePolicy = New System.Net.Cache.RequestCachePolicy(Net.Cache.RequestCacheLevel.BypassCache)
        Dim URI As Uri = New Uri("http://www.vendor.example/download/siindexing/SIKey.xml")
        Try
            ' The call returns at once, so transfer failures arrive later in CompletedDownload's
            ' e.Error. This Catch only sees failures to start the request.
            Client.DownloadFileAsync(URI, "SIKey.xml")
        Catch ex As Exception
            cMsgBox(ex.Message, MsgBoxStyle.OkOnly, "", "")
        End Try

    End Sub

    Public Sub CompletedDownload(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If IsNothing(e.Error) = False Then
            ' A 404 is matched by its exact message text and shown in dark red in the status
            ' label. Any other error goes to a message box. Both paths set DownloadKeyError.
            If e.Error.Message.Equals("The remote server returned an error: (404) Not Found.") Then
                lblStatus.ForeColor = Color.DarkRed
                lblStatus.Text = "The remote server returned an error: (404) Not Found."
            Else
                cMsgBox(e.Error.Message, MsgBoxStyle.OkOnly, "", "")
            End If
            DownloadKeyError = True
        Else
            lblStatus.Text = "New key downloaded and valid for next " & KeyValidFor() & " days"
        End If
        ' Runs on both success and failure, so the form always closes on the timer's next tick.
        tmrUnload.Start()
    End Sub

    Private Sub DownloadProgress(ByVal sender As System.Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        lblStatus.Text = "Downloading SIKey.xml"
        DGrid1.Rows(2).Cells(1).Value = e.TotalBytesToReceive
        DGrid1.Rows(3).Cells(1).Value = e.BytesReceived
        PB1.Value = e.ProgressPercentage
    End Sub

    Private Sub frmDownloading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TopMost = AOT
        DownloadKey()
    End Sub

    Private Sub tmrUnload_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUnload.Tick
        ' Stopping first keeps the tick from firing again while Close runs.
        tmrUnload.Stop()
        tmrUnload.Enabled = False
        Close()
    End Sub
End Class
