''' <summary>
''' The main screen: the contacts with a mobile number, a text to send them, the menu of every
''' other screen, and the texts received.
''' </summary>
Public Class Form1
    ''' <summary>The mobile number of each entry of lstContacts, by its index.</summary>
    Private mNumbers() As String
    Private WithEvents mInterceptor As MessageInterceptor
    ''' <summary>Received texts waiting for their pop-up: key, received, sender, body.</summary>
    Private mIncoming As New Queue
    ''' <summary>Key of the last text saved in the inbox file; each new one is larger.</summary>
    Private mLastKey As Long

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pIsUnlocked = IsUnlocked()
        pForm1Width = Me.Width
        pForm1Height = Me.Height
        RefreshScreen()
        ' Scroll bars change only at start, as frmPreferences warns.
        lstContacts.ScrollAlwaysVisible = (GetPreference(6) = "1")
        ReadFoldersFile()
        SetIncomingSMSPreferences()
    End Sub

    ''' <summary>Reads preferences, colours and contacts again.</summary>
    Private Sub RefreshScreen()
        ReadPreferences(Me.Name)
        Me.BackColor = pBLK
        txtMessage.BackColor = pWHT
        txtMessage.ForeColor = pBLK
        cmdSend.BackColor = pBLU
        cmdSend.ForeColor = pBLK
        lblStatus.BackColor = pBLK
        lblStatus.ForeColor = pWHT
        lstContacts.BackColor = pBLK
        lstContacts.ForeColor = pWHT
        ' The free version allows 80 characters, as frmNotification does.
        txtMessage.MaxLength = IIf(pIsUnlocked, 479, 80)
        LoadContacts()
    End Sub

    ''' <summary>
    ''' Lists the contacts that have a mobile number, "Last, First" (FileAs) or "First Last" by
    ''' preference 0, and fills pCategories.
    ''' </summary>
    Private Sub LoadContacts()
        Dim vNames As New ArrayList
        Dim vNumbers As New ArrayList
        Dim vCategories As New ArrayList
        vCategories.Add("")
        Using vSession As New OutlookSession
            For i As Integer = 0 To vSession.Contacts.Items.Count - 1
                With vSession.Contacts.Items(i)
                    For Each vCategory As String In Split(.Categories & "", ",")
                        If Len(Trim(vCategory)) > 0 And Not vCategories.Contains(Trim(vCategory)) Then vCategories.Add(Trim(vCategory))
                    Next
                    If Len(Trim(.MobileTelephoneNumber)) > 0 Then
                        If GetPreference(0) = "1" And Len(Trim(.FirstName & .LastName)) > 0 Then
                            vNames.Add(Trim(Trim(.FirstName) & " " & Trim(.LastName)))
                        Else
                            vNames.Add(.FileAs)
                        End If
                        vNumbers.Add(.MobileTelephoneNumber)
                    End If
                End With
            Next
        End Using
        pCategories = vCategories.ToArray(GetType(String))
        Dim vSorted() As String = vNames.ToArray(GetType(String))
        mNumbers = vNumbers.ToArray(GetType(String))
        Array.Sort(vSorted, mNumbers)
        lstContacts.Items.Clear()
        lstContacts.Items.AddRange(vSorted)
    End Sub

#Region "Licence"
    ''' <summary>The short code shown as DEVID, from the device's id.</summary>
    Public Function GetDeviceCode(ByVal deviceId As String) As String
        Using vMD5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Return BitConverter.ToString(vMD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(deviceId)), 0, 3).Replace("-", "")
        End Using
    End Function

    ''' <summary>Saves the PIN to mmKey.txt; True when it was saved.</summary>
    Public Function WriteKey(ByVal pin As String) As Boolean
        Try
            File.WriteAllText(pProgramFolder & "mmKey.txt", pin)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>True only when the saved PIN is the unlock PIN of this device's code.</summary>
    Public Function IsUnlocked() As Boolean
        If Not File.Exists(pProgramFolder & "mmKey.txt") Then Return False
        Return Trim(File.ReadAllText(pProgramFolder & "mmKey.txt")) = GetDeviceCode(GetDeviceCode(DeviceID.Get_Device_ID) & "MoblMsg 2.07")
    End Function
#End Region

