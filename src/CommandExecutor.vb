''' <summary>
''' MainWindow creates one and keeps it WithEvents; nothing else of it is used.
''' </summary>
Public Class CommandExecutor
End Class
