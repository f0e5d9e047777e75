' Stand-in for Microsoft.WindowsMobile.Telephony: a call is written to device/calls.txt.
Namespace Microsoft.WindowsMobile.Telephony

    Public Class Phone
        Public Sub Talk(ByVal phoneNumber As String, ByVal showPrompt As Boolean)
            Append("calls.txt", phoneNumber)
        End Sub
    End Class

End Namespace
