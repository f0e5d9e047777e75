<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.miMenu = New System.Windows.Forms.MenuItem
        Me.miRefresh = New System.Windows.Forms.MenuItem
        Me.miCall = New System.Windows.Forms.MenuItem
        Me.miNewContact = New System.Windows.Forms.MenuItem
        Me.miPreferences = New System.Windows.Forms.MenuItem
        Me.miSupport = New System.Windows.Forms.MenuItem
        Me.miUninstall = New System.Windows.Forms.MenuItem
        Me.miDisclaimer = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.ctxCannedReply = New System.Windows.Forms.ContextMenu
        Me.cmdSend = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lstContacts = New System.Windows.Forms.ListBox
        Me.ctxContacts = New System.Windows.Forms.ContextMenu
        Me.miContactCall = New System.Windows.Forms.MenuItem
        Me.miContactEdit = New System.Windows.Forms.MenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.miMenu)
        '
        'miMenu
        '
        Me.miMenu.MenuItems.Add(Me.miRefresh)
        Me.miMenu.MenuItems.Add(Me.miCall)
        Me.miMenu.MenuItems.Add(Me.miNewContact)
        Me.miMenu.MenuItems.Add(Me.miPreferences)
        Me.miMenu.MenuItems.Add(Me.miSupport)
        Me.miMenu.MenuItems.Add(Me.miUninstall)
        Me.miMenu.MenuItems.Add(Me.miDisclaimer)
        Me.miMenu.MenuItems.Add(Me.miExit)
        Me.miMenu.Text = "Menu"
        '
        'miRefresh
        '
        Me.miRefresh.Text = "Refresh Screen"
        '
        'miCall
        '
        Me.miCall.Text = "Call"
        '
        'miNewContact
        '
        Me.miNewContact.Text = "New Contact"
        '
        'miPreferences
        '
        Me.miPreferences.Text = "Preferences"
        '
        'miSupport
        '
        Me.miSupport.Text = "Support/Purchase"
        '
        'miUninstall
        '
        Me.miUninstall.Text = "Uninstall"
        '
        'miDisclaimer
        '
        Me.miDisclaimer.Text = "Disclaimer"
        '
        'miExit
        '
        Me.miExit.Text = "Exit"
        '
        'txtMessage
        '
        Me.txtMessage.ContextMenu = Me.ctxCannedReply
        Me.txtMessage.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtMessage.Location = New System.Drawing.Point(3, 3)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(234, 60)
        Me.txtMessage.TabIndex = 0
        '
        'cmdSend
        '
        Me.cmdSend.Location = New System.Drawing.Point(3, 66)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(60, 22)
        Me.cmdSend.TabIndex = 1
        Me.cmdSend.Text = "Send"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblStatus.Location = New System.Drawing.Point(66, 70)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(171, 18)
        '
        'lstContacts
        '
        Me.lstContacts.ContextMenu = Me.ctxContacts
        Me.lstContacts.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstContacts.Location = New System.Drawing.Point(3, 91)
        Me.lstContacts.Name = "lstContacts"
        Me.lstContacts.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstContacts.Size = New System.Drawing.Size(234, 174)
        Me.lstContacts.TabIndex = 2
        '
        'ctxContacts
        '
        Me.ctxContacts.MenuItems.Add(Me.miContactCall)
        Me.ctxContacts.MenuItems.Add(Me.miContactEdit)
        '
        'miContactCall
        '
        Me.miContactCall.Text = "Call"
        '
        'miContactEdit
        '
        Me.miContactEdit.Text = "Edit Contact"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lstContacts)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.txtMessage)
        Me.Menu = Me.mainMenu1
        Me.Name = "Form1"
        Me.Text = "MoblMsg"
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents miMenu As System.Windows.Forms.MenuItem
    Friend WithEvents miRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents miCall As System.Windows.Forms.MenuItem
    Friend WithEvents miNewContact As System.Windows.Forms.MenuItem
    Friend WithEvents miPreferences As System.Windows.Forms.MenuItem
    Friend WithEvents miSupport As System.Windows.Forms.MenuItem
    Friend WithEvents miUninstall As System.Windows.Forms.MenuItem
    Friend WithEvents miDisclaimer As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents ctxCannedReply As System.Windows.Forms.ContextMenu
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lstContacts As System.Windows.Forms.ListBox
    Friend WithEvents ctxContacts As System.Windows.Forms.ContextMenu
    Friend WithEvents miContactCall As System.Windows.Forms.MenuItem
    Friend WithEvents miContactEdit As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
