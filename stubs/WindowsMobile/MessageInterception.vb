' Stand-in for Microsoft.WindowsMobile.PocketOutlook.MessageInterception: a text file dropped
' into device/sms-in/ is an incoming SMS (first line the sender's number, the rest its body).
' Launcher registrations are kept in device/launchers.txt; nothing is started from them.
Imports Microsoft.WindowsMobile.PocketOutlook

Namespace Microsoft.WindowsMobile.PocketOutlook.MessageInterception

    Public Enum InterceptionAction
        Notify
        NotifyAndDelete
    End Enum

    Public Class MessageInterceptorEventArgs
        Inherits EventArgs
        Public Message As SmsMessage
    End Class

    Public Delegate Sub MessageInterceptorEventHandler(ByVal sender As Object, ByVal e As MessageInterceptorEventArgs)

    Public Class MessageInterceptor
        Implements IDisposable

        Public Event MessageReceived As MessageInterceptorEventHandler
        Private mAppId As String
        Private ReadOnly mAction As InterceptionAction
        Private WithEvents mPoll As System.Windows.Forms.Timer

        ''' <summary>Polls device/sms-in/ about once a second on the creating form's thread.</summary>
        Public Sub New(ByVal action As InterceptionAction, ByVal useFormThread As Boolean)
            mAction = action
            ' The useFormThread argument is ignored. A Forms timer raises Tick on the thread that
            ' made it, so that thread needs a message loop, and only files in device/sms-in/ are
            ' read, never texts from the radio.
            mPoll = New System.Windows.Forms.Timer With {.Interval = 1000, .Enabled = True}
        End Sub

        ''' <summary>The interceptor registered under this application id.</summary>
        Public Sub New(ByVal appId As String)
            mAppId = appId
        End Sub

        Private Sub mPoll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mPoll.Tick
            Dim vInbox As String = DevicePath("sms-in")
            Directory.CreateDirectory(vInbox)
            Dim vFiles() As String = Directory.GetFiles(vInbox)
            Array.Sort(vFiles)
            For Each vFile As String In vFiles
                Dim vLines As New List(Of String)(File.ReadAllLines(vFile))
                If vLines.Count = 0 Then vLines.Add("")
                Dim vSMS As New SmsMessage("", String.Join(vbCrLf, vLines.GetRange(1, vLines.Count - 1)))
                vSMS.From = New Recipient(Trim(vLines(0)))
                vSMS.Received = DateTime.Now
                If mAction = InterceptionAction.Notify Then
                    Directory.CreateDirectory(DevicePath("inbox"))
                    File.Move(vFile, Path.Combine(DevicePath("inbox"), Path.GetFileName(vFile) & "." & DateTime.Now.Ticks))
                Else
                    File.Delete(vFile)
                End If
                RaiseEvent MessageReceived(Me, New MessageInterceptorEventArgs With {.Message = vSMS})
            Next
        End Sub

        Public Sub EnableApplicationLauncher(ByVal appId As String, ByVal filename As String)
            mAppId = appId
            Dim vLaunchers As List(Of String) = Launchers()
            vLaunchers.Add(appId & vbTab & filename)
            File.WriteAllLines(DevicePath("launchers.txt"), vLaunchers)
        End Sub

        Public Sub DisableApplicationLauncher()
            File.WriteAllLines(DevicePath("launchers.txt"), Launchers())
        End Sub

        Public Shared Function IsApplicationLauncherEnabled(ByVal appId As String) As Boolean
            Return File.Exists(DevicePath("launchers.txt")) AndAlso
                Array.Exists(File.ReadAllLines(DevicePath("launchers.txt")), Function(l) Split(l, vbTab)(0) = appId)
        End Function

        ''' <summary>The registrations of every other application id.</summary>
        Private Function Launchers() As List(Of String)
            If Not File.Exists(DevicePath("launchers.txt")) Then Return New List(Of String)
            Return New List(Of String)(File.ReadAllLines(DevicePath("launchers.txt"))).FindAll(Function(l) Split(l, vbTab)(0) <> mAppId)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If mPoll IsNot Nothing Then mPoll.Dispose()
            mPoll = Nothing
        End Sub
    End Class

End Namespace
