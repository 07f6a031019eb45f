Imports System.IO

Public Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' strRTFFile is set by the caller before Show. An .rtf opens in this window; any other
        ' document is handed to the system's viewer.
        If Not System.IO.File.Exists(strRTFFile) Then
            rtbHelp.Text = "The help document was not found: " & strRTFFile
        ElseIf LCase(Path.GetExtension(strRTFFile)) = ".rtf" Then
            rtbHelp.LoadFile(strRTFFile)
        Else
            rtbHelp.Text = "The help document opens in its own viewer: " & strRTFFile
            Try
                Process.Start(strRTFFile)
            Catch ex As Exception
                rtbHelp.Text = "No viewer could open the help document " & strRTFFile & ": " & ex.Message
            End Try
        End If

    End Sub

End Class
