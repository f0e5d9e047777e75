''' <summary>
''' Checks how the running program handles incoming texts: a file dropped into device/sms-in is
''' saved to mmInbox.txt and shown in a frmNotification, one at a time. Phone resets the files,
''' writes two contacts and the given preferences, and has Form1 apply them on its own thread.
''' Results are read back from the inbox and the device files the program writes.
''' </summary>
Public Class ReceiveTests

    Private ReadOnly mInbox As String = Path.Combine(Folder, "mmInbox.txt")

    ''' <summary>Starts afresh with two contacts and the given preferences, as the program starts.</summary>
    Private Function Phone(ParamArray ByVal preferences() As String) As Form1
        Clean()
        WriteContacts()
        ' One preference per line by index; indexes missing from the file read as 0.
        IO.File.WriteAllLines(Path.Combine(Folder, "mmPrefs.txt"), preferences)
        ' Preferences are loaded before SetIncomingSMSPreferences so that it applies the new
        ' values.
        Run(Sub()
                ReadPreferences("Form1")
                Start().SetIncomingSMSPreferences()
            End Sub)
        Return Start()
    End Function

    ''' <summary>Drops a text into device/sms-in/, as the phone receives one.</summary>
    Private Sub Receive(ByVal name As String, ByVal from As String, ByVal body As String)
        Directory.CreateDirectory(Device("sms-in"))
        ' The first line names the sender and the rest, line breaks included, is the body.
        IO.File.WriteAllText(Device(Path.Combine("sms-in", name)), from & vbLf & body)
    End Sub

    Private Function PopUp() As frmNotification
        Return WaitFor(Of frmNotification)(Function(f) f.Visible)
    End Function

    <Fact>
    Public Sub TwoTextsAreSavedAndPopUpInTurn()
        Phone()
        Receive("1", "5551234567", "First" & vbLf & "text")
        Receive("2", "5550001111", "Second")
        Dim first As frmNotification = PopUp()
        ' The sender gets the contact's name, and the body's line break becomes a space; both
        ' texts are already saved though only one note shows.
        Assert.Equal({"Smith, Ann (5551234567)", "First text"}, Run(Function() {first.lblMsgFrom.Text, first.lblMessage.Text}))
        Assert.Equal(2, Lines(mInbox).Length)
        Assert.Equal(2, Directory.GetFiles(Device("inbox")).Length)
        Run(Sub() first.cmdOK.PerformClick())

        Dim second As frmNotification = WaitFor(Of frmNotification)(Function(f) f IsNot first)
        Assert.Equal({"5550001111", "Second"}, Run(Function() {second.lblMsgFrom.Text, second.lblMessage.Text}))
        Run(Sub() second.cmdOK.PerformClick())
        Assert.True(Run(Function() Start().Timer1.Enabled))
    End Sub

    <Fact>
    Public Sub ReplySendsTheAnswerToTheSender()
        Phone()
        ' A three-digit sender cannot be replied to, so the note shows why instead.
        Receive("1", "555", "Who?")
        Dim note As frmNotification = PopUp()
        Run(Sub() note.cmdReply.PerformClick())
        Assert.Equal("Cannot Reply, Invalid Phone#", Run(Function() note.lblMessage.Text))
        Run(Sub() note.cmdOK.PerformClick())

        Receive("2", "5551234567", "Lunch?")
        note = WaitFor(Of frmNotification)(Function(f) f IsNot note)
        ' The first Reply click shows the text box; the second sends, and is Posted because it
        ' opens a message box.
        Run(Sub()
                note.cmdReply.PerformClick()
                note.txtMessage.Text = "Yes"
            End Sub)
        Post(Sub() note.cmdReply.PerformClick())
        Assert.Equal("Message sent.", Answer())
        ' The text reaches device/sms-sent.txt as number, tab, text, and is logged with the named
        ' recipient in mmSentM.txt and mmSentN.txt.
        Assert.Equal({"5551234567" & vbTab & "Yes"}, Lines(Device("sms-sent.txt")))
        Assert.EndsWith("Yes", Lines(Path.Combine(Folder, "mmSentM.txt")).Single())
        Assert.EndsWith("Smith, Ann (5551234567)", Lines(Path.Combine(Folder, "mmSentN.txt")).Single())
    End Sub

    <Fact>
    Public Sub DeleteOkAllAndCallSender()
        Phone()
        Receive("1", "5551234567", "Delete me")
        Receive("2", "5550001111", "Keep me")
        Receive("3", "5550002222", "Unshown")
        Dim note As frmNotification = PopUp()
        Run(Sub() note.cmdDelete.PerformClick())
        Wait(Function() Lines(mInbox).Length = 2, "the text to leave the inbox file")
        Assert.DoesNotContain(Lines(mInbox), Function(l) l.EndsWith("Delete me"))

        note = WaitFor(Of frmNotification)(Function(f) f IsNot note)
        Post(Sub() note.cmdCallSender.PerformClick())
        ' Call Sender is refused with a message, the note stays open, and calls.txt is not
        ' written.
        Assert.Contains("Available on the full", Answer())
        Assert.True(Run(Function() note.Visible))
        Run(Sub() note.cmdOpen.PerformClick())
        ' After Open no note may show 2.5 seconds later, and the two remaining texts stay in the
        ' inbox.
        Thread.Sleep(2500)
        Assert.Empty(Run(Function() Application.OpenForms.OfType(Of frmNotification).Where(Function(f) f.Visible).ToArray()))
        Assert.Equal(2, Lines(mInbox).Length)
        Assert.False(IO.File.Exists(Device("calls.txt")))
    End Sub

    <Fact>
    Public Sub FreeVersionRepliesCountDownFromAndAreCutTo80()
        Phone()
        Receive("1", "5551234567", "Hi")
        Dim note As frmNotification = PopUp()
        Run(Sub()
                note.cmdReply.PerformClick()
                note.txtMessage.Text = "Twelve chars"
                ' KeyUp counts down from 80, so twelve characters leave 68.
                Raise(note.txtMessage, "OnKeyUp", New KeyEventArgs(Keys.S))
            End Sub)
        Assert.Equal("68", Run(Function() note.lblCharCount.Text))
        Run(Sub()
                note.txtMessage.Text = New String("z"c, 100)
                ' Validating cuts the 100 characters to 80.
                Raise(note.txtMessage, "OnValidating", New ComponentModel.CancelEventArgs())
            End Sub)
        Assert.Equal(80, Run(Function() note.txtMessage.Text.Length))
        Run(Sub() note.cmdDelete.PerformClick())
    End Sub

    <Fact>
    Public Sub OnlyToMoblMsgWhileRunningWithoutPopUps()
        ' These preferences keep the launcher line out of launchers.txt and store an incoming text
        ' without device/inbox files or a note.
        Phone("0", "0", "1", "1", "1")
        Assert.DoesNotContain(Lines(Device("launchers.txt")), Function(l) l.StartsWith("MoblMsg" & vbTab))
        Receive("1", "5551234567", "Quiet")
        Wait(Function() Lines(mInbox).Length = 1, "the text in the inbox file")
        Assert.False(Directory.Exists(Device("inbox")) AndAlso Directory.GetFiles(Device("inbox")).Length > 0)
        Thread.Sleep(1500)
        Assert.Empty(Run(Function() Application.OpenForms.OfType(Of frmNotification).Where(Function(f) f.Visible).ToArray()))

        ' Clean has removed launchers.txt, so this line comes from applying the default
        ' preferences.
        Phone()
        Assert.Contains(Lines(Device("launchers.txt")), Function(l) l.StartsWith("MoblMsg" & vbTab))
    End Sub

    <Fact>
    Public Sub TimerRemovesTheQueuedKeysFromTheInbox()
        Phone()
        IO.File.WriteAllLines(mInbox, {"k1" & vbTab & "a", "k2" & vbTab & "b", "k3" & vbTab & "c"})
        ' k9 matches no line; only the lines of k1 and k3 go.
        Run(Sub() pDeleteInbox = {"k1", "k3", "k9"})
        ' The tick that handles the queue sets it back to Nothing.
        Wait(Function() Run(Function() pDeleteInbox Is Nothing), "the next tick")
        Assert.Equal({"k2" & vbTab & "b"}, Lines(mInbox))
    End Sub

End Class
