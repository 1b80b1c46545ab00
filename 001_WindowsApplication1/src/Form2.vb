''' <summary>
''' The window that the work shop's Web button shows; Form5 uses only what every form has.
''' </summary>
Public Class Form2

End Class
