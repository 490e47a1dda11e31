Imports System.Text.RegularExpressions
''' <summary>
''' Collects the files chosen through Form6, an upload script, an account, an optional proxy and an
''' optional schedule, and appends one row per file to Form1's queue list. Form2_Load fills in the
''' defaults and the proxy choices from Form3.ListView2, and Button1 reopens Form6 and refreshes the
''' file count. OK_Button_Click validates the input. It then either hands two or more accounts to
''' Form8 or builds the rows itself, numbering them after the highest number already queued.
''' </summary>
Public Class Form2
    ' 事件欄 (第 9 欄) 的排程 "排程@起@迄", 不排程時為 ""
    Public Scheduling_str As String = ""
    ' 上傳腳本 (第 12 欄)
    Public gdl_path_ As String = ""

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox3.Text = default_upl
        Label5.Text = "已選取 " & Form6.ListBox4.Items.Count & " 個檔案"
        ' 代理清單與 屬性 (Form4.ComboBox2) 的填法相同
        ComboBox2.Items.Clear()
        For Each m_item As ListViewItem In Form3.ListView2.Items
            ' A proxy with credentials is shown as address:port@id:pw, and this same string is
            ' later stored in the row's proxy column.
            If m_item.SubItems(1).Text <> "" Then
                ComboBox2.Items.Add(m_item.SubItems(0).Text & "@" & m_item.SubItems(1).Text)
            Else
                ComboBox2.Items.Add(m_item.SubItems(0).Text)
            End If
        Next
        If ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now.AddHours(1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form6.ShowDialog()
        Label5.Text = "已選取 " & Form6.ListBox4.Items.Count & " 個檔案"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenFileDialog1.FileName = TextBox3.Text
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then TextBox3.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Form6.ListBox4.Items.Count = 0 Then
            MsgBox("請先加入檔案!!")
            Exit Sub
        End If
        If TextBox3.Text = "" Then
            MsgBox("請選擇上傳腳本!!")
            Exit Sub
        End If
        gdl_path_ = TextBox3.Text
        Scheduling_str = ""
        If RadioButton3.Checked Then
            Scheduling_str = "排程@" & getTime2(DateTimePicker1.Value) & "@" & getTime2(DateTimePicker2.Value)
        End If
        ' 兩組以上帳密交給 Form8 配置, 它在配置確定後設定 配置上傳已確認
        Dim accounts As MatchCollection = Regex.Matches(TextBox1.Text, "([^:]+):([^\s]+)")
        If accounts.Count > 1 Then
            配置上傳已確認 = False
            Form8.ShowDialog()
            If 配置上傳已確認 Then Me.Close()
            Exit Sub
        End If
        Dim account As String = ""
        ' Groups(0) is the whole match, so a single entry such as id:pw is stored as typed. Text
        ' with no colon gives no match and an empty account.
        If accounts.Count = 1 Then account = accounts(0).Groups(0).ToString.Trim
        Dim proxy As String = ""
        ' The proxy is used only when CheckBox1 is ticked and an item is selected; otherwise the
        ' proxy column stays empty.
        If CheckBox1.Checked And ComboBox2.SelectedIndex <> -1 Then proxy = ComboBox2.SelectedItem
        ' The row image records the start choice: 4 by default, 3 for RadioButton2 and 5 for
        ' RadioButton3, the scheduled case.
        Dim image_index As Integer = 4
        If RadioButton2.Checked Then
            image_index = 3
        ElseIf RadioButton3.Checked Then
            image_index = 5
        End If
        ' 編號接在佇列最大的編號之後, 欄位與 Form8.Button2_Click 相同
        Dim index As Long = 0
        For Each listviewitem_ As ListViewItem In Form1.不閃的listview1.Items
            ' Val reads the leading digits of column 0. For queued numbers 0003 and 0012, the new
            ' rows get 0013, 0014 and so on, and an empty queue starts at 0001.
            If Val(listviewitem_.SubItems.Item(0).Text) > index Then index = Val(listviewitem_.SubItems.Item(0).Text)
        Next
        Form1.不閃的listview1.ListViewItemSorter = Nothing
        For Each file_ As String In Form6.ListBox4.Items
            index += 1
            Dim info As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(file_)
            Dim listviewitem_ As New ListViewItem(Format(index, "0000"))
            listviewitem_.ImageIndex = image_index
            ' A file that no longer exists is given size 0 rather than reading Length, which would
            ' fail.
            listviewitem_.SubItems.AddRange(New String() {info.Name, Format(If(info.Exists, info.Length, 0), "###,###,###,###,###"), "", "", "", "", _
                account, file_, Scheduling_str, proxy, TextBox2.Text, gdl_path_, "", ""})
            Form1.不閃的listview1.Items.Add(listviewitem_)
        Next
        Form1.StatusBarPanel1.Text = " 佇列：" & Form1.不閃的listview1.Items.Count
        Me.Close()
    End Sub
End Class
