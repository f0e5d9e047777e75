Imports Microsoft.WindowsMobile.PocketOutlook
Imports System.IO

Public Class frmNotification

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' SetColors runs after InitializeComponent because it recolours the controls that call
        ' creates.
        FormsCollection.Forms.Add(Me)
        Call SetColors()
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Member Variables"
    Private myKeyboard As Microsoft.WindowsCE.Forms.InputPanel
    Private mForm1Enabled As Boolean
#End Region

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        '
        ' cmdOK Click() Event:
        '   Do nothing, just close
        '
        Me.txtRetVal.Text = "Ok"
        Me.Close()
    End Sub

    Private Sub cmdReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReply.Click
        '
        ' cmdReply Click() event
        '
        ' Send a message back to the sender
        '
        On Error GoTo ErrorHandler

        Dim vSender As Object

        ' The button caption is the form's state. "Reply" switches to compose mode and "Send"
        ' sends, so the caption strings must match exactly.
        If Me.cmdReply.Text = "Reply" Then

            ' Show the lblCharCount
            lblCharCount.Visible = True
            vSender = pGetSendersNumber(Me.lblMsgFrom.Text)
            ' Numbers shorter than 10 characters after trimming are refused; a 7-digit number is
            ' rejected.
            If Len(Trim(vSender)) < 10 Then
                Me.lblMessage.Text = "Cannot Reply, Invalid Phone#"
                Exit Sub
            End If

            Me.lblFrom.Text = ""
            Me.lblRecd.Text = "To:"
            Me.lblMsgReceived.Text = vSender
            Me.cmdReply.Text = "Send"
            Me.cmdDelete.Text = "Cancel"

            Me.cmdOpen.Enabled = False
            Me.cmdCallSender.Enabled = False

            Me.txtMessage.Enabled = True
            Me.txtMessage.Visible = True
            Me.lblMessage.Visible = False
            Me.lblMessage.Text = ""
            Me.txtMessage.Text = ""
            Me.txtMessage.Focus()

            Call Me.pbxKeyboard_Click(sender, e)

            Me.pbxKeyboard.Visible = True
        ElseIf Me.cmdReply.Text = "Send" And Len(Trim(Me.txtMessage.Text)) > 0 Then

            If Me.SendMessage(Me.lblMsgFrom.Text, Me.txtMessage.Text) Then
                MsgBox("Message sent.")
            Else
                MsgBox("Error Sending Message")
            End If

            Me.txtRetVal.Text = "Ok"
            Me.Close()
        End If

ErrorExit:
        Exit Sub

' Any error closes the pop-up, so a half-built reply is discarded.
ErrorHandler:
        MsgBox("cmdReply() Error " & " " & Err.Number & " " & Err.Description)
        Me.Close()
        Resume ErrorExit
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        '
        ' cmdDelete Click() Event:
        '   Delete the message immediately
        '
        Dim i As Int16
        If Me.cmdDelete.Text = "Delete" Then
            'queue the message for deletion
            ' adds it to the array, Form1 will check/delete
            ' any items sitting in the array
            ' pDeleteInbox is a public variable
            If pDeleteInbox Is Nothing Then
                i = 0
            Else
                ' The queue grows by one slot per delete. ReDim Preserve keeps earlier keys, so
                ' with three queued the new key goes to index 3.
                i = UBound(pDeleteInbox) + 1
            End If

            ReDim Preserve pDeleteInbox(i)
            pDeleteInbox(i) = Me.lblMsgKey.Text
            Me.txtRetVal.Text = "Delete"
            Me.Close()
        ElseIf Me.cmdDelete.Text = "Cancel" Then
            Me.txtRetVal.Text = "Ok"
            Me.Close()
        End If
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        '
        ' cmdOpen_Click() Event:
        '   return "Open" in txtRetVal and close this message
        '   so that a check can be done for other messages
        '
        Me.txtRetVal.Text = "Open"
        Me.Close()
    End Sub

    Private Sub frmNotification_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' re-enable form1 timer
        Form1.Timer1.Enabled = True
    End Sub

    Private Sub frmNotification_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Dispose of keyboard if present
        If Not Me.myKeyboard Is Nothing Then
            ' The panel is disabled before disposal so it is hidden when the form goes away.
            Me.myKeyboard.Enabled = False
            Me.myKeyboard.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The timer stays off while this form is open. frmNotification_Closed turns it back on, so the
    ''' two handlers must stay paired.
    ''' </summary>
    Private Sub frmNotification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler

        'disable form1's timer.
        Form1.Timer1.Enabled = False

ErrorExit:
        Exit Sub

