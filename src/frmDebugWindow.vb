''' <summary>
''' Shows the lines that Module1.Debug writes while the window is open.
''' </summary>
Public Class frmDebugWindow

End Class
