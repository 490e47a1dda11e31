' This form lets the user browse folders and collect file paths into ListBox4. The tree starts
' with a 桌面 root, which stands for the desktop folder, and one root per logical drive. Each folder
' node gets a "Nothing" placeholder child, so it can expand before its folder is read;
' BeforeExpand swaps the placeholder for the real subfolders through AddFoldersFiles. AfterSelect
' turns the selected node's FullPath into a disk path and fills 不閃的listview1 with that folder's
' subfolders and files. Files reach ListBox4 from Button1 or by dropping them onto it, and Label5
' shows how many entries it holds.
Imports System.IO
Public Class Form6
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Label2.Text = ""
        ' Label5 always shows ListBox4's count, and every handler that changes ListBox4 refreshes
        ' it.
        Label5.Text = ListBox4.Items.Count
        不閃的listview1.Items.Clear()
        TreeView1.Nodes.Clear()
        ' Being added first, the desktop root is Nodes(0) and its FullPath is exactly "桌面". Tag 2
        ' marks a root and tag 1 a folder, and AfterSelect lists only nodes carrying one of these
        ' tags.
        TreeView1.Nodes.Add("桌面")
        TreeView1.Nodes(0).Tag = 2
        ' The placeholder gives the node an expand arrow without touching the disk.
        TreeView1.Nodes(0).Nodes.Add("Nothing")
        Dim dr As String
        ' Drive texts such as "C:\" are already real paths, so FullPath under a drive node can be
        ' passed straight to Directory calls.
        For Each dr In Directory.GetLogicalDrives()
            Try
                With TreeView1.Nodes.Add(dr)
                    .Nodes.Add("Nothing")
                    .Tag = 2
                End With
            Catch ex As IOException
            End Try
        Next
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        Try
            With e.Node
                If .Text = "System Volume Information" Then
                    MessageBox.Show("沒有讀取權限！", "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    .Nodes(0).Remove()
                    Exit Sub
                End If
                ' The folder is read only while the placeholder is still the first child, so
                ' expanding the same node again adds no duplicate children.
                If .Nodes(0).Text = "Nothing" Then
                    .Nodes(0).Remove()
                    AddFoldersFiles(e.Node)
                End If
            End With
        Catch ex As Exception
            ' This message also covers the exception that AddFoldersFiles rethrows for drive-based
            ' nodes.
            MessageBox.Show("裝備未準備好！", "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one child node per subfolder, each with its own placeholder; files are shown only in
    ''' the list view, never in the tree. Errors under the desktop root are silently ignored.
    ''' </summary>
    Private Sub AddFoldersFiles(ByVal node1 As TreeNode)
        ' The method handles three path cases in order: the desktop root itself, a node below it,
        ' or a node under a drive.
        If node1.FullPath = "桌面" Then
            Try
                For Each o1 As String In Directory.GetDirectories(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                    With node1.Nodes.Add(Path.GetFileName(o1))
                        .Tag = 1
                        .Nodes.Add("Nothing")
                    End With
                Next
            Catch ex As Exception
            End Try
            Exit Sub
        End If
        If node1.FullPath.Substring(0, 2) = "桌面" Then
            Try
                For Each o1 As String In Directory.GetDirectories(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & node1.FullPath.Replace("桌面\", ""))
                    With node1.Nodes.Add(Path.GetFileName(o1))
                        .Tag = 1
                        .Nodes.Add("Nothing")
                    End With
                Next
            Catch ex As Exception
            End Try
            Exit Sub
        End If
        Try
            ' FullPath joins node texts with "\", so drive "C:\" plus child "Windows" gives
            ' "C:\\Windows". Later code replaces "\\" with "\" wherever such paths are shown.
            For Each o1 As String In Directory.GetDirectories(node1.FullPath)
                With node1.Nodes.Add(Path.GetFileName(o1))
                    .Tag = 1
                    .Nodes.Add("Nothing")
                End With
            Next
        Catch ex As Exception
            ' A drive that is not ready is told by the caller's message.
            Throw
        End Try
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Nodes without tag 1 or 2 only clear the list.
        If e.Node.Tag <> 1 And e.Node.Tag <> 2 Then
            不閃的listview1.Items.Clear()
            Exit Sub
        End If
        不閃的listview1.Items.Clear()
        Try
            ' The three blocks repeat the path mapping used by AddFoldersFiles. Each block ends
            ' with Exit Sub, so the later blocks run only when the earlier cases did not match.
            If e.Node.FullPath = "桌面" Then
                Dim FullPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                不閃的listview1.ListViewItemSorter = Nothing
                不閃的listview1.BeginUpdate()
                Dim dirs() As String = Nothing
                Try
                    dirs = Directory.GetDirectories(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                Catch ex As Exception
                End Try
                If Not IsNothing(dirs) Then
                    For Each dir As String In dirs
                        Try
                            Dim item As New ListViewItem(Path.GetFileName(dir))
                            ' ImageIndex 0 is how the form tells a folder row from a file row:
                            ' Button1 skips these rows, and the double-click handler acts only on
                            ' them.
                            item.ImageIndex = 0 : item.BackColor = System.Drawing.Color.FromArgb(253, 245, 230)
                            ' The empty size column keeps the folder path at SubItems(2), the same
                            ' index that file rows use.
                            item.SubItems.Add("")
                            ' SubItems(2) holds the containing folder, which Button1 and the
                            ' double-click handler join with the item name.
                            item.SubItems.Add(FullPath.Replace("\\", "\"))
                            不閃的listview1.Items.Add(item)
                        Catch ex As IO.IOException
                        End Try
                    Next
                End If
                Dim files() As String = Nothing
                Try
                    files = Directory.GetFiles(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                Catch ex As Exception
                End Try
                If Not IsNothing(files) Then
                    For Each fi As String In files
                        Try
                            Dim items As New ListViewItem(Path.GetFileName(fi))
                            ' The size is rounded up to whole KB, because -Int(-x) is a ceiling.
                            ' For example, 1500 bytes / 1024 ≈ 1.46, and -Int(-1.46) = -(-2) = 2,
                            ' shown as "2 KB"; an empty file shows "0 KB".
                            items.SubItems.Add(Format(-Int(-My.Computer.FileSystem.GetFileInfo(fi).Length / 1024), "#,###,###,###0") & " KB")
                            items.SubItems.Add(FullPath.Replace("\\", "\"))
                            不閃的listview1.Items.Add(items)
                        Catch ex2 As IO.IOException
                            MsgBox("2: " & ex2.Message)
                        End Try
                    Next
                End If
                不閃的listview1.EndUpdate()
                Exit Sub
            End If
        Catch ex2 As IOException
        Catch ex As Exception
        End Try
        Try
            If e.Node.FullPath.Substring(0, 2) = "桌面" Then
                ' Inside AfterSelect, TreeView1.SelectedNode is the node in e.Node, so both give
                ' the same FullPath.
                Dim FullPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & TreeView1.SelectedNode.FullPath.Replace("桌面\", "")
                不閃的listview1.ListViewItemSorter = Nothing
                不閃的listview1.BeginUpdate()
                Dim dirs() As String = Nothing
                Try
                    dirs = Directory.GetDirectories(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & TreeView1.SelectedNode.FullPath.Replace("桌面\", ""))
                Catch ex As Exception
                End Try
                If Not IsNothing(dirs) Then
                    For Each dir As String In dirs
                        Try
                            Dim item As New ListViewItem(Path.GetFileName(dir))
                            item.ImageIndex = 0 : item.BackColor = System.Drawing.Color.FromArgb(253, 245, 230)
                            item.SubItems.Add("")
                            item.SubItems.Add(FullPath.Replace("\\", "\"))
                            不閃的listview1.Items.Add(item)
                        Catch ex As IO.IOException
                        End Try
                    Next
                End If
                Dim files() As String = Nothing
                Try
                    files = Directory.GetFiles(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & TreeView1.SelectedNode.FullPath.Replace("桌面\", ""))
                Catch ex As Exception
                End Try
                If Not IsNothing(files) Then
                    For Each fi As String In files
                        Try
                            Dim items As New ListViewItem(Path.GetFileName(fi))
                            items.SubItems.Add(Format(-Int(-My.Computer.FileSystem.GetFileInfo(fi).Length / 1024), "#,###,###,###0") & " KB")
                            items.SubItems.Add(FullPath.Replace("\\", "\"))
                            不閃的listview1.Items.Add(items)
                        Catch ex2 As IO.IOException
                            MsgBox("2: " & ex2.Message)
                        End Try
                    Next
                End If
                不閃的listview1.EndUpdate()
                Exit Sub
            End If
        Catch ex2 As IOException
        Catch ex As Exception
        End Try
        Try
            ' Drive-based nodes use their FullPath directly, doubled separators included.
            Dim FullPath As String = e.Node.FullPath
            不閃的listview1.ListViewItemSorter = Nothing
            不閃的listview1.BeginUpdate()
            Dim dirs() As String = Nothing
            Try
                dirs = Directory.GetDirectories(TreeView1.SelectedNode.FullPath)
            Catch ex As Exception
            End Try
            If Not IsNothing(dirs) Then
                For Each dir As String In dirs
                    Try
                        Dim item As New ListViewItem(Path.GetFileName(dir))
                        item.ImageIndex = 0 : item.BackColor = System.Drawing.Color.FromArgb(253, 245, 230)
                        item.SubItems.Add("")
                        item.SubItems.Add(FullPath.Replace("\\", "\"))
                        不閃的listview1.Items.Add(item)
                    Catch ex As IO.IOException
                    End Try
                Next
            End If
            Dim files() As String = Nothing
            Try
                files = Directory.GetFiles(TreeView1.SelectedNode.FullPath)
            Catch ex As Exception
            End Try
            If Not IsNothing(files) Then
                For Each fi As String In files
                    Try
                        Dim items As New ListViewItem(Path.GetFileName(fi))
                        items.SubItems.Add(Format(-Int(-My.Computer.FileSystem.GetFileInfo(fi).Length / 1024), "#,###,###,###0") & " KB")
                        items.SubItems.Add(FullPath.Replace("\\", "\"))
                        不閃的listview1.Items.Add(items)
                    Catch ex2 As IO.IOException
                    End Try
                Next
            End If
            不閃的listview1.EndUpdate()
        Catch ex2 As IOException
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 不閃的listview1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 不閃的listview1.SelectedIndexChanged
        ' Label2 shows how many list rows are selected.
        Label2.Text = 不閃的listview1.SelectedItems.Count
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim ss As String = ""
            For Each ls As ListViewItem In 不閃的listview1.SelectedItems
                ' Folder rows are skipped, so only files are collected. No duplicate check is
                ' made, so adding the same file twice lists it twice.
                If ls.ImageIndex = 0 Then
                Else
                    ' Joining the folder and the name gives "C:\\a.txt" for a file in a drive
                    ' root; the Replace below reduces that to "C:\a.txt".
                    ss = ls.SubItems(2).Text & "\" & ls.SubItems(0).Text
                    ListBox4.Items.Add(ss.Replace("\\", "\"))
                End If
            Next
            Label5.Text = ListBox4.Items.Count
            Label2.Text = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListBox4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox4.DragEnter
        Try
            '確認拖進來的是否為檔案\資料夾
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                '如果是檔案或資料夾則設定特效為複製
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListBox4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox4.DragDrop
        Try
            ' FileDrop returns the full paths of all dropped files and folders. They are sorted so
            ' that one drop arrives in alphabetical order, but entries already in ListBox4 keep
            ' their place.
            Dim filepath() As String = e.Data.GetData(DataFormats.FileDrop)
            Array.Sort(filepath)
            For Each s As String In filepath
                ListBox4.Items.Add(s)
            Next
            Label5.Text = ListBox4.Items.Count
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 刪除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 刪除ToolStripMenuItem.Click
        Try
            ' The loop always removes the first selected item. Each removal also shrinks
            ' SelectedItems, and the bound is fixed when the loop starts, so it runs exactly once
            ' per item that was selected.
            For i = 0 To ListBox4.SelectedItems.Count - 1
                ListBox4.Items.Remove(ListBox4.SelectedItems(0))
            Next
            Label5.Text = ListBox4.Items.Count
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 全部刪除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部刪除ToolStripMenuItem.Click
        Try
            ListBox4.Items.Clear()
            ' After clearing, the label becomes empty rather than showing 0.
            Label5.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Turning Sorted on sorts the current items once, and turning it off at once keeps that
        ' order while later additions go to the end again.
        ListBox4.Sorted = True
        ListBox4.Sorted = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub 全選ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全選ToolStripMenuItem.Click
        Try
            不閃的listview1.ListViewItemSorter = Nothing
            不閃的listview1.BeginUpdate()
            ' Selecting every row inside BeginUpdate/EndUpdate avoids a repaint for each item.
            For Each ls As ListViewItem In 不閃的listview1.Items
                ls.Selected = True
            Next
            不閃的listview1.EndUpdate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 不閃的listview1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles 不閃的listview1.MouseDoubleClick
        ' Only folder rows, marked by ImageIndex 0, move the tree.
        If 不閃的listview1.FocusedItem.ImageIndex <> 0 Then
            Exit Sub
        End If
        Try
            ' Expanding first swaps the placeholder for real child nodes, which the loop below can
            ' then match against.
            TreeView1.SelectedNode.Expand()
            Dim myvalue As String
            ' The path is rebuilt in the same form as tree FullPath by doubling ":\". For example,
            ' folder "C:\" plus name "Windows" gives "C:\\Windows". A folder path that already
            ' ends in "\" has the name appended without a further separator.
            If 不閃的listview1.FocusedItem.SubItems(2).Text.LastIndexOf("\") = 不閃的listview1.FocusedItem.SubItems(2).Text.Length - 1 Then
                myvalue = 不閃的listview1.FocusedItem.SubItems(2).Text.Replace(":\", ":\\") & 不閃的listview1.FocusedItem.SubItems(0).Text
            Else
                myvalue = 不閃的listview1.FocusedItem.SubItems(2).Text.Replace(":\", ":\\") & "\" & 不閃的listview1.FocusedItem.SubItems(0).Text
            End If
            Dim Path As String = ""
            ' Each child's path is built the same way and compared. Setting SelectedNode to the
            ' match fires AfterSelect, which lists that folder.
            For Each tn As TreeNode In TreeView1.SelectedNode.Nodes
                If tn.FullPath = "桌面" Then
                    Path = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory).Replace(":\", ":\\")
                Else
                    If tn.FullPath.Substring(0, 2) = "桌面" Then
                        ' Desktop children map to the real desktop path, with the colon separator
                        ' doubled so the comparison uses the same form.
                        Path = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory).Replace(":\", ":\\") & "\" & tn.FullPath.Replace("桌面\", "")
                    Else
                        Path = tn.FullPath
                    End If
                End If
                If Path = myvalue Then
                    TreeView1.SelectedNode = tn
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
