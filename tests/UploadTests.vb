Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports WindowsApplication1

''' <summary>Uploads as the program runs them: a ready row (image 4) that BackgroundWorker3 starts on a slot.</summary>
Public Class UploadTests
    ''' <summary>
    ''' One host process is shared by all tests in the class; HostScript starts it on first use, and
    ''' it is killed when the test process exits.
    ''' </summary>
    Private Shared host As Process
    Private Shared port As Integer

    ''' <summary>
    ''' Binding to port 0 lets the OS pick a free loopback port; the listener is stopped at once so
    ''' the host process can bind that port.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    ''' <summary>The stand-in file host, with one account and the proxy account pu:pp, and filehost.gdl pointed at it by that name.</summary>
    Private Shared Function HostScript(Optional ByVal name As String = "127.0.0.1") As String
        ' The host is started only once; later calls reuse its port and only write a fresh script
        ' file.
        If host Is Nothing Then
            port = FreePort()
            ' Standard error is redirected and read asynchronously, so the host cannot stall on a
            ' full pipe.
            host = Process.Start(New ProcessStartInfo("python3", """" & Path.Combine(Ui.Top, "stubs", "filehost.py") & """ " & port & " bob:secret --proxy pu:pp") With {.UseShellExecute = False, .RedirectStandardError = True})
            host.BeginErrorReadLine()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() host.Kill()
            ' Polls TCP connects for up to 10 seconds, so no upload starts before the host is
            ' listening.
            Ui.WaitFor(Function()
                           Try
                               Using c As New TcpClient("127.0.0.1", port)
                               End Using
                               Return True
                           Catch ex As SocketException
                               Return False
                           End Try
                       End Function, 10)
        End If
        Return Script(Regex.Replace(File.ReadAllText(Path.Combine(Ui.Top, "stubs", "filehost.gdl")), "http://127\.0\.0\.1:\d+", "http://" & name & ":" & port))
    End Function

    ''' <summary>
    ''' Each call writes a new GUID-named temp file, so scripts from different rows and tests never
    ''' overwrite each other.
    ''' </summary>
    Private Shared Function Script(ByVal text As String) As String
        Dim f As String = Path.Combine(Path.GetTempPath(), "upload" & Guid.NewGuid().ToString("N") & ".gdl")
        File.WriteAllText(f, text)
        Return f
    End Function

    ''' <summary>
    ''' Seeding Random with the size makes the bytes repeatable for a given size, and the name
    ''' data&lt;size&gt;.bin, such as data300000.bin, is what the link patterns match on.
    ''' </summary>
    Private Shared Function DataFile(ByVal size As Integer) As String
        Dim f As String = Path.Combine(Path.GetTempPath(), "data" & size & ".bin")
        Dim bytes(size - 1) As Byte
        Call New Random(size).NextBytes(bytes)
        File.WriteAllBytes(f, bytes)
        Return f
    End Function

    ''' <summary>Queues a ready row and pumps until the condition on the main window holds.</summary>
    Private Shared Function Upload(ByVal main As Form1, ByVal file_ As String, ByVal account As String, ByVal script_ As String, ByVal until As Func(Of ListViewItem, Boolean), Optional ByVal proxy As String = "") As ListViewItem
        ' The row is added with image 4, so the main window's own workers start it and the test
        ' only waits.
        Dim row = Ui.Row("0001", file_, 4, account, script_, proxy:=proxy)
        main.不閃的listview1.Items.Add(row)
        ' until is polled while messages are pumped, for up to 60 seconds, because the upload
        ' reports its progress back through the UI thread.
        Assert.True(Ui.WaitFor(Function() until(row), 60), "the upload did not end")
        Return row
    End Function

    ''' <summary>
    ''' The row's Name holds the log as entries joined by 虼, and empty pieces are dropped.
    ''' </summary>
    Private Shared Function Log(ByVal row As ListViewItem) As String()
        Return row.Name.Split(New Char() {"虼"c}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub AFileUploadedWithFilehostGdlEndsWithItsLinks()
        Ui.WithMain(Sub(main)
                        Dim data = DataFile(300000)
                        ' Rows whose account or proxy cannot be read fail alone, and the next row still starts.
                        Dim no_colon = Ui.Row("0002", data, 4, "bob", HostScript())
                        Dim bad_port = Ui.Row("0003", data, 4, "", HostScript(), proxy:="127.0.0.1:port")
                        main.不閃的listview1.Items.AddRange(New ListViewItem() {no_colon, bad_port})
                        ' The good row is queued after the two broken ones, and the wait ends once
                        ' it reaches listview3.
                        Dim row = Upload(main, data, "bob:secret", HostScript(), Function(r) main.不閃的listview3.Items.Count = 1)
                        Assert.Equal(11, no_colon.ImageIndex)
                        Assert.Equal(11, bad_port.ImageIndex)
                        Assert.Contains(Log(bad_port), Function(l) l.Contains("刕") And l.Contains("無法開始上傳"))
                        ' A late report for the moved row does not land on the row now at the slot's cached index.
                        main.row_thread(1) = 0
                        main.ChangeTextBoxText("0001龘1龘3龘50%")
                        Assert.Equal("", no_colon.SubItems(3).Text)
                        Assert.Same(row, main.不閃的listview3.Items(0))
                        Assert.Equal(1, row.ImageIndex)
                        ' Column 6 holds the links joined by ^, and filehost.gdl is expected to
                        ' produce exactly two of them.
                        Dim links() As String = row.SubItems(6).Text.Split("^"c)
                        Assert.Equal(2, links.Length)
                        Assert.Matches("^http://127\.0\.0\.1:\d+/d/\w+/data300000\.bin$", links(0))
                        Assert.Equal("300,000 / 300,000", row.SubItems(2).Text)
                        Assert.Equal("100%", row.SubItems(3).Text)
                        Assert.NotEqual("", row.SubItems(14).Text)
                        Assert.Contains(Log(row), Function(l) l.Contains("众上傳完成"))
                        ' Proxy = Nothing sends the requests straight to the loopback host instead
                        ' of through a system proxy.
                        Using web As New WebClient With {.Proxy = Nothing}
                            Assert.Equal(File.ReadAllBytes(data), web.DownloadData(links(0)))
                            ' After the second link has been fetched, the first one must fail, as
                            ' the next assertion checks.
                            web.DownloadString(links(1))
                            Assert.Throws(Of WebException)(Function() web.DownloadData(links(0)))
                        End Using
                        ' The slot is free again.
                        Assert.True(Ui.WaitFor(Function() row.Tag.ToString = "98754", 5))
                        ' Releasing the slot also clears slot 1's account entry and resets its
                        ' speed.
                        Assert.Equal("", upl_idpw(1))
                        Assert.Equal(0, speed_(1))
                    End Sub)
    End Sub

    <Fact>
    Public Sub AnUploadThroughAProxyWithAnAccountEndsWithItsLinks()
        Ui.WithMain(Sub(main)
                        ' Only the proxy knows filehost.test; the file is streamed, so the account must go with the first try.
                        Dim script_ = HostScript("filehost.test")
                        ' The proxy string has the form host:port@id:pw and points at the host's
                        ' own port; the wait also ends on image 2, so a failed upload does not use
                        ' up the full 60 seconds.
                        Dim row = Upload(main, DataFile(300000), "bob:secret", script_, Function(r) main.不閃的listview3.Items.Count = 1 Or r.ImageIndex = 2, "127.0.0.1:" & port & "@pu:pp")
                        Assert.Matches("^http://filehost\.test:\d+/d/\w+/data300000\.bin\^http://filehost\.test:\d+/del/", row.SubItems(6).Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AWrongPasswordFailsEveryRunAndEndsWithImage2()
        Ui.WithMain(Sub(main)
                                               ' With max_Retry 2 passed to WithMain, the log
                                               ' should hold two failure entries, the last naming
                                               ' 登入失敗, and the row never reaches listview3.
                                               Dim row = Upload(main, DataFile(1000), "bob:wrong", HostScript(), Function(r) r.ImageIndex = 2)
                        Dim failures = Log(row).Where(Function(l) l.Contains("刕")).ToArray()
                        Assert.Equal(2, failures.Length)
                        Assert.Contains("登入失敗", failures(1))
                        Assert.Equal("", row.SubItems(6).Text)
                        Assert.Equal(0, main.不閃的listview3.Items.Count)
                    End Sub, max_Retry:=2)
    End Sub

    <Fact>
    Public Sub StoppingMidUploadFreesTheSlot()
        Ui.Run(Sub()
                   Ui.Reset()
                   ' A host that takes the connection and never reads: the upload stays mid-way.
                   Dim listener As New TcpListener(IPAddress.Loopback, 0)
                   listener.Start()
                   ' A two-line script: UPLOAD to the listener, which accepts but never reads,
                   ' then LINK 1, which is never reached.
                   Dim script_ = Script("UPLOAD http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port & "/upload|file" & vbLf & "LINK 1|never")
                   Dim main = Ui.StartMain()
                   Try
                                              ' 30,000,000 bytes keep the upload busy, and the
                                              ' wait ends once the row shows image 0.
                                              Dim row = Upload(main, DataFile(30000000), "", script_, Function(r) r.ImageIndex = 0)
                       ' With a condition that is always false, WaitFor just pumps messages for
                       ' 1.5 seconds, so the upload gets under way before it is stopped.
                       Ui.WaitFor(Function() False, 1.5)
                       row.Selected = True
                       main.停止ToolStripMenuItem.PerformClick()
                       ' Stopping must end thread(1) and release the slot within 10 seconds, leave
                       ' image 3 and log no failure entry.
                       Assert.True(Ui.WaitFor(Function() Not main.thread(1).IsAlive And row.Tag.ToString = "98754", 10))
                       Assert.Equal(3, row.ImageIndex)
                       Assert.Equal("", upl_idpw(1))
                       Assert.DoesNotContain(Log(row), Function(l) l.Contains("刕"))
                   Finally
                       Ui.CloseMain()
                       ' The listener is closed only after CloseMain, so the connection stays open
                       ' while the window shuts.
                       listener.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AnUnknownCommandEndsWithImage11()
        Ui.WithMain(Sub(main)
                                               Dim row = Upload(main, DataFile(1000), "", Script("' a comment" & vbLf & vbLf & "SET x|1" & vbLf & "GETT http://127.0.0.1:1/"), _
                                     Function(r) r.ImageIndex = 11)
                        Assert.Contains(Log(row), Function(l) l.Contains("刕第 4 行: 不明的指令 GETT"))
                        ' A missing script ends the same way.
                        main.不閃的listview1.Items.Clear()
                        Upload(main, DataFile(1000), "", "/tmp/no such script.gdl", Function(r) r.ImageIndex = 11)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ScriptRulesOfCutMatchIffindAndVariables()
        ' Runs one script against the live host that uses SET, GET, CUT, MATCH, IFFIND, LINK and
        ' EXIT, then checks the expanded links.
        Ui.Run(Sub()
                   Ui.Reset()
                   ' HostScript is called here only to start the host and set port; the script
                   ' file it returns is not used.
                   HostScript()
                   Dim main = Ui.StartMain()
                   Try
                       Dim text As String = String.Join(vbLf, New String() {
                           "SET host|http://127.0.0.1:" & port,
                           "GET %host%/?account=%id%",
                           "CUT token|1|name=""token"" value=""|""",
                           "CUT second|2|name=""|""",
                           "MATCH name=""(\w+)"" value=""(\w*)""",
                           "SET who|%M(1,1)%=%M(1,2)%",
                           "IFFIND NAME=""ACCOUNT""|found",
                           "ERROR IFFIND did not jump",
                           ":found",
                           "IFFIND no such text|wrong",
                           "LINK 1|%token%",
                           "LINK 2|%who%",
                           "LINK 3|%filename%:%desc%",
                           "LINK 4|%M(0,1)%|%second%",
                           "LINK 5|%nosuch%",
                           "EXIT",
                           "LINK 6|after exit",
                           ":wrong",
                           "ERROR IFFIND jumped wrongly"})
                       main.不閃的listview1.Items.Add(Ui.Row("0001", DataFile(1000), 4, "bob:secret", Script(text)))
                       Assert.True(Ui.WaitFor(Function() main.不閃的listview3.Items.Count = 1, 30))
                       Dim links() As String = main.不閃的listview3.Items(0).SubItems(6).Text.Split("^"c)
                       ' links(0) is the token that CUT took from the GET response, expected to be
                       ' 16 hex digits.
                       Assert.Matches("^[0-9a-f]{16}$", links(0))
                       ' %M(1,1)%=%M(1,2)% gives account=bob, %filename% and %desc% come from the
                       ' row, CUT index 2 takes the second match, %nosuch% stays as written, LINK
                       ' 6 after EXIT never runs, and the upper-case IFFIND still had to jump.
                       Assert.Equal(New String() {"account=bob", "data1000.bin:desc 0001", "token|account", "%nosuch%"}, links.Skip(1).ToArray())
                   Finally
                       Ui.CloseMain()
                   End Try
               End Sub)
    End Sub
End Class
