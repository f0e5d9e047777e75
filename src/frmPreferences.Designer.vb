<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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
    Me.mainMenu1 = New System.Windows.Forms.MainMenu
    Me.cmbNamOrd = New System.Windows.Forms.ComboBox
    Me.cmdSave = New System.Windows.Forms.Button
    Me.cmdCancel = New System.Windows.Forms.Button
    Me.lblMessage = New System.Windows.Forms.Label
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
    Me.cmbSaveLoc = New System.Windows.Forms.ComboBox
    Me.cmbPrefRecTexts = New System.Windows.Forms.ComboBox
    Me.cmbPrefPersistence = New System.Windows.Forms.ComboBox
    Me.cmbPrefNotify = New System.Windows.Forms.ComboBox
    Me.cmbColors = New System.Windows.Forms.ComboBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.cmbScrollBars = New System.Windows.Forms.ComboBox
    Me.cmbSounds = New System.Windows.Forms.ComboBox
    Me.cmdPlay = New System.Windows.Forms.Button
    Me.cmdHelp = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'cmbNamOrd
    '
    Me.cmbNamOrd.Items.Add("Display & Sort Names:  Last First")
    Me.cmbNamOrd.Items.Add("Display & Sort Names:  First Last")
    Me.cmbNamOrd.Location = New System.Drawing.Point(3, 46)
    Me.cmbNamOrd.Name = "cmbNamOrd"
    Me.cmbNamOrd.Size = New System.Drawing.Size(221, 22)
    Me.cmbNamOrd.TabIndex = 0
    Me.cmbNamOrd.Tag = "BOX"
    '
    'cmdSave
    '
    Me.cmdSave.Location = New System.Drawing.Point(58, 23)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(51, 17)
    Me.cmdSave.TabIndex = 1
    Me.cmdSave.Tag = "CMD"
    Me.cmdSave.Text = "Save"
    '
    'cmdCancel
    '
    Me.cmdCancel.Location = New System.Drawing.Point(121, 23)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(52, 17)
    Me.cmdCancel.TabIndex = 2
    Me.cmdCancel.Tag = "CMD"
    Me.cmdCancel.Text = "Cancel"
    '
    'lblMessage
    '
    Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    Me.lblMessage.ForeColor = System.Drawing.Color.Red
    Me.lblMessage.Location = New System.Drawing.Point(4, 3)
    Me.lblMessage.Name = "lblMessage"
    Me.lblMessage.Size = New System.Drawing.Size(219, 17)
    Me.lblMessage.Tag = "BOX"
    Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'cmbSaveLoc
    '
    Me.cmbSaveLoc.Items.Add("Save Messages to Device")
    Me.cmbSaveLoc.Items.Add("Save Messages to Smart Card")
    Me.cmbSaveLoc.Location = New System.Drawing.Point(3, 187)
    Me.cmbSaveLoc.Name = "cmbSaveLoc"
    Me.cmbSaveLoc.Size = New System.Drawing.Size(221, 22)
    Me.cmbSaveLoc.TabIndex = 9
    Me.cmbSaveLoc.Tag = "BOX"
    '
    'cmbPrefRecTexts
    '
    Me.cmbPrefRecTexts.DisplayMember = ";"
    Me.cmbPrefRecTexts.Items.Add("Rec Texts to MoblMsg AND Device")
    Me.cmbPrefRecTexts.Items.Add("Rec Texts ONLY to MoblMsg")
    Me.cmbPrefRecTexts.Location = New System.Drawing.Point(3, 231)
    Me.cmbPrefRecTexts.Name = "cmbPrefRecTexts"
    Me.cmbPrefRecTexts.Size = New System.Drawing.Size(221, 22)
    Me.cmbPrefRecTexts.TabIndex = 13
    Me.cmbPrefRecTexts.Tag = "BOX"
    '
    'cmbPrefPersistence
    '
    Me.cmbPrefPersistence.Items.Add("MoblMsg Rec's Texts all the time.")
    Me.cmbPrefPersistence.Items.Add("MoblMsg Rec's Text only when Running.")
    Me.cmbPrefPersistence.Location = New System.Drawing.Point(3, 209)
    Me.cmbPrefPersistence.Name = "cmbPrefPersistence"
    Me.cmbPrefPersistence.Size = New System.Drawing.Size(221, 22)
    Me.cmbPrefPersistence.TabIndex = 15
    Me.cmbPrefPersistence.Tag = "BOX"
    '
    'cmbPrefNotify
    '
    Me.cmbPrefNotify.Items.Add("Turn On Pop Up Text Notifications")
    Me.cmbPrefNotify.Items.Add("Turn Off Pop Up Text Notifications")
    Me.cmbPrefNotify.Location = New System.Drawing.Point(3, 133)
    Me.cmbPrefNotify.Name = "cmbPrefNotify"
    Me.cmbPrefNotify.Size = New System.Drawing.Size(221, 22)
    Me.cmbPrefNotify.TabIndex = 16
    Me.cmbPrefNotify.Tag = "BOX"
    '
    'cmbColors
    '
    Me.cmbColors.Items.Add("Colors: Black, Blue, White")
    Me.cmbColors.Items.Add("Colors: Black, Tan, White")
    Me.cmbColors.Items.Add("Colors: Black, Violet, White ")
    Me.cmbColors.Items.Add("Colors: Black, Pink, White")
    Me.cmbColors.Items.Add("Colors: Black, Orange, White")
    Me.cmbColors.Items.Add("Colors: White, Blue, Black")
    Me.cmbColors.Items.Add("Colors: White, Green, Black")
    Me.cmbColors.Items.Add("Colors: White, Red, Black")
    Me.cmbColors.Items.Add("Colors: White, Pink, Black")
    Me.cmbColors.Items.Add("Colors:  White, Orange, Black")
    Me.cmbColors.Location = New System.Drawing.Point(3, 68)
    Me.cmbColors.Name = "cmbColors"
    Me.cmbColors.Size = New System.Drawing.Size(221, 22)
    Me.cmbColors.TabIndex = 18
    Me.cmbColors.Tag = "BOX"
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    Me.Label1.ForeColor = System.Drawing.Color.DarkRed
    Me.Label1.Location = New System.Drawing.Point(0, 170)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(221, 14)
    Me.Label1.Tag = "BOX"
    Me.Label1.Text = "Changing these Preferences requires restart"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'cmbScrollBars
    '
    Me.cmbScrollBars.Items.Add("Hide Scroll Bars")
    Me.cmbScrollBars.Items.Add("Show Scroll Bars")
    Me.cmbScrollBars.Location = New System.Drawing.Point(3, 89)
    Me.cmbScrollBars.Name = "cmbScrollBars"
    Me.cmbScrollBars.Size = New System.Drawing.Size(221, 22)
    Me.cmbScrollBars.TabIndex = 20
    Me.cmbScrollBars.Tag = "BOX"
    '
    'cmbSounds
    '
    Me.cmbSounds.Items.Add("Sound 0")
    Me.cmbSounds.Items.Add("Sound 1")
    Me.cmbSounds.Items.Add("Sound 2")
    Me.cmbSounds.Items.Add("Sound 3")
    Me.cmbSounds.Items.Add("Sound 4")
    Me.cmbSounds.Items.Add("Sound 5")
    Me.cmbSounds.Items.Add("Sound 6")
    Me.cmbSounds.Items.Add("Sound 7")
    Me.cmbSounds.Items.Add("Sound 8")
    Me.cmbSounds.Items.Add("Sound 9")
    Me.cmbSounds.Items.Add("Sound 10")
    Me.cmbSounds.Items.Add("Sound 11")
    Me.cmbSounds.Items.Add("Sound 12")
    Me.cmbSounds.Items.Add("Sound 13")
    Me.cmbSounds.Items.Add("Sound 14")
    Me.cmbSounds.Items.Add("Sound 15")
    Me.cmbSounds.Items.Add("Sound 16")
    Me.cmbSounds.Items.Add("Sound 17")
    Me.cmbSounds.Items.Add("Sound 18")
    Me.cmbSounds.Items.Add("Sound 19")
    Me.cmbSounds.Location = New System.Drawing.Point(3, 111)
    Me.cmbSounds.Name = "cmbSounds"
    Me.cmbSounds.Size = New System.Drawing.Size(158, 22)
    Me.cmbSounds.TabIndex = 23
    Me.cmbSounds.Tag = "BOX"
    '
    'cmdPlay
    '
    Me.cmdPlay.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.cmdPlay.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    Me.cmdPlay.Location = New System.Drawing.Point(162, 111)
    Me.cmdPlay.Name = "cmdPlay"
    Me.cmdPlay.Size = New System.Drawing.Size(30, 22)
    Me.cmdPlay.TabIndex = 24
    Me.cmdPlay.Tag = "CMD"
    Me.cmdPlay.Text = "Play"
    '
    'cmdHelp
    '
    Me.cmdHelp.Anchor = System.Windows.Forms.AnchorStyles.Top
    Me.cmdHelp.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    Me.cmdHelp.Location = New System.Drawing.Point(193, 111)
    Me.cmdHelp.Name = "cmdHelp"
    Me.cmdHelp.Size = New System.Drawing.Size(31, 22)
    Me.cmdHelp.TabIndex = 25
    Me.cmdHelp.Tag = "CMD"
    Me.cmdHelp.Text = "Add"
    '
    'frmPreferences
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.AutoScroll = True
    Me.ClientSize = New System.Drawing.Size(240, 268)
    Me.Controls.Add(Me.cmdHelp)
    Me.Controls.Add(Me.cmdPlay)
    Me.Controls.Add(Me.cmbSounds)
    Me.Controls.Add(Me.cmbScrollBars)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.cmbColors)
    Me.Controls.Add(Me.cmbPrefNotify)
    Me.Controls.Add(Me.cmbPrefPersistence)
    Me.Controls.Add(Me.cmbPrefRecTexts)
    Me.Controls.Add(Me.cmbSaveLoc)
    Me.Controls.Add(Me.lblMessage)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.cmbNamOrd)
    Me.Menu = Me.mainMenu1
    Me.Name = "frmPreferences"
    Me.Tag = "CMD"
    Me.Text = "Preferences"
    Me.ResumeLayout(False)

End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents cmbNamOrd As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmbSaveLoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrefRecTexts As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrefPersistence As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrefNotify As System.Windows.Forms.ComboBox
    Friend WithEvents cmbColors As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbScrollBars As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSounds As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
End Class
