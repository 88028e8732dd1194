''' <summary>
''' Declares the form class with no code of its own here.
''' </summary>
Public Class fmMTDMethod

End Class
