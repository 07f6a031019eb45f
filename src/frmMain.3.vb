Imports System.Threading
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

End Class
