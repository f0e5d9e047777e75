<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotification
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotification))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.ctxCannedReply = New System.Windows.Forms.ContextMenu()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdCallSender = New System.Windows.Forms.Button()
        Me.cmdReply = New System.Windows.Forms.Button()
        Me.lblMsgReceived = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblMsgFrom = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblRecd = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pbxKeyboard = New System.Windows.Forms.PictureBox()
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.lblMsgKey = New System.Windows.Forms.Label()
        Me.txtRetVal = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtMessage
        '
        Me.txtMessage.ContextMenu = Me.ctxCannedReply
        Me.txtMessage.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.txtMessage.Location = New System.Drawing.Point(2, 37)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(198, 88)
        Me.txtMessage.TabIndex = 0
        Me.txtMessage.Tag = "BOX"
        Me.txtMessage.Text = "TextBox1"
        Me.txtMessage.Visible = False
        '
        'cmdOpen
        '
        Me.cmdOpen.BackColor = System.Drawing.SystemColors.Highlight
        Me.cmdOpen.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.cmdOpen.Location = New System.Drawing.Point(167, 3)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(34, 19)
        Me.cmdOpen.TabIndex = 1
        Me.cmdOpen.Tag = "CMD"
        Me.cmdOpen.Text = "OK All"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Highlight
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.cmdDelete.Location = New System.Drawing.Point(157, 125)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(44, 22)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Tag = "CMD"
        Me.cmdDelete.Text = "Delete"
        '
        'cmdCallSender
        '
        Me.cmdCallSender.BackColor = System.Drawing.SystemColors.Highlight
        Me.cmdCallSender.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.cmdCallSender.Location = New System.Drawing.Point(55, 125)
        Me.cmdCallSender.Name = "cmdCallSender"
        Me.cmdCallSender.Size = New System.Drawing.Size(59, 22)
        Me.cmdCallSender.TabIndex = 2
        Me.cmdCallSender.Tag = "CMD"
        Me.cmdCallSender.Text = "Call Sender"
        '
        'cmdReply
        '
        Me.cmdReply.BackColor = System.Drawing.SystemColors.Highlight
        Me.cmdReply.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.cmdReply.Location = New System.Drawing.Point(113, 125)
        Me.cmdReply.Name = "cmdReply"
        Me.cmdReply.Size = New System.Drawing.Size(45, 22)
        Me.cmdReply.TabIndex = 3
        Me.cmdReply.Tag = "CMD"
        Me.cmdReply.Text = "Reply"
        '
        'lblMsgReceived
        '
        Me.lblMsgReceived.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblMsgReceived.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblMsgReceived.ForeColor = System.Drawing.Color.Black
        Me.lblMsgReceived.Location = New System.Drawing.Point(32, 4)
        Me.lblMsgReceived.Name = "lblMsgReceived"
        Me.lblMsgReceived.Size = New System.Drawing.Size(135, 17)
        Me.lblMsgReceived.Tag = "CMD"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Highlight
        Me.cmdOK.ForeColor = System.Drawing.Color.Black
        Me.cmdOK.Location = New System.Drawing.Point(3, 125)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(53, 22)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Tag = "CMD"
        Me.cmdOK.Text = " Ok"
        '
        'lblMsgFrom
        '
        Me.lblMsgFrom.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblMsgFrom.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblMsgFrom.ForeColor = System.Drawing.Color.Black
        Me.lblMsgFrom.Location = New System.Drawing.Point(36, 22)
        Me.lblMsgFrom.Name = "lblMsgFrom"
        Me.lblMsgFrom.Size = New System.Drawing.Size(164, 15)
        Me.lblMsgFrom.Tag = "CMD"
        '
        'lblFrom
        '
        Me.lblFrom.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblFrom.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblFrom.ForeColor = System.Drawing.Color.Black
        Me.lblFrom.Location = New System.Drawing.Point(3, 22)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(33, 15)
        Me.lblFrom.Tag = "CMD"
        Me.lblFrom.Text = "From:"
        '
        'lblRecd
        '
        Me.lblRecd.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblRecd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblRecd.ForeColor = System.Drawing.Color.Black
        Me.lblRecd.Location = New System.Drawing.Point(3, 4)
        Me.lblRecd.Name = "lblRecd"
        Me.lblRecd.Size = New System.Drawing.Size(29, 17)
        Me.lblRecd.Tag = "CMD"
        Me.lblRecd.Text = "Recd:"
        '
        'lblMessage
        '
        Me.lblMessage.ForeColor = System.Drawing.Color.PeachPuff
        Me.lblMessage.Location = New System.Drawing.Point(0, 38)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(200, 87)
        Me.lblMessage.Tag = "BOX"
        Me.lblMessage.Text = "Label2"
        '
        'pbxKeyboard
        '
        Me.pbxKeyboard.Image = CType(resources.GetObject("pbxKeyboard.Image"), System.Drawing.Image)
        Me.pbxKeyboard.Location = New System.Drawing.Point(4, 21)
        Me.pbxKeyboard.Name = "pbxKeyboard"
        Me.pbxKeyboard.Size = New System.Drawing.Size(26, 16)
        Me.pbxKeyboard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxKeyboard.Visible = False
        '
        'lblCharCount
        '
        Me.lblCharCount.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblCharCount.ForeColor = System.Drawing.Color.Red
        Me.lblCharCount.Location = New System.Drawing.Point(9, 129)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(40, 14)
        Me.lblCharCount.Tag = "BOX"
        Me.lblCharCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCharCount.Visible = False
        '
        'lblMsgKey
        '
        Me.lblMsgKey.BackColor = System.Drawing.Color.Silver
        Me.lblMsgKey.ForeColor = System.Drawing.Color.Black
        Me.lblMsgKey.Location = New System.Drawing.Point(4, 114)
        Me.lblMsgKey.Name = "lblMsgKey"
        Me.lblMsgKey.Size = New System.Drawing.Size(34, 8)
        Me.lblMsgKey.Visible = False
        '
        'txtRetVal
        '
        Me.txtRetVal.Location = New System.Drawing.Point(192, 104)
        Me.txtRetVal.Name = "txtRetVal"
        Me.txtRetVal.Size = New System.Drawing.Size(9, 21)
        Me.txtRetVal.TabIndex = 8
        Me.txtRetVal.Visible = False
        '
        'frmNotification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ClientSize = New System.Drawing.Size(203, 194)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtRetVal)
        Me.Controls.Add(Me.lblMsgKey)
        Me.Controls.Add(Me.lblCharCount)
        Me.Controls.Add(Me.pbxKeyboard)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblRecd)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblMsgFrom)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblMsgReceived)
        Me.Controls.Add(Me.cmdReply)
        Me.Controls.Add(Me.cmdCallSender)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.txtMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(50, 50)
        Me.MinimizeBox = False
        Me.Name = "frmNotification"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdCallSender As System.Windows.Forms.Button
    Friend WithEvents cmdReply As System.Windows.Forms.Button
    Friend WithEvents lblMsgReceived As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblMsgFrom As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblRecd As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents pbxKeyboard As System.Windows.Forms.PictureBox
    Friend WithEvents ctxCannedReply As System.Windows.Forms.ContextMenu
    Friend WithEvents lblCharCount As System.Windows.Forms.Label
    Friend WithEvents lblMsgKey As System.Windows.Forms.Label
    Friend WithEvents txtRetVal As System.Windows.Forms.TextBox
End Class
