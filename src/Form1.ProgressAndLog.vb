' Moves upload progress into the queue list view, shows each row's log, and runs the pass that
' starts queued uploads. Upload threads send ChangeTextBoxText a message holding a name, slot,
' column and text; it finds the row through row_thread(slot), or by name when the cached index no
' longer fits. start_up launches BackgroundWorker3, whose pass reads each row's ImageIndex as its
' state: 1 moves the row to listview3, 4 starts an up_ thread in a free slot, and 5 checks a time
' window. A row's log lives in its Name as "time^text虼" entries. The click and key handlers parse
' that log into listview2, and the menu handlers copy or clear it.
Imports System.Threading
Imports System.Web
Imports System.Text.RegularExpressions
Imports System.Text.Encoding

Partial Public Class Form1 : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects "name龘slot龘col龘text". Slot and col are converted to Integer implicitly, so a
    ''' non-numeric field throws and the empty Catch drops the message. Example: "a.zip龘2龘4龘50%"
    ''' finds the row named a.zip through row_thread(2) and sets its SubItems(4) to "50%".
    ''' </summary>
    Public Sub ChangeTextBoxText(ByVal str As String)
        Try
            Dim sp() As String = str.Split("龘")
            Dim item_name As String = sp(0)

            Dim slot As Integer = sp(1)
            Dim col As Integer = sp(2)
            ' Rows removed after the thread started can leave the cached index past the end. It is
            ' recomputed by name first so that the Items.Item lookup below does not throw.
            If row_thread(slot) > 不閃的listview1.Items.Count - 1 Then
                For Each byName As ListViewItem In 不閃的listview1.Items
                    If byName.SubItems(0).Text = item_name Then
                        row_thread(slot) = byName.Index
                        Exit For
                    End If
                Next
            End If

            ' If no row has this name (it has moved to the completed list), the message is
            ' dropped, so no other row takes it.
            If 不閃的listview1.Items.Item(row_thread(slot)).SubItems(0).Text <> item_name Then
                ' Earlier rows moving to listview3 shift the indexes. Searching the first column
                ' re-finds the row, and the new index is stored back so later messages from this
                ' slot go straight to it.
                For Each byName As ListViewItem In 不閃的listview1.Items
                    If byName.SubItems(0).Text = item_name Then
                        row_thread(slot) = byName.Index
                        Exit For
                    End If
                Next
                If 不閃的listview1.Items.Item(row_thread(slot)).SubItems(0).Text <> item_name Then Exit Sub
            End If

            ' The message type is picked by marker characters found anywhere in the whole string,
            ' and the first match wins: the image marker, then the thread marker, then the log
            ' marker. Otherwise col is a subitem index and sp(3) its new text.
            If Regex.IsMatch(str, "圖糾片") Then
                不閃的listview1.Items.Item(row_thread(slot)).ImageIndex = col

            ElseIf Regex.IsMatch(str, "線糾程") Then
                不閃的listview1.Items.Item(row_thread(slot)).Tag = "98754"
            ElseIf Regex.IsMatch(str, "虼") Then
                ' The entry is appended to the row's stored log first, so it is kept even when the
                ' live view below is skipped or throws.
                Dim row As ListViewItem = 不閃的listview1.Items(row_thread(slot))
                row.Name += sp(3)
                ' The new line is shown live only when the queue tab is up and this row is
                ' selected. With nothing selected, SelectedItems(0) throws into the empty Catch
                ' after the Name update has already happened.
                If TabControl1.TabPages(0).CanFocus And 不閃的listview1.SelectedItems(0).Index = row_thread(slot) Then
                    ' Only t(0), the first entry in sp(3), is shown. The regex splits it at the
                    ' caret into time (group 1) and text (group 2). Example: "12:00^done众虼" gives
                    ' "12:00" and "done" in blue.
                    Dim t() As String = sp(3).Split("虼")
                    Dim Regex1 As Regex = New Regex("([^\^]+)\^([^\^]+)")
                    Dim collection As MatchCollection = Regex1.Matches(t(0))
                    Dim listview_lin As New ListViewItem(collection(0).Groups(1).ToString())
                    ' Marker mapping, also repeated in the four handlers below, so a change here
                    ' must be made there too: 刕 gives red with icon 6, 众 gives blue with no icon,
                    ' 惢 gives icon 8 in orange-brown, 孴 gives icon 10 in orange-brown. Each marker
                    ' is removed from the shown text.
                    If Regex.IsMatch(collection(0).Groups(2).ToString, "刕") Then
                        listview_lin.ImageIndex = 6
                        listview_lin.ForeColor = Color.Red
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("刕", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "众") Then
                        listview_lin.ForeColor = Color.Blue
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("众", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "惢") Then
                        listview_lin.ImageIndex = 8
                        listview_lin.ForeColor = Drawing.Color.FromArgb(205, 102, 29)
                        ' 虼 ends each entry, so an entry's own text carries it as 豩. It is turned
                        ' back only when displayed.
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("惢", "").Replace("豩", "虼"))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "孴") Then
                        listview_lin.ImageIndex = 10
                        listview_lin.ForeColor = Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("孴", ""))
                    Else
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString())
                    End If
                    不閃的listview2.Items.Add(listview_lin)
                End If

            Else
                不閃的listview1.Items.Item(row_thread(slot)).SubItems(col).Text = sp(3)
            End If

        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' The IsBusy check keeps RunWorkerAsync from throwing while a pass runs. A call made during a
    ''' pass is ignored, not queued.
    ''' </summary>
    Public Sub start_up()
        Try
            If BackgroundWorker3.IsBusy Then Return '先測試背景是不是正在運作中
            BackgroundWorker3.RunWorkerAsync()
        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' DoWork starts off the UI thread but reads and writes the list views, so the pass runs on
        ' the UI thread, in turn with the clicks, BackgroundWorker4 and the upload threads' reports.
        If InvokeRequired Then Invoke(New System.ComponentModel.DoWorkEventHandler(AddressOf BackgroundWorker3_DoWork), sender, e) : Return
        ' Checked first, so a cancelled worker does no work at all.
        If BackgroundWorker3.CancellationPending = True Then Return
        ' Compares the form title with a fixed HTML-encoded string. When they differ,
        ' ToolStripButton1_Click runs with a Nothing event argument before the pass goes on.
        If HttpUtility.HtmlDecode("&#20879;&#114;&#122;&#19978;&#20659;&#22120;") <> Me.Text Then ToolStripButton1_Click(sender, Nothing)

        Try

            ' Each slot whose thread has ended gets one scan of the queue, and that scan starts at
            ' most one upload. thread(i) must already hold a Thread for every slot, because
            ' IsAlive is read on it.
            For i As Integer = 1 To m_max_up_count
                ' VB evaluates the For bound only once. DoEvents below can let m_max_up_count
                ' change mid-pass, so it is re-read here.
                If i > m_max_up_count Then Exit For
                If thread(i).IsAlive = False Then
                    ' queue_up counts the rows this scan started or activated. It is tested after
                    ' the scan.
                    queue_up = 0
                    For Each row As ListViewItem In 不閃的listview1.Items

                        ' Because the pass runs on the UI thread, DoEvents lets clicks,
                        ' cancellation and thread reports run between rows. The list can therefore
                        ' change during the scan.
                        Application.DoEvents()
                        System.Threading.Thread.Sleep(1)
                        If BackgroundWorker3.CancellationPending = True Then Return
                        If row.ImageIndex = 1 Then
                            ' With no sorter the remaining rows keep their order. Indexes held in
                            ' row_thread then shift only by the removal, which ChangeTextBoxText
                            ' corrects by name.
                            itemMoved = Nothing
                            不閃的listview1.ListViewItemSorter = Nothing
                            ' The item is kept in itemMoved before RemoveAt, because a
                            ' ListViewItem must leave one ListView before another will accept it.
                            itemMoved = row
                            不閃的listview1.Items.RemoveAt(row.Index)
                            不閃的listview3.Items.Add(itemMoved)

                            StatusBarPanel1.Text = " 佇列：" & 不閃的listview1.Items.Count
                            StatusBarPanel4.Text = " 完成：" & 不閃的listview3.Items.Count

                        ElseIf row.ImageIndex = 4 Then
                            ' When one_used is set and the row has an account, the row is skipped
                            ' while any of slots 1 to 5 holds the same key, its path
                            ' (SubItems(12)) plus its account text. Slots above 5 are not checked.
                            If one_used And row.SubItems(7).Text <> "" Then
                                Dim slot_busy As Boolean = False
                                For ii As Integer = 1 To 5

                                    If upl_idpw(ii) = row.SubItems(12).Text & row.SubItems(7).Text Then
                                        slot_busy = True
                                        Exit For
                                    End If
                                Next

                                ' Jumps to the loop's end, so the scan continues with the next
                                ' row.
                                If slot_busy Then GoTo next_row

                            End If

                            ' The thread is created here but started only after every uploader
                            ' field below is filled, so Up_Main never sees a half-set uploader.
                            Dim uploader As New up_(Me)
                            thread(i) = New System.Threading.Thread(AddressOf uploader.Up_Main)
                            uploader.only_value = row.SubItems(0).Text
                            ' row_thread(i) and use_thread tie the row to slot i. The uploader
                            ' reports i back as the slot field that ChangeTextBoxText reads.
                            row_thread(i) = row.Index
                            uploader.filename_ = row.SubItems(1).Text
                            ' A missing file gives a size of 0 instead of an exception, and the
                            ' upload is still started.
                            If My.Computer.FileSystem.FileExists(row.SubItems(8).Text) Then
                                uploader.filesize = My.Computer.FileSystem.GetFileInfo(row.SubItems(8).Text).Length
                            Else
                                uploader.filesize = 0
                            End If
                            Try
                                If row.SubItems(7).Text <> "" Then
                                    ' The account is "id:pw". Text without a colon makes id_pw(1)
                                    ' throw, which fails the row below. Only the first two parts
                                    ' are used, so "u:a:b" gives the password "a".
                                    Dim id_pw() As String = row.SubItems(7).Text.Split(":"c)
                                    uploader.id = id_pw(0)
                                    uploader.pw = id_pw(1)
                                End If
                                uploader.file1 = row.SubItems(8).Text
                                ' The row is marked started (0) and tagged with its slot, and old
                                ' values in columns 3 to 6 are cleared. The proxy parsing below
                                ' can still fail the row.
                                row.ImageIndex = 0 '改變listview
                                cancel_thread(i) = False

                                row.Tag = i

                                uploader.use_thread = i
                                row.SubItems(3).Text = ""
                                row.SubItems(4).Text = ""
                                row.SubItems(5).Text = ""
                                row.SubItems(6).Text = ""
                                ' A plain "host:port" such as "proxy:8080" sets _ProxyUrl "proxy"
                                ' and _Port 8080. Text with no colon leaves the proxy unset. A
                                ' non-numeric port makes CInt throw and fails the row. collection
                                ' is a form-level field, not a local.
                                If Regex.IsMatch(row.SubItems(10).Text, "[:]{1}") And Not Regex.IsMatch(row.SubItems(10).Text, "@") Then ' 判斷有沒有加入proxy動動
                                    collection = Regex.Matches(row.SubItems(10).Text, "([^:]+):([^\s]+)")
                                    uploader._ProxyUrl = collection(0).Groups(1).ToString
                                    uploader._Port = CInt(collection(0).Groups(2).ToString)

                                ElseIf Regex.IsMatch(row.SubItems(10).Text, "[:]{1,}") Then
                                    collection = Regex.Matches(row.SubItems(10).Text, "([^:]+):([^@]+)@([^:]+):([^\s]+)")
                                    uploader._ProxyUrl = collection(0).Groups(1).ToString
                                    uploader._Port = CInt(collection(0).Groups(2).ToString)
                                    uploader._Proxy_id = collection(0).Groups(3).ToString
                                    uploader._Proxy_pw = collection(0).Groups(4).ToString
                                End If
                            Catch ex As Exception
                                ' A malformed account or proxy fails this row alone, with the reason in
                                ' its log, and the pass goes on to the next row.
                                row.ImageIndex = 11
                                ' This is the same Tag value that ChangeTextBoxText writes for its
                                ' thread marker.
                                row.Tag = "98754"
                                ' The entry ends in 刕虼, so it shows in red with icon 6 as one
                                ' complete log entry.
                                row.Name += Now & "^無法開始上傳: " & ex.Message & "刕虼"
                                GoTo next_row
                            End Try
                            uploader.desc = row.SubItems(11).Text
                            uploader._gdl_path = row.SubItems(12).Text
                            Dim time_h As Date = Date.Now
                            ' The start time is written only to rows that have exactly 15
                            ' subitems.
                            If row.SubItems.Count = 15 Then
                                row.SubItems(13).Text = time_h.ToString
                            End If
                            ' Records this slot's key, which the one_used check above compares
                            ' against.
                            upl_idpw(i) = row.SubItems(12).Text & row.SubItems(7).Text

                            ' Last cancellation check before the thread starts. Everything above
                            ' has already been written to the row.
                            If BackgroundWorker3.CancellationPending = True Then Return

                            ' A background thread does not keep the process alive when the form
                            ' closes.
                            thread(i).IsBackground = True
                            thread(i).Start()
                            queue_up = queue_up + 1
                            ' Ends this slot's scan. The next free slot rescans from the top.
                            Exit For
                        ElseIf row.ImageIndex = 5 Then
                            ' SubItems(9) holds "x@start@end", and fields 1 and 2 are compared
                            ' with Val(getTime2(Now)). Example: with start 1200, end 1300 and a
                            ' current value of 1230, the row becomes 4 and starts on a later pass.
                            ' At 1301 it becomes 3, gets a red log entry and has its schedule
                            ' cleared. Before 1200 it stays 5.
                            Dim date_array() As String = row.SubItems(9).Text.Split("@"c)
                            If Val(getTime2(Now)) >= Val(date_array(1)) And Val(getTime2(Now)) <= Val(date_array(2)) Then
                                row.ImageIndex = 4
                                queue_up = queue_up + 1
                                Exit For
                            ElseIf Val(getTime2(Now)) > Val(date_array(2)) Then
                                row.ImageIndex = 3
                                row.Name += Now & "^排程時間已超過!!終止任務!!刕虼"
                                row.SubItems(9).Text = ""
                            End If

                        End If
next_row:
                    Next

                    ' A scan that acted on nothing ends the whole pass, since later free slots
                    ' would find nothing to start either.
                    If queue_up = 0 Then
                        Exit Sub
                    End If
                End If
                ' Cancellation is also checked between slots.
                If BackgroundWorker3.CancellationPending = True Then Return
            Next

        Catch ex As System.Exception
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds listview2 from the focused row's log. Name ends with 虼, so Split leaves an empty
    ''' last element, which is why the loop stops at Length - 2. Example: "t1^a虼t2^b虼" shows two
    ''' entries. The colours and icons follow the markers described in ChangeTextBoxText.
    ''' </summary>
    Private Sub 不閃的listview1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不閃的listview1.Click
        Try
            If TabControl1.TabPages(0).CanFocus And Regex.IsMatch(不閃的listview1.Items(不閃的listview1.FocusedItem.Index).Name, "虼") Then
                Dim t() As String = 不閃的listview1.Items(不閃的listview1.FocusedItem.Index).Name.Split("虼")
                不閃的listview2.Items.Clear()
                For i% = 0 To t.Length - 2
                    Dim Regex1 As Regex = New Regex("([^\^]+)\^([^\^]+)")
                    Dim collection As MatchCollection = Regex1.Matches(t(i))
                    Dim listview_lin As New ListViewItem(collection(0).Groups(1).ToString())
                    If Regex.IsMatch(collection(0).Groups(2).ToString, "刕") Then
                        listview_lin.ImageIndex = 6
                        listview_lin.ForeColor = Color.Red
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("刕", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "众") Then
                        listview_lin.ForeColor = Color.Blue
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("众", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "惢") Then
                        listview_lin.ImageIndex = 8
                        listview_lin.ForeColor = Drawing.Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("惢", "").Replace("豩", "虼"))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "孴") Then
                        listview_lin.ImageIndex = 10
                        listview_lin.ForeColor = Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("孴", ""))
                    Else
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString())
                    End If
                    不閃的listview2.Items.Add(listview_lin)
                Next
                不閃的listview2.EnsureVisible(不閃的listview2.Items.Count - 1)

            Else
                不閃的listview2.Items.Clear()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the queue click, but for the completed list on the second tab.
    ''' </summary>
    Private Sub 不閃的listview3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 不閃的listview3.Click
        Try
            If TabControl1.TabPages(1).CanFocus And Regex.IsMatch(不閃的listview3.Items(不閃的listview3.FocusedItem.Index).Name, "虼") Then
                Dim t() As String = 不閃的listview3.Items(不閃的listview3.FocusedItem.Index).Name.Split("虼")
                不閃的listview2.Items.Clear()
                For i% = 0 To t.Length - 2
                    Dim Regex1 As Regex = New Regex("([^\^]+)\^([^\^]+)")
                    Dim collection As MatchCollection = Regex1.Matches(t(i))
                    Dim listview_lin As New ListViewItem(collection(0).Groups(1).ToString())
                    If Regex.IsMatch(collection(0).Groups(2).ToString, "刕") Then
                        listview_lin.ImageIndex = 6
                        listview_lin.ForeColor = Color.Red
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("刕", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "众") Then
                        listview_lin.ForeColor = Color.Blue
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("众", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "惢") Then
                        listview_lin.ImageIndex = 8
                        listview_lin.ForeColor = Drawing.Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("惢", "").Replace("豩", "虼"))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "孴") Then
                        listview_lin.ImageIndex = 10
                        listview_lin.ForeColor = Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("孴", ""))
                    Else
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString())
                    End If
                    不閃的listview2.Items.Add(listview_lin)
                Next
                不閃的listview2.EnsureVisible(不閃的listview2.Items.Count - 1)

            Else
                不閃的listview2.Items.Clear()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' KeyDown fires before the focus moves, so move_int is the row that Up or Down will land on,
    ''' and its log is shown in advance. At the first or last row, and for other keys, listview2 is
    ''' left unchanged.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles 不閃的listview1.KeyDown

        Try
            Dim move_int As Integer = 0
            Dim itemF As ListViewItem = 不閃的listview1.FocusedItem
            If e.KeyCode = Keys.Up Then
                If itemF.Index > 0 Then move_int = itemF.Index - 1 Else Exit Sub
            ElseIf e.KeyCode = Keys.Down Then
                If itemF.Index <> 不閃的listview1.Items.Count - 1 Then move_int = itemF.Index + 1 Else Exit Sub
            Else
                Exit Sub
            End If

            If TabControl1.TabPages(0).CanFocus And Regex.IsMatch(不閃的listview1.Items(move_int).Name, "虼") Then

                Dim t() As String = 不閃的listview1.Items(move_int).Name.Split("虼")
                不閃的listview2.Items.Clear()
                For i% = 0 To t.Length - 2
                    Dim Regex1 As Regex = New Regex("([^\^]+)\^([^\^]+)")
                    Dim collection As MatchCollection = Regex1.Matches(t(i))
                    Dim listview_lin As New ListViewItem(collection(0).Groups(1).ToString())
                    If Regex.IsMatch(collection(0).Groups(2).ToString, "刕") Then
                        listview_lin.ImageIndex = 6
                        listview_lin.ForeColor = Color.Red
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("刕", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "众") Then
                        listview_lin.ForeColor = Color.Blue
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("众", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "惢") Then
                        listview_lin.ImageIndex = 8
                        listview_lin.ForeColor = Drawing.Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("惢", "").Replace("豩", "虼"))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "孴") Then
                        listview_lin.ImageIndex = 10
                        listview_lin.ForeColor = Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("孴", ""))
                    Else
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString())
                    End If
                    不閃的listview2.Items.Add(listview_lin)
                Next
                不閃的listview2.EnsureVisible(不閃的listview2.Items.Count - 1)

            Else
                不閃的listview2.Items.Clear()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the queue key handler, for the completed list. A null FocusedItem throws into the
    ''' empty Catch.
    ''' </summary>
    Private Sub ListView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles 不閃的listview3.KeyDown
        Try
            Dim move_int As Integer = 0
            Dim itemF As ListViewItem = 不閃的listview3.FocusedItem
            If e.KeyCode = Keys.Up Then
                If itemF.Index > 0 Then move_int = itemF.Index - 1 Else Exit Sub
            ElseIf e.KeyCode = Keys.Down Then
                If itemF.Index <> 不閃的listview3.Items.Count - 1 Then move_int = itemF.Index + 1 Else Exit Sub
            Else
                Exit Sub
            End If

            If TabControl1.TabPages(1).CanFocus And Regex.IsMatch(不閃的listview3.Items(move_int).Name, "虼") Then

                Dim t() As String = 不閃的listview3.Items(move_int).Name.Split("虼")
                不閃的listview2.Items.Clear()
                For i% = 0 To t.Length - 2
                    Dim Regex1 As Regex = New Regex("([^\^]+)\^([^\^]+)")
                    Dim collection As MatchCollection = Regex1.Matches(t(i))
                    Dim listview_lin As New ListViewItem(collection(0).Groups(1).ToString())
                    If Regex.IsMatch(collection(0).Groups(2).ToString, "刕") Then
                        listview_lin.ImageIndex = 6
                        listview_lin.ForeColor = Color.Red
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("刕", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "众") Then
                        listview_lin.ForeColor = Color.Blue
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("众", ""))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "惢") Then
                        listview_lin.ImageIndex = 8
                        listview_lin.ForeColor = Drawing.Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("惢", "").Replace("豩", "虼"))
                    ElseIf Regex.IsMatch(collection(0).Groups(2).ToString, "孴") Then
                        listview_lin.ImageIndex = 10
                        listview_lin.ForeColor = Color.FromArgb(205, 102, 29)
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString().Replace("孴", ""))
                    Else
                        listview_lin.SubItems.Add(collection(0).Groups(2).ToString())
                    End If
                    不閃的listview2.Items.Add(listview_lin)
                Next
                不閃的listview2.EnsureVisible(不閃的listview2.Items.Count - 1)

            Else
                不閃的listview2.Items.Clear()
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies only the text column of the selected log lines, one per line. With nothing selected
    ''' the text is empty, which Clipboard.SetText rejects, and the Catch swallows the error.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Dim copy_text As String = ""
            For i% = 0 To 不閃的listview2.SelectedItems.Count - 1
                copy_text &= 不閃的listview2.Items(不閃的listview2.SelectedItems(i).Index).SubItems(1).Text & vbCrLf
            Next
            My.Computer.Clipboard.SetText(copy_text)
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the time and the text of each selected line, joined by a space.
    ''' </summary>
    Private Sub 完整複製所選ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 完整複製所選ToolStripMenuItem.Click
        Try
            Dim copy_text As String = ""
            For i% = 0 To 不閃的listview2.SelectedItems.Count - 1
                copy_text &= 不閃的listview2.Items(不閃的listview2.SelectedItems(i).Index).SubItems(0).Text & " " & 不閃的listview2.Items(不閃的listview2.SelectedItems(i).Index).SubItems(1).Text & vbCrLf
            Next
            My.Computer.Clipboard.SetText(copy_text)
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the stored log of the focused row on the visible tab, checking the queue tab first.
    ''' Later messages from ChangeTextBoxText then start a fresh log.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            If TabControl1.TabPages(0).CanFocus Then
                不閃的listview1.Items(不閃的listview1.FocusedItem.Index).Name = ""
            ElseIf TabControl1.TabPages(1).CanFocus Then
                不閃的listview3.Items(不閃的listview3.FocusedItem.Index).Name = ""
            End If
            不閃的listview2.Items.Clear()
        Catch ex As System.Exception
        End Try
    End Sub

End Class
