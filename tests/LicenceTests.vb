''' <summary>
''' Checks the licence lock of the running program: the device code derived from the device ID must
''' repeat for one ID and change with it, a missing key or a wrong PIN must leave it locked, and the
''' purchase screen must show the code and pass its e-mail and web links to device/browser.txt.
''' Screen work runs on the program's thread through Run and Post, and Clean removes any key file
''' another test left behind.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub DeviceCodeIsStableForOneIdAndDiffersBetweenTwo()
        Dim id As String = DeviceID.Get_Device_ID()
        ' The ID must be 40 uppercase hex digits and must come out the same on a second call.
        Assert.Matches("^[0-9A-F]{40}$", id)
        Assert.Equal(id, DeviceID.Get_Device_ID())
        Dim code As String = Run(Function() Start().GetDeviceCode(id))
        Assert.Equal(code, Run(Function() Start().GetDeviceCode(id)))
        ' One extra leading character must give a different code.
        Assert.NotEqual(code, Run(Function() Start().GetDeviceCode("0" & id)))
    End Sub

    <Fact>
    Public Sub NoKeyFileOrAWrongPinLeavesItLocked()
        Clean()
        Assert.False(Run(Function() Start().IsUnlocked()))
        ' Writing a wrong PIN succeeds, yet the lock still holds.
        Assert.True(Run(Function() Start().WriteKey("wrong")))
        Assert.False(Run(Function() Start().IsUnlocked()))
        Clean()
    End Sub

    <Fact>
    Public Sub PurchaseScreenShowsTheDevIdAndOpensItsLinks()
        Clean()
        ' Posted, since the click opens a modal screen that Run would wait on.
        Post(Sub() Start().miSupport.PerformClick())
        Dim purchase As frmPurchase = WaitFor(Of frmPurchase)()
        Dim code As String = Run(Function() Start().GetDeviceCode(DeviceID.Get_Device_ID()))
        Assert.Equal("DEVID: " & code, Run(Function() purchase.lblDevID.Text))

        ' OnClick is protected, so Raise calls it by reflection; each link adds one line to
        ' browser.txt, which the waits count.
        Run(Sub() Raise(purchase.lnkEmail, "OnClick", EventArgs.Empty))
        Wait(Function() Lines(Device("browser.txt")).Length = 1, "the e-mail address")
        Run(Sub() Raise(purchase.llWebsite, "OnClick", EventArgs.Empty))
        Wait(Function() Lines(Device("browser.txt")).Length = 2, "the website")
        Dim opened() As String = Lines(Device("browser.txt"))
        Assert.StartsWith("mailto:sales@dorvetro.org?subject=MoblMsg 2.07 DEVID: " & code, opened(0))
        Assert.Contains("My DEVID is: " & code, opened(0))
        Assert.Equal("http://mobile.dorvetro.org/", opened(1))
        Run(Sub() purchase.Close())
    End Sub

    <Fact>
    Public Sub EnterPinStopsAtTheLock()
        Clean()
        Post(Sub() Start().miSupport.PerformClick())
        Dim purchase As frmPurchase = WaitFor(Of frmPurchase)()

        Post(Sub() purchase.cmdUnlock.PerformClick())
        ' An empty answer counts as a cancel, not as a wrong PIN.
        EnterPin("")
        Assert.Equal("PIN Entry Canceled.", Answer())

        Post(Sub() purchase.cmdUnlock.PerformClick())
        EnterPin("wrong")
        Assert.Equal("MoblMsg Unlock Failed.", Answer())
        ' The wrong PIN is still stored in mmKey.txt.
        Assert.Equal("wrong", IO.File.ReadAllText(Path.Combine(Folder, "mmKey.txt")))
        Assert.False(pIsUnlocked)
        Run(Sub() purchase.Close())
        Clean()
    End Sub

    ''' <summary>Answers the InputBox of Enter PIN.</summary>
    Private Sub EnterPin(ByVal pin As String)
        Dim box As Form = WaitFor(Of Form)(Function(f) f.Text.EndsWith(" Unlock MoblMsg"))
        Run(Sub()
                box.Controls.OfType(Of TextBox).Single().Text = pin
                box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
            End Sub)
    End Sub

End Class
