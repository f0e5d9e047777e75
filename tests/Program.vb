''' <summary>
''' Runs MoblMsg as its start does, through its own Main on a thread of its own, and lets a test
''' act on its screens and answer its message boxes.
''' </summary>
Module Program

    Private mThread As Thread
    Private ReadOnly mReady As New ManualResetEvent(False)
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' The running Form1, started when the program is not running; it is ready once its message
    ''' loop first goes idle, after Form1 has loaded.
    ''' </summary>
    Function Start() As Form1
        If Not Running() Then
            mReady.Reset()
            mThread = New Thread(Sub()
                                     AddHandler Application.Idle, Sub() mReady.Set()
                                     GetType(Form1).GetMethod("Main").Invoke(Nothing, Nothing)
                                 End Sub)
            mThread.SetApartmentState(ApartmentState.STA)
            mThread.Start()
        End If
        If Not mReady.WaitOne(15000) Then Throw New TimeoutException("Waited in vain for the program to start")
        Return Application.OpenForms.OfType(Of Form1).First()
    End Function

    Function Running() As Boolean
        Return mThread IsNot Nothing AndAlso mThread.IsAlive
    End Function

    ''' <summary>Runs on the program's thread and waits for it.</summary>
    Function Run(Of T)(ByVal work As Func(Of T)) As T
        Return CType(Start().Invoke(work), T)
    End Function

    Sub Run(ByVal work As Action)
        Start().Invoke(work)
    End Sub

    ''' <summary>Starts work on the program's thread without waiting: for what opens a modal box.</summary>
    Sub Post(ByVal work As Action)
        Start().BeginInvoke(work)
    End Sub

    Sub Wait(ByVal done As Func(Of Boolean), Optional ByVal what As String = "the program")
        For i As Integer = 1 To 300
            If done() Then Exit Sub
            Thread.Sleep(50)
        Next
        Throw New TimeoutException("Waited in vain for " & what)
    End Sub

    ''' <summary>The open, visible form of this type that satisfies the test, once it is there.</summary>
    Function WaitFor(Of T As Form)(Optional ByVal test As Func(Of T, Boolean) = Nothing) As T
        Dim f As T = Nothing
        Wait(Function()
                 f = Run(Function() Application.OpenForms.OfType(Of T).LastOrDefault(Function(x) x.Visible AndAlso (test Is Nothing OrElse test(x))))
                 Return f IsNot Nothing
             End Function, GetType(T).Name)
        Return f
    End Function

    ''' <summary>Waits for a message box, presses its button of that caption and gives its text.</summary>
    Function Answer(Optional ByVal button As String = "OK") As String
        Dim box As Form = WaitFor(Of Form)(Function(x) x.GetType().Name = "MessageBoxForm")
        Return Run(Function()
                       Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                       box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                       Return text
                   End Function)
    End Function

    ''' <summary>Raises an event of a control, as a tap or a change of focus does.</summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Function Device(ByVal name As String) As String
        Return Path.Combine(Folder, "device", name)
    End Function

    Function Lines(ByVal file As String) As String()
        Return If(IO.File.Exists(file), IO.File.ReadAllLines(file), New String() {})
    End Function

    ''' <summary>Two contacts with mobile numbers, in device/contacts.txt.</summary>
    Sub WriteContacts()
        Directory.CreateDirectory(Device(""))
        IO.File.WriteAllLines(Device("contacts.txt"), {
            "Smith, Ann" & vbTab & "Ann" & vbTab & "Smith" & vbTab & "(555) 123-4567" & vbTab & vbTab & vbTab & vbTab & "Friends, Work",
            "Doe, John" & vbTab & "John" & vbTab & "Doe" & vbTab & "5559876543"})
    End Sub

    ''' <summary>Removes what the program wrote to its folder and to device/.</summary>
    Sub Clean()
        For Each name As String In {"mmPrefs.txt", "mmInbox.txt", "mmSentM.txt", "mmSentN.txt", "mmKey.txt"}
            IO.File.Delete(Path.Combine(Folder, name))
        Next
        If Directory.Exists(Device("")) Then Directory.Delete(Device(""), True)
    End Sub

End Module
