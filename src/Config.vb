''' <summary>
''' Program settings kept in config.xml beside the program (see ConfigHelper).
''' </summary>
Public Class Config
    Public Property TopMost As Boolean = False
End Class
