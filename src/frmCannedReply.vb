''' <summary>
''' Lets the user pick a canned reply and routes it by the caller name copied from pCallingForm at
''' load. For Form1 it fills the message box; for frmNotification it sets pCannedTextReturned. Load
''' clears both shared values, so callers set pCallingForm before each showing. OK is disabled while
''' locked.
''' </summary>
Public Class frmCannedReply
    Dim mCallingForm As String


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ListBox1.SelectedIndex > -1 Then
            If mCallingForm = "Form1" Then
                Form1.txtMessage.Text = ListBox1.Items(ListBox1.SelectedIndex)
            ElseIf mCallingForm = "frmNotification" Then
                pCannedTextReturned = ListBox1.Items(ListBox1.SelectedIndex)

            End If
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmCannedReply_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mCallingForm = pCallingForm
        pCannedTextReturned = ""
        pCallingForm = ""
        Me.Left = (pForm1Width) / 2 - (Me.Width / 2)
        If Form1.IsUnlocked = False Then
            lblMessage.Visible = True
            cmdOK.Enabled = False
        End If
    End Sub

End Class
