' Stand-in for the device's browser: appends the address it was given to device/browser.txt
' beside this program, and shows nothing.
Module IExplore

    Sub Main(ByVal args() As String)
        Dim vFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "device")
        Directory.CreateDirectory(vFolder)
        File.AppendAllText(Path.Combine(vFolder, "browser.txt"), String.Join(" ", args) & Environment.NewLine)
    End Sub

End Module
