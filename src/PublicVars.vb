''' <summary>
''' Values and routines shared by every screen.
''' </summary>
Module PublicVars

#Region "Values"
    ''' <summary>
    ''' The colour scheme of preference slot 5, in the order its colours are named in
    ''' frmPreferences' cmbColors; scheme 0 until preferences are read.
    ''' </summary>
    Public pBLK As Color = Color.Black
    Public pBLU As Color = Color.Blue
    Public pWHT As Color = Color.White

    Public pForm1Width As Integer
    Public pForm1Height As Integer
    Public pRefresh As Boolean
    Public pCannedTextReturned As String
    Public pCallingForm As String
    Public pIsUnlocked As Boolean

    ''' <summary>Keys of the texts queued for deletion from the inbox file; Nothing while empty.</summary>
    Public pDeleteInbox() As String

    Public pProgramFolder As String = Path.GetDirectoryName(GetType(PublicVars).Assembly.Location) & Path.DirectorySeparatorChar
    Public pInstallFolder As String = pProgramFolder
    Public pSmartCardFolder As String = "\Storage Card\"

    ''' <summary>Complete path of MoblMsg's own inbox file; set by ReadFoldersFile.</summary>
    Public pInboxFilename As String

    ''' <summary>Categories of the Outlook contacts, from index 1.</summary>
    Public pCategories() As String = {""}

    ''' <summary>The eight preference slots, each the index chosen in its combo.</summary>
    Private mPrefs() As String = {"0", "0", "0", "0", "0", "0", "0", "0"}

    Private ReadOnly mColorSchemes() As String = {"Black,Blue,White", "Black,Tan,White", "Black,Violet,White", "Black,Pink,White", "Black,Orange,White",
        "White,Blue,Black", "White,Green,Black", "White,Red,Black", "White,Pink,Black", "White,Orange,Black"}
#End Region

#Region "Phone numbers and messages"
    Public Function pCleanPhoneNumber(ByVal phone As String) As String
        Dim vDigits As String = ""
        For Each c As Char In phone & ""
            If Char.IsDigit(c) Then vDigits &= c
        Next
        Return vDigits
    End Function

    ''' <summary>"(555) 123-4567" for 10 digits, "1 (555) 123-4567" for 11 that start with 1.</summary>
    Public Function pFormatPhoneNumber(ByVal phone As String) As String
        Dim vDigits As String = pCleanPhoneNumber(phone)
        If Len(vDigits) = 11 And Left(vDigits, 1) = "1" Then
            Return "1 " & pFormatPhoneNumber(Mid(vDigits, 2))
        ElseIf Len(vDigits) = 10 Then
            Return "(" & Mid(vDigits, 1, 3) & ") " & Mid(vDigits, 4, 3) & "-" & Mid(vDigits, 7, 4)
        End If
        Return phone
    End Function

    ''' <summary>
    ''' "FileAs (digits)" of the first contact whose mobile number matches as frmEditContact
    ''' matches it; "" when none does.
    ''' </summary>
    Public Function pGetOutlookNameAndNumber(ByVal number As String) As String
        Dim vNumber As String = pCleanPhoneNumber(number)
        If Len(vNumber) = 0 Then Return ""
        Using vSession As New OutlookSession
            For i As Integer = 0 To vSession.Contacts.Items.Count - 1
                Dim vContact As String = pCleanPhoneNumber(vSession.Contacts.Items(i).MobileTelephoneNumber)
                If Len(vContact) > 0 And (vContact = vNumber Or "1" & vContact = vNumber Or vContact = "1" & vNumber) Then
                    Return vSession.Contacts.Items(i).FileAs & " (" & vNumber & ")"
                End If
            Next
        End Using
        Return ""
    End Function

    ''' <summary>The digits of "FileAs (digits)" or of a bare number.</summary>
    Public Function pGetSendersNumber(ByVal from As String) As String
        If Right(from, 1) = ")" Then
            from = Mid(from, InStrRev(from, "(") + 1)
        End If
        Return pCleanPhoneNumber(from)
    End Function

    ''' <summary>Each line break becomes one space, so a message is one line of the sent log.</summary>
    Public Function pCleanMessage(ByVal text As String) As String
        Return Replace(Replace(Replace(text & "", vbCrLf, " "), vbCr, " "), vbLf, " ")
    End Function

    ''' <summary>
    ''' Breaks a text longer than 160 characters into lines of at most 160, at the last space
    ''' before each limit; a word longer than 160 is cut.
    ''' </summary>
    Public Function pSplitMessage(ByVal text As String) As String
        Dim vLines As String = ""
        Dim p As Integer
        Do While Len(text) > 160
            p = InStrRev(Left(text, 161), " ")
            If p > 1 Then
                vLines &= Left(text, p - 1) & vbCrLf
                text = Mid(text, p + 1)
            Else
                vLines &= Left(text, 160) & vbCrLf
                text = Mid(text, 161)
            End If
        Loop
        Return vLines & text
    End Function

    Public Sub DialPhone(ByVal number As String, ByVal prompt As Boolean)
        Dim vPhone As New Microsoft.WindowsMobile.Telephony.Phone
        vPhone.Talk(number, prompt)
    End Sub

    ''' <summary>Unregisters MoblMsg's application launcher when it is registered.</summary>
    Public Sub pRemovePersistentNotification()
        If MessageInterceptor.IsApplicationLauncherEnabled(My.Application.Info.AssemblyName) Then
            Using vInterceptor As New MessageInterceptor(My.Application.Info.AssemblyName)
                vInterceptor.DisableApplicationLauncher()
            End Using
        End If
    End Sub
#End Region

#Region "Preferences"
    ''' <summary>
    ''' Reads the slots from mmPrefs.txt and sets the colours; an open frmPreferences of that name
    ''' has its combos selected by them.
    ''' </summary>
    Public Sub ReadPreferences(ByVal formName As String)
        Dim vLines() As String = {}
        If File.Exists(pProgramFolder & "mmPrefs.txt") Then vLines = File.ReadAllLines(pProgramFolder & "mmPrefs.txt")
        For i As Integer = 0 To 7
            mPrefs(i) = "0"
            If i <= UBound(vLines) AndAlso Len(Trim(vLines(i))) > 0 Then mPrefs(i) = Trim(vLines(i))
        Next

        Dim vColors() As String = Split(mColorSchemes(CInt(mPrefs(5))), ",")
        pBLK = Color.FromName(vColors(0))
        pBLU = Color.FromName(vColors(1))
        pWHT = Color.FromName(vColors(2))

        Dim f As frmPreferences = TryCast(Application.OpenForms(formName), frmPreferences)
        If f IsNot Nothing Then
            f.cmbNamOrd.SelectedIndex = CInt(mPrefs(0))
            f.cmbSaveLoc.SelectedIndex = CInt(mPrefs(1))
            f.cmbPrefPersistence.SelectedIndex = CInt(mPrefs(2))
            f.cmbPrefRecTexts.SelectedIndex = CInt(mPrefs(3))
            f.cmbPrefNotify.SelectedIndex = CInt(mPrefs(4))
            f.cmbColors.SelectedIndex = CInt(mPrefs(5))
            f.cmbScrollBars.SelectedIndex = CInt(mPrefs(6))
            f.cmbSounds.SelectedIndex = CInt(mPrefs(7))
        End If
    End Sub

    Public Sub WritePreferences(ByVal formName As String)
        File.WriteAllLines(pProgramFolder & "mmPrefs.txt", mPrefs)
    End Sub

    Public Function GetPreference(ByVal slot As Integer) As String
        Return mPrefs(slot)
    End Function

    Public Sub SetPreference(ByVal slot As Integer, ByVal value As String)
        mPrefs(slot) = value
    End Sub

    ''' <summary>
    ''' Sets pInboxFilename: on the smart card when preference 1 is set and it exists, else in the
    ''' program folder, as frmNotification.SendMessage places its logs.
    ''' </summary>
    Public Sub ReadFoldersFile()
        If GetPreference(1) = "1" And Directory.Exists(pSmartCardFolder) Then
            pInboxFilename = pSmartCardFolder & "mmInbox.txt"
        Else
            pInboxFilename = pProgramFolder & "mmInbox.txt"
        End If
    End Sub
#End Region

#Region "Sound"
    ''' <summary>
    ''' Plays s(index).wav from pInstallFolder, writing the built-in sound there first when the
    ''' file is missing; -1 plays nothing, nor does a WAV that will not play.
    ''' </summary>
    Public Sub CreateSound(ByVal index As Short)
        If index < 0 Then Exit Sub
        Dim vFile As String = pInstallFolder & "s" & index & ".wav"
        Try
            If Not File.Exists(vFile) Then
                File.WriteAllBytes(vFile, CType(My.Resources.ResourceManager.GetObject("s" & index), Byte()))
            End If
            Dim vPlayer As New System.Media.SoundPlayer(vFile)
            vPlayer.Play()
        Catch
        End Try
    End Sub
#End Region

End Module
