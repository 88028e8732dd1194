''' <summary>
''' Declares the form class, which has no members of its own here.
''' </summary>
Public Class fmVideo

End Class
