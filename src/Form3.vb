Imports System.Text.RegularExpressions
''' <summary>
''' Edits the connection limits, the default upload script, the option flags and the proxy list that
''' Form2 offers and Form1 saves to Proxy.dat. Form3_Load copies the shared settings into the
''' controls and clones each proxy row. OK_Button_Click writes the controls back and reconfigures
''' Form1.Timer6. Proxy additions and removals act on ListView2 at once, and Form3_FormClosing puts
''' the cloned rows back unless the dialog closed with OK.
''' </summary>
Public Class Form3
    ' 開啟時的代理清單, 取消時還原
    Private proxy_backup As New ArrayList

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NumericUpDown1.Value = m_max_up_count
        NumericUpDown2.Value = m_max_Retry
        NumericUpDown3.Value = m_max_timeout
        NumericUpDown4.Value = m_retry_time
        NumericUpDown5.Value = auto_re_up_time
        TextBox1.Text = default_upl
        CheckBox1.Checked = auto_re_up
        CheckBox2.Checked = one_used
        CheckBox3.Checked = shutdown
        CheckBox4.Checked = auto_save_dl
        proxy_backup.Clear()
        For Each m_item As ListViewItem In ListView2.Items
            ' Clones are kept instead of references, so later changes to the live rows cannot
            ' reach the backup.
            proxy_backup.Add(m_item.Clone)
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        m_max_up_count = NumericUpDown1.Value
        m_max_Retry = NumericUpDown2.Value
        m_max_timeout = NumericUpDown3.Value
        m_retry_time = NumericUpDown4.Value
        auto_re_up_time = NumericUpDown5.Value
        default_upl = TextBox1.Text
        auto_re_up = CheckBox1.Checked
        one_used = CheckBox2.Checked
        shutdown = CheckBox3.Checked
        auto_save_dl = CheckBox4.Checked
        ' 自動重新上傳: 每 auto_re_up_time 分鐘由 Timer6 把失敗的檔案放回佇列
        Form1.Timer6.Interval = auto_re_up_time * 60000
        Form1.Timer6.Enabled = auto_re_up
        ' Setting OK here is what tells Form3_FormClosing to keep the edited proxy list.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close without OK restores the list captured at load, undoing every add and remove
        ' made since.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            ListView2.Items.Clear()
            ListView2.Items.AddRange(proxy_backup.ToArray(GetType(ListViewItem)))
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenFileDialog1.FileName = TextBox1.Text
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then TextBox1.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' 位址:埠, 帳密可留空或為 id:pw
        If Not Regex.IsMatch(TextBox2.Text, "^[^:@\s]+:\d+$") Or Not Regex.IsMatch(TextBox3.Text, "^([^:@\s]+:[^@\s]+)?$") Then
            MsgBox("代理格式為 位址:埠, 帳密為 帳號:密碼")
            Exit Sub
        End If
        Dim m_item As New ListViewItem(TextBox2.Text)
        m_item.SubItems.Add(TextBox3.Text)
        ListView2.Items.Add(m_item)
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For Each m_item As ListViewItem In ListView2.SelectedItems
            m_item.Remove()
        Next
    End Sub
End Class
