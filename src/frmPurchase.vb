' Purchase form for getting and unlocking the application. It shows a device code built by passing
' the DeviceID value through Form1.GetDeviceCode. That code goes into the emailed purchase request
' and the unlock prompt. Payment is requested by SMS after a Yes/No/Cancel confirmation. An
' entered PIN is saved through Form1.WriteKey, and Form1.IsUnlocked is then checked, with its
' result stored in the shared pIsUnlocked flag.
Imports Microsoft.WindowsMobile.PocketOutlook
Imports Microsoft.WindowsMobile.PocketOutlook.MessageInterception
Public Class frmPurchase


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim msg As New EmailMessage()
        Dim rec As New Recipient("Dorvetro.org", "dalrivan@hotmail.com")
        msg.To.Add(rec)
        msg.Subject = "MoblMsg 2.07"
        msg.BodyText = "I would like to buy your crappy program."
        Dim sess As New OutlookSession()
        ' Sends through the first configured email account, so this throws if the device has no
        ' email account.
        msg.Send(sess.EmailAccounts(0))
    End Sub

    Private Sub lnkEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkEmail.Click
        ' %0A encodes line breaks in the mailto body. The device code is computed twice, once for
        ' the subject and once for the body, and the whole URL is handed to the browser as its
        ' argument.
        Dim sMailto = "mailto:sales@dorvetro.org?subject=MoblMsg 2.07 DEVID: " + Form1.GetDeviceCode(DeviceID.Get_Device_ID) + "&body=I am interested in purchasing MoblMsg. %0A" + "My DEVID is: " + Form1.GetDeviceCode(DeviceID.Get_Device_ID) + "%0A%0A" + "Thanks!"
        System.Diagnostics.Process.Start("IExplore.exe", sMailto)
    End Sub


    Private Sub llWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llWebsite.Click
        System.Diagnostics.Process.Start("IExplore.exe", llWebsite.Text)
    End Sub

    Private Sub frmPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If getting the device code fails, the label keeps its designer text and the form still
        ' opens.
        On Error Resume Next
        lblDevID.Text = "DEVID: " & Form1.GetDeviceCode(DeviceID.Get_Device_ID)
    End Sub

    Private Sub cmdUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnlock.Click
        Dim objDeviceID As New DeviceID
        Dim sTmp As String = objDeviceID.Get_Device_ID
        sTmp = Form1.GetDeviceCode(sTmp)

        ' The device code goes in the prompt title so the user can quote it when asking for a PIN.
        ' Cancel returns an empty string, which the check below treats the same as a blank entry.
        sTmp = InputBox("Enter your Unlock PIN.", "DEVID=" & sTmp & " Unlock MoblMsg")

        If Len(Trim(sTmp)) = 0 Then
            MsgBox("PIN Entry Canceled.")
            Exit Sub
        End If

        ' IsUnlocked is only consulted after the PIN is saved. A failed save reports an error and
        ' leaves pIsUnlocked unchanged.
        If Form1.WriteKey(sTmp) Then
            pIsUnlocked = Form1.IsUnlocked()
            If pIsUnlocked = True Then
                MsgBox("MoblMsg is Unlocked!" & vbNewLine & vbNewLine & "Close this window then" & vbNewLine & "Menu->Refresh Screen" & vbNewLine & "to complete your upgrade.")
            Else
                MsgBox("MoblMsg Unlock Failed.")
            End If
        Else
            MsgBox("Error saving PIN.")
        End If


    End Sub

    Private Sub cmdPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPurchase.Click
        Dim sTmp As String
        sTmp = "By clicking this button, you will be " & vbNewLine & _
        "sending a payment of $2 via PayPal." & vbNewLine & _
        "to Dorvetro.org." & vbNewLine & vbNewLine & _
        "If you continue, a text message will" & vbNewLine & _
        "be sent to you by PayPal to confirm" & vbNewLine & _
        "your payment before sending it." & vbNewLine & vbNewLine & _
        "If you do not have a PayPal account," & vbNewLine & _
        "instructions will be provided to you" & vbNewLine & _
        "by PayPal to send the payment." & vbNewLine & vbNewLine & _
        "Continue?"

        ' Only Yes continues; No and Cancel just close the prompt.
        If MsgBox(sTmp, MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            sTmp = "Send 2 to dalrivan@hotmail.com"
            Dim objSMS As New SmsMessage("729725", sTmp)
            ' The success message follows whenever Send returns without throwing; no delivery
            ' result is checked.
            objSMS.Send()
            MsgBox("A text message has been sent to PayPal. Momentarily you will receive a text message from PayPal giving you further instructions on how to complete the payment.")

        End If

    End Sub

End Class
