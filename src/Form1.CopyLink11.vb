' Copies each selected list view row to the clipboard as one line: caret field 10 of column 6, a
' pipe, then column 1's text.
Imports System.Web
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub 包括檔名ToolStripMenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem10.Click
        Try
            Dim copy_text = ""
            For Each itm As ListViewItem In 不閃的listview3.SelectedItems
                ' Rows whose column 6 splits into ten or fewer caret fields are skipped; "a^b"
                ' gives two fields and adds nothing.
                Dim arrstr = itm.SubItems(6).Text.Split(New Char() {"^"c})
                If arrstr.Length > 10 Then
                    copy_text += arrstr(10) + "|" + itm.SubItems(1).Text + vbCrLf

                    Application.DoEvents()
                End If
            Next
            ' Each line ends in CRLF, so the text has a trailing line break.
            My.Computer.Clipboard.SetText(copy_text)
        Catch ex As Exception

        End Try
    End Sub
End Class
