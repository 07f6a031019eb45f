''' <summary>
''' Sets fixed widths and Setting, Value and Description headers on the first sheet when the form
''' loads, and copies that sheet to the clipboard from a menu item.
''' </summary>
Public Class frmPSLMetaDataMDI
    Private Sub frmPSLMetaDataMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        fpPSLMetaData.Sheets(0).Columns(0).Width = 45
        fpPSLMetaData.Sheets(0).Columns(1).Width = 60
        fpPSLMetaData.Sheets(0).Columns(2).Width = 475

        fpPSLMetaData.Sheets(0).ColumnHeader.Cells(0, 0).Text = "Setting"
        fpPSLMetaData.Sheets(0).ColumnHeader.Cells(0, 1).Text = "Value"
        fpPSLMetaData.Sheets(0).ColumnHeader.Cells(0, 2).Text = "Description"

    End Sub

    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click

        ' The selection takes the sheet's row and column counts at click time, so it covers the
        ' rows present then.
        fpPSLMetaData.Sheets(0).AddSelection(-1, 0, fpPSLMetaData.Sheets(0).RowCount, fpPSLMetaData.Sheets(0).ColumnCount)
        fpPSLMetaData.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.None)
        fpPSLMetaData.Sheets(0).ClipboardCopy()
        ' Clearing afterwards removes the selection this handler added.
        fpPSLMetaData.Sheets(0).ClearSelection()

    End Sub
End Class
