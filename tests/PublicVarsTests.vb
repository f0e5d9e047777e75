''' <summary>
''' Calls the shared helpers directly, without the screens: phone number cleaning, formatting and
''' sender parsing, contact lookup, message cleaning and splitting, preferences and sounds. Tests
''' that touch files call Clean first, and the preference test rereads the preferences at the end so
''' its values do not carry into later tests.
''' </summary>
Public Class PublicVarsTests

    <Fact>
    Public Sub PhoneNumberRules()
        ' Cleaning keeps only the digits, and Nothing gives an empty string.
        Assert.Equal("5551234567", pCleanPhoneNumber("(555) 123-4567"))
        Assert.Equal("", pCleanPhoneNumber(Nothing))
        ' Ten digits, or eleven starting with 1, are grouped, while eleven digits starting with 2
        ' stay as given.
        Assert.Equal("(555) 123-4567", pFormatPhoneNumber("555.123.4567"))
        Assert.Equal("1 (555) 123-4567", pFormatPhoneNumber("15551234567"))
        Assert.Equal("25551234567", pFormatPhoneNumber("25551234567"))
        Assert.Equal("5551234567", pGetSendersNumber("Smith, Ann (5551234567)"))
        Assert.Equal("5551234567", pGetSendersNumber("(555) 123-4567"))
    End Sub

    <Fact>
    Public Sub OutlookNameMatchesWithOrWithoutLeadingOne()
        Clean()
        WriteContacts()
        ' A leading 1 and dashes still match the contact stored without them, and the result keeps
        ' the 1; no match or an empty number gives an empty string.
        Assert.Equal("Smith, Ann (15551234567)", pGetOutlookNameAndNumber("1-555-123-4567"))
        Assert.Equal("Doe, John (5559876543)", pGetOutlookNameAndNumber("5559876543"))
        Assert.Equal("", pGetOutlookNameAndNumber("5550000000"))
        Assert.Equal("", pGetOutlookNameAndNumber(""))
    End Sub

    <Fact>
    Public Sub MessageRules()
        Assert.Equal("a b c d", pCleanMessage("a" & vbCrLf & "b" & vbCr & "c" & vbLf & "d"))
        Dim shortText As String = New String("x"c, 160)
        Assert.Equal(shortText, pSplitMessage(shortText))

        ' Eighty four-letter words make 399 characters, which split into three parts; the first
        ' two hold 150 to 160 characters, and cleaning restores the text exactly, so each break
        ' takes the place of a space.
        Dim longText As String = String.Join(" ", Enumerable.Repeat("word", 80))
        Dim parts() As String = Split(pSplitMessage(longText), vbCrLf)
        Assert.Equal(3, parts.Length)
        Assert.InRange(parts(0).Length, 150, 160)
        Assert.InRange(parts(1).Length, 150, 160)
        Assert.Equal(longText, pCleanMessage(pSplitMessage(longText)))

        Dim oneWord As String = New String("y"c, 170)
        ' With no space to break at, the text is cut at exactly 160.
        Assert.Equal(New String("y"c, 160) & vbCrLf & New String("y"c, 10), pSplitMessage(oneWord))
    End Sub

    <Fact>
    Public Sub PreferencesRoundTripThroughTheFile()
        Clean()
        Try
            SetPreference(5, "6")
            SetPreference(0, "1")
            WritePreferences("Form1")
            SetPreference(5, "0")
            SetPreference(0, "0")
            ' Reading back must replace the values changed after the write with those in the file.
            ReadPreferences("Form1")
            Assert.Equal({"1", "0", "0", "0", "0", "6", "0", "0"}, Enumerable.Range(0, 8).Select(Function(i) GetPreference(i)).ToArray())
            Assert.Equal({Color.White, Color.Green, Color.Black}, {pBLK, pBLU, pWHT})

            ' Indexes missing from a short file read as 0, and the colours differ from those
            ' above.
            IO.File.WriteAllLines(Path.Combine(Folder, "mmPrefs.txt"), {"1", "1"})
            ReadPreferences("Form1")
            Assert.Equal({"1", "1", "0", "0", "0", "0", "0", "0"}, Enumerable.Range(0, 8).Select(Function(i) GetPreference(i)).ToArray())
            Assert.Equal({Color.Black, Color.Blue, Color.White}, {pBLK, pBLU, pWHT})
            ReadFoldersFile()
            Assert.Equal(Path.Combine(Folder, "mmInbox.txt"), pInboxFilename)
        Finally
            Clean()
            ReadPreferences("Form1")
        End Try
    End Sub

    <Fact>
    Public Sub SoundsComeFromTheResourcesUnlessTheUserPutOneThere()
        Dim builtIn As String = Path.Combine(Folder, "s3.wav")
        Dim users As String = Path.Combine(Folder, "s4.wav")
        ' s3.wav must be written anew from the resources, while s4.wav, already present, must be
        ' left as it is; -1 must not throw.
        IO.File.Delete(builtIn)
        IO.File.WriteAllText(users, "not a wav file")
        CreateSound(-1)
        CreateSound(3)
        CreateSound(4)
        Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(builtIn), 0, 4))
        Assert.Equal("not a wav file", IO.File.ReadAllText(users))
    End Sub

End Class
