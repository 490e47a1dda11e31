' Saves and restores the main window's working state between runs. On load it rebuilds two list
' views and Form3's proxy list from BinaryFormatter files next to the executable, reads connection
' limits and window and column sizes from an INI file, and clamps those limits before starting the
' timers. On close it stops the timers and worker threads, writes the lists back to the same files
' and writes the settings. GetINI and WriteINI are the INI helpers for both paths. The remaining
' handlers map keyboard shortcuts to existing click handlers and pair minimize and restore through
' the shared listview_focus index.
Imports System.IO
Imports System.Runtime.Serialization.Formatters

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When close_pc is False, a Yes/No question is shown and No cancels the close. When close_pc
    ''' is True, the close proceeds with no prompt. Exceptions are swallowed, so a failure leaves
    ''' e.Cancel as it arrived.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If close_pc = False Then
                If MsgBox("確定要關閉程式!?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                    e.Cancel = False
                Else : e.Cancel = True
                End If
            End If
        Catch x As Exception
        End Try
    End Sub 'FormClosing
    ''' <summary>
    ''' Runs after the close is committed. Timers and the background worker are stopped first, so no
    ''' further ticks or work start while the form shuts down.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timer4.Enabled = False
        If BackgroundWorker3.IsBusy = True Then BackgroundWorker3.CancelAsync()

        ' One Try covers every step below, so an exception in any step silently skips all later
        ' steps. For example, a failed queue write also leaves the INI file unwritten.
        Try
            Dim counter, counter2 As Integer
            ' Two passes over indexes 1 to m_max_up_count. The first only raises each live
            ' thread's cancel_thread flag. The second aborts threads that are still alive, so a
            ' thread that exits after seeing the flag is not aborted.
            For counter = 1 To m_max_up_count
                If thread(counter).IsAlive Then
                    cancel_thread(counter) = True
                End If
            Next
            For counter2 = 1 To m_max_up_count
                If thread(counter2).IsAlive Then
                    thread(counter2).Abort()
                End If
            Next
            ' Items whose image index is 0 or 4 are saved with index 3 instead, so the reloaded
            ' queue shows them in that state.
            For Each lvi As ListViewItem In 不閃的listview1.Items
                If lvi.ImageIndex = 0 Or lvi.ImageIndex = 4 Then
                    lvi.ImageIndex = 3
                End If
            Next

            不閃的listview1.ListViewItemSorter = Nothing
            ' The Items collection is copied into an ArrayList in its current order and
            ' serialized. FileMode.Create truncates any older file. Form1_Load reads it back with
            ' ToArray(GetType(ListViewItem)), so both sides must keep this
            ' ArrayList-of-ListViewItem shape.
            Dim serializer2 As New Binary.BinaryFormatter
            Dim stream4 As New FileStream(Application.StartupPath & "\ULQueue.dat", FileMode.Create)
            serializer2.Serialize(stream4, New ArrayList(不閃的listview1.Items))
            stream4.Close()

            不閃的listview3.ListViewItemSorter = Nothing
            Dim serializer5 As New Binary.BinaryFormatter
            Dim stream3 As New FileStream(Application.StartupPath & "\DoneQueue.dat", FileMode.Create)
            serializer5.Serialize(stream3, New ArrayList(不閃的listview3.Items))
            stream3.Close()

            ' The proxy list belongs to Form3's ListView2 and is saved the same way, to its own
            ' file.
            Dim serializer4 As New Binary.BinaryFormatter
            Dim stream6 As New FileStream(Application.StartupPath & "\Proxy.dat", FileMode.Create)
            serializer4.Serialize(stream6, New ArrayList(Form3.ListView2.Items))
            stream6.Close()

            ' Numeric settings are passed to WriteINI's string parameter by implicit conversion.
            ' They hold the values clamped at load, unless changed since.
            Dim strFile As String = Application.StartupPath & "\Welretro.ini"
            WriteINI("Connect", "max_up_count", m_max_up_count, strFile)
            WriteINI("Connect", "max_Retry", m_max_Retry, strFile)
            WriteINI("Connect", "max_timeout", m_max_timeout, strFile)
            WriteINI("Connect", "retry_time", m_retry_time, strFile)
            WriteINI("Connect", "auto_re_up_time", auto_re_up_time, strFile)
            WriteINI("General", "default_upl", default_upl, strFile)
            WriteINI("Window", "Main_Width", Size.Width, strFile)
            WriteINI("Window", "Main_Height", Size.Height, strFile)
            Dim tempwidth, tempwidth2 As String
            tempwidth = ""
            tempwidth2 = ""
            ' Each width is followed by a comma, so widths 100 and 80 give "100,80,". All 15
            ' columns of both lists are saved.
            For i As Integer = 0 To 14
                tempwidth = tempwidth & 不閃的listview1.Columns(i).Width & ","
                tempwidth2 = tempwidth2 & 不閃的listview3.Columns(i).Width & ","
            Next
            WriteINI("Window", "up_colwidth", tempwidth, strFile)
            WriteINI("Window", "data_colwidth", tempwidth2, strFile)
            ' The tray icon is hidden before being disposed, so it does not remain in the
            ' notification area after exit.
            NotifyIcon1.Visible = False
            NotifyIcon1.Dispose()
        Catch x As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Order matters. Threads are created, lists and settings are restored, limits are clamped and
    ''' flags reset, and the timers start only at the end.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Ten thread objects are created at indexes 0 to 9, each bound to up2 of its own up_ built
        ' with this form. None is started here.
        For i As Integer = 0 To 9
            Dim uploader As New up_(Me)

            thread(i) = New Threading.Thread(AddressOf uploader.up2)

        Next
        '載入下載佇列
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\ULQueue.dat") Then
            不閃的listview1.ListViewItemSorter = Nothing
            Dim serializer As New Binary.BinaryFormatter
            Dim stream As New FileStream(Application.StartupPath & "\ULQueue.dat", FileMode.Open)
            不閃的listview1.Items.AddRange(serializer.Deserialize(stream).ToArray(GetType(ListViewItem)))
            stream.Close()
            ' Every restored queue item gets the fixed Tag "98754", replacing any Tag that was
            ' deserialized.
            For Each lvi As ListViewItem In 不閃的listview1.Items
                lvi.Tag = "98754"
            Next
        End If
        '載入完成列表
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\DoneQueue.dat") Then
            不閃的listview3.ListViewItemSorter = Nothing
            ' The done list is restored the same way but keeps its deserialized Tags.
            Dim serializer3 As New Binary.BinaryFormatter
            Dim stream2 As New FileStream(Application.StartupPath & "\DoneQueue.dat", FileMode.Open)
            不閃的listview3.Items.AddRange(serializer3.Deserialize(stream2).ToArray(GetType(ListViewItem)))
            stream2.Close()
        End If

        ' Proxy entries are loaded into Form3's ListView2, the same list that Form1_FormClosed
        ' saves.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Proxy.dat") Then

            Dim serializer4 As New Binary.BinaryFormatter
            Dim stream5 As New FileStream(Application.StartupPath & "\Proxy.dat", FileMode.Open)
            Form3.ListView2.Items.AddRange(serializer4.Deserialize(stream5).ToArray(GetType(ListViewItem)))
            stream5.Close()
        End If
        Dim strFile As String = Application.StartupPath & "\Welretro.ini"
        ' Val gives 0 for a missing key, which the range checks below reset to the lower bound.
        m_max_up_count = Val(GetINI("Connect", "max_up_count", "", strFile))
        m_max_Retry = Val(GetINI("Connect", "max_Retry", "", strFile))
        m_max_timeout = Val(GetINI("Connect", "max_timeout", "", strFile))
        m_retry_time = Val(GetINI("Connect", "retry_time", "", strFile))
        auto_re_up_time = Val(GetINI("Connect", "auto_re_up_time", "", strFile))
        ' default_upl is kept as a string and has no range check below.
        default_upl = GetINI("General", "default_upl", "", strFile)

        Dim tempwidth() As String = GetINI("Window", "up_colwidth", "", strFile).Split(",")
        Dim tempwidth2() As String = GetINI("Window", "data_colwidth", "", strFile).Split(",")
        ' The stored string has one more part than there are columns because of the trailing
        ' comma. Only indexes 0 to 14 are used; a missing key or part keeps the designer width.
        For i As Integer = 0 To 14
            If i < tempwidth.Length AndAlso tempwidth(i) <> "" Then 不閃的listview1.Columns(i).Width = CInt(tempwidth(i))
            If i < tempwidth2.Length AndAlso tempwidth2(i) <> "" Then 不閃的listview3.Columns(i).Width = CInt(tempwidth2(i))
        Next

        Dim myTestWidth, myTestHeight As Integer
        ' A missing key gives 0, which fails the check below and keeps the designer size. A saved
        ' 800 by 600 passes both bounds and is applied.
        myTestWidth = Val(GetINI("Window", "Main_Width", "", strFile))
        myTestHeight = Val(GetINI("Window", "Main_Height", "", strFile))
        If myTestWidth > 161 And myTestHeight > 25 Then
            Me.Size = New Size(myTestWidth, myTestHeight)
        End If

        ' An out-of-range value is reset to the lower bound, not the nearest bound. For example, a
        ' stored max_up_count of 8 becomes 1, and a retry_time of 2000 becomes 5.
        If m_max_up_count > 5 Or m_max_up_count < 1 Then m_max_up_count = 1
        If m_retry_time > 1800 Or m_retry_time < 5 Then m_retry_time = 5
        If m_max_Retry > 99 Or m_max_Retry < 1 Then m_max_Retry = 1
        If m_max_timeout > 600 Or m_max_timeout < 30 Then m_max_timeout = 30
        If auto_re_up_time > 60 Or auto_re_up_time < 10 Then auto_re_up_time = 10
        ' These flags and the send buffer value are fixed at every start, whatever the previous
        ' session held.
        auto_save_dl = True
        shutdown = False
        auto_re_up = False
        one_used = False
        m_SendBuffer = 8

        ' The status panels change only for non-empty lists. An empty list leaves the panel's
        ' existing text.
        If 不閃的listview1.Items.Count > 0 Then
            StatusBarPanel1.Text = " 佇列：" & 不閃的listview1.Items.Count
        End If
        If 不閃的listview3.Items.Count > 0 Then
            StatusBarPanel4.Text = " 完成：" & 不閃的listview3.Items.Count
        End If

        ' The tray icon reuses the form's icon and the ContextMenuStrip3 menu.
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.Text = "冏rz"
        NotifyIcon1.Visible = True
        NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip3


        ' Timers start last, after the lists and settings they may read are in place.
        Timer1.Enabled = True
        Timer3.Enabled = True
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills a buffer of 256 spaces and returns the text before the first null character the API
    ''' writes. A missing key yields an empty string because the default passed to the API is empty.
    ''' Longer values are cut to the buffer size.
    ''' </summary>
    Public Function GetINI(ByVal Section As String, ByVal AppName As String, _
      ByVal lpDefault As String, ByVal FileName As String) As String
        Dim buffer As String
        buffer = New String(" "c, 256)
        GetPrivateProfileString(Section, AppName, "", buffer, Len(buffer), FileName)
        GetINI = Strings.Left(buffer, InStr(buffer, vbNullChar) - 1)
    End Function
    Public Function WriteINI(ByVal Section As String, ByVal AppName As String, _
      ByVal lpDefault As String, ByVal FileName As String) As Long
        ' Writes lpDefault as the key's value. Returns WritePrivateProfileString's result, where
        ' nonzero means success.
        WriteINI = WritePrivateProfileString(Section, AppName, lpDefault, FileName)
    End Function

    ''' <summary>
    ''' Receives keys before child controls because Load sets KeyPreview. Handlers are called with
    ''' Nothing as EventArgs. The first matching branch wins, and F1 and F2 are checked without
    ''' modifiers.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try

            If e.KeyCode = Keys.F1 Then
                btn_addlink_Click(sender, Nothing)
            ElseIf e.KeyCode = Keys.F2 Then
                btn_paste_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.Z Then
                btn_startdownloads_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.Q Then
                pauseall_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.D Then
                btn_exit_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.X Then
                ToolStripButton1_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.B Then
                移至最下ToolStripMenuItem_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.T Then
                移至最上ToolStripMenuItem_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.S Then
                開始ToolStripMenuItem_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.P Then
                停止ToolStripMenuItem_Click(sender, Nothing)
            ElseIf e.Control = True And e.KeyCode = Keys.A Then
                ' For Ctrl+A and Delete, the target list depends on which tab page can focus. Page
                ' 0 is tested first, so it wins if both can.
                If TabControl1.TabPages.Item(0).CanFocus Then
                    全選ToolStripMenuItem_Click(sender, Nothing)
                ElseIf TabControl1.TabPages.Item(1).CanFocus Then
                    ToolStripMenuItem5_Click(sender, Nothing)
                End If
            ElseIf e.Control = True And e.KeyCode = Keys.O Then
                屬性ToolStripMenuItem_Click(sender, Nothing)
            ElseIf e.KeyCode = Keys.Delete Then
                If TabControl1.TabPages.Item(0).CanFocus Then
                    刪除ToolStripMenuItem_Click(sender, Nothing)
                ElseIf TabControl1.TabPages.Item(1).CanFocus Then
                    ToolStripMenuItem7_Click(sender, Nothing)
                End If
            End If
        Catch x As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Toggles between minimized and normal from the tray menu. Normal and maximized both minimize.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            If WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
                WindowState = FormWindowState.Minimized
            ElseIf WindowState = FormWindowState.Minimized Then
                WindowState = FormWindowState.Normal
                ' On restore, the selected tab's list scrolls back to the index saved by
                ' Form1_SizeChanged. An index beyond the current count throws and is swallowed.
                If TabControl1.SelectedIndex = 1 And 不閃的listview3.Items.Count > 0 Then
                    不閃的listview3.TopItem = 不閃的listview3.Items.Item(listview_focus)
                ElseIf TabControl1.SelectedIndex = 0 And 不閃的listview1.Items.Count > 0 Then
                    不閃的listview1.TopItem = 不閃的listview1.Items.Item(listview_focus)
                End If
            End If
        Catch x As Exception
        End Try
    End Sub
    ''' <summary>
    ''' On minimize, records the top item index of the visible tab's list for
    ''' ToolStripMenuItem3_Click and hides the taskbar button. Any other window state shows it
    ''' again.
    ''' </summary>
    Public Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            If Me.WindowState = FormWindowState.Minimized Then
                If TabControl1.SelectedIndex = 1 And 不閃的listview3.Items.Count > 0 Then
                    listview_focus = 不閃的listview3.TopItem.Index
                ElseIf TabControl1.SelectedIndex = 0 And 不閃的listview1.Items.Count > 0 Then
                    listview_focus = 不閃的listview1.TopItem.Index
                End If
                Me.ShowInTaskbar = False
            Else
                Me.ShowInTaskbar = True
            End If
        Catch x As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Close goes through Form1_FormClosing, so the confirmation applies unless close_pc is True.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            Me.Close()
        Catch x As Exception
        End Try
    End Sub
End Class
