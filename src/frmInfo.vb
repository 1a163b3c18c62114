''' <summary>
''' Tells what the program does. It only closes with its window's close box.
''' </summary>
Public Class frmInfo
End Class
