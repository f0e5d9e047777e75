''' <summary>
''' Declares the disclaimer form's class, which adds no code here.
''' </summary>
Public Class frmDisclaimer

End Class
