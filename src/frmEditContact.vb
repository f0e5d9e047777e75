' Shows a form that creates or edits a Pocket Outlook contact for a phone number. The caller
' passes the number through SetPhoneNumber before the form loads. Load cleans that number and
' searches the contacts' mobile numbers. On a match it fills the fields and keeps the contact's
' index in mItemID; otherwise it opens a blank new contact. Save writes the fields back, builds
' the FileAs name, and adds or updates according to the title Load set. The OutlookSession opened
' in Load is used by every handler and disposed on closing, and mRefresh, read through GetRefresh,
' records that Save or the contact dialog ran.
Imports Microsoft.WindowsMobile.PocketOutlook
Imports System.Convert
Imports System.Runtime.InteropServices

Public Class frmEditContact
    ''' <summary>
    ''' Shared, so the value is kept across instances of the form and must be set before Load reads
    ''' it.
    ''' </summary>
    Private Shared mPhoneNumber As String
    Private myOutlookSession As OutlookSession
    Private mFileAs As String
    ''' <summary>
    ''' -1 means no existing contact matched; otherwise it is the index in Contacts.Items used by
    ''' Save and by the contact dialog.
    ''' </summary>
    Private mItemID As Integer = -1
    Private mRefresh As Boolean = False
#Region "Incoming Methods"
    Public Sub SetPhoneNumber(ByVal phonenumber As String)
        mPhoneNumber = phonenumber
    End Sub

