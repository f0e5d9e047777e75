' Keeps one program-wide list of objects, reachable without creating an instance.
Imports System.Collections

Public Class FormsCollection

    ''' <summary>
    ''' Shared, so every caller reads and changes this same untyped list.
    ''' </summary>
    Public Shared Forms As New ArrayList

End Class
