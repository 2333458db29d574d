Namespace My

    ' The following events are available for MyApplication:
    ' 
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim lngDaysValidFor As Long, intRemindLength As Integer, blnDoRemind As Boolean

            intRemindLength = XMLSettings.GetSettings("Program", "RemindKeyLength", "7", GetType(Integer))
            blnDoRemind = XMLSettings.GetSettings("Program", "RemindKey", True, GetType(Boolean))
            lngDaysValidFor = KeyValidFor()

            ' Zero or fewer days counts as expired or missing.
            If lngDaysValidFor <= 0 Then
                frmDownloading.ShowDialog()
                ' Disposing the default form instance means the next use of frmDownloading gets a
                ' fresh form.
                frmDownloading.Dispose()
            
                ' Checks the key again because the download dialog may have placed a new key; if
                ' there is still none, the message is shown and End stops the process before the
                ' main form opens.
                If KeyValidFor() <= 0 Then
                    cMsgBox("Key expired or no key present (SIKey.xml)" & vbNewLine & "Please obtain new key at http://www.key-vendor.example" & vbNewLine & vbNewLine & "Place key it IN THE SAME FOLDER as this program!", MsgBoxStyle.OkOnly, , "www.key-vendor.example")
                    End
                End If
            ElseIf lngDaysValidFor <= intRemindLength And lngDaysValidFor > 0 And blnDoRemind = True Then
                ' Declining only skips the download; startup continues.
                If cMsgBox("Key is valid only for next " & lngDaysValidFor & " days, download new key?", MsgBoxStyle.YesNo) = vbYes Then
                    frmDownloading.ShowDialog()
                    frmDownloading.Dispose()
                End If
            End If
        End Sub
    End Class

End Namespace
