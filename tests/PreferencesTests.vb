Imports WindowsApplication1

''' <summary>
''' Drives the preferences dialog Form3 from the main window's btn_paste button and checks the
''' settings it writes: the module-level fields, Welretro.ini and the saved proxy list, both now and
''' after the dialogs' default instances are dropped and the main window is started again.
''' </summary>
Public Class PreferencesTests
    <Fact>
    Public Sub ChangedSettingsAndANewProxyAreThereAtTheNextStart()
        ' Ui.Reset rewrites Welretro.ini with max_Retry=2 and max_up_count=2 and deletes the saved
        ' queue and proxy files, which is why NumericUpDown1 is expected to start at 2.
        Ui.Run(Sub()
                   Ui.Reset()
                   Dim main = Ui.StartMain()
                   ' The handler has to be armed before btn_paste opens Form3, because it hooks
                   ' the Shown event and runs once inside the dialog's own message loop.
                   Ui.WhenShown(Ui.Forms.Form3, Sub()
                                                    Dim f3 = Ui.Forms.Form3
                                                    Assert.Equal(2D, f3.NumericUpDown1.Value)
                                                    f3.NumericUpDown1.Value = 3
                                                    f3.NumericUpDown2.Value = 9
                                                    f3.NumericUpDown3.Value = 120
                                                    f3.NumericUpDown4.Value = 40
                                                    f3.NumericUpDown5.Value = 20
                                                    f3.TextBox1.Text = "/tmp/default.gdl"
                                                    f3.CheckBox2.Checked = True
                                                    f3.TextBox2.Text = "127.0.0.1:3128"
                                                    f3.TextBox3.Text = "pu:pp"
                                                    ' Button4 puts the host:port from TextBox2 and the
                                                    ' credentials from TextBox3 into ListView2 before OK
                                                    ' commits; without this click the proxy checks after
                                                    ' the restart would find no entry.
                                                    f3.Button4.PerformClick()
                                                    f3.OK_Button.PerformClick()
                                                End Sub)
                   ' The click returns only after Form3 closes, since OK is pressed inside the
                   ' dialog's loop, so the fields can be asserted straight after.
                   main.btn_paste.PerformClick()
                   ' The five spin boxes map in order to m_max_up_count, m_max_Retry,
                   ' m_max_timeout, m_retry_time and auto_re_up_time.
                   Assert.Equal(New Integer() {3, 9, 120, 40, 20}, New Integer() {m_max_up_count, m_max_Retry, m_max_timeout, m_retry_time, auto_re_up_time})
                   Assert.Equal("/tmp/default.gdl", default_upl)
                   ' Checking CheckBox2 in the dialog is expected to leave one_used set.
                   Assert.True(one_used)
                   ' Cancel changes nothing, not even the proxy list.
                   Ui.WhenShown(Ui.Forms.Form3, Sub()
                                                    Dim f3 = Ui.Forms.Form3
                                                    ' The same default Form3 instance is shown again, so
                                                    ' both the spin box edit and the 8000 proxy added by
                                                    ' Button4 must be discarded by Cancel.
                                                    f3.NumericUpDown1.Value = 5
                                                    f3.TextBox2.Text = "127.0.0.1:8000"
                                                    f3.Button4.PerformClick()
                                                    f3.Cancel_Button.PerformClick()
                                                End Sub)
                   main.btn_paste.PerformClick()
                   Assert.Equal(3, m_max_up_count)
                   ' Only the 3128 entry committed with OK is left in ListView2.
                   Assert.Equal(1, Ui.Forms.Form3.ListView2.Items.Count)
                   Ui.CloseMain()
                   ' The ini is read only after CloseMain has answered the closing prompt, so
                   ' these checks need the settings to be written by then.
                   Dim ini As String = File.ReadAllText(Path.Combine(Ui.Dir, "Welretro.ini"))
                   Assert.Contains("max_up_count=3", ini)
                   Assert.Contains("max_timeout=120", ini)
                   Assert.Contains("default_upl=/tmp/default.gdl", ini)

                   ' Dropping the default dialog instances makes the next StartMain load the retry
                   ' count and the proxy list from the files written above, not from live form
                   ' state.
                   Ui.NewProcess()
                   main = Ui.StartMain()
                   ' Finally closes this second main window even if an assertion fails, so Form1
                   ' is not left open for the next test.
                   Try
                       Assert.Equal(9, m_max_Retry)
                       Dim proxies = Ui.Forms.Form3.ListView2.Items
                       Assert.Equal(1, proxies.Count)
                       Assert.Equal("127.0.0.1:3128", proxies(0).Text)
                       ' The proxy's credentials sit in the second column of ListView2, apart from
                       ' host:port in the item text.
                       Assert.Equal("pu:pp", proxies(0).SubItems(1).Text)
                       ' 新增上傳 offers it as "host:port@id:pw", as 屬性 does.
                       Dim offered As New List(Of String)
                       ' Form2 is only inspected and then cancelled, so no row is queued; TextBox3
                       ' is expected to be prefilled from default_upl.
                       Ui.WhenShown(Ui.Forms.Form2, Sub()
                                                        offered.AddRange(Ui.Forms.Form2.ComboBox2.Items.Cast(Of String))
                                                        Assert.Equal("/tmp/default.gdl", Ui.Forms.Form2.TextBox3.Text)
                                                        Ui.Forms.Form2.Cancel_Button.PerformClick()
                                                    End Sub)
                       main.btn_addlink.PerformClick()
                       ' offered is filled inside Form2's loop, so it is complete only once the
                       ' btn_addlink click has returned.
                       Assert.Equal(New String() {"127.0.0.1:3128@pu:pp"}, offered.ToArray())
                   Finally
                       Ui.CloseMain()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoRequeueTurnsFailedRowsBackToReadyAtTimer6()
        Ui.Run(Sub()
                   Ui.Reset()
                   Dim main = Ui.StartMain()
                   Try
                       Ui.WhenShown(Ui.Forms.Form3, Sub()
                                                        Ui.Forms.Form3.CheckBox1.Checked = True
                                                        Ui.Forms.Form3.NumericUpDown5.Value = 15
                                                        Ui.Forms.Form3.OK_Button.PerformClick()
                                                    End Sub)
                       main.btn_paste.PerformClick()
                       Assert.True(main.Timer6.Enabled)
                       Assert.Equal(15 * 60000, main.Timer6.Interval)
                       main.Timer6.Stop()
                       main.不閃的listview1.Items.Add(Ui.Row("0001", "/tmp/a", 2))
                       main.不閃的listview1.Items.Add(Ui.Row("0002", "/tmp/b", 11))
                       main.不閃的listview1.Items.Add(Ui.Row("0003", "/tmp/c", 3))
                       Dim tick = GetType(Form1).GetMethod("Timer6_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       tick.Invoke(main, New Object() {main.Timer6, EventArgs.Empty})
                       Assert.Equal(New Integer() {4, 4, 3}, main.不閃的listview1.Items.Cast(Of ListViewItem).Select(Function(r) r.ImageIndex).ToArray())

                       Ui.WhenShown(Ui.Forms.Form3, Sub()
                                                        Ui.Forms.Form3.CheckBox1.Checked = False
                                                        Ui.Forms.Form3.OK_Button.PerformClick()
                                                    End Sub)
                       main.btn_paste.PerformClick()
                       Assert.False(main.Timer6.Enabled)
                   Finally
                       Ui.CloseMain()
                   End Try
               End Sub)
    End Sub
End Class
