<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchase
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchase))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.lnkEmail = New System.Windows.Forms.LinkLabel
        Me.llWebsite = New System.Windows.Forms.LinkLabel
        Me.cmdUnlock = New System.Windows.Forms.Button
        Me.lblDevID = New System.Windows.Forms.Label
        Me.cmdPurchase = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(13, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 132)
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lnkEmail
        '
        Me.lnkEmail.Location = New System.Drawing.Point(52, 174)
        Me.lnkEmail.Name = "lnkEmail"
        Me.lnkEmail.Size = New System.Drawing.Size(103, 18)
        Me.lnkEmail.TabIndex = 7
        Me.lnkEmail.Text = "sales@dorvetro.org"
        '
        'llWebsite
        '
        Me.llWebsite.Location = New System.Drawing.Point(30, 201)
        Me.llWebsite.Name = "llWebsite"
        Me.llWebsite.Size = New System.Drawing.Size(152, 19)
        Me.llWebsite.TabIndex = 8
        Me.llWebsite.Text = "http://mobile.dorvetro.org/"
        '
        'cmdUnlock
        '
        Me.cmdUnlock.Location = New System.Drawing.Point(61, 232)
        Me.cmdUnlock.Name = "cmdUnlock"
        Me.cmdUnlock.Size = New System.Drawing.Size(83, 17)
        Me.cmdUnlock.TabIndex = 10
        Me.cmdUnlock.Text = "Enter PIN"
        '
        'lblDevID
        '
        Me.lblDevID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDevID.ForeColor = System.Drawing.Color.Red
        Me.lblDevID.Location = New System.Drawing.Point(39, 0)
        Me.lblDevID.Name = "lblDevID"
        Me.lblDevID.Size = New System.Drawing.Size(152, 19)
        Me.lblDevID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdPurchase
        '
        Me.cmdPurchase.Location = New System.Drawing.Point(195, 146)
        Me.cmdPurchase.Name = "cmdPurchase"
        Me.cmdPurchase.Size = New System.Drawing.Size(24, 18)
        Me.cmdPurchase.TabIndex = 12
        Me.cmdPurchase.Text = "Purchase"
        Me.cmdPurchase.Visible = False
        '
        'frmPurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.cmdPurchase)
        Me.Controls.Add(Me.lblDevID)
        Me.Controls.Add(Me.cmdUnlock)
        Me.Controls.Add(Me.llWebsite)
        Me.Controls.Add(Me.lnkEmail)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmPurchase"
        Me.Text = "Support/Purchase"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents llWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdUnlock As System.Windows.Forms.Button
    Friend WithEvents lblDevID As System.Windows.Forms.Label
    Friend WithEvents cmdPurchase As System.Windows.Forms.Button
End Class
