''' <summary>
''' A preferences dialog copies each combo box's selected index into a matching Short field, and
''' changes made after Load keep those fields current. Save compares the fields with the stored
''' preference slots 0 to 7 and asks for confirmation where the change needs it. It then writes all
''' eight slots, writes the array out and reads it back. If receive-text, persistence or
''' save-location settings changed, it re-registers SMS handling and resets the device. The mSaved
''' and pRefresh flags tell the Closed handler whether the main screen should refresh.
''' </summary>
Public Class frmPreferences
    ''' <summary>
    ''' Set to True only by a successful Save, just before Close; the Closed handler resets it, so
    ''' each opening starts unsaved.
    ''' </summary>
    Public mSaved As Boolean = False
    Dim mPrefSavLoc As Short 'save to location pref
    Dim mSaveToLoc As String 'used for save-to location
    Dim mPrefNamOrd As Short 'name order pref
    Dim mPrefRecTxt As Short 'receive all texts pref
    ''' <summary>
    ''' Each field holds a combo box SelectedIndex. Save writes them to slots 2 (persistence), 4
    ''' (notify), 5 (color), 6 (scroll) and 7 (sounds).
    ''' </summary>
    Dim mPrefPersis As Short
    Dim mPrefNotify As Short
    Dim mPrefColor As Short
    Dim mPrefScroll As Short
    Dim mPrefSounds As Short
    Dim mFirstPass As Boolean = True

    ''' <summary>
    ''' Flag passed to SetSystemPowerState in cmdSave_Click to reset the device once restart-level
    ''' preferences are written.
    ''' </summary>
    Private Const POWER_STATE_RESET As Int32 = 8388608

    Private Declare Function SetSystemPowerState Lib "coredll" Alias "SetSystemPowerState" _
    (ByVal psState As String, ByVal StateFlags As Int32, ByVal Options As Int32) As Int32

    ''' <summary>
    ''' On Cancel or any close without saving, pRefresh is cleared so the main screen does not
    ''' refresh. The flag reset follows so a later opening of this form starts unsaved.
    ''' </summary>
    Private Sub frmPreferences_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If mSaved = False Then
            pRefresh = False
        End If
        mSaved = False
    End Sub

    Private Sub frmPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When locked, the handler returns before the preferences are read, so the fields keep
        ' their defaults and Save stays disabled.
        If Form1.IsUnlocked() = False Then
            cmdSave.Enabled = False
            cmdHelp.Enabled = False
            lblMessage.Text = "Preferences disabled on Freeware Version"
            Exit Sub
        Else
            cmdSave.Enabled = True
            cmdHelp.Enabled = True
        End If

        ReadPreferences(Me.Name)  'read form-level settings
        ReadFoldersFile() 'get complete path for Inbox on device

        ' Snapshot taken after ReadPreferences so that an unchanged dialog saves the same values
        ' it loaded; the SelectedValueChanged handlers update these fields afterwards.
        mPrefNamOrd = cmbNamOrd.SelectedIndex 'name order
        mPrefSavLoc = cmbSaveLoc.SelectedIndex 'save to location
        mPrefRecTxt = cmbPrefRecTexts.SelectedIndex 'receive texts
        mPrefPersis = cmbPrefPersistence.SelectedIndex
        mPrefNotify = cmbPrefNotify.SelectedIndex
        mPrefColor = cmbColors.SelectedIndex
        mPrefScroll = cmbScrollBars.SelectedIndex
        mPrefSounds = cmbSounds.SelectedIndex

        lblMessage.Text = ""

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Any runtime error jumps to GenSub, which flags the error and resumes at ExitSave, so the
        ' form stays open.
        On Error GoTo GenSub

        Dim mMsgErr As Boolean = False 'General error message flag
        Dim mMustRestart As Boolean 'used to force save device to between settings that have been affected
        Dim mNeedScrollWarning As Boolean
        ' Set on every cancelled confirmation so ExitSave returns without the "Saved" message and
        ' without closing the form.
        Dim mSkipLoadingPrefs As Boolean = False

        ' Index 1 in both combos is the combination the prompt describes: texts go only to this
        ' program and popups are off. Only a Yes answer continues the save.
        If mPrefNotify = 1 And mPrefRecTxt = 1 Then 'user's changing receive text all to no notification.
            If MsgBox("You have chosen to" & vbCrLf & _
                       "Receive Texts Only to" & vbCrLf & _
                       "MoblMsg AND you have" & vbCrLf & _
                       "chosen to turn Off" & vbCrLf & _
                       "PopUp Text Notifications." & vbCrLf & _
                       "This means you will not " & vbCrLf & _
                       "be notified of any new" & vbCrLf & _
                       "incoming texts. (But " & vbCrLf & _
                       "your texts will still go" & vbCrLf & _
                       "to your InBox.) " & vbCrLf & vbCrLf & _
                "Continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                MsgBox("Your changes" & vbCrLf & _
                    "were Not Saved.")
                mSaved = False
                mSkipLoadingPrefs = True
                GoTo ExitSave
            End If
        End If

        ' The stored preference is a string converted to Double for comparison. For example,
        ' stored "1" with scroll index 1 gives False, so no warning is shown.
        mNeedScrollWarning = mPrefScroll <> CDbl(GetPreference(6))

        ' Or, not OrElse, so all three stored values are read. A change to any one of slots 3, 2
        ' or 1 requires a device reset.
        mMustRestart = mPrefRecTxt <> CDbl(GetPreference(3)) Or _
            mPrefPersis <> CDbl(GetPreference(2)) Or _
            mPrefSavLoc <> CDbl(GetPreference(1))

        If mMustRestart Then
            ' Restart changes need two confirmations: OK on the warning, then Yes on the restart
            ' notice. Both default to the negative button.
            If MsgBox(GetWarning, _
                MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Ok Then
                MsgBox("Your changes" & vbCrLf & _
                    "were Not Saved.")
                mSaved = False
                mSkipLoadingPrefs = True
                GoTo ExitSave
            Else
                'user chose OK, but still ask if they're ready
                If MsgBox("You have changed your" & vbCrLf & _
                                "Receive Text Preferences." & vbCrLf & _
                                "Your Device must now be" & vbCrLf & _
                                "restarted for these" & vbCrLf & _
                                "changes to take effect." & vbCrLf & vbCrLf & _
                                "Continue?" & vbCrLf, _
                                    MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
                    MsgBox("Your changes" & vbCrLf & _
                        "were Not Saved.")
                    mSaved = False
                    mSkipLoadingPrefs = True
                    GoTo ExitSave
                End If

            End If 'of mmustrestart
        End If

        ' The quit-and-restart notice is skipped when the device is about to be reset anyway.
        If Not mMustRestart And mNeedScrollWarning Then
                    MsgBox("In order for the " & vbCrLf & _
                    "Changes to take effect" & vbCrLf & _
                    "you must quit MoblMsg" & vbCrLf & _
                    "by selecting " & vbCrLf & _
                    "MENU->EXIT" & vbCrLf & _
                    "The changes will be in" & vbCrLf & _
                    "place the next time" & vbCrLf & _
                    "you start MoblMsg.")
        End If

        'write out new values to pref array
        If mPrefNamOrd <> CDbl(GetPreference(0)) Then
            'refresh main screen to re-order the names on the form
            pRefresh = True
        End If

        ' Slots are written by number, so the order of these calls does not matter. The mapping
        ' here must match the GetPreference indices used above.
        SetPreference(0, CStr(mPrefNamOrd))
        SetPreference(1, CStr(mPrefSavLoc))
        SetPreference(3, CStr(mPrefRecTxt))
        SetPreference(2, CStr(mPrefPersis))
        SetPreference(4, CStr(mPrefNotify))
        SetPreference(5, CStr(mPrefColor))
        SetPreference(6, CStr(mPrefScroll))
        SetPreference(7, CStr(mPrefSounds))

        'write the entire preference array
        WritePreferences(Me.Name)
        'now get values from pref array
        'this makes for consistency from one access to the next
        ReadPreferences(Me.Name)

        ' Before the reset, the persistent notification is removed and the main form re-applies
        ' its SMS settings from the freshly read preferences.
        If mMustRestart Then
            'user's changed their SMS Receive Persistence.  This may affect scrollbar functionality and will affect the way texts are received.
            'remove persistent event
            pRemovePersistentNotification()


            Form1.SetIncomingSMSPreferences()

            'reset the device
            SetSystemPowerState(vbNullString, POWER_STATE_RESET, 0)
        End If
' Reached on success, on any cancelled confirmation and after an error; the two flags decide which
' of these applies.
ExitSave:
        If mSkipLoadingPrefs Then
            Exit Sub
        End If

        ' mMsgErr is only True when arriving from GenSub, so after an error the form stays open
        ' and mSaved keeps its value.
        If Not mMsgErr Then
            lblMessage.Text = "Preferences Saved."
            MsgBox("Preferences Saved.")
            mSaved = True
            Me.Close()
        End If
        Exit Sub
' Error handler: reports the number and description, then falls through to ExitSave without the
' success message.
GenSub:
        mMsgErr = True
        MsgBox("frmPreferences.cmdSave() Error " & Err.Number & ". " & Err.Description)

        Resume ExitSave
    End Sub

    ''' <summary>
    ''' Cancel discards field changes. Nothing was written, so the stored preferences still hold
    ''' what Load read.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mSaved = False
        pRefresh = False
        Me.Close()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.SetColors()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub cmbSaveLoc_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSaveLoc.SelectedValueChanged
        mPrefSavLoc = cmbSaveLoc.SelectedIndex
    End Sub
    Private Sub cmbPrefRecTexts_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrefRecTexts.SelectedValueChanged
        mPrefRecTxt = cmbPrefRecTexts.SelectedIndex
    End Sub
    Private Sub cmbPrefPersistence_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrefPersistence.SelectedValueChanged
        mPrefPersis = cmbPrefPersistence.SelectedIndex
    End Sub

    Private Sub cmbPrefNotify_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrefNotify.SelectedValueChanged
        mPrefNotify = cmbPrefNotify.SelectedIndex
    End Sub

    Private Sub cmbNamOrd_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNamOrd.SelectedValueChanged
        mPrefNamOrd = cmbNamOrd.SelectedIndex
    End Sub

    Private Sub cmbColors_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColors.SelectedValueChanged
        mPrefColor = cmbColors.SelectedIndex
    End Sub

    Private Sub SetColors()

    End Sub
    Private Function GetWarning() As String
        Dim msg As String
        msg = "Warning: If you choose" & vbCrLf & _
            "to have MoblMsg receive" & vbCrLf & _
            "All your texts, should" & vbCrLf & _
            "you ever want to stop" & vbCrLf & _
            "using MoblMsg, you" & vbCrLf & _
            "must first either:" & vbCrLf & vbCrLf & _
            "1. Do MENU->UNINSTALL" & vbCrLf & "    or" & vbCrLf & _
            "2. Change settings" & vbCrLf & "   to 'Receive Texts" & vbCrLf & _
            "   Only When Running'"

        Return msg
    End Function

    Private Sub cmbScrollBars_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbScrollBars.SelectedValueChanged
        mPrefScroll = cmbScrollBars.SelectedIndex
    End Sub

    Private Sub cmbSounds_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSounds.SelectedValueChanged
        mPrefSounds = cmbSounds.SelectedIndex
    End Sub

    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        ' Plays the sound currently selected in the combo, even if it has not been saved, so the
        ' choice can be heard first.
        CreateSound(CShort(cmbSounds.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Shows three messages in sequence. The middle one gives pInstallFolder as the place where
    ''' replacement WAV files go.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        MsgBox("To add your own sounds, place WAV files on your device in the location that will appear in the window that follows this one.  Make sure to name your WAV files as follows:  s0.wav, s1.wav, s3.wav etc. (you will be overwriting the existing files in that location).")
        MsgBox("Place your wav files here: " & vbCrLf & vbCrLf & pInstallFolder)
        MsgBox("Please note that not all WAV files will play.  Only uncompressed WAV files will play in MoblMsg so I recommend replacing files one at a time to see if they play rather than replacing many files at once.")
    End Sub
End Class
