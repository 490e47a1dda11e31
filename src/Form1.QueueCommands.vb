' Runs the upload queue's commands on the main form: starting, stopping, pausing, deleting,
' copying and editing items of 不閃的listview1. Each item's state lives in its ImageIndex, and the
' commands move items between icons: start paths set icon 4 and call start_up, while stop paths
' set icon 3. Stopping is done in two steps: cancel_thread is flagged for a worker slot, the UI
' waits briefly, and then thread for that slot is aborted. The thread and cancel_thread arrays,
' Timer4, BackgroundWorker3, BackgroundWorker4 and shareme_used are shared by these handlers, and
' most handlers swallow any exception in an empty Catch.
Imports System.Threading
Imports System.Web.HttpUtility
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "上傳"
    ''' <summary>
    ''' Double-click toggles the focused item: icons 0, 4 and 5 run the stop command, and icons 2,
    ''' 11 and 3 run the start command. Both commands act on all selected items, not only the
    ''' focused one. With no focused item, FocusedItem is Nothing and the exception is swallowed.
    ''' </summary>
    Private Sub 不閃的listview1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles 不閃的listview1.DoubleClick
        Try
            If 不閃的listview1.FocusedItem.ImageIndex = 0 Or 不閃的listview1.FocusedItem.ImageIndex = 4 Or 不閃的listview1.FocusedItem.ImageIndex = 5 Then
                停止ToolStripMenuItem_Click(sender, Nothing)
            ElseIf 不閃的listview1.FocusedItem.ImageIndex = 2 Or 不閃的listview1.FocusedItem.ImageIndex = 11 Or 不閃的listview1.FocusedItem.ImageIndex = 3 Then
                開始ToolStripMenuItem_Click(sender, Nothing)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CanFocus tells which tab is showing. The detail list 不閃的listview2 is cleared when that tab's
    ''' list is empty or has nothing selected.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            If TabControl1.TabPages(0).CanFocus Then
                If 不閃的listview1.Items.Count = 0 Then
                    不閃的listview2.Items.Clear()
                End If
                If 不閃的listview1.SelectedItems.Count = 0 Then
                    不閃的listview2.Items.Clear()
                End If
            ElseIf TabControl1.TabPages(1).CanFocus Then
                If 不閃的listview3.Items.Count = 0 Then
                    不閃的listview2.Items.Clear()
                End If
                If 不閃的listview3.SelectedItems.Count = 0 Then
                    不閃的listview2.Items.Clear()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Start-all: Timer4 is turned on, BackgroundWorker4 is started to turn every stopped item
    ''' (icons 2, 11, 3) into icon 4, and BackgroundWorker3 is cancelled. start_up is then called.
    ''' </summary>
    Private Sub 開始ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開始ToolStripMenuItem1.Click
        Try
            If Timer4.Enabled = False Then
                Timer4.Enabled = True
            End If
            If BackgroundWorker4.IsBusy = False Then
                BackgroundWorker4.RunWorkerAsync()
            End If
            If BackgroundWorker3.IsBusy = True Then
                BackgroundWorker3.CancelAsync()
            End If
            start_up()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stop-all. shareme_used is reset after the Try, so it is cleared even when a step throws.
    ''' </summary>
    Private Sub 停止ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 停止ToolStripMenuItem1.Click
        Try
            Timer4.Enabled = False '停止顯示目前上傳大小的timer

            If BackgroundWorker3.IsBusy = True Then
                BackgroundWorker3.CancelAsync()
            End If
            ' Slots are numbered from 1, so thread and cancel_thread must hold entries 1 to
            ' m_max_up_count. A Nothing entry throws here and skips the rest of the Try.
            For c = 1 To m_max_up_count
                If thread(c).IsAlive = True Then
                    cancel_thread(c) = True
                End If
            Next
            ' DoEvents plus a 100 ms sleep gives flagged threads time to end on their own; only
            ' threads still alive afterwards are aborted.
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            For c = 1 To m_max_up_count
                If thread(c).IsAlive = True Then
                    thread(c).Abort()
                End If
            Next
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            For Each m_item As ListViewItem In 不閃的listview1.Items


                ' Running (0) and queued (4) items become stopped (3); icon 5 items keep their
                ' icon.
                If m_item.ImageIndex = 0 Or m_item.ImageIndex = 4 Then
                    m_item.ImageIndex = 3
                    ' Overwriting Tag unlinks the item from its thread slot; the per-item stop's
                    ' Tag < 500 test then skips it.
                    m_item.Tag = "98754"
                End If
            Next

        Catch ex As Exception


        End Try

        shareme_used = False

    End Sub

    ''' <summary>
    ''' BeginUpdate and EndUpdate make the list repaint once instead of once per selected item.
    ''' </summary>
    Private Sub 全選ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全選ToolStripMenuItem.Click

        Try
            不閃的listview1.BeginUpdate()
            For Each m_item As ListViewItem In Me.不閃的listview1.Items

                m_item.Selected = True

            Next m_item
            不閃的listview1.EndUpdate()
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Start selected: icons 0 and 4 are left as they are, icon 5 first loses the time text in
    ''' subitem 9, and every other icon becomes queued (4). start_up is then called.
    ''' </summary>
    Private Sub 開始ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開始ToolStripMenuItem.Click
        Try

            If Timer4.Enabled = False Then
                Timer4.Enabled = True
            End If
            For Each m_item As ListViewItem In 不閃的listview1.SelectedItems
                If m_item.ImageIndex = 0 Or m_item.ImageIndex = 4 Then
                ElseIf m_item.ImageIndex = 5 Then
                    ' Subitem 9 is the '@'-separated time window that the properties command shows
                    ' in Label5, so clearing it removes that window.
                    m_item.SubItems(9).Text = ""
                    m_item.ImageIndex = 4
                Else
                    m_item.ImageIndex = 4
                End If
            Next
            If BackgroundWorker3.IsBusy = True Then
                BackgroundWorker3.CancelAsync()
            End If
            start_up()
        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Stop selected: the first pass sets every selected item with icon 0, 4 or 5 to icon 3,
    ''' flagging the slot of running items. The second pass aborts the threads.
    ''' </summary>
    Private Sub 停止ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 停止ToolStripMenuItem.Click
        Dim index As Integer
        Try

            For Each m_item As ListViewItem In Me.不閃的listview1.SelectedItems
                If m_item.ImageIndex = 0 Then
                    m_item.ImageIndex = 3
                    ' For a running item, Tag holds its thread slot number, which is used here as
                    ' the index into cancel_thread.
                    cancel_thread(m_item.Tag) = True

                ElseIf m_item.ImageIndex = 4 Then
                    m_item.ImageIndex = 3
                ElseIf m_item.ImageIndex = 5 Then
                    m_item.ImageIndex = 3
                    m_item.SubItems(9).Text = ""

                End If
            Next m_item
            ' This pause lets the flagged threads notice cancel_thread before the abort below.
            Application.DoEvents()
            Threading.Thread.Sleep(100)

            ' Tag < 500 picks items whose Tag is still a slot number; "98754" compares as a number
            ' above 500. Example: Tag 2 aborts thread(2), and Tag then becomes "98754".
            For Each m_item As ListViewItem In 不閃的listview1.SelectedItems
                If m_item.Tag < 500 Then
                    index = m_item.Tag
                    thread(index).Abort()
                    m_item.Tag = "98754"
                End If
            Next

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Delete selected: items with icon 0 are kept and the rest are removed. The status bar then
    ''' shows the remaining queue count, and the detail list is cleared when the queue is empty.
    ''' </summary>
    Private Sub 刪除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除ToolStripMenuItem.Click

        Try

            For Each m_item As ListViewItem In Me.不閃的listview1.SelectedItems
                If m_item.ImageIndex <> 0 Then
                    m_item.Remove()
                End If
            Next m_item
            不閃的listview1.Update()
            StatusBarPanel1.Text = " 佇列：" & 不閃的listview1.Items.Count
            If 不閃的listview1.Items.Count = 0 Then
                不閃的listview2.Items.Clear()
            End If
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Delete-all: items with icons 0, 4 and 5 are set to 3 first. Threads are then flagged, waited
    ''' on and aborted as in stop-all, and finally both lists are emptied.
    ''' </summary>
    Private Sub 刪除ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除ToolStripMenuItem1.Click
        Try

            Timer4.Enabled = False

            If BackgroundWorker3.IsBusy = True Then
                BackgroundWorker3.CancelAsync()
            End If
            For Each m_item As ListViewItem In Me.不閃的listview1.Items
                If m_item.ImageIndex = 0 Or m_item.ImageIndex = 4 Or m_item.ImageIndex = 5 Then

                    m_item.ImageIndex = 3

                End If
            Next
            For c = 1 To m_max_up_count
                If thread(c).IsAlive = True Then
                    cancel_thread(c) = True
                End If
            Next
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            For c = 1 To m_max_up_count
                If thread(c).IsAlive = True Then
                    thread(c).Abort()
                End If
            Next
            不閃的listview1.Items.Clear()
            不閃的listview2.Items.Clear()
        Catch ex As Exception


        End Try
        ' Outside the Try, so the status text is cleared even if a step above threw.
        StatusBarPanel1.Text = ""
    End Sub

    ''' <summary>
    ''' Copies each selected item's link: the part of subitem 6 before the first '^', one per line.
    ''' Example: "A^B" gives "A". With nothing selected, the text is empty, Clipboard.SetText throws
    ''' on it, and the clipboard stays unchanged.
    ''' </summary>
    Private Sub 不含檔名ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不含檔名ToolStripMenuItem.Click
        Try
            Dim copy_text As String = ""

            For Each m_item As ListViewItem In Me.不閃的listview1.SelectedItems

                Dim links() As String = m_item.SubItems(6).Text.Split(New [Char]() {"^"c})
                copy_text = copy_text & links(0) & vbCrLf
                Application.DoEvents()

            Next m_item

            My.Computer.Clipboard.SetText(copy_text)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the link-only copy, but "|" and the file name from subitem 1 are added. Example:
    ''' "A^B" with "f.zip" gives "A|f.zip".
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem.Click
        Try
            Dim copy_text As String = ""

            For Each m_item As ListViewItem In Me.不閃的listview1.SelectedItems

                Dim links() As String = m_item.SubItems(6).Text.Split(New [Char]() {"^"c})
                copy_text = copy_text & links(0) & "|" & m_item.SubItems(1).Text & vbCrLf
                Application.DoEvents()

            Next m_item

            My.Computer.Clipboard.SetText(copy_text)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the proxy text from subitem 10 of the selected items, one per line and without
    ''' repeats.
    ''' </summary>
    Private Sub ProxyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProxyToolStripMenuItem.Click
        Try
            Dim copy_text As String = ""
            Dim m_proxy As String = ""
            For ii As Integer = 0 To Me.不閃的listview1.SelectedItems.Count - 1

                ' Looking the item up by its Index returns the same selected item; its subitem 10
                ' holds the proxy.
                m_proxy = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(ii).Index).SubItems(10).Text
                ' Duplicates are found by comparing whole lines of the text built so far. An empty
                ' proxy matches the empty last part and is never added.
                If Array.IndexOf(Split(copy_text, vbCrLf), m_proxy) = -1 Then
                    copy_text = copy_text & m_proxy & vbCrLf
                    Application.DoEvents()
                End If
            Next

            My.Computer.Clipboard.SetText(copy_text)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies subitem 11 of each selected item, one per line. Repeats are kept, and an empty
    ''' description gives an empty line.
    ''' </summary>
    Private Sub 描述ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 描述ToolStripMenuItem.Click
        Try
            Dim copy_text As String = ""

            For ii As Integer = 0 To Me.不閃的listview1.SelectedItems.Count - 1

                copy_text = copy_text & 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(ii).Index).SubItems(11).Text & vbCrLf
                Application.DoEvents()
            Next

            My.Computer.Clipboard.SetText(copy_text)


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens Form4 to edit selected items. If any selected item is running or queued (icon 0 or 4),
    ''' Dialog1 is shown instead and Form4 is not opened.
    ''' </summary>
    Private Sub 屬性ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 屬性ToolStripMenuItem.Click

        Try

            For Each m_item As ListViewItem In Me.不閃的listview1.SelectedItems
                If m_item.ImageIndex = 0 Or m_item.ImageIndex = 4 Then
                    Dialog1.ShowDialog()
                    Exit Sub
                End If
            Next m_item

            ' Form4 keeps its controls between openings, so the combo box, check box, row list and
            ' time label are reset first.
            Form4.ComboBox2.Items.Clear()
            Form4.CheckBox1.Checked = False
            form4_allrow = ""
            Form4.Label5.Text = ""
            If 不閃的listview1.SelectedItems.Count = 1 Then
                If 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(9).Text <> "" Then
                    ' Part 0 is ignored, and parts 1 and 2 go through Val and getTime3. Example:
                    ' "x@100@200" gives getTime3(100) & " ~ " & getTime3(200).
                    Dim limit_time() As String = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(9).Text.Split(New [Char]() {"@"c})
                    Form4.Label5.Text = getTime3(Val(limit_time(1))) & " ~ " & getTime3(Val(limit_time(2)))
                End If
                If 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).ImageIndex = 0 Or 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).ImageIndex = 4 Then
                    Dialog1.ShowDialog()
                    Exit Sub
                End If
                Form4.fn.Text = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(1).Text
                Try
                    ' The size column may read "done / total"; the text after the first '/' is
                    ' taken. Example: "10 MB / 20 MB" gives "20 MB". Without a slash, the whole
                    ' text is used.
                    Dim size() As String = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(2).Text.Split(New [Char]() {"/"c})
                    If size.Length > 1 Then
                        Form4._size.Text = size(1).Trim()
                    Else
                        Form4._size.Text = size(0).Trim
                    End If


                Catch ex As Exception
                    Form4._size.Text = ""
                End Try

                ' An item's own proxy becomes the first, selected entry and ticks CheckBox1.
                ' Form3's entries follow, written as "col0@col1" when col1 is not empty.
                If 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(10).Text.Length > 0 Then
                    Form4.CheckBox1.Checked = True
                    Form4.ComboBox2.Items.Add(不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(10).Text)
                    Form4.ComboBox2.SelectedIndex = 0
                End If
                For Each m_item As ListViewItem In Form3.ListView2.Items


                    If m_item.SubItems(1).Text <> "" Then
                        Form4.ComboBox2.Items.Add(m_item.SubItems(0).Text & "@" & m_item.SubItems(1).Text)
                    Else
                        Form4.ComboBox2.Items.Add(m_item.SubItems(0).Text)
                    End If

                Next m_item

                Form4.TextBox2.Text = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(7).Text
                Form4.txt_desc.Text = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(11).Text
                Form4.TextBox1.Text = 不閃的listview1.Items.Item(不閃的listview1.SelectedItems.Item(0).Index).SubItems(12).Text
                ' form4_allrow lists the edited row indices, each followed by '@'. Example: row 3
                ' gives "3@".
                form4_allrow = 不閃的listview1.SelectedItems.Item(0).Index & "@"
                Form4.ShowDialog()
            End If
            ' For a multi-selection, each field shows "維持原設定值". ComboBox2 holds only Form3's
            ' entries, CheckBox1 stays unchecked, and form4_allrow becomes, for example, "1@4@7@".
            If 不閃的listview1.SelectedItems.Count > 1 Then
                Form4.fn.Text = "維持原設定值"
                Form4._size.Text = "維持原設定值"
                Form4.TextBox2.Text = "維持原設定值"
                Form4.TextBox1.Text = "維持原設定值"
                Form4.txt_desc.Text = "維持原設定值"
                Form4.Label5.Text = "維持原設定值"
                For Each m_item As ListViewItem In Form3.ListView2.Items


                    If m_item.SubItems(1).Text <> "" Then
                        Form4.ComboBox2.Items.Add(m_item.SubItems(0).Text & "@" & m_item.SubItems(1).Text)
                    Else
                        Form4.ComboBox2.Items.Add(m_item.SubItems(0).Text)
                    End If

                Next m_item
                For Each m_item As ListViewItem In 不閃的listview1.SelectedItems
                    form4_allrow = form4_allrow & m_item.Index & "@"
                Next
                Form4.ShowDialog()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Form2 is modal; once it closes, Form6's list box and list view are emptied.
    ''' </summary>
    Private Sub btn_addlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_addlink.Click

        Form2.ShowDialog()
        Form6.ListBox4.Items.Clear()
        Form6.不閃的listview1.Items.Clear()
    End Sub

    Private Sub btn_paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_paste.Click

        Form3.ShowDialog()
    End Sub

    ''' <summary>
    ''' Pause-all follows the same steps as stop-all. Timer4 is stopped before the Try, and
    ''' shareme_used is reset after it.
    ''' </summary>
    Private Sub pauseall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pauseall.Click
        Timer4.Enabled = False

        Try

            If BackgroundWorker3.IsBusy = True Then
                BackgroundWorker3.CancelAsync()
            End If

            For c = 1 To m_max_up_count
                If thread(c).IsAlive = True Then
                    cancel_thread(c) = True
                End If
            Next

            Application.DoEvents()
            Threading.Thread.Sleep(100)

            For c = 1 To m_max_up_count
                If thread(c).IsAlive = True Then
                    thread(c).Abort()
                End If
            Next

            For Each m_item As ListViewItem In 不閃的listview1.Items


                If m_item.ImageIndex = 0 Or m_item.ImageIndex = 4 Then
                    m_item.ImageIndex = 3
                    m_item.Tag = "98754"
                End If
            Next

        Catch ex As Exception

        End Try

        shareme_used = False

    End Sub

    ''' <summary>
    ''' Same sequence as the start-all menu command.
    ''' </summary>
    Private Sub btn_startdownloads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_startdownloads.Click
        Try
            If Timer4.Enabled = False Then
                Timer4.Enabled = True
            End If
            If BackgroundWorker4.IsBusy = False Then
                BackgroundWorker4.RunWorkerAsync()
            End If
            If BackgroundWorker3.IsBusy = True Then
                BackgroundWorker3.CancelAsync()
            End If
            start_up()
        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Any stopped item (icon 2, 11 or 3) becomes queued (icon 4), so that start_up can pick it up.
    ''' </summary>
    Private Sub BackgroundWorker4_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        Try

            ' The loop below runs on the UI thread, in turn with BackgroundWorker3's pass, so the
            ' list is never changed from two threads at once.
            If InvokeRequired Then Invoke(New DoWorkEventHandler(AddressOf BackgroundWorker4_DoWork), sender, e) : Return


            For Each m_item As ListViewItem In 不閃的listview1.Items
                If m_item.ImageIndex = 2 Or m_item.ImageIndex = 11 Or m_item.ImageIndex = 3 Then
                    m_item.ImageIndex = 4
                End If
            Next m_item

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
