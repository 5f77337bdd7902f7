''' <summary>
''' Declares the class gioithieuf2; this file adds no members or behavior of its own.
''' </summary>
Public Class gioithieuf2
End Class
