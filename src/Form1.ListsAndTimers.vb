' Handlers for a form's two upload lists: 不閃的listview1 holds queued entries and 不閃的listview3 holds
' finished ones. Toolbar and menu handlers reorder, sort, copy and clear entries, and act on
' whichever of the first two tab pages can currently take focus. Timers refresh the speed text,
' save both lists to files beside the executable, re-mark queued entries and call start_up. State
' shared with the rest of the form includes the thread, cancel_thread and speed_ arrays (indexed
' from 1), the itemMoved fields and the flags auto_save_dl, auto_re_up and shutdown. Clearing the
' queue stops Timer4, cancels BackgroundWorker3, flags workers, waits, then aborts any still
' running.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.IO
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears both the queue and 不閃的listview2 after the user confirms with Yes. It stops the worker
    ''' threads first so they are no longer attached to entries that are about to vanish.
    ''' </summary>
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        Try
            If MsgBox("檔案列表清除後無法回復!!" & ControlChars.NewLine & "確定要刪除??", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim i As Integer
            ' Timer4 is stopped first because its tick calls start_up, which could start new work
            ' while the lists are being emptied.
            Timer4.Enabled = False
            If BackgroundWorker3.IsBusy = True Then BackgroundWorker3.CancelAsync()
            For Each exelist As ListViewItem In 不閃的listview1.Items
                ' Entries with image index 0, 4 or 5 are switched to 3 before the threads are
                ' stopped. Entries with any other index keep theirs.
                If exelist.ImageIndex = 0 Or exelist.ImageIndex = 4 Or exelist.ImageIndex = 5 Then
                    exelist.ImageIndex = 3
                End If
            Next
            ' Threads occupy slots 1 through m_max_up_count. Setting cancel_thread(i) asks a
            ' running thread to stop by itself before it is forcibly aborted below.
            For i = 1 To m_max_up_count
                If thread(i).IsAlive = True Then
                    cancel_thread(i) = True
                End If
            Next
            ' Pumps messages and waits 100 ms so flagged threads get a chance to finish. Only
            ' threads still alive after this pause are aborted.
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            For i = 1 To m_max_up_count
                If thread(i).IsAlive = True Then
                    thread(i).Abort()
                End If
            Next
            不閃的listview1.Items.Clear()
            不閃的listview2.Items.Clear()
        Catch ex As Exception
        End Try
        ' These two lines are after End Try, so they run even when something inside the block
        ' threw.
        shareme_used = False
        StatusBarPanel1.Text = " 佇列： 0"
    End Sub
    ''' <summary>
    ''' Opens the help page under the desc folder next to the executable. If the file is missing,
    ''' the error is silently ignored.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Process.Start(Application.StartupPath & "\desc\index.htm")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moves each selected entry up one place in the visible list. The sorter is cleared first so
    ''' the manual order is not re-sorted. Example: with entries 3 and 4 selected and 2 not, entry 3
    ''' moves to index 2, then entry 4 (still at index 4) moves to index 3, so the block shifts up
    ''' as a unit. A block already at the top stays put: for selected 0 and 1, index 0 gives i = -1
    ''' and index 1 finds item 0 selected.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        itemMoved = Nothing
        Try
            ' Only the tab page being shown can take focus, so CanFocus tells which list the
            ' command applies to.
            If TabControl1.TabPages(0).CanFocus = True Then
                不閃的listview1.ListViewItemSorter = Nothing
                For Each FirstSelectItems1 As ListViewItem In 不閃的listview1.SelectedItems
                    Dim Hold_Index As Integer = FirstSelectItems1.Index
                    Dim i As Integer = Hold_Index - 1
                    ' Steps over selected neighbours above the item; the i > 0 bound keeps the
                    ' later index lookup from going below 0.
                    While i > 0 AndAlso 不閃的listview1.Items.Item(i).Selected = True
                        i = i - 1
                    End While
                    If i >= 0 Then
                        If 不閃的listview1.Items(i).Selected = False Then
                            itemMoved = FirstSelectItems1
                            不閃的listview1.Items.RemoveAt(Hold_Index)
                            不閃的listview1.Items.Insert(i, itemMoved)
                        End If
                    End If
                Next
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                不閃的listview3.ListViewItemSorter = Nothing
                For Each FirstSelectItems2 As ListViewItem In 不閃的listview3.SelectedItems
                    Dim Hold_Index As Integer = FirstSelectItems2.Index
                    Dim i As Integer = Hold_Index - 1
                    While i > 0 AndAlso 不閃的listview3.Items.Item(i).Selected = True
                        i = i - 1
                    End While
                    If i >= 0 Then
                        If 不閃的listview3.Items(i).Selected = False Then
                            itemMoved = FirstSelectItems2
                            不閃的listview3.Items.RemoveAt(Hold_Index)
                            不閃的listview3.Items.Insert(i, itemMoved)
                        End If
                    End If
                Next
            End If
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves selected entries to the top, keeping their relative order. Example: selected at 2 and
    ''' 5 → entry 2 goes to index 0; for entry 5 the loop skips the now-selected index 0 and inserts
    ''' it at 1.
    ''' </summary>
    Private Sub 移至最上ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 移至最上ToolStripMenuItem.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                不閃的listview1.ListViewItemSorter = Nothing
                For Each FirstSelectItems1 As ListViewItem In 不閃的listview1.SelectedItems
                    Dim Hold_Index As Integer = FirstSelectItems1.Index
                    Dim i As Integer = 0
                    ' Stops at the first unselected slot or at the item's own index; the latter
                    ' means it already sits directly under the top block, so nothing moves.
                    While i <> Hold_Index AndAlso 不閃的listview1.Items.Item(i).Selected = True
                        i = i + 1
                    End While
                    If i <> Hold_Index Then
                        itemMoved = FirstSelectItems1
                        不閃的listview1.Items.RemoveAt(Hold_Index)
                        不閃的listview1.Items.Insert(i, itemMoved)
                    End If
                Next
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                不閃的listview3.ListViewItemSorter = Nothing
                For Each FirstSelectItems2 As ListViewItem In 不閃的listview3.SelectedItems
                    Dim Hold_Index As Integer = FirstSelectItems2.Index
                    Dim i As Integer = 0
                    While i <> Hold_Index AndAlso 不閃的listview3.Items.Item(i).Selected = True
                        i = i + 1
                    End While
                    If i <> Hold_Index Then
                        itemMoved = FirstSelectItems2
                        不閃的listview3.Items.RemoveAt(Hold_Index)
                        不閃的listview3.Items.Insert(i, itemMoved)
                    End If
                Next
            End If
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves selected entries down one place. It walks SelectedItems from last to first so the
    ''' lower item moves before the one above it. Example: count 5, selected 2 and 3 → 3 goes to 4,
    ''' then 2 goes to 3.
    ''' </summary>
    Private Sub ToolStripSplitButton2_ButtonClick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton2.ButtonClick
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                不閃的listview1.ListViewItemSorter = Nothing
                Dim i As Integer
                For i = Me.不閃的listview1.SelectedItems.Count - 1 To 0 Step -1
                    Dim Hold_Index As Integer = Me.不閃的listview1.SelectedItems(i).Index
                    Dim Ziel As Integer = Hold_Index + 1
                    ' An item already at the bottom has no target slot and stays. The selected
                    ' item above it then finds its target selected and stays too.
                    If Ziel <= (Me.不閃的listview1.Items.Count - 1) Then
                        If Me.不閃的listview1.Items.Item(Ziel).Selected = False Then
                            itemMoved = Me.不閃的listview1.SelectedItems(i)
                            Me.不閃的listview1.Items.RemoveAt(Hold_Index)
                            Me.不閃的listview1.Items.Insert(Ziel, itemMoved)
                        End If
                    End If
                Next
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                不閃的listview3.ListViewItemSorter = Nothing
                Dim i As Integer
                For i = Me.不閃的listview3.SelectedItems.Count - 1 To 0 Step -1
                    Dim Hold_Index As Integer = Me.不閃的listview3.SelectedItems(i).Index
                    Dim Ziel As Integer = Hold_Index + 1
                    If Ziel <= (Me.不閃的listview3.Items.Count - 1) Then
                        If Me.不閃的listview3.Items.Item(Ziel).Selected = False Then
                            itemMoved = Me.不閃的listview3.SelectedItems(i)
                            Me.不閃的listview3.Items.RemoveAt(Hold_Index)
                            Me.不閃的listview3.Items.Insert(Ziel, itemMoved)
                        End If
                    End If
                Next
            End If
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sends each selected entry to the end. The insert index is Count - 1 taken before RemoveAt,
    ''' which equals the new count after removal, so Insert appends. Selected items end up at the
    ''' bottom in their original order.
    ''' </summary>
    Private Sub 移至最下ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 移至最下ToolStripMenuItem.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                不閃的listview1.ListViewItemSorter = Nothing
                For Each FirstSelectItems1 As ListViewItem In 不閃的listview1.SelectedItems
                    Dim Hold_Index As Integer = FirstSelectItems1.Index
                    Dim i As Integer = 不閃的listview1.Items.Count - 1
                    itemMoved = FirstSelectItems1
                    不閃的listview1.Items.RemoveAt(Hold_Index)
                    不閃的listview1.Items.Insert(i, itemMoved)
                Next
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                不閃的listview3.ListViewItemSorter = Nothing
                For Each FirstSelectItems2 As ListViewItem In 不閃的listview3.SelectedItems
                    Dim Hold_Index As Integer = FirstSelectItems2.Index
                    Dim i As Integer = 不閃的listview3.Items.Count - 1
                    itemMoved = FirstSelectItems2
                    不閃的listview3.Items.RemoveAt(Hold_Index)
                    不閃的listview3.Items.Insert(i, itemMoved)
                Next
            End If
        Catch Ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The following sort handlers install a ListViewItemComparer with a column index and sort the
    ''' list on the visible tab. The manual move handlers above clear this sorter again.
    ''' </summary>
    Private Sub 依編號ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 依編號ToolStripMenuItem1.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                Me.不閃的listview1.ListViewItemSorter = New ListViewItemComparer(0)
                Me.不閃的listview1.Sort()
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                Me.不閃的listview3.ListViewItemSorter = New ListViewItemComparer(0)
                Me.不閃的listview3.Sort()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub 依檔名ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 依檔名ToolStripMenuItem2.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                Me.不閃的listview1.ListViewItemSorter = New ListViewItemComparer(1)
                Me.不閃的listview1.Sort()
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                Me.不閃的listview3.ListViewItemSorter = New ListViewItemComparer(1)
                Me.不閃的listview3.Sort()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the queue list is sorted by column 3; on the finished tab this command does nothing.
    ''' </summary>
    Private Sub 依百分比ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 依百分比ToolStripMenuItem3.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                Me.不閃的listview1.ListViewItemSorter = New ListViewItemComparer(3)
                Me.不閃的listview1.Sort()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub 依連結ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 依連結ToolStripMenuItem1.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                Me.不閃的listview1.ListViewItemSorter = New ListViewItemComparer(6)
                Me.不閃的listview1.Sort()
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                Me.不閃的listview3.ListViewItemSorter = New ListViewItemComparer(6)
                Me.不閃的listview3.Sort()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the finished list uses column 14; on the queue tab nothing happens.
    ''' </summary>
    Private Sub 依完成時間ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 依完成時間ToolStripMenuItem.Click
        Try
            If TabControl1.TabPages(1).CanFocus = True Then
                Me.不閃的listview3.ListViewItemSorter = New ListViewItemComparer(14)
                Me.不閃的listview3.Sort()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens Explorer on the folder holding the path in sub-item 8 of the focused entry. If no
    ''' entry is focused, the exception is swallowed.
    ''' </summary>
    Private Sub 目錄ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 目錄ToolStripMenuItem.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                Dim folder As FileInfo = New FileInfo(不閃的listview1.FocusedItem.SubItems(8).Text)
                Process.Start(folder.Directory.ToString)
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                Dim folder As FileInfo = New FileInfo(不閃的listview3.FocusedItem.SubItems(8).Text)
                Process.Start(folder.Directory.ToString)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the path in sub-item 12 of the focused entry with Notepad.
    ''' </summary>
    Private Sub 腳本ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 腳本ToolStripMenuItem.Click
        Try
            If TabControl1.TabPages(0).CanFocus = True Then
                Process.Start("notepad.exe", 不閃的listview1.FocusedItem.SubItems(12).Text)
            ElseIf TabControl1.TabPages(1).CanFocus = True Then
                Process.Start("notepad.exe", 不閃的listview3.FocusedItem.SubItems(12).Text)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides the second panel of the split container.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If SplitContainer1.Panel2Collapsed = True Then
                SplitContainer1.Panel2Collapsed = False
            Else : SplitContainer1.Panel2Collapsed = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Totals speed_ over thread slots 1 to 5 for the live threads and shows the total in the
    ''' status bar and tray tooltip. Example: slots 1 and 3 alive at 120 and 80 → " 總速：200 kb (2)".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            If 不閃的listview1.Items.Count > 0 Then
                Dim i As Integer
                Dim use_thread, speed_all As Integer
                For i = 1 To 5
                    If thread(i).IsAlive = True Then
                        use_thread += 1
                        speed_all += speed_(i)
                    End If
                Next
                If use_thread > 0 Then
                    StatusBarPanel2.Text = " 總速：" & speed_all & " kb" & " (" & use_thread & ")"
                    NotifyIcon1.Text = "冏rz" & ControlChars.NewLine & "UP：" & speed_all & "kb" & " (" & use_thread & ")"
                Else
                    StatusBarPanel2.Text = ""
                    NotifyIcon1.Text = "冏rz"
                End If
                Dim myprocess As Process
                myprocess = Process.GetCurrentProcess()
                ' Passing -1 for both sizes asks Windows to trim the process working set. This
                ' runs on every tick while the queue is non-empty.
                SetProcessWorkingSetSize(myprocess.Handle, -1, -1)
            Else
                ' When the queue is empty and shutdown is set, schedules a Windows shutdown in 15
                ' seconds, sets close_pc, and closes the form.
                If shutdown = True Then
                    Shell("shutdown -s -t 15", AppWinStyle.MinimizedFocus)
                    close_pc = True
                    Me.Close()
                End If
                NotifyIcon1.Text = "冏rz"
                StatusBarPanel2.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When auto_save_dl is on, writes each list as an ArrayList of its items with BinaryFormatter.
    ''' FileMode.Create replaces ULQueue.dat and DoneQueue.dat each time.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick 'autosave
        Try
            If auto_save_dl = True Then
                不閃的listview1.ListViewItemSorter = Nothing
                Dim formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                Dim stream As New IO.FileStream(Application.StartupPath & "\ULQueue.dat", System.IO.FileMode.Create)
                formatter.Serialize(stream, New ArrayList(Me.不閃的listview1.Items))
                stream.Close()
                不閃的listview3.ListViewItemSorter = Nothing
                Dim formatter2 As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                Dim stream2 As New IO.FileStream(Application.StartupPath & "\DoneQueue.dat", System.IO.FileMode.Create)
                formatter2.Serialize(stream2, New ArrayList(Me.不閃的listview3.Items))
                stream2.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each tick runs start_up; btn_exit_Click disables this timer before clearing the queue.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        start_up()
    End Sub
    ''' <summary>
    ''' When auto_re_up is set, queued entries with image index 2 or 11 are switched to 4 on each
    ''' tick; other indexes are left alone.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Try
            If auto_re_up = True Then
                For Each item_ As ListViewItem In 不閃的listview1.Items
                    If item_.ImageIndex = 2 Or item_.ImageIndex = 11 Then
                        item_.ImageIndex = 4
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Removes the selected finished entries and refreshes the finished count.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Try
            For Each item_ As ListViewItem In 不閃的listview3.SelectedItems
                item_.Remove()
            Next
            StatusBarPanel4.Text = " 完成：" & 不閃的listview3.Items.Count
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Empties the finished list and blanks its status text rather than showing zero.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Try
            不閃的listview3.Items.Clear()
            StatusBarPanel4.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies sub-item 11 of each selected finished entry to the clipboard, one per line. With no
    ''' selection it passes an empty string to SetText, which throws and is swallowed.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Try
            Dim text_ As String = ""
            For i = 0 To Me.不閃的listview3.SelectedItems.Count - 1
                text_ = text_ & Me.不閃的listview3.Items.Item(Me.不閃的listview3.SelectedItems.Item(i).Index).SubItems(11).Text & ControlChars.NewLine
                Application.DoEvents()
            Next
            My.Computer.Clipboard.SetText(text_)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies sub-item 7 of the selected finished entries, one value per line, skipping repeats.
    ''' Example: values a, b, a give "a", "b" on two lines.
    ''' </summary>
    Private Sub 帳密ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 帳密ToolStripMenuItem.Click
        Try
            Dim text_ As String = ""
            Dim check_str As String = ""
            For i = 0 To Me.不閃的listview3.SelectedItems.Count - 1
                check_str = Me.不閃的listview3.Items.Item(Me.不閃的listview3.SelectedItems.Item(i).Index).SubItems(7).Text
                ' Duplicates are found by comparing whole lines, so an empty value is left out.
                If Array.IndexOf(Split(text_, ControlChars.NewLine), check_str) = -1 Then
                    text_ = text_ + check_str + ControlChars.NewLine
                    Application.DoEvents()
                End If
            Next
            My.Computer.Clipboard.SetText(text_)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            Me.不閃的listview3.BeginUpdate()
            For Each item_ As ListViewItem In 不閃的listview3.Items
                item_.Selected = True
            Next
            Me.不閃的listview3.EndUpdate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves selected finished entries back to the end of the queue with image index 4. Each item
    ''' is taken out of 不閃的listview3 before being added to 不閃的listview1.
    ''' </summary>
    Private Sub 重新上傳ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 重新上傳ToolStripMenuItem.Click
        Try
            For Each item_ As ListViewItem In 不閃的listview3.SelectedItems
                item_.ImageIndex = 4
                itemMoved2 = Nothing
                Me.不閃的listview3.ListViewItemSorter = Nothing
                itemMoved2 = item_
                Me.不閃的listview3.Items.RemoveAt(item_.Index)
                Me.不閃的listview1.Items.Add(itemMoved2)
            Next
        Catch ex As Exception

        End Try
        ' The counts are refreshed after End Try, so they update even if a move failed partway.
        StatusBarPanel1.Text = " 佇列：" & 不閃的listview1.Items.Count
        StatusBarPanel4.Text = " 完成：" & 不閃的listview3.Items.Count
    End Sub
    ''' <summary>
    ''' Builds 11 sections, one per position in the '^'-separated sub-item 6. Each section lists
    ''' that piece joined to sub-item 1 by "|". Example: sub-item 6 "x^^y" and sub-item 1 "f" give
    ''' "x|f" in section 1, nothing in section 2, and "y|f" in section 3.
    ''' </summary>
    Private Sub 包括檔名ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 包括檔名ToolStripMenuItem11.Click
        Try
            Dim text_ As String = ""
            Dim classline() As String
            For count = 1 To 11
                text_ = text_ & ControlChars.NewLine & ControlChars.NewLine & "分類連結" & count & ControlChars.NewLine & "----------------------------------------" & ControlChars.NewLine
                For Each ModifyItems As ListViewItem In 不閃的listview3.SelectedItems
                    classline = ModifyItems.SubItems(6).Text.Split("^"c)
                    ' Entries whose sub-item 6 has fewer pieces than the section number, or an
                    ' empty piece, add nothing to that section, but its header is still written.
                    If classline.Length > count - 1 Then
                        If Not classline(count - 1) = "" Then
                            text_ = text_ & classline(count - 1) & "|" & ModifyItems.SubItems(1).Text & ControlChars.NewLine
                        End If
                    End If
                Next
            Next
            My.Computer.Clipboard.SetText(text_)
            MsgBox("複制完成")
        Catch ex As Exception
        End Try
    End Sub
End Class
