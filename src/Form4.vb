''' <summary>
''' Applies the dialog's values to each Form1 list row whose index appears in Form1.form4_allrow,
''' then closes with OK; Button3 only fills TextBox1 from a file picker. Each text box writes its
''' column (1, 7, 11 or 12) only when its text differs from keep_str, so a multi-row edit leaves
''' untouched fields as they were. Column 10 takes ComboBox2's text when CheckBox1 is checked, and
''' is cleared when it is unchecked only if exactly one row is edited. For example, "3@5@" splits
''' into rows 3 and 5.
''' </summary>
Public Class Form4
    ' 多選時欄位顯示這段文字, 保留各列原本的值
    Private Const keep_str As String = "維持原設定值"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' form4_allrow 是選取列的索引 "i@j@"
        Dim rows() As String = Form1.form4_allrow.Split(New Char() {"@"c}, StringSplitOptions.RemoveEmptyEntries)
        For Each row As String In rows
            Dim m_item As ListViewItem = Form1.不閃的listview1.Items(CInt(row))
            If fn.Text <> keep_str Then m_item.SubItems(1).Text = fn.Text
            If TextBox2.Text <> keep_str Then m_item.SubItems(7).Text = TextBox2.Text
            If txt_desc.Text <> keep_str Then m_item.SubItems(11).Text = txt_desc.Text
            If TextBox1.Text <> keep_str Then m_item.SubItems(12).Text = TextBox1.Text
            ' 代理只在勾選時改; 單一列取消勾選則清除
            If CheckBox1.Checked Then
                m_item.SubItems(10).Text = ComboBox2.Text
            ElseIf rows.Length = 1 Then
                m_item.SubItems(10).Text = ""
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then TextBox1.Text = OpenFileDialog1.FileName
    End Sub
End Class
