''' <summary>
''' Shows a number and contact for dialing. Callers store them with SetPhoneNumber and SetContact
''' before the form loads. Both fields are Shared, so every later instance loads the last values
''' set. Load copies them into the text boxes. Call dials the cleaned text, and Edit opens a modal
''' contact editor; both then close the form.
''' </summary>
Public Class frmCall
    Private Shared mPhoneNumber As String
    Private Shared mContact As String

    Public Sub SetPhoneNumber(ByVal phonenumber As String)
        mPhoneNumber = phonenumber
    End Sub

    Public Sub SetContact(ByVal ContactString As String)
        mContact = ContactString
    End Sub

    Private Sub cmdCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCall.Click
        ' Reread the box so a typed or edited number replaces the one passed in through
        ' SetPhoneNumber.
        mPhoneNumber = txtPhoneNumber.Text
        '-- Clean the number
        Dim CleanNumber As String
        CleanNumber = pCleanPhoneNumber(mPhoneNumber)
        ' Writing the cleaned text back shows the user what was checked if the tests below refuse
        ' it.
        txtPhoneNumber.Text = CleanNumber

        '-- Check for null 
        If Len(Trim(CleanNumber)) > 0 Then
            '-- check for numeric chars
            If IsNumeric(CleanNumber) Then
                Call PublicVars.DialPhone(CleanNumber, False)

                ' Only a dial closes the form; a blank or non-numeric number leaves it open for
                ' correction.
                Me.Close()
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Dim fEdit As frmEditContact
        fEdit = New frmEditContact
        ' Uses the stored number, which holds typed text only after Call has run.
        fEdit.SetPhoneNumber(pFormatPhoneNumber(mPhoneNumber))
        pRefresh = False
        fEdit.ShowDialog()
        fEdit.Dispose()

        Me.Close()
    End Sub

    Private Sub frmCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = pBLU

        cmdCall.BackColor = pBLU
        cmdCall.ForeColor = pBLK
        cmdClose.BackColor = pBLU
        cmdClose.ForeColor = pBLK

        Panel1.BackColor = pBLK
        Panel1.ForeColor = pWHT

        lblMessage.ForeColor = pWHT
        lblMessage.BackColor = pBLK

        txtPhoneNumber.BackColor = pWHT
        txtPhoneNumber.ForeColor = pBLK

        Label1.ForeColor = pWHT

        Label2.ForeColor = pBLU

        txtPhoneNumber.Text = mPhoneNumber
        txtContact.Text = mContact

        ' Centers over the main form's size; for example, a width of 800 and a form width of 300
        ' give Left = 250.
        Me.Top = (pForm1Height) / 2 - (Me.Height / 2)
        Me.Left = (pForm1Width) / 2 - (Me.Width / 2)

        '--- add  unlock code
        If Form1.IsUnlocked = False Then
            ' While locked, the message shows and only Call is disabled; Edit and Close stay
            ' usable.
            lblMessage.Visible = True
            cmdCall.Enabled = False
        Else
            lblMessage.Visible = False
            cmdCall.Enabled = True
        End If
        txtPhoneNumber.Focus()

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


End Class
