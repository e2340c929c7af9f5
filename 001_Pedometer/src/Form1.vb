''' <summary>
''' Form class whose body adds no members or behaviour here.
''' </summary>
Public Class Form1

End Class
