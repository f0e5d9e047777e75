<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditContact
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.miEdit = New System.Windows.Forms.MenuItem()
        Me.miCopy = New System.Windows.Forms.MenuItem()
        Me.miPaste = New System.Windows.Forms.MenuItem()
        Me.miFormatPhone = New System.Windows.Forms.MenuItem()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNickName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.ctxCategory = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cmdCall = New System.Windows.Forms.Button()
        Me.cmdContacts = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.mainMenu1.MenuItems.Add(Me.miEdit)
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = ""
        '
        'miEdit
        '
        Me.miEdit.MenuItems.Add(Me.miCopy)
        Me.miEdit.MenuItems.Add(Me.miPaste)
        Me.miEdit.MenuItems.Add(Me.miFormatPhone)
        Me.miEdit.Text = "Edit"
        '
        'miCopy
        '
        Me.miCopy.Text = "Copy"
        '
        'miPaste
        '
        Me.miPaste.Text = "Paste"
        '
        'miFormatPhone
        '
        Me.miFormatPhone.Text = "Format Phone#"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(89, 47)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(138, 21)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.Tag = "BOX"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.Tag = "BOX"
        Me.Label1.Text = "First Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.Tag = "BOX"
        Me.Label2.Text = "Last Name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(89, 26)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(138, 21)
        Me.txtLastName.TabIndex = 1
        Me.txtLastName.Tag = "BOX"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 17)
        Me.Label3.Tag = "BOX"
        Me.Label3.Text = "Mobile #"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(89, 6)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(138, 21)
        Me.txtMobile.TabIndex = 0
        Me.txtMobile.Tag = "CMD"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.Tag = "BOX"
        Me.Label4.Text = "Nickname"
        '
        'txtNickName
        '
        Me.txtNickName.Location = New System.Drawing.Point(89, 88)
        Me.txtNickName.Name = "txtNickName"
        Me.txtNickName.Size = New System.Drawing.Size(138, 21)
        Me.txtNickName.TabIndex = 4
        Me.txtNickName.Tag = "BOX"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 17)
        Me.Label5.Tag = "BOX"
        Me.Label5.Text = "Category(s)"
        '
        'txtCategory
        '
        Me.txtCategory.ContextMenu = Me.ctxCategory
        Me.txtCategory.Location = New System.Drawing.Point(75, 130)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(152, 21)
        Me.txtCategory.TabIndex = 5
        Me.txtCategory.Tag = "BOX"
        '
        'ctxCategory
        '
        Me.ctxCategory.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.Tag = "BOX"
        Me.Label6.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AcceptsTab = True
        Me.txtNotes.Location = New System.Drawing.Point(8, 172)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(219, 63)
        Me.txtNotes.TabIndex = 6
        Me.txtNotes.Tag = "BOX"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(57, 241)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(52, 23)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Tag = "CMD"
        Me.cmdSave.Text = "Save"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(177, 241)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(50, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Tag = "CMD"
        Me.cmdClose.Text = "Close"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.Tag = "BOX"
        Me.Label7.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(89, 68)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(138, 21)
        Me.txtCompany.TabIndex = 3
        Me.txtCompany.Tag = "BOX"
        '
        'lblCategory
        '
        Me.lblCategory.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblCategory.Location = New System.Drawing.Point(75, 152)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(147, 11)
        Me.lblCategory.Tag = "BOX"
        Me.lblCategory.Text = " Right Click to View All Categories"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Tw Cen MT", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(19, 222)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(199, 13)
        Me.lblMessage.Text = "Calling && Saving Disabled on Free Version"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMessage.Visible = False
        '
        'cmdCall
        '
        Me.cmdCall.Location = New System.Drawing.Point(8, 241)
        Me.cmdCall.Name = "cmdCall"
        Me.cmdCall.Size = New System.Drawing.Size(47, 23)
        Me.cmdCall.TabIndex = 15
        Me.cmdCall.Tag = "CMD"
        Me.cmdCall.Text = "Call"
        '
        'cmdContacts
        '
        Me.cmdContacts.Location = New System.Drawing.Point(111, 241)
        Me.cmdContacts.Name = "cmdContacts"
        Me.cmdContacts.Size = New System.Drawing.Size(64, 23)
        Me.cmdContacts.TabIndex = 25
        Me.cmdContacts.Tag = "CMD"
        Me.cmdContacts.Text = "Contacts"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 17)
        Me.Label9.Tag = "BOX"
        Me.Label9.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(75, 109)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(152, 21)
        Me.txtEmail.TabIndex = 36
        Me.txtEmail.Tag = "BOX"
        '
        'frmEditContact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.cmdContacts)
        Me.Controls.Add(Me.cmdCall)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNickName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFirstName)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmEditContact"
        Me.Text = "Contact Information"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNickName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents ctxCategory As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdCall As System.Windows.Forms.Button
    Friend WithEvents cmdContacts As System.Windows.Forms.Button
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents miEdit As System.Windows.Forms.MenuItem
    Friend WithEvents miCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miPaste As System.Windows.Forms.MenuItem
    Friend WithEvents miFormatPhone As System.Windows.Forms.MenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
End Class
