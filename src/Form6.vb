''' <summary>
''' Declares the Form6 form class and gives it no members of its own.
''' </summary>
Public Class Form6

End Class
