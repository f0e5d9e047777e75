''' <summary>
''' Form class with no code of its own beyond its declaration.
''' </summary>
Public Class frmUninstall


End Class
