''' <summary>
''' Builds a preview that pairs upload files with accounts and, once confirmed, appends it as
''' numbered rows to Form1's queue and saves that whole queue to disk. The file list is copied from
''' Form6 and the account list is parsed from Form2's text. Files can be dealt out in consecutive
''' blocks, in round-robin, or by hand. Each distribution fills two views kept in step: a tree with
''' one root, one node per account and file paths beneath, and a list whose rows hold file name,
''' account and full path in columns 0 to 2. display_StatusBarPanel3 reads the tree and Button2
''' reads only the list rows.
''' </summary>
Public Class Form8
    ''' <summary>
    ''' Holds the regex matches from the last load and is read only while filling the account list.
    ''' </summary>
    Dim col As System.Text.RegularExpressions.MatchCollection

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Resets the preview to an empty root node; the other methods index Nodes.Item(0), so
            ' the root must exist before they run.
            Me.不閃的listview1.Items.Clear()
            Me.TreeView1.Nodes.Clear()
            Dim treenodeA As New TreeNode("帳號集合")
            Me.TreeView1.Nodes.Add(treenodeA)
            display_StatusBarPanel3()

            Me.ListBox4.Items.Clear()
            ' Copies Form6's file list item by item, so removals made here leave Form6's list
            ' untouched.
            Me.ListBox4.Items.AddRange(New ArrayList(Form6.ListBox4.Items).ToArray)
            StatusBarPanel1.Text = "  檔案數量：" & ListBox4.Items.Count

            Me.ListBox3.Items.Clear()
            ' [^:]+ also spans whitespace and line breaks, so a match on a later line starts with
            ' the newline, which Trim removes: "a:b", newline, "c:d" gives the entries "a:b" and
            ' "c:d".
            col = System.Text.RegularExpressions.Regex.Matches(Form2.TextBox1.Text, "([^:]+):([^\s]+)")
            ' Every match is listed, a single account too.
            If col.Count > 0 Then
                For icols As Integer = 0 To col.Count - 1
                    Me.ListBox3.Items.Add(col(icols).Groups(0).ToString.Trim)
                Next
            End If
            StatusBarPanel4.Text = " 帳號數量：" & ListBox3.Items.Count

            ' -Int(-x) rounds up: 10 files over 3 accounts gives 10/3 = 3.33 and Int(-3.33) = -4,
            ' so each account takes 4 files and the last takes 2. Any exception in these steps
            ' ends the load silently.
            NumericUpDown1.Value = -Int(-Val(Me.ListBox4.Items.Count / Me.ListBox3.Items.Count))
            ' The round-robin step starts at the account count, so each account takes every n-th
            ' file.
            NumericUpDown2.Value = Me.ListBox3.Items.Count
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Block distribution: account k takes files k*N to k*N+N-1, with N from
            ' NumericUpDown1. With 10 files, N = 4 and 3 accounts this gives 0-3, 4-7 and 8-9.
            If NumericUpDown1.Value > 0 Then
                Me.TreeView1.Nodes.Clear()
                Me.不閃的listview1.Items.Clear()
                ' Detaching the sorter keeps rows in the order they are added.
                Me.不閃的listview1.ListViewItemSorter = Nothing
                ' Every exit path below calls EndUpdate to balance this BeginUpdate, including the
                ' exception handler.
                Me.不閃的listview1.BeginUpdate()

                Dim treenodeA As New TreeNode("帳號集合")
                Me.TreeView1.Nodes.Add(treenodeA)

                Dim index_account As Integer = 0
                Dim index_files As Integer = 0
                Dim index As Integer = 0
                For Each account As String In Me.ListBox3.Items
                    ' Stops before adding a node once the block start lies past the end of the
                    ' file list.
                    If index_account * NumericUpDown1.Value > Me.ListBox4.Items.Count Then
                        Me.不閃的listview1.EndUpdate()
                        Call display_StatusBarPanel3()
                        Exit Sub
                    End If
                    Me.TreeView1.Nodes.Item(0).Nodes.Add(New TreeNode(account))

                    For index2 As Integer = 0 To Convert.ToInt32(NumericUpDown1.Value - 1)
                        index_files = Convert.ToInt32(index_account * NumericUpDown1.Value + index2)
                        ' A short last block ends the whole distribution here, for example at file
                        ' index 10 when only 10 files exist.
                        If index_files > Me.ListBox4.Items.Count - 1 Then
                            Me.不閃的listview1.EndUpdate()
                            Call display_StatusBarPanel3()
                            Exit Sub
                        End If

                        ' index_account equals this account's node position, because the tree was
                        ' just cleared and one node is added per account.
                        Me.TreeView1.Nodes.Item(0).Nodes.Item(index_account).Nodes.Add(New TreeNode(Me.ListBox4.Items(index_files)))

                        Dim listviewitem_ As ListViewItem = New ListViewItem(My.Computer.FileSystem.GetFileInfo(Me.ListBox4.Items(index_files)).Name)
                        listviewitem_.SubItems.Add(account)
                        listviewitem_.SubItems.Add(Me.ListBox4.Items(index_files))
                        Me.不閃的listview1.Items.Add(listviewitem_)

                        index = Convert.ToInt32(index_account * NumericUpDown1.Value + index2)
                    Next
                    ' When the block just filled ends on the last file, stop so no empty account
                    ' node follows: with 8 files and N = 4 the second account ends at index 7.
                    If index = Me.ListBox4.Items.Count - 1 Then
                        Me.不閃的listview1.EndUpdate()
                        Call display_StatusBarPanel3()
                        Exit Sub
                    End If
                    index_account += 1
                Next
                Me.不閃的listview1.EndUpdate()
                Call display_StatusBarPanel3()
            End If
        Catch ex As Exception
            Me.不閃的listview1.EndUpdate()
        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            ' Round-robin: the account at position p takes files p, p+S, p+2S and so on, with S
            ' from NumericUpDown2; the positive check also keeps the step from being zero. With 5
            ' files, S = 2 and 3 accounts, account 0 takes 0, 2, 4, account 1 takes 1, 3, and the
            ' third account is never reached.
            If NumericUpDown2.Value > 0 Then
                Me.TreeView1.Nodes.Clear()
                Me.不閃的listview1.Items.Clear()
                Me.不閃的listview1.BeginUpdate()

                Dim treenodeA As New TreeNode("帳號集合")
                Me.TreeView1.Nodes.Add(treenodeA)

                Dim index_account As Integer = 1
                Dim index_files As Integer = 0
                For Each account As String In Me.ListBox3.Items
                    ' Round-robin: index_files here is the account position p, which is also its
                    ' node index and its first file. index_account is one more than the entries
                    ' added, so this also stops once as many entries as files exist.
                    If index_files > Me.ListBox4.Items.Count - 1 Or index_account > Me.ListBox4.Items.Count Then
                        Me.不閃的listview1.EndUpdate()
                        ' Rows arrive grouped by account, so the preview is reordered with
                        ' ListViewItemComparer(0) before the method ends.
                        Call sort_listview()
                        Call display_StatusBarPanel3()
                        Exit Sub
                    End If
                    Me.TreeView1.Nodes.Item(0).Nodes.Add(New TreeNode(account))

                    ' If S exceeds the account count some files go unassigned: with 5 files, S = 3
                    ' and 2 accounts, the accounts take 0, 3 and 1, 4, and file 2 is left over.
                    For index2 As Integer = index_files To Me.ListBox4.Items.Count - 1 Step NumericUpDown2.Value
                        Me.TreeView1.Nodes.Item(0).Nodes.Item(index_files).Nodes.Add(New TreeNode(Me.ListBox4.Items(index2)))

                        Dim listviewitem_ As ListViewItem = New ListViewItem(My.Computer.FileSystem.GetFileInfo(Me.ListBox4.Items(index2)).Name)
                        listviewitem_.SubItems.Add(account)
                        listviewitem_.SubItems.Add(Me.ListBox4.Items(index2))
                        Me.不閃的listview1.Items.Add(listviewitem_)

                        index_account += 1
                    Next

                    index_files += 1
                Next
                Me.不閃的listview1.EndUpdate()
                Call sort_listview()
                Call display_StatusBarPanel3()
            End If
        Catch ex As Exception
            Me.不閃的listview1.EndUpdate()
            Call sort_listview()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Manual assignment needs one selected account and at least one selected file;
            ' otherwise nothing happens.
            If Me.ListBox3.SelectedIndex <> -1 And Me.ListBox4.SelectedIndex <> -1 Then
                ' If the account already has a node, the selected files go under the first node
                ' whose text matches, and the method ends there.
                For Each treenode_ As TreeNode In Me.TreeView1.Nodes.Item(0).Nodes
                    If treenode_.Text = Me.ListBox3.SelectedItem Then
                        For Each file_ As String In Me.ListBox4.SelectedItems
                            treenode_.Nodes.Add(New TreeNode(file_))
                            Me.不閃的listview1.ListViewItemSorter = Nothing
                            Dim listviewitem_ As ListViewItem = New ListViewItem(My.Computer.FileSystem.GetFileInfo(file_).Name)
                            listviewitem_.SubItems.Add(Me.ListBox3.SelectedItem)
                            listviewitem_.SubItems.Add(file_)
                            Me.不閃的listview1.Items.Add(listviewitem_)
                        Next
                        Me.ListBox4.BeginUpdate()
                        ' Each removal shifts the selection, so SelectedItems(0) is removed a
                        ' fixed number of times, counted once when the loop starts; a For Each
                        ' over SelectedItems would change beneath it.
                        For index As Integer = 0 To Me.ListBox4.SelectedItems.Count - 1
                            Me.ListBox4.Items.Remove(Me.ListBox4.SelectedItems.Item(0))
                        Next
                        Me.ListBox4.EndUpdate()
                        Me.StatusBarPanel1.Text = "  檔案數量：" & ListBox4.Items.Count
                        Call display_StatusBarPanel3()
                        Exit Sub
                    End If
                Next

                ' With no node yet for this account, a new one goes at the end, so its index is
                ' the last position.
                Me.TreeView1.Nodes.Item(0).Nodes.Add(New TreeNode(Me.ListBox3.SelectedItem))
                Dim index_item As Integer = Me.TreeView1.Nodes.Item(0).Nodes.Count - 1
                For Each file_ As String In Me.ListBox4.SelectedItems
                    Me.TreeView1.Nodes.Item(0).Nodes.Item(index_item).Nodes.Add(New TreeNode(file_))

                    Me.不閃的listview1.ListViewItemSorter = Nothing
                    Dim listviewitem_ As ListViewItem = New ListViewItem(My.Computer.FileSystem.GetFileInfo(file_).Name)
                    listviewitem_.SubItems.Add(Me.ListBox3.SelectedItem)
                    listviewitem_.SubItems.Add(file_)
                    Me.不閃的listview1.Items.Add(listviewitem_)
                Next

                Me.ListBox4.BeginUpdate()
                For index As Integer = 0 To Me.ListBox4.SelectedItems.Count - 1
                    Me.ListBox4.Items.Remove(Me.ListBox4.SelectedItems.Item(0))
                Next
                Me.ListBox4.EndUpdate()
                Me.StatusBarPanel1.Text = "  檔案數量：" & ListBox4.Items.Count
                Call display_StatusBarPanel3()
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Shows accounts/files: GetNodeCount(True) counts every descendant, and file nodes have no
    ''' children here, so the sum is the file count. With no root node the exception is swallowed
    ''' and the text stays as it was.
    ''' </summary>
    Private Sub display_StatusBarPanel3()
        Try
            Dim index As Integer = 0
            For Each treenode_ As TreeNode In Me.TreeView1.Nodes.Item(0).Nodes
                index += treenode_.GetNodeCount(True)
            Next
            Me.StatusBarPanel3.Text = " 已配置 帳/檔：" & Me.TreeView1.Nodes.Item(0).Nodes.Count & "/" & index
        Catch ex As Exception

        End Try
    End Sub

    Private Sub sort_listview()
        Try
            ' The sorter is set only for this one Sort and then cleared, so rows added later by
            ' Button1 or the block distribution stay in insertion order.
            Me.不閃的listview1.ListViewItemSorter = New ListViewItemComparer(0)
            Me.不閃的listview1.Sort()
            Me.不閃的listview1.ListViewItemSorter = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub 重新讀取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 重新讀取ToolStripMenuItem.Click
        Try
            If MsgBox("確定要重新讀取??", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Restores the full file list from Form6, including files already assigned by hand;
            ' the preview itself is left as it is.
            Me.ListBox4.Items.Clear()
            Me.ListBox4.Items.AddRange(New ArrayList(Form6.ListBox4.Items).ToArray)
            StatusBarPanel1.Text = "  檔案數量：" & ListBox4.Items.Count
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' Commits the preview; an account-less tree means nothing has been distributed yet.
            If Me.TreeView1.Nodes.Item(0).Nodes.Count < 1 Then
                MsgBox("無任何帳檔配置組合存在!!")
                Exit Sub
            End If

            ' The next queue number is one past the largest numeric value in Form1's first column,
            ' or 1 for an empty queue: with "0003" and "0007" present, new rows start at "0008".
            Dim index As Long = 0
            If Form1.不閃的listview1.Items.Count = 0 Then
                index = 1
            Else
                For Each listviewitem_ As ListViewItem In Form1.不閃的listview1.Items
                    If Val(listviewitem_.SubItems.Item(0).Text) > index Then
                        index = Val(listviewitem_.SubItems.Item(0).Text)
                    End If
                Next
                index += 1
            End If

            Dim Queue_Remark As String = Form2.TextBox2.Text
            Dim Scheduling_str As String = ""
            ' The schedule text is taken only when the box is checked and an entry is selected;
            ' otherwise it stays empty.
            If Form2.CheckBox1.Checked Then
                If Not Form2.ComboBox2.SelectedIndex = -1 Then
                    Scheduling_str = Form2.ComboBox2.SelectedItem
                End If
            End If
            ' The icon index follows Form2's radio buttons and is 4 when none is checked.
            Dim image_index As Integer = 4
            If Form2.RadioButton1.Checked Then
                image_index = 4
            ElseIf Form2.RadioButton2.Checked Then
                image_index = 3
            ElseIf Form2.RadioButton3.Checked Then
                image_index = 5
            End If
            Form1.不閃的listview1.ListViewItemSorter = Nothing
            Form1.不閃的listview1.BeginUpdate()
            For Each preview_item As ListViewItem In Me.不閃的listview1.Items
                ' Each row gets 15 columns: number, file name, size, four blanks, account, path,
                ' both schedule strings, remark, Form2.gdl_path_ and two blanks. "0000" pads to
                ' four digits, and numbers past 9999 just grow longer.
                Dim listviewitem_ As ListViewItem = New ListViewItem(Format(index, "0000"))
                listviewitem_.ImageIndex = image_index
                listviewitem_.SubItems.Add(preview_item.SubItems.Item(0).Text)
                ' The size is read from disk now. The "#" format prints nothing for a zero-length
                ' file, or for one that is no longer there (its upload then fails on its own row).
                Dim info As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(preview_item.SubItems.Item(2).Text)
                listviewitem_.SubItems.Add(Format(If(info.Exists, info.Length, 0), "###,###,###,###,###"))
                listviewitem_.SubItems.Add("")
                listviewitem_.SubItems.Add("")
                listviewitem_.SubItems.Add("")
                listviewitem_.SubItems.Add("")
                listviewitem_.SubItems.Add(preview_item.SubItems.Item(1).Text)
                listviewitem_.SubItems.Add(preview_item.SubItems.Item(2).Text)
                listviewitem_.SubItems.Add(Form2.Scheduling_str)
                listviewitem_.SubItems.Add(Scheduling_str)
                listviewitem_.SubItems.Add(Queue_Remark)
                listviewitem_.SubItems.Add(Form2.gdl_path_)
                listviewitem_.SubItems.Add("")
                listviewitem_.SubItems.Add("")
                Form1.不閃的listview1.Items.Add(listviewitem_)
                index += 1
            Next
            Form1.不閃的listview1.EndUpdate()
            Form1.不閃的listview1.ListViewItemSorter = Nothing

            Dim formate_ As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' The whole Form1 queue, not only the new rows, is written with BinaryFormatter to
            ' ULQueue.dat beside the executable; FileMode.Create replaces any earlier file.
            Dim stream_ As New System.IO.FileStream(Application.StartupPath & "\ULQueue.dat", IO.FileMode.Create)

            formate_.Serialize(stream_, New ArrayList(Form1.不閃的listview1.Items))

            stream_.Close()

            Form1.StatusBarPanel1.Text = " 佇列：" & Form1.不閃的listview1.Items.Count

            ' The flag is set only after the save; an exception before it leaves this form open,
            ' with some rows possibly already added to Form1.
            Module1.配置上傳已確認 = True
            Me.Close()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub 清空預覽ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清空預覽ToolStripMenuItem.Click
        Try
            ' Clears only the preview; files moved out of the file list by hand stay removed until
            ' a reload.
            Me.不閃的listview1.Items.Clear()
            Me.TreeView1.Nodes.Clear()
            Dim treenodeA As New TreeNode("帳號集合")
            Me.TreeView1.Nodes.Add(treenodeA)
            Call display_StatusBarPanel3()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        StatusBarPanel2.Text = " 已選取：" & ListBox4.SelectedItems.Count
    End Sub

    Private Sub ToolStripTextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.Click
        Try
            Me.ListBox4.BeginUpdate()
            ' In a multi-selection list each SelectedIndex assignment adds to the selection, so
            ' the loop ends with every file selected.
            For index As Integer = 0 To Me.ListBox4.Items.Count - 1
                Me.ListBox4.SelectedIndex = index
            Next
            Me.ListBox4.EndUpdate()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        ' Runs the same assignment as Button1, whose code does not use its arguments.
        Call Button1_Click(sender, Nothing)
    End Sub

    Private Sub 反序排列ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 反序排列ToolStripMenuItem.Click
        ' Reverses the account order, which changes which account gets which files in both
        ' distributions. An empty list gives a zero-length array and works unchanged.
        Dim array_string(ListBox3.Items.Count - 1) As String
        Me.ListBox3.Items.CopyTo(array_string, 0)
        Dim ArrayList_ As New ArrayList(array_string)
        ArrayList_.Reverse()
        ArrayList_.CopyTo(array_string)
        ArrayList_.Clear()

        Me.ListBox3.BeginUpdate()
        Me.ListBox3.Items.Clear()
        Me.ListBox3.Items.AddRange(array_string)
        Me.ListBox3.EndUpdate()
    End Sub
End Class
