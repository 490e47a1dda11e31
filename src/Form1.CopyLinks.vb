' Menu click handlers on the form that copy link text from the selected rows of 不閃的listview3 to
' the clipboard. Each row keeps several links in sub-item 6, separated by "^", and every handler
' splits that text and reads fields by position. The numbered handlers read one field, with the
' index equal to the number in the handler's name, and ToolStripMenuItem15 and ToolStripMenuItem16
' read field 0. The 包括檔名 handlers and ToolStripMenuItem16 also append "|" and the text of sub-item
' 1. The 不含檔名ToolStripMenuItem11 handler instead gathers fields 0 to 10 into labelled sections,
' and every handler sends exceptions to an empty Catch block.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one text block with eleven sections, one per field position, and lists under each
    ''' section that field from every selected row. A row whose sub-item 6 is "a^^c" adds "a" to
    ''' section 1 and "c" to section 3. It adds nothing to the other sections, because field 2 is
    ''' empty and fields 4 to 11 do not exist.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem11.Click
        Try
            Dim url As String = ""
            ' j runs from 1 to 11 and reads field j - 1, so the sections cover indexes 0 to 10,
            ' the same indexes the single-field handlers below use.
            For j = 1 To 11
                ' The header is written even when no row has that field, so the result always
                ' holds all eleven headers and is never empty.
                url &= vbCrLf & vbCrLf & "分類連結" & j & vbCrLf & "----------------------------------------" & vbCrLf
                ' Rows are visited once per section, so the selection is walked eleven times.
                ' Within a section, rows keep their SelectedItems order.
                For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                    ' Reading SubItems(6) throws when a row has fewer than seven sub-items. The
                    ' exception ends the whole handler in the Catch block, so nothing is copied
                    ' and no message appears.
                    Dim str As String = lvi.SubItems(6).Text
                    Dim ar() As String = str.Split("^")
                    ' Split always returns at least one element, so this check only matters for j
                    ' of 2 and above. It stops a short row from raising an index error.
                    If ar.Length > j - 1 Then
                        ' Empty fields are skipped here, unlike the single-field handlers below,
                        ' which still add a blank line for an empty field.
                        If ar(j - 1) <> "" Then
                            url &= ar(j - 1) & vbCrLf
                        End If
                    End If
                Next
            Next
            ' Because of the section headers this string is never empty, so SetText has text to
            ' place. Whatever was on the clipboard before is replaced.
            My.Computer.Clipboard.SetText(url)
            ' The confirmation appears only after SetText returns without an exception. It is the
            ' only handler in the class that shows a message.
            MsgBox("複制完成")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies field 0 of every selected row, one per line. No length check is needed because Split
    ''' always yields element 0, even for empty text.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                ' For an empty sub-item 6, ar(0) is "", so that row still adds an empty line.
                url &= ar(0) & vbCrLf
                ' Lets the form handle pending window messages between rows while a large
                ' selection is processed.
                Application.DoEvents()
            Next
            ' With no rows selected, url stays empty and Clipboard.SetText throws on empty text.
            ' The Catch block swallows that, so the clipboard keeps its previous content.
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the ToolStripMenuItem15 handler, but each line also carries the row's sub-item 1
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                ' For sub-item 6 "x^y" and sub-item 1 "f", the line added is "x|f".
                url &= ar(0) & "|" & lvi.SubItems(1).Text & vbCrLf
                Application.DoEvents()
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies field 1 of each selected row. Rows whose sub-item 6 has no "^" have only one field
    ''' and are left out entirely.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem1.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                ' ar.Length > 1 means index 1 exists. Each following handler raises this bound
                ' together with the index it reads.
                If ar.Length > 1 Then
                    url &= ar(1) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            ' If no selected row has a field 1, url is empty and SetText throws. The exception is
            ' caught, and the clipboard is not changed.
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 1 paired with the sub-item 1 text, separated by "|". Rows lacking field 1 add nothing,
    ''' not even the sub-item 1 text.
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem1.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 1 Then
                    ' For "a^b" with sub-item 1 "f", this appends "b|f". For "a^" it appends "|f",
                    ' because field 1 exists but is empty.
                    url &= ar(1) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 2 only. A row needs at least two "^" separators in sub-item 6 to contribute.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem2.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 2 Then
                    url &= ar(2) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 2 with the sub-item 1 text, following the same pattern as the field 1 pair above.
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem2.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 2 Then
                    url &= ar(2) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 3 only. Rows with fewer than four fields are skipped.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem3.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 3 Then
                    url &= ar(3) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 3 with the sub-item 1 text appended after "|".
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem3.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 3 Then
                    url &= ar(3) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 4 only, following the same guard-then-append pattern.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem4.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 4 Then
                    url &= ar(4) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 4 with the sub-item 1 text. Rows with fewer than five fields are skipped.
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem4.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 4 Then
                    url &= ar(4) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 5 only. The bound ar.Length &gt; 5 keeps index 5 in range.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem5.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 5 Then
                    url &= ar(5) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 5 with the sub-item 1 text appended after "|".
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem5.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 5 Then
                    url &= ar(5) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 6 of the split text. This index is unrelated to SubItems(6), which is the column being
    ''' split.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem6.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 6 Then
                    url &= ar(6) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 6 with the sub-item 1 text. A row needs at least seven "^"-separated fields to
    ''' contribute.
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem6.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 6 Then
                    url &= ar(6) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 7 only. Rows with fewer than eight fields are skipped.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem7.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 7 Then
                    url &= ar(7) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 7 with the sub-item 1 text appended after "|".
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem7.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 7 Then
                    url &= ar(7) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 8 only, following the same guard-then-append pattern.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem8.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 8 Then
                    url &= ar(8) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 8 with the sub-item 1 text. Rows with fewer than nine fields are skipped.
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem8.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 8 Then
                    url &= ar(8) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 9 only. The bound ar.Length &gt; 9 keeps index 9 in range.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem9.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 9 Then
                    url &= ar(9) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 9 with the sub-item 1 text appended after "|".
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem9.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 9 Then
                    url &= ar(9) & "|" & lvi.SubItems(1).Text & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field 10 only. It is the highest index any handler reads and matches the eleventh section of
    ''' the 不含檔名ToolStripMenuItem11 handler. Text after an eleventh "^" is never copied.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem10.Click
        Try
            Dim url As String = ""
            For Each lvi As ListViewItem In Me.不閃的listview3.SelectedItems
                Dim str As String = lvi.SubItems(6).Text
                Dim ar() As String = str.Split("^")
                If ar.Length > 10 Then
                    url &= ar(10) & vbCrLf
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(url)
        Catch ex As Exception

        End Try
    End Sub

End Class
