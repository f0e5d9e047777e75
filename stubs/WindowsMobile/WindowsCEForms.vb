' Stand-in for Microsoft.WindowsCE.Forms: the soft input panel only keeps its Enabled state.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Implements IDisposable

        Public Enabled As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
