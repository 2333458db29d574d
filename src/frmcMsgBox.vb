''' <summary>
''' A message box that the caller configures through Prompt, Buttons, Title and Link before showing
''' it, then reads Result after it closes. Prompt writes the same text to a link label and a plain
''' text box, and Load shows only one of them, depending on whether Link was set. The OK button and
''' Enter go through Accept, and the Cancel button and Escape go through Cancel. Each sets
''' ChosenResult from the current button caption and closes the form.
''' </summary>
Public Class frmcMsgBox
#Region "Variables"
    Private ChosenResult As MsgBoxResult
    Private LinkClick As String
    ''' <summary>
    ''' Set before Close so that a link click arriving while the form closes does not open the
    ''' browser.
    ''' </summary>
    Private ClosingForm As Boolean
#End Region

#Region "Properties"
    Public WriteOnly Property Prompt() As String
        Set(ByVal Value As String)
            txtLinkMessage.Text = Value
            txtMessage.Text = Value
        End Set
    End Property

    Public WriteOnly Property Buttons() As MsgBoxStyle
        Set(ByVal Value As MsgBoxStyle)
            ' Only these two styles change the buttons. Any other style keeps the designer
            ' captions.
            Select Case Value
                Case MsgBoxStyle.OkOnly
                    btnCancel.Visible = False
                Case MsgBoxStyle.YesNo
                    btnOK.Text = "Yes"
                    btnCancel.Text = "No"
            End Select
        End Set
    End Property

    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    Public WriteOnly Property Link() As String
        Set(ByVal Value As String)
            LinkClick = Value
        End Set
    End Property

    Public ReadOnly Property Result() As String
        Get
            ' Returns the enum's numeric value as text, for example "6" for Yes or "1" for Ok.
            Result = CStr(CInt(ChosenResult))
        End Get
    End Property
#End Region

#Region "Form events"
    Private Sub frmcMsgBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.C AndAlso e.Control Then
            ' Copies the link label's text. Because Prompt writes to both controls, this is the
            ' prompt whichever one is visible.
            My.Computer.Clipboard.SetText(txtLinkMessage.Text)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Accept()
    End Sub

    Private Sub Accept()
        ClosingForm = True
        ' If the caption is neither "Accept" nor "Yes", ChosenResult keeps its earlier value,
        ' which is 0 if nothing was chosen, so Result returns "0".
        If btnOK.Text = "Accept" Then
            ChosenResult = MsgBoxResult.Ok
        ElseIf btnOK.Text = "Yes" Then
            ChosenResult = MsgBoxResult.Yes
        End If
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cancel()
    End Sub

    Private Sub Cancel()
        ClosingForm = True
        If btnCancel.Text = "Cancel" Then
            ChosenResult = MsgBoxResult.Cancel
        ElseIf btnCancel.Text = "No" Then
            ChosenResult = MsgBoxResult.No
        End If
        Close()
    End Sub

    Private Sub frmcMsgBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frmcMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LinkClick = "" Then
            txtLinkMessage.Visible = False
            txtMessage.Visible = True
        Else
            txtLinkMessage.Visible = True
            txtMessage.Visible = False
        End If
        ' Runs after the property setters, so a caption set through Title is replaced here by the
        ' product name.
        Text = My.Application.Info.ProductName
        TopMost = AOT
    End Sub

    Private Sub txtLinkMessage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles txtLinkMessage.LinkClicked
        ' Opens the link only on a left click, only when Link is set, and only while the form is
        ' not closing.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso (Not LinkClick = "" And Not ClosingForm) Then
            RunInBrowser(LinkClick)
        End If
    End Sub

    Private Sub frmcMsgBox_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            Accept()
        End If

        If e.KeyCode = Keys.Escape Then
            Cancel()
        End If
    End Sub
#End Region
End Class
