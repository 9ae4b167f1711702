''' <summary>
''' Declares an options form class with no members of its own.
''' </summary>
Public Class FrmOptions

End Class
