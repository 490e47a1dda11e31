Imports WindowsApplication1

''' <summary>
''' Drives the Add Upload dialogs through Form1 and checks the rows they queue.
''' </summary>
Public Class AddUploadTests
    ''' <summary>
    ''' File i gets 1000 + i bytes, because New Byte(999 + i) has upper bound 999 + i. So file2.bin
    ''' is 1,002 bytes, which matches the size shown in the row. Files with the same names are
    ''' overwritten on each call.
    ''' </summary>
    Private Shared Function TempFiles(ByVal count As Integer) As String()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "addupload")
        Directory.CreateDirectory(folder)
        Return Enumerable.Range(1, count).Select(Function(i)
                                                     Dim f As String = Path.Combine(folder, "file" & i & ".bin")
                                                     File.WriteAllBytes(f, New Byte(999 + i) {})
                                                     Return f
                                                 End Function).ToArray()
    End Function

    ''' <summary>新增上傳 as a user fills it in; the list of files is what Form6 hands over.</summary>
    Private Shared Sub AddUpload(ByVal main As Form1, ByVal files() As String, ByVal accounts As String, ByVal script As String, ByVal fill As Action(Of Form2))
        ' Both handlers are registered before the click that opens the dialogs. Button1 is clicked
        ' before the text boxes are filled.
        Ui.WhenShown(Ui.Forms.Form2, Sub()
                                         Dim f2 = Ui.Forms.Form2
                                         f2.Button1.PerformClick()
                                         f2.TextBox1.Text = accounts
                                         f2.TextBox2.Text = "my files"
                                         f2.TextBox3.Text = script
                                         fill(f2)
                                     End Sub)
        Ui.WhenShown(Ui.Forms.Form6, Sub()
                                         ' Form6's handler supplies the files, and the first test
                                         ' checks that its list is empty after the handover.
                                         Ui.Forms.Form6.ListBox4.Items.AddRange(files)
                                         Ui.Forms.Form6.Button2.PerformClick()
                                     End Sub)
        main.btn_addlink.PerformClick()
    End Sub

    <Fact>
    Public Sub OneAccountQueuesARowForEachFile()
        Ui.WithMain(Sub(main)
                        Dim files = TempFiles(2)
                        AddUpload(main, files, "bob:secret" & vbCrLf, "/tmp/host.gdl", Sub(f2)
                                                                                     ' RadioButton2 queues the rows at once, with image
                                                                                     ' 3.
                                                                                     f2.RadioButton2.Checked = True
                                                                                     f2.OK_Button.PerformClick()
                                                                                 End Sub)
                        Assert.Equal(2, main.不閃的listview1.Items.Count)
                        Dim row = main.不閃的listview1.Items(1)
                        ' Row index 1 is the second file. It shows the padded number, the name,
                        ' the size with a thousands separator, the account in column 7, the full
                        ' path in 8, the description in 11 and the script in 12.
                        Assert.Equal(New String() {"0002", "file2.bin", "1,002", "", "", "", "", "bob:secret", files(1), "", "", "my files", "/tmp/host.gdl", "", ""}, _
                                     row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                        Assert.Equal(3, row.ImageIndex)
                        Assert.Equal(" 佇列：2", main.StatusBarPanel1.Text)
                        Assert.Equal(0, Ui.Forms.Form6.ListBox4.Items.Count)

                        ' Scheduled rows get image 5 and the window in column 9; numbers go on.
                        AddUpload(main, TempFiles(1), "", "/tmp/host.gdl", Sub(f2)
                                                                             ' RadioButton3 schedules the upload. Column 9 then
                                                                             ' stores both times in getTime2 form, so 2030-01-02
                                                                             ' 03:04 becomes 20300102030400.
                                                                             f2.RadioButton3.Checked = True
                                                                             f2.DateTimePicker1.Value = New Date(2030, 1, 2, 3, 4, 0)
                                                                             f2.DateTimePicker2.Value = New Date(2030, 1, 2, 5, 6, 0)
                                                                             f2.OK_Button.PerformClick()
                                                                         End Sub)
                        row = main.不閃的listview1.Items(2)
                        ' Numbering continues after the two rows already queued.
                        Assert.Equal("0003", row.Text)
                        Assert.Equal(5, row.ImageIndex)
                        Assert.Equal("", row.SubItems(7).Text)
                        Assert.Equal("排程@20300102030400@20300102050600", row.SubItems(9).Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub TwoAccountsShareTheFilesThroughForm8()
        Ui.WithMain(Sub(main)
                        Dim files = TempFiles(3)
                        Ui.WhenShown(Ui.Forms.Form8, Sub()
                                                         Dim f8 = Ui.Forms.Form8
                                                         ' ListBox3 holds the two accounts entered in
                                                         ' TextBox1.
                                                         Assert.Equal(2, f8.ListBox3.Items.Count)
                                                         ' 循序配置: two files for each account, in order.
                                                         GetType(Form8).GetMethod("LinkLabel1_LinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f8, New Object() {f8.LinkLabel1, Nothing})
                                                         ' A file that has gone before 配置確定 is still queued, with a blank size.
                                                         File.Delete(files(2))
                                                         ' The file is deleted after assignment and before
                                                         ' the confirm click.
                                                         f8.Button2.PerformClick()
                                                     End Sub)
                        AddUpload(main, files, "alice:pa" & vbCrLf & "bob:pb", "/tmp/host.gdl", Sub(f2)
                                                                                                   f2.RadioButton2.Checked = True
                                                                                                   f2.OK_Button.PerformClick()
                                                                                               End Sub)
                        Assert.True(配置上傳已確認)
                        Assert.False(Ui.Forms.Form2.Visible)
                        ' With three files, alice gets the first two and bob the last.
                        Assert.Equal(New String() {"alice:pa|" & files(0), "alice:pa|" & files(1), "bob:pb|" & files(2)}, _
                                     main.不閃的listview1.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(7).Text & "|" & r.SubItems(8).Text).ToArray())
                        Assert.True(main.不閃的listview1.Items.Cast(Of ListViewItem).All(Function(r) r.ImageIndex = 3 And r.SubItems(12).Text = "/tmp/host.gdl" And r.SubItems(11).Text = "my files"))
                        Assert.Equal("", main.不閃的listview1.Items(2).SubItems(2).Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub OkWithoutAFileOrAScriptQueuesNothing()
        Ui.WithMain(Sub(main)
                        Dim boxes As List(Of String) = Nothing, all_boxes As New List(Of String)
                        AddUpload(main, New String() {}, "bob:secret", "/tmp/host.gdl", Sub(f2)
                                                                                          ' boxes is taken before the click and read
                                                                                          ' afterwards, so it collects what the click
                                                                                          ' produced.
                                                                                          boxes = Ui.AnswerMessageBox()
                                                                                          f2.OK_Button.PerformClick()
                                                                                          ' The dialog stays open after the refused OK; Cancel
                                                                                          ' then closes it.
                                                                                          Assert.True(f2.Visible)
                                                                                          all_boxes.AddRange(boxes)
                                                                                          f2.Cancel_Button.PerformClick()
                                                                                      End Sub)
                        AddUpload(main, TempFiles(1), "bob:secret", "", Sub(f2)
                                                                           boxes = Ui.AnswerMessageBox()
                                                                           f2.OK_Button.PerformClick()
                                                                           Assert.True(f2.Visible)
                                                                           all_boxes.AddRange(boxes)
                                                                           f2.Cancel_Button.PerformClick()
                                                                       End Sub)
                        ' One message per refused OK, two in all.
                        Assert.Equal(2, all_boxes.Count)
                        Assert.Equal(0, main.不閃的listview1.Items.Count)
                    End Sub)
    End Sub
End Class