#End Region

    ''' <summary>
    ''' Errors from Dispose are ignored, for example when the session was never created.
    ''' </summary>
    Private Sub frmEditContact_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            myOutlookSession.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' True after a save that raised no error, or after the contact dialog; the code that opened
    ''' the form can read it once the form has closed.
    ''' </summary>
    Public Function GetRefresh() As Boolean
        Return mRefresh
    End Function

    Public Sub SetRefresh(ByVal refresh_me As Boolean)
        mRefresh = refresh_me
    End Sub

    Private Sub frmEditContact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim blnFoundContact As Boolean = False
        Dim i As Int16
        Dim strCleanPhone As String = pCleanPhoneNumber(mPhoneNumber)

        myOutlookSession = New OutlookSession
        ' An empty cleaned number skips the search, so the form opens as a new contact.
        If Len(Trim(strCleanPhone)) = 0 Then
            blnFoundContact = False
        Else
            Dim strContactPhone As String
            For i = 0 To myOutlookSession.Contacts.Items.Count - 1
                If Len(Trim(myOutlookSession.Contacts.Items(i).MobileTelephoneNumber)) > 0 Then
                    strContactPhone = pCleanPhoneNumber(myOutlookSession.Contacts.Items(i).MobileTelephoneNumber)
                    ' Numbers match when their cleaned forms are equal or differ only by a leading
                    ' 1; cleaned forms 5551234567 and 15551234567 match through the second test.
                    If strContactPhone = strCleanPhone Or "1" & strContactPhone = strCleanPhone Or strContactPhone = "1" & strCleanPhone Then
                        blnFoundContact = True
                        ' Exit For leaves i at the matching index, which becomes mItemID below.
                        Exit For
                    End If
                End If
            Next i
        End If

        ' The title set here is what cmdSave_Click later tests to choose between adding and
        ' updating, so the exact text matters.
        If blnFoundContact Then
            Me.Text = "Existing Contact"
            cmdSave.Text = "Save"
            mItemID = i
            mFileAs = myOutlookSession.Contacts.Items(i).FileAs
            txtFirstName.Text = Trim(myOutlookSession.Contacts.Items(i).FirstName)
            txtLastName.Text = Trim(myOutlookSession.Contacts.Items(i).LastName)
            txtCompany.Text = Trim(myOutlookSession.Contacts.Items(i).CompanyName)
            txtMobile.Text = myOutlookSession.Contacts.Items(i).MobileTelephoneNumber
            txtNickName.Text = myOutlookSession.Contacts.Items(i).Nickname
            txtNotes.Text = myOutlookSession.Contacts.Items(i).Body
            txtCategory.Text = myOutlookSession.Contacts.Items(i).Categories
            txtEmail.Text = myOutlookSession.Contacts.Items(i).Email1Address
            cmdContacts.Enabled = True
            cmdClose.Focus()
        Else '-- a new contact
            Me.Text = "New Contact"
            txtMobile.Text = mPhoneNumber
            cmdSave.Text = "Save"
            cmdContacts.Enabled = False
            txtMobile.Focus()
        End If
        ' Centres the form horizontally within the width held in pForm1Width.
        Me.Left = pForm1Width / 2 - Me.Width / 2
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Any failure below jumps to ErrorHandler, which reports it and resumes at ErrorExit with
        ' bolError set, so the form stays open and mRefresh is not set.
        On Error GoTo ErrorHandler
        Dim objProspect As Contact
        Dim bolError As Boolean = False
        Dim fileas As String

        ' An existing contact is changed itself, so the fields the form does not show are kept.
        If mItemID > -1 Then objProspect = myOutlookSession.Contacts.Items(mItemID) Else objProspect = New Contact

        fileas = ""
        objProspect.FirstName = Trim(txtFirstName.Text)
        objProspect.LastName = Trim(txtLastName.Text)
        objProspect.CompanyName = Trim(txtCompany.Text)
        objProspect.MobileTelephoneNumber = Trim(txtMobile.Text)
        objProspect.Nickname = Trim(txtNickName.Text)
        objProspect.Categories = Trim(txtCategory.Text)
        objProspect.Body = Trim(txtNotes.Text.Trim)
        objProspect.Email1Address = Trim(txtEmail.Text.Trim)

        ' FileAs precedence is "Last, First", then first name, company, nickname and mobile; Last
        ' "Smith" with First "Ann" gives "Smith, Ann", and only company "Acme" gives "Acme".
        If Len(objProspect.LastName) > 0 Then
            fileas = objProspect.LastName
            If Len(objProspect.FirstName) > 0 Then
                fileas &= ", " & objProspect.FirstName
            End If
        ElseIf Len(objProspect.FirstName) > 0 Then
            fileas = objProspect.FirstName
        ElseIf Len(objProspect.CompanyName) > 0 Then
            fileas = objProspect.CompanyName
        ElseIf Len(objProspect.Nickname) > 0 Then
            fileas = objProspect.Nickname
        ElseIf Len(objProspect.MobileTelephoneNumber) > 0 Then
            fileas = objProspect.MobileTelephoneNumber
        Else
            ' With every field empty, fileas stays empty, so nothing is added or updated and the
            ' form stays open.
            MsgBox("Not Saved.")
            fileas = ""
        End If

        If Len(fileas) > 0 Then
            mFileAs = fileas
            objProspect.FileAs = mFileAs
            Select Case Me.Text
                'This Section is for a New Contact
                Case "New Contact"
                    myOutlookSession.Contacts.Items.Add(objProspect)
                    'This Section is for Editing an Existing Contact
                Case "Existing Contact"
                    ' The edit is saved in place, so the contact keeps its position mItemID.
                    objProspect.Update()
            End Select
        End If
ErrorExit:
        ' mRefresh is set whenever no error occurred, the all-empty case included; only a
        ' non-empty fileas shows the confirmation and closes the form.
        If Not bolError Then
            mRefresh = True
            If Len(fileas) > 0 Then
                MsgBox("Contact Saved As:" & vbCrLf & mFileAs)
                Me.Close()
            End If
        End If
        Exit Sub
ErrorHandler:
        bolError = True
        MsgBox("Contact Not Saved " & vbCrLf & Err.Description)
        Resume ErrorExit
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists pCategories from index 1 to its upper bound, one per line; index 0 is skipped and
    ''' nothing is shown when the upper bound is 0.
    ''' </summary>
    Private Sub txtCategory_RightClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxCategory.Popup
        Dim i As Int16
        Dim strCategory As String = ""
        Dim iUBound As Int16
        iUBound = UBound(pCategories)
        If iUBound > 0 Then
            For i = 1 To iUBound
                strCategory &= pCategories(i) & vbCrLf
            Next i
            MsgBox(strCategory)
        End If
    End Sub

    ''' <summary>
    ''' Dials the number passed in through SetPhoneNumber, not the text in txtMobile.
    ''' </summary>
    Private Sub cmdCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCall.Click
        'Call the Clean Phone Number function to insure that the number
        'is in the correct format for calling
        Dim CPhoneNumber = pCleanPhoneNumber(mPhoneNumber)

        If Len(CPhoneNumber) > 0 Then
            ' DefaultButton2 makes Cancel the default; the form closes after the prompt whether or
            ' not the call is placed.
            If MsgBox("Call " & pFormatPhoneNumber(CPhoneNumber) & "?", MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                PublicVars.DialPhone(CPhoneNumber, False)
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the system contact dialog for the matched contact; Load enables this button only for
    ''' existing contacts, and any error is ignored.
    ''' </summary>
    Private Sub cmdContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContacts.Click
        Try
            Dim objItem As PimItem
            If mItemID > -1 Then
                objItem = myOutlookSession.Contacts.Items(mItemID)
                objItem.ShowDialog()
                mRefresh = True
                Me.Close()
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Copies the selection of the focused control whose name starts with "txt", ignoring case; an
    ''' empty selection leaves the clipboard unchanged.
    ''' </summary>
    Private Sub miCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCopy.Click
        Dim ctl As Control
        For Each ctl In Controls
            If Microsoft.VisualBasic.LCase(Mid(ctl.Name, 1, 3)) = "txt" Then
                If ctl.Focused Then
                    Dim txtInput As TextBox = ctl
                    If txtInput.SelectedText.Length > 0 Then
                        Clipboard.SetDataObject(txtInput.SelectedText)
                    End If
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub miPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPaste.Click
        Dim ctl As Control
        Dim dataObj As IDataObject = System.Windows.Forms.Clipboard.GetDataObject()
        If dataObj.GetDataPresent(DataFormats.Text, True) = True Then
            Dim intPos As Int32
            Dim strPasteValue As String
            Dim curString As String
            For Each ctl In Controls
                If Microsoft.VisualBasic.LCase(Mid(ctl.Name, 1, 3)) = "txt" Then
                    If ctl.Focused Then
                        Dim txtOutput As TextBox = ctl
                        curString = txtOutput.Text
                        intPos = txtOutput.SelectionStart
                        ' The clipboard text is trimmed before it is inserted.
                        strPasteValue = Trim(dataObj.GetData(DataFormats.Text, True).ToString())
                        If curString.Length = 0 Then
                            txtOutput.Text = strPasteValue
                        ElseIf intPos >= curString.Length Then
                            txtOutput.Text = curString & strPasteValue
                        Else
                            ' Inserts at the caret without replacing any selected text; Mid is
                            ' 1-based, so "abcd" with position 2 and "X" gives "ab" & "X" & "cd" =
                            ' "abXcd".
                            curString = Mid(curString, 1, intPos) & strPasteValue & Mid(curString, intPos + 1, curString.Length - intPos)
                            txtOutput.Text = curString
                        End If
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub miFormatPhone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFormatPhone.Click
        'Format the phone#
        If txtMobile.TextLength > 0 Then
            Dim strNewFormatPhone As String = txtMobile.Text
            strNewFormatPhone = pFormatPhoneNumber(strNewFormatPhone)
            ' Only a result that differs from the current text is offered; accepting it changes
            ' the text box alone until Save is clicked.
            If txtMobile.Text = strNewFormatPhone Then
                MsgBox("This Phone# is already in a standard format.")
            Else
                If MsgBox("OK to use this format?" & vbCrLf & strNewFormatPhone, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    txtMobile.Text = strNewFormatPhone
                    MsgBox("To save the phone#" & vbCrLf & "formatted this way" & vbCrLf & "click SAVE.")
                End If
            End If
        End If
    End Sub

End Class
