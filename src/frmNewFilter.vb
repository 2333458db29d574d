''' <summary>
''' Collects a file-filter description and pattern, and exposes them through NewFilter as
''' "description|pattern". The Add and Scan All buttons set RealClose before closing. Any other
''' close leaves RealClose False, so FormClosing wipes both boxes and NewFilter then returns "".
''' </summary>
Public Class frmNewFilter

    ''' <summary>
    ''' Set True only by the Add and Scan All handlers, just before Me.Close; FormClosing reads it
    ''' to decide whether to keep the entered values.
    ''' </summary>
    Private RealClose As Boolean

    ReadOnly Property NewFilter() As String
        Get
            ' Either box being non-empty is enough, so description "Music" with an empty filter
            ' gives "Music|"; only when both are empty is the result "".
            If Not cboDescription.Text = "" Or Not cboFilter.Text = "" Then
                NewFilter = cboDescription.Text & "|" & cboFilter.Text
            Else
                NewFilter = ""
            End If
        End Get
    End Property

    Private Sub TSbtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnAdd.Click

        ' Strips any dots and stars the user typed before adding "*.", so "MP3", ".MP3" and
        ' "*.MP3" all become "*.MP3". A lone "*" or "*.*" becomes "*.*".
        If Not cboFilter.Text = "*" And Not cboFilter.Text = "*.*" Then
            cboFilter.Text = Replace(cboFilter.Text, ".", "")
            cboFilter.Text = Replace(cboFilter.Text, "*", "")
            cboFilter.Text = "*." & cboFilter.Text
        Else
            cboFilter.Text = "*.*"
        End If
        RealClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Member calls on sender are late-bound, so these handlers work for any control with BackColor
    ''' and SelectAll.
    ''' </summary>
    Private Sub txtControls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.backcolor = SBC
        Call sender.SelectAll()
    End Sub

    Private Sub txtControls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.backcolor = NSBC
    End Sub

    Private Sub TSbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnCancel.Click
        cboDescription.Text = ""
        cboFilter.Text = ""
        Me.Close()
    End Sub

    Private Sub frmNewFilter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Covers Cancel, the title-bar close button and any other close that skipped the Add or
        ' Scan All handlers.
        If RealClose = False Then
            cboDescription.Text = ""
            cboFilter.Text = ""
        End If
    End Sub

    Private Sub frmNewFilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = AOT
        ApplyColors(Me)
    End Sub

    Private Sub cboDescription_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDescription.SelectedIndexChanged
        ' Picking the "All files" description moves the filter combo to its first entry.
        If cboDescription.Text = "All files" Then
            cboFilter.SelectedIndex = 0
        End If
    End Sub

    Private Sub TSbtnScanAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSbtnScanAll.Click
        Try
            cboDescription.Text = "All files"
            cboFilter.Text = "*.*"
            RealClose = True
            Me.Close()
        Catch ex As Exception
            cMsgBox(ex.Message & vbNewLine & ex.StackTrace, MsgBoxStyle.OkOnly, "", "")
        End Try
    End Sub
End Class
