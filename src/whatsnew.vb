''' <summary>
''' Declares an empty class; it holds no members or code.
''' </summary>
Public Class whatsnew


End Class