ErrorHandler:
        MsgBox("frmNotification_Load() Error " & Err.Number & ". " & Err.Description)
        Resume ErrorExit
    End Sub

    Private Function SendMessage(ByRef SendTo As String, ByRef MessageText As String) As Boolean
        '
        ' SendMessage() Function:
        '   Send the SMS via pocketoutlook OM and log it to local log files
        '   Outbound SMS Log is located in the program folder
        '   (or on the smartcard if enabled and present)
        '
        ' Parameters
        '   SendTo (string) This is the displayname, their contact
        '       name or the number they are being sent to;
        '       it is logged when no Outlook CompleteName is found
        '   MessageText (string) - The message to be sent and saved to the log
        Dim sms As SmsMessage
        On Error GoTo ErrorHandler
        Dim cnt As Int16 = 0
        Dim vSentDate, vSplitMsg As String
        Dim logSender As Boolean = False
        Dim logOutbox As Boolean = False
        Dim writer As System.IO.StreamWriter
        Dim writer2 As System.IO.StreamWriter

        ' txtRetVal instead of a bool variable
        Me.txtRetVal.Text = True

        Dim vRecipient As String
        ' The recipient is lblMsgReceived, which cmdReply filled with the sender's number. SendTo
        ' is used only as the log name when no Outlook name is found.
        vRecipient = lblMsgReceived.Text

        Dim vOutboxFilename As String
        Dim vContactsFilename As String

        ' With preference 1 set, logs go to the smartcard folder, falling back to the program
        ' folder when it does not exist.
        If PublicVars.GetPreference(1) = 1 Then
            ' Outbound SMS Log is located on smartcard if present
            If Directory.Exists(pSmartCardFolder) Then
                vOutboxFilename = pSmartCardFolder & "mmSentM.txt"
                vContactsFilename = pSmartCardFolder & "mmSentN.txt"
            Else
                'Outbound SMS Log is located in the program folder
                vOutboxFilename = pProgramFolder & "mmSentM.txt"
                vContactsFilename = pProgramFolder & "mmSentN.txt"
            End If
        Else
            'Outbound SMS Log is located in the program folder
            vOutboxFilename = pProgramFolder & "mmSentM.txt"
            vContactsFilename = pProgramFolder & "mmSentN.txt"
        End If

        ' Establish the current date/time
        vSentDate = Format(Now, "MM/dd/yy HH:mm:ss")

        ' Break the message into chunks of 160 bytes (if needed)
        Dim vCleanMessage As String
        vCleanMessage = pCleanMessage(MessageText)

        vSplitMsg = pSplitMessage(vCleanMessage)

        ' Get the full name and number for the recipient
        Dim vCompleteName As String
        vCompleteName = PublicVars.pGetOutlookNameAndNumber(vRecipient)

        'Construct , send & log
        sms = New SmsMessage(vRecipient, pCleanMessage(vSplitMsg))

        sms.Send()

        If System.IO.File.Exists(vOutboxFilename) Then
            writer = System.IO.File.AppendText(vOutboxFilename)
        Else
            writer = System.IO.File.CreateText(vOutboxFilename)
        End If
        logOutbox = True
        ' Both fields are right-aligned. The date is always 17 characters wide, and the message is
        ' padded to 320, but longer text is not cut.
        writer.WriteLine("{0,17:S}{1,320:S}", vSentDate, vCleanMessage)
        writer.Close()
        logOutbox = False

        If System.IO.File.Exists(vContactsFilename) Then
            writer2 = System.IO.File.AppendText(vContactsFilename)
        Else
            writer2 = System.IO.File.CreateText(vContactsFilename)
        End If
        ' If Length of vCompleteName is zero then set it to sendto
        ' This happens if we are logging a firsttime send to a new contact
        ' when the contact is not yet in your Outlook Contacts.
        If Len(vCompleteName) = 0 Then
            vCompleteName = SendTo
        End If

        logSender = True
        writer2.WriteLine("{0,17:s}{1,50:S}", vSentDate, vCompleteName)

' Each writer is closed here only while its flag is set. A failure between open and close still
' releases the file, and a writer never opened is never touched.
ErrorExit:
        If logSender Then
            writer2.Close()
            logSender = False
        End If
        If logOutbox Then
            writer.Close()
            logOutbox = False
        End If
        SendMessage = txtRetVal.Text
        Exit Function

