Public Class Form1Tests

    ''' <summary>Writes two contacts and the name order, and has the main screen refresh.</summary>
    Private Function MainScreen(Optional ByVal nameOrder As String = "0") As Form1
        Clean()
        WriteContacts()
        ' Only slot 0 is written, and ReadPreferences gives every missing slot "0", so all other
        ' preferences, the colour scheme among them, take their first choice.
        IO.File.WriteAllLines(Path.Combine(Folder, "mmPrefs.txt"), {nameOrder})
        ' Refresh runs RefreshScreen, which reads mmPrefs.txt and the contacts again, so the list
        ' follows the files just written.
        Run(Sub() Start().miRefresh.PerformClick())
        Return Start()
    End Function

    Private Function Listed(ByVal f As Form1) As String()
        Return Run(Function() f.lstContacts.Items.Cast(Of String).ToArray())
    End Function

    <Fact>
    Public Sub EveryMenuItemOpensItsScreen()
        Dim f As Form1 = MainScreen()
        Assert.Equal({"Refresh Screen", "Call", "New Contact", "Preferences", "Support/Purchase", "Uninstall", "Disclaimer", "Exit"},
                     Run(Function() f.miMenu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text).ToArray()))

        Run(Sub() f.miCall.PerformClick())
        Dim dial As frmCall = WaitFor(Of frmCall)()
        Assert.Equal("Manually Dial a Call", dial.Text)
        Run(Sub() dial.Close())

        ' Posted, not run, because miPreferences_Click waits in ShowDialog until the dialog closes
        ' and only then checks pRefresh.
        Post(Sub() f.miPreferences.PerformClick())
        Dim preferences As frmPreferences = WaitFor(Of frmPreferences)()
        Assert.Equal("Preferences disabled on Freeware Version", Run(Function() preferences.lblMessage.Text))
        Assert.False(Run(Function() preferences.cmdSave.Enabled))
        Run(Sub() preferences.cmdCancel.PerformClick())

        ' Both handlers call Show, so the two screens are open together before either is looked
        ' for.
        For Each item As MenuItem In {f.miUninstall, f.miDisclaimer}
            Run(Sub() item.PerformClick())
        Next
        Dim uninstall As Form = WaitFor(Of frmUninstall)()
        Assert.Contains("'MoblMsg Rec's Text only when Running'", Run(Function() uninstall.Controls("Label1").Text))
        Dim disclaimer As Form = WaitFor(Of frmDisclaimer)()
        Assert.Contains("warranty", Run(Function() disclaimer.Controls("Label1").Text))
        Run(Sub()
                uninstall.Close()
                disclaimer.Close()
            End Sub)

        ' EditContact("") opens frmEditContact with ShowDialog, so this click must be posted.
        Post(Sub() f.miNewContact.PerformClick())
        Dim edit As frmEditContact = WaitFor(Of frmEditContact)()
        Assert.Equal("New Contact", edit.Text)
        Run(Sub() edit.cmdClose.PerformClick())

        Run(Sub() f.miExit.PerformClick())
        Wait(Function() Not Running(), "the program to end")
    End Sub

    <Fact>
    Public Sub ContactsAreListedInTheChosenOrder()
        ' Name order "0" lists FileAs, and Array.Sort puts "Doe, John" before "Smith, Ann"; with
        ' "1" the first and last names are joined, so "Ann Smith" sorts first. pCategories keeps
        ' "" at index 0, hence Skip(1).
        Assert.Equal({"Doe, John", "Smith, Ann"}, Listed(MainScreen("0")))
        Assert.Equal({"Friends", "Work"}, pCategories.Skip(1).ToArray())
        Assert.Equal({"Ann Smith", "John Doe"}, Listed(MainScreen("1")))
        Clean()
    End Sub

    <Fact>
    Public Sub EditContactSavesTheChangeAndTheListShowsIt()
        Dim f As Form1 = MainScreen()
        ' Index 1 of the sorted list is "Smith, Ann"; mNumbers was sorted together with the names,
        ' so the same index gives her number to frmEditContact.
        Run(Sub() f.lstContacts.SetSelected(1, True))
        Post(Sub() f.miContactEdit.PerformClick())
        Dim edit As frmEditContact = WaitFor(Of frmEditContact)()
        Assert.Equal("Existing Contact", edit.Text)
        Assert.Equal({"Ann", "Smith", "(555) 123-4567", "Friends, Work"},
                     Run(Function() {edit.txtFirstName.Text, edit.txtLastName.Text, edit.txtMobile.Text, edit.txtCategory.Text}))

        Run(Sub() edit.txtLastName.Text = "Jones")
        Post(Sub() edit.cmdSave.PerformClick())
        Assert.Equal("Contact Saved As:" & vbCrLf & "Jones, Ann", Answer())
        ' EditContact reloads the list only after the edit dialog's ShowDialog returns, so the
        ' change shows up some time after the save.
        Wait(Function() Listed(f).Contains("Jones, Ann"), "the list to show the change")
        ' "Jones, Ann" still sorts after "Doe, John", so the order is unchanged.
        Assert.Equal({"Doe, John", "Jones, Ann"}, Listed(f))
        ' The contact is changed where it stands, not removed and added again at the end.
        Assert.StartsWith("Jones, Ann" & vbTab & "Ann" & vbTab & "Jones" & vbTab & "(555) 123-4567", Lines(Device("contacts.txt"))(0))
        Clean()
    End Sub

    <Fact>
    Public Sub NewContactIsSavedAsLastFirst()
        Dim f As Form1 = MainScreen()
        Post(Sub() f.miNewContact.PerformClick())
        Dim edit As frmEditContact = WaitFor(Of frmEditContact)()
        Run(Sub()
                edit.txtFirstName.Text = "Bo"
                edit.txtLastName.Text = "Brown"
                edit.txtMobile.Text = "5551112222"
            End Sub)
        Post(Sub() edit.cmdSave.PerformClick())
        Assert.Equal("Contact Saved As:" & vbCrLf & "Brown, Bo", Answer())
        ' ContactCollection.Add appends the contact and writes contacts.txt again, so the new
        ' contact is the last line.
        Assert.StartsWith("Brown, Bo" & vbTab & "Bo" & vbTab & "Brown" & vbTab & "5551112222", Lines(Device("contacts.txt")).Last())
        Wait(Function() Listed(f).Length = 3, "the new contact in the list")
        Clean()
    End Sub

    <Fact>
    Public Sub SendGoesToEachSelectedContactAndIsLogged()
        Dim f As Form1 = MainScreen()
        ' With no text, cmdSend_Click exits at once; the next click has text but no selected
        ' contact, so it exits too and nothing reaches sms-sent.txt.
        Run(Sub() f.cmdSend.PerformClick())
        Run(Sub() f.txtMessage.Text = "Hello" & vbCrLf & "there")
        Run(Sub() f.cmdSend.PerformClick())
        Assert.False(IO.File.Exists(Device("sms-sent.txt")))

        Run(Sub()
                f.lstContacts.SetSelected(0, True)
                f.lstContacts.SetSelected(1, True)
                f.cmdSend.PerformClick()
            End Sub)
        Wait(Function() Lines(Path.Combine(Folder, "mmSentN.txt")).Length = 2, "the sent names")
        ' pCleanMessage turns the CRLF into one space, and each number is sent as stored,
        ' formatting included. The two threads can finish in either order, so the lines are sorted
        ' first: descending order puts "5559876543" first because '(' sorts below '5'.
        Assert.Equal({"5559876543" & vbTab & "Hello there", "(555) 123-4567" & vbTab & "Hello there"},
                     Lines(Device("sms-sent.txt")).OrderByDescending(Function(l) l).ToArray())
        ' cmdSend_Click writes one line per click, however many contacts are selected. The {1,320}
        ' format right-aligns the text, so the line ends with it.
        Assert.Equal(1, Lines(Path.Combine(Folder, "mmSentM.txt")).Length)
        Assert.EndsWith("Hello there", Lines(Path.Combine(Folder, "mmSentM.txt"))(0))
        ' The logged name comes from pGetOutlookNameAndNumber: FileAs followed by the digits of
        ' the number, so "(555) 123-4567" becomes 5551234567.
        Assert.Contains(Lines(Path.Combine(Folder, "mmSentN.txt")), Function(l) l.EndsWith("Smith, Ann (5551234567)"))
        Wait(Function() Run(Function() f.lblStatus.Text).StartsWith("Sent to "), "Sent to")

        ' A phone that cannot send: the failure is told and nothing more is logged.
        IO.File.Delete(Device("sms-sent.txt"))
        ' A folder standing where sms-sent.txt should be makes the stub's append to that path
        ' fail, so every send fails.
        Directory.CreateDirectory(Device("sms-sent.txt"))
        ' cmdSend_Click clears neither the text nor the selection, so this click sends to both
        ' contacts again.
        Run(Sub() f.cmdSend.PerformClick())
        Wait(Function() Run(Function() f.lblStatus.Text).StartsWith("Not sent to "), "Not sent to")
        Assert.Equal(2, Lines(Path.Combine(Folder, "mmSentN.txt")).Length)
        Clean()
    End Sub

    <Fact>
    Public Sub CallFromTheListStopsAtTheLock()
        Dim f As Form1 = MainScreen()
        Run(Sub() f.lstContacts.SetSelected(0, True))
        Run(Sub() f.miContactCall.PerformClick())
        Dim dial As frmCall = WaitFor(Of frmCall)()
        ' Index 0 is "Doe, John", whose number is stored without formatting.
        Assert.Equal("5559876543", Run(Function() dial.txtPhoneNumber.Text))
        Assert.False(Run(Function() dial.cmdCall.Enabled))
        Assert.True(Run(Function() dial.lblMessage.Visible))
        ' Preference slot 5 is "0", so scheme 0 makes pBLK black.
        Assert.Equal(pBLK, Run(Function() dial.cmdClose.ForeColor))
        Run(Sub() dial.Close())
        Clean()
    End Sub

    <Fact>
    Public Sub CannedRepliesAndLongTextsStopAtTheLock()
        Dim f As Form1 = MainScreen()
        ' RefreshScreen sets MaxLength from pIsUnlocked: 80 when locked and 479 when unlocked.
        Assert.Equal(80, Run(Function() f.txtMessage.MaxLength))
        ' ctxCannedReply_Popup calls frmCannedReply.ShowDialog, so raising the popup is posted.
        Post(Sub() Raise(f.ctxCannedReply, "OnPopup", EventArgs.Empty))
        Dim canned As frmCannedReply = WaitFor(Of frmCannedReply)()
        Assert.False(Run(Function() canned.cmdOK.Enabled))
        Assert.True(Run(Function() canned.lblMessage.Visible))
        Run(Sub() canned.cmdCancel.PerformClick())
        Clean()
    End Sub

End Class