#Region "Menu"
    Private Sub miRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRefresh.Click
        RefreshScreen()
    End Sub

    Private Sub miCall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCall.Click
        frmCall.Show()
    End Sub

    Private Sub miNewContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miNewContact.Click
        EditContact("")
    End Sub

    Private Sub miPreferences_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPreferences.Click
        frmPreferences.ShowDialog()
        ' A saved change of name order asks for the list again.
        If pRefresh Then RefreshScreen()
    End Sub

    Private Sub miSupport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSupport.Click
        If pIsUnlocked Then
            frmSupport.Show()
        Else
            frmPurchase.Show()
        End If
    End Sub

    Private Sub miUninstall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miUninstall.Click
        frmUninstall.Show()
    End Sub

    Private Sub miDisclaimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDisclaimer.Click
        frmDisclaimer.Show()
    End Sub

    Private Sub miExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Contacts"
    Private Sub miContactCall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miContactCall.Click
        If lstContacts.SelectedIndex < 0 Then Exit Sub
        frmCall.SetPhoneNumber(mNumbers(lstContacts.SelectedIndex))
        frmCall.SetContact(lstContacts.SelectedItem)
        frmCall.Show()
    End Sub

    Private Sub miContactEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miContactEdit.Click
        If lstContacts.SelectedIndex < 0 Then Exit Sub
        EditContact(mNumbers(lstContacts.SelectedIndex))
    End Sub

    ''' <summary>Opens the contact of this number, or a new one for "", and reloads the list when it changed.</summary>
    Private Sub EditContact(ByVal number As String)
        Dim fEdit As New frmEditContact
        fEdit.SetPhoneNumber(number)
        pRefresh = False
        fEdit.ShowDialog()
        If fEdit.GetRefresh Or pRefresh Then LoadContacts()
        fEdit.Dispose()
    End Sub
#End Region

#Region "Sending"
    Private Sub ctxCannedReply_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxCannedReply.Popup
        ' frmCannedReply puts the chosen reply into txtMessage.
        pCallingForm = Me.Name
        frmCannedReply.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the text to each selected contact on its own thread, logging each name in mmSentN.txt
    ''' and the text once in mmSentM.txt, where frmNotification.SendMessage logs them.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim vMessage As String = pCleanMessage(txtMessage.Text)
        If Len(Trim(vMessage)) = 0 Or lstContacts.SelectedIndices.Count = 0 Then Exit Sub
        Dim vSentDate As String = Format(Now, "MM/dd/yy HH:mm:ss")
        Dim vNamesLog As String = Replace(pInboxFilename, "mmInbox.txt", "mmSentN.txt")

        For Each i As Integer In lstContacts.SelectedIndices
            Dim vSMS As New SMS
            vSMS.PhoneNumber = mNumbers(i)
            vSMS.Msg = vMessage
            vSMS.SentToNameAndNumber = pGetOutlookNameAndNumber(mNumbers(i))
            If Len(vSMS.SentToNameAndNumber) = 0 Then vSMS.SentToNameAndNumber = mNumbers(i)
            vSMS.SentNamLog = vNamesLog
            vSMS.KeyLen = "17"
            vSMS.SentDateTime = vSentDate
            AddHandler vSMS.ThreadComplete, AddressOf SMS_ThreadComplete
            Dim vThread As New System.Threading.Thread(AddressOf vSMS.SendMsgThread)
            vThread.Start()
        Next

        Using writer As StreamWriter = File.AppendText(Replace(pInboxFilename, "mmInbox.txt", "mmSentM.txt"))
            writer.WriteLine("{0,17:S}{1,320:S}", vSentDate, vMessage)
        End Using
    End Sub

    Private Sub SMS_ThreadComplete(ByVal SentToNameAndNumber As String, ByVal errFlag As Boolean)
        Me.BeginInvoke(New MethodInvoker(Sub() lblStatus.Text = IIf(errFlag, "Not sent to ", "Sent to ") & SentToNameAndNumber))
    End Sub
#End Region

#Region "Receiving"
    ''' <summary>
    ''' (Re)creates the interceptor of incoming texts by preferences 3 (receive only to MoblMsg)
    ''' and 2 (receive all the time, through MoblMsg's application launcher).
    ''' </summary>
    Public Sub SetIncomingSMSPreferences()
        If mInterceptor IsNot Nothing Then mInterceptor.Dispose()
        If GetPreference(3) = "1" Then
            mInterceptor = New MessageInterceptor(InterceptionAction.NotifyAndDelete, True)
        Else
            mInterceptor = New MessageInterceptor(InterceptionAction.Notify, True)
        End If
        If GetPreference(2) = "0" Then
            mInterceptor.EnableApplicationLauncher(My.Application.Info.AssemblyName, pProgramFolder & "MoblMsg.exe")
        Else
            pRemovePersistentNotification()
        End If
    End Sub

    ''' <summary>Saves the text in the inbox file, plays the sound and queues its pop-up.</summary>
    Private Sub mInterceptor_MessageReceived(ByVal sender As Object, ByVal e As MessageInterceptorEventArgs) Handles mInterceptor.MessageReceived
        Dim vSMS As SmsMessage = e.Message
        mLastKey = Math.Max(mLastKey + 1, Now.Ticks)
        Dim vText() As String = {CStr(mLastKey), Format(vSMS.Received, "MM/dd/yy HH:mm:ss"), vSMS.From.Address, pCleanMessage(vSMS.Body)}
        File.AppendAllText(pInboxFilename, Join(vText, vbTab) & vbCrLf)
        CreateSound(CShort(GetPreference(7)))
        If GetPreference(4) = "0" Then mIncoming.Enqueue(vText)
    End Sub

    ''' <summary>
    ''' Removes the texts frmNotification queued for deletion, then shows the next received text
    ''' and acts on what its pop-up returns.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If pDeleteInbox IsNot Nothing Then
            If File.Exists(pInboxFilename) Then
                File.WriteAllLines(pInboxFilename, Array.FindAll(File.ReadAllLines(pInboxFilename), Function(l) Array.IndexOf(pDeleteInbox, Split(l, vbTab)(0)) < 0))
            End If
            pDeleteInbox = Nothing
        End If
        If mIncoming.Count = 0 Then Exit Sub

        Dim vText() As String = mIncoming.Dequeue()
        Dim fNotification As New frmNotification
        fNotification.lblMsgKey.Text = vText(0)
        fNotification.lblMsgReceived.Text = vText(1)
        fNotification.lblMsgFrom.Text = pGetOutlookNameAndNumber(vText(2))
        If Len(fNotification.lblMsgFrom.Text) = 0 Then fNotification.lblMsgFrom.Text = vText(2)
        fNotification.lblMessage.Text = vText(3)
        fNotification.ShowDialog()
        Select Case fNotification.txtRetVal.Text
            Case "CallSender"
                DialPhone(fNotification.lblMsgReceived.Text, False)
            Case "Open"
                ' OK All: the rest stay in the inbox file unshown.
                mIncoming.Clear()
        End Select
        fNotification.Dispose()
    End Sub
#End Region

End Class