ErrorHandler:
        ' Error 57 means a log file is locked. Each retry spins 250 DoEvents and then Resume
        ' re-runs the failing statement, at most 200 times. After that the SMS has already been
        ' sent, so the result stays True and only the log entry is lost.
        If Err.Number = 57 Then
            ' File locked by other process
            If cnt < 200 Then
                Dim y As Int16
                For y = 1 To 250
                    Application.DoEvents()
                Next
                cnt = cnt + 1
                Resume
            End If
            cnt = 0
            MsgBox("File locked, this message may not appear in your OutBox.")
            Resume ErrorExit
        End If

        MsgBox("SendMessage() Error " & Err.Number & " " & Err.Description)
        Me.txtRetVal.Text = False
        Resume ErrorExit
    End Function

    Private Sub pbxKeyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxKeyboard.Click
        '
        ' pbxKeyboard Click() Event:
        '   initialize and display the sip keyboard or
        '    diable the keyboard if loaded.
        '
        If myKeyboard Is Nothing Then
            ' The first call creates and shows the panel; later calls toggle it.
            myKeyboard = New Microsoft.WindowsCE.Forms.InputPanel
            myKeyboard.Enabled = True
        Else
            'toggle
            myKeyboard.Enabled = Not myKeyboard.Enabled
        End If
    End Sub

    Private Sub ctxCannedReply_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxCannedReply.Popup
        '
        ' ctxCannedReply Popup() Event:
        '   change the focus to frmCannedReply and
        '   return the selected message
        '   update txtMessage.Text with the returned message
        '

        ' Get the calling form name
        pCallingForm = Me.Name

        ' ShowDialog blocks until a reply is picked. pCannedTextReturned is cleared afterwards so
        ' a stale choice is not reused on the next popup.
        frmCannedReply.ShowDialog()

        ' Update txtMessage.Text with pCannedTextReturned, if present
        If Len(pCannedTextReturned) > 0 Then
            Me.txtMessage.Text = pCannedTextReturned
        End If
        pCannedTextReturned = ""
    End Sub

    Private Sub txtMessage_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMessage.KeyUp
        '
        ' txtMessage KeyUp() Event:
        '   calculate and display number of remaining characters
        '
        If Not pIsUnlocked Then
            If Len(Me.txtMessage.Text) > 80 Then
                MsgBox("Freeware version has a" & Chr(13) & Chr(10) & _
                    "limit of " & 80 & " characters" & Chr(13) & Chr(10) & _
                    "per outgoing message." & Chr(13) & Chr(10) & _
                    Chr(13) & Chr(10) & _
                    "To upgrade go to:" & Chr(13) & Chr(10) & "MENU-->Support/Purchase")
            End If
            ' The count goes negative past the limit; 95 characters shows -15. The warning repeats
            ' on every key release while the text stays over 80.
            Me.lblCharCount.Text = 80 - Me.txtMessage.Text.Length
        Else
            Me.lblCharCount.Text = 160 - Me.txtMessage.Text.Length
        End If
    End Sub

    Private Sub SetColors()
        '
        ' SetColors() Private Method:
        '   Set the TAG Properties for approved control types
        '   ForeColor = BLK
        '   BackColor = BLU
        '   Set form to same color as base control ie Black
        '
        Dim ctl As Control
        ' Only direct children of the form are recoloured. Controls without a "CMD" or "BOX" tag
        ' keep their designer colours.
        For Each ctl In Me.Controls
            If ctl.Tag = "CMD" Then
                ctl.BackColor = pBLU
                ctl.ForeColor = pBLK
            ElseIf ctl.Tag = "BOX" Then
                ctl.BackColor = pBLK
                ctl.ForeColor = pWHT
            End If
        Next
        Me.BackColor = pBLK
        Me.ForeColor = pWHT
    End Sub

    Private Sub cmdCallSender_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCallSender.Click
        '
        ' cmdCallSender Click() Event:
        '   pass a Call command back for valid phone numbers
        '
        On Error GoTo ErrorHandler
        Me.txtRetVal.Text = "CallSender"

        ' txtRetVal is already "CallSender" when the free version exits here, but the form stays
        ' open.
        If Not pIsUnlocked Then
            MsgBox("This feature is only " & Chr(13) & Chr(10) & _
                "Available on the full" & Chr(13) & Chr(10) & _
                "version.  To purchase:" & Chr(13) & Chr(10) & _
                "MENU->SUPPORT/PURCHASE")
            Exit Sub
        End If

        Dim vSender As Object
        vSender = pGetSendersNumber(Me.lblMsgFrom.Text)

        ' Set the label for form1 or frmSMS to retrieve
        Me.lblMsgReceived.Text = vSender
        Me.txtRetVal.Text = "CallSender"
        Me.Close()

ErrorExit:
        Exit Sub

ErrorHandler:
        MsgBox("cmdCallSender() Error " & Err.Number & ". " & Err.Description)
        Resume ErrorExit
    End Sub

    Private Sub txtMessage_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMessage.Validating
        '
        ' txtMessage Validating() Event:
        '   Count number of chars in the message
        '   if greater than the pre-set limit,
        '   then truncate the string down
        '
        Dim iLen As Int16
        ' Text is truncated when focus leaves. In the free version 100 characters are cut down to
        ' the first 80.
        If pIsUnlocked Then
            ' If your registered you can have larger outbound messages
            iLen = 479
        Else
            iLen = 80
        End If
        If txtMessage.Text.Length > iLen Then
            txtMessage.Text = txtMessage.Text.Substring(0, iLen)
        End If
    End Sub
End Class
