Imports WindowsApplication1

Public Class MainWindowTests
    <Fact>
    Public Sub ClosingSavesQueueAndSettingsAndTheNextStartRestoresThem()
        Ui.Run(Sub()
                   Ui.Reset()
                   Dim main = Ui.StartMain()
                   main.不閃的listview1.Items.Add(Ui.Row("0001", "/tmp/a.txt", 3, "bob:pw"))
                   main.不閃的listview1.Items.Add(Ui.Row("0002", "/tmp/b.txt", 0))
                   main.Size = New Drawing.Size(700, 500)
                   ' The saved column widths are comma-separated in column order, so 111 lands
                   ' second.
                   main.不閃的listview1.Columns(1).Width = 111
                   m_max_Retry = 7
                   Ui.CloseMain()
                   Dim ini As String = File.ReadAllText(Path.Combine(Ui.Dir, "Welretro.ini"))
                   Assert.Contains("max_Retry=7", ini)
                   Assert.Contains("Main_Width=700", ini)
                   Assert.Contains("up_colwidth=60,111,142,", ini)
                   Assert.True(File.Exists(Path.Combine(Ui.Dir, "ULQueue.dat")))

                   ' An out-of-range value is reset to the lower bound at the next start.
                   File.WriteAllText(Path.Combine(Ui.Dir, "Welretro.ini"), ini.Replace("max_up_count=2", "max_up_count=8"))
                   ' max_up_count is allowed 1 to 5, so the 8 written above must come back as 1,
                   ' as checked below.
                   Ui.NewProcess()
                   main = Ui.StartMain()
                   Try
                       Assert.Equal(2, main.不閃的listview1.Items.Count)
                       Assert.Equal("a.txt", main.不閃的listview1.Items(0).SubItems(1).Text)
                       Assert.Equal("bob:pw", main.不閃的listview1.Items(0).SubItems(7).Text)
                       Assert.Equal(3, main.不閃的listview1.Items(0).ImageIndex)
                       ' A row that was uploading (image 0) comes back stopped.
                       Assert.Equal(3, main.不閃的listview1.Items(1).ImageIndex)
                       Assert.Equal(New Drawing.Size(700, 500), main.Size)
                       Assert.Equal(111, main.不閃的listview1.Columns(1).Width)
                       Assert.Equal(7, m_max_Retry)
                       Assert.Equal(1, m_max_up_count)
                       ' The status bar counts both restored rows.
                       Assert.Equal(" 佇列：2", main.StatusBarPanel1.Text)
                   Finally
                       ' Closing here writes fresh files before the next part of the test edits
                       ' them.
                       Ui.CloseMain()
                   End Try

                   ' A start with no Welretro.ini gets the lower bounds and the designer widths.
                   File.Delete(Path.Combine(Ui.Dir, "Welretro.ini"))
                   Ui.NewProcess()
                   main = Ui.StartMain()
                   Try
                       Assert.True(main.Timer4.Enabled)
                       ' m_max_timeout falls to 30, the bottom of its 30 to 600 range, when no
                       ' file exists.
                       Assert.Equal(30, m_max_timeout)
                       Assert.Equal(130, main.不閃的listview1.Columns(1).Width)
                   Finally
                       Ui.CloseMain()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsRoundTripThroughTheIniCalls()
        Ui.Run(Sub()
                   Dim main = Ui.Forms.Form1
                   Dim folder As String = Path.Combine(Path.GetTempPath(), "initest")
                   Directory.CreateDirectory(folder)
                   ' The program passes Windows paths; the stand-in reads their backslashes as '/'.
                   Dim file_ As String = folder & "\a.ini"
                   File.Delete(Path.Combine(folder, "a.ini"))
                   ' A missing file gives back the default passed in.
                   Assert.Equal("", main.GetINI("Connect", "max_Retry", "", file_))
                   Assert.NotEqual(0L, main.WriteINI("Connect", "max_Retry", "3", file_))
                   main.WriteINI("Window", "Main_Width", "640", file_)
                   ' Rewriting a key replaces it in place, so max_Retry stays ahead of retry_time.
                   main.WriteINI("Connect", "max_Retry", "9", file_)
                   main.WriteINI("Connect", "retry_time", "30", file_)
                   Assert.Equal("9", main.GetINI("Connect", "max_Retry", "", file_))
                   ' Section and key lookups ignore case.
                   Assert.Equal("30", main.GetINI("connect", "RETRY_TIME", "", file_))
                   Assert.Equal("640", main.GetINI("Window", "Main_Width", "", file_))
                   ' Keys belong to their section, so max_Retry is not found under Window.
                   Assert.Equal("", main.GetINI("Window", "max_Retry", "", file_))
                   ' retry_time goes into its existing Connect section even though Window was
                   ' written after that section.
                   Assert.Equal(New String() {"[Connect]", "max_Retry=9", "retry_time=30", "[Window]", "Main_Width=640"}, _
                                File.ReadAllLines(Path.Combine(folder, "a.ini")))
                   ' A value longer than the 256-character buffer comes back cut to 255.
                   main.WriteINI("General", "default_upl", New String("x"c, 300), file_)
                   Assert.Equal(255, main.GetINI("General", "default_upl", "", file_).Length)
                   ' A file that cannot be written gives 0.
                   Assert.Equal(0L, main.WriteINI("General", "default_upl", "x", folder & "\missing\a.ini"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SortMenuOrdersTheQueueByItsColumn()
        Ui.Run(Sub()
                   Ui.Reset()
                   Dim main = Ui.StartMain()
                   Try
                       For Each name As String In New String() {"c.txt", "a.txt", "b.txt"}
                           ' The numbers "0001" to "0003" follow insertion order, and their zero
                           ' padding makes text order match numeric order.
                           main.不閃的listview1.Items.Add(Ui.Row("000" & main.不閃的listview1.Items.Count + 1, "/tmp/" & name, 3))
                       Next
                       main.依檔名ToolStripMenuItem2.PerformClick()
                       Assert.Equal(New String() {"a.txt", "b.txt", "c.txt"}, main.不閃的listview1.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text).ToArray())
                       main.依編號ToolStripMenuItem1.PerformClick()
                       ' Sorting by number brings back the insertion order.
                       Assert.Equal(New String() {"c.txt", "a.txt", "b.txt"}, main.不閃的listview1.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(1).Text).ToArray())
                   Finally
                       Ui.CloseMain()
                   End Try
               End Sub)
    End Sub
End Class
