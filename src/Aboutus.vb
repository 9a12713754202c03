''' <summary>
''' The about dialog: its background picture carries the text, and its title bar closes it.
''' </summary>
Public Class Aboutus

End Class
