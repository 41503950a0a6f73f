''' <summary>
''' Shows the program's name, version and copyright, as the main window's status strip does.
''' </summary>
Public Class About

End Class
