Imports WindowsApplication1

''' <summary>
''' Checks that the 屬性 menu item edits the selected queue rows through Form4, for one row and for
''' several rows, and that a running row opens Dialog1 instead.
''' </summary>
Public Class PropertiesTests
    ''' <summary>
    ''' The Form4 handler is armed before the menu click, so edit runs inside the dialog's loop and
    ''' this call returns only after Form4 closes.
    ''' </summary>
    Private Shared Sub EditSelected(ByVal main As Form1, ByVal edit As Action(Of Form4))
        Ui.WhenShown(Ui.Forms.Form4, Sub() edit(Ui.Forms.Form4))
        main.屬性ToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub EditingOneRowChangesItsColumnsAndUncheckingTheProxyClearsIt()
        Ui.WithMain(Sub(main)
                        ' Ui.Row places the file name in column 1, account in 7, schedule in 9,
                        ' proxy in 10, description in 11 and script in 12.
                        main.不閃的listview1.Items.Add(Ui.Row("0001", "/tmp/a.bin", 3, "bob:pw", "/tmp/a.gdl", "排程@20300102030400@20300102050600", "127.0.0.1:3128"))
                        main.不閃的listview1.Items(0).Selected = True
                        Dim shown As String = ""
                        EditSelected(main, Sub(f4)
                                               ' The fields are captured before any edit, so shown
                                               ' records what Form4 loaded from the row.
                                               shown = String.Join("|", f4.fn.Text, f4._size.Text, f4.TextBox2.Text, f4.TextBox1.Text, f4.txt_desc.Text, f4.Label5.Text, f4.CheckBox1.Checked, f4.ComboBox2.Text)
                                               f4.fn.Text = "b.bin"
                                               f4.TextBox2.Text = "amy:pw2"
                                               f4.TextBox1.Text = "/tmp/b.gdl"
                                               f4.txt_desc.Text = "new desc"
                                               f4.ComboBox2.Text = "127.0.0.1:8080"
                                               f4.OK_Button.PerformClick()
                                           End Sub)
                        ' The schedule 排程@20300102030400@20300102050600 appears in Label5 as
                        ' 2030/01/02 03:04:00 ~ 2030/01/02 05:06:00, and the non-empty proxy
                        ' checks CheckBox1.
                        Assert.Equal("a.bin|1,234|bob:pw|/tmp/a.gdl|desc 0001|2030/01/02 03:04:00 ~ 2030/01/02 05:06:00|True|127.0.0.1:3128", shown)
                        Dim row = main.不閃的listview1.Items(0)
                        Assert.Equal(New String() {"b.bin", "amy:pw2", "127.0.0.1:8080", "new desc", "/tmp/b.gdl"}, _
                                     New Integer() {1, 7, 10, 11, 12}.Select(Function(i) row.SubItems(i).Text).ToArray())

                        EditSelected(main, Sub(f4)
                                               f4.CheckBox1.Checked = False
                                               f4.OK_Button.PerformClick()
                                           End Sub)
                        ' Unchecking CheckBox1 empties column 10 although ComboBox2 still holds
                        ' the last proxy, while the other columns stay as edited.
                        Assert.Equal("", row.SubItems(10).Text)
                        Assert.Equal("b.bin", row.SubItems(1).Text)

                        ' Cancel changes nothing.
                        EditSelected(main, Sub(f4)
                                               f4.fn.Text = "c.bin"
                                               f4.Cancel_Button.PerformClick()
                                           End Sub)
                        Assert.Equal("b.bin", row.SubItems(1).Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub EditingTwoRowsKeepsTheFieldsLeftAtTheirPlaceholder()
        Ui.WithMain(Sub(main)
                        main.不閃的listview1.Items.Add(Ui.Row("0001", "/tmp/a.bin", 3, "bob:pw", "/tmp/a.gdl", "", "127.0.0.1:3128"))
                        main.不閃的listview1.Items.Add(Ui.Row("0002", "/tmp/b.bin", 2, "amy:pw", "/tmp/b.gdl"))
                        main.不閃的listview1.Items(0).Selected = True
                        ' With both rows selected, fields that are left at 維持原設定值 must keep each
                        ' row's own value.
                        main.不閃的listview1.Items(1).Selected = True
                        EditSelected(main, Sub(f4)
                                               Assert.Equal("維持原設定值", f4.TextBox2.Text)
                                               f4.txt_desc.Text = "both"
                                               f4.OK_Button.PerformClick()
                                           End Sub)
                        ' Only the description is shared by both rows afterwards; the second row's
                        ' empty proxy stays empty instead of taking the first row's.
                        Assert.Equal(New String() {"a.bin|bob:pw|127.0.0.1:3128|both|/tmp/a.gdl", "b.bin|amy:pw||both|/tmp/b.gdl"}, _
                                     main.不閃的listview1.Items.Cast(Of ListViewItem).Select(Function(r) String.Join("|", New Integer() {1, 7, 10, 11, 12}.Select(Function(i) r.SubItems(i).Text))).ToArray())

                        ' On a running row 屬性 shows Dialog1 instead of Form4.
                        main.不閃的listview1.Items(1).ImageIndex = 0
                        ' Dialog1 gets its own handler, and OK closes it so the menu click can
                        ' return.
                        Dim dialog_shown As Boolean = False
                        Ui.WhenShown(Ui.Forms.Dialog1, Sub()
                                                           dialog_shown = True
                                                           Ui.Forms.Dialog1.OK_Button.PerformClick()
                                                       End Sub)
                        ' The Form4 action throws, so if Form4 opened, Ui.Run would rethrow the
                        ' failure and the test would fail.
                        EditSelected(main, Sub(f4) Throw New Exception("Form4 opened on a running row"))
                        Assert.True(dialog_shown)
                    End Sub)
    End Sub
End Class
