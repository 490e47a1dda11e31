Imports System.IO, System.Net, System.Text, System.Text.RegularExpressions
''' <summary>
''' Runs a row's upload script (see README, "The upload script") and reports to Form1 through
''' ChangeTextBoxText. BackgroundWorker3 fills the public fields and starts Up_Main on thread(use_thread).
''' </summary>
Partial Public Class up_
    ''' <summary>
    ''' Holds the body of the latest response, which CUT, MATCH and IFFIND read; Run_Script empties
    ''' it before each run.
    ''' </summary>
    Dim page_ As String = "" ' 最後一次回應的內容
    ''' <summary>
    ''' Slot 0 is never written; LINK n fills slot n, and Up_Main joins slots 1 through the highest
    ''' non-empty one.
    ''' </summary>
    Dim links_(11) As String ' 分享連結 1 to 11
    ''' <summary>
    ''' Each entry is the two-element name/value array from Args(rest, 2), sent as multipart parts
    ''' ahead of the file by the next UPLOAD.
    ''' </summary>
    Dim form_fields As New List(Of String()) ' FIELD 設定的欄位, 給下一個 UPLOAD

    ''' <summary>
    ''' Loads the script once and runs it up to m_max_Retry times. A run that ends with at least one
    ''' LINK reports codes 6, 14 and 1; a script error (err_report) reports 11 with no retry; any
    ''' other failure waits m_retry_time seconds and tries again, and reports 2 after the last try.
    ''' If m_max_Retry is 0 or less, the loop is skipped and 2 is reported straight away.
    ''' </summary>
    Public Sub Up_Main()
        Try
            ' When no script is found, nothing is requested, but Finally still clears the slot and
            ' sends its report.
            If _gdl_path = "" Or Not File.Exists(_gdl_path) Then
                Report_log("刕找不到腳本 (第 0 行): " & _gdl_path)
                Report("11", "圖糾片")
                Return
            End If
            Dim lines() As String = File.ReadAllLines(_gdl_path)
            ' gdl_run is 1-based, so file line i lands in gdl_run(i). Lines past the 600th are
            ' never run.
            Procedure_total_seek = Math.Min(lines.Length, 600)
            For i As Integer = 1 To Procedure_total_seek
                gdl_run(i) = lines(i - 1).Trim
            Next
            ' The callback is set on ServicePointManager, so it applies to requests from every
            ' thread in the process.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf RemoteCertificateValidationCallback
            For run As Integer = 1 To m_max_Retry
                ' This is true only on the final run. With m_max_Retry = 3, runs 1 and 2 get False
                ' and run 3 gets True.
                have_MaxRetry = run = m_max_Retry
                Dim ok As Boolean = Run_Script()
                ' A stopped row returns without any result report; only the Finally block still
                ' runs.
                If form.cancel_thread(use_thread) Then Return
                If ok Then
                    Dim last As Integer = 0
                    ' Finds the highest filled slot. With LINK 1 and LINK 3 set, last = 3 and the
                    ' join below gives "a^^c", which keeps slot positions intact.
                    For i As Integer = 1 To 11
                        If links_(i) <> "" Then last = i
                    Next
                    If last > 0 Then
                        Dim all_links As String = String.Join("^", links_, 1, last)
                        Report("6", all_links)
                        Report("14", Now.ToString)
                        Report_log("众上傳完成: " & all_links)
                        Report("1", "圖糾片")
                        Return
                    End If
                    ' A script that runs to its end without any LINK counts as an ordinary failure
                    ' and is retried.
                    err_message = "腳本結束時沒有任何 LINK"
                ElseIf err_report <> "" Then
                    ' 腳本本身的錯誤, 不重試
                    Report_log("刕" & err_report)
                    Report("11", "圖糾片")
                    Return
                End If
                Report_log("刕第 " & run & "/" & m_max_Retry & " 次失敗: " & err_message)
                If Not have_MaxRetry Then
                    Report_log("众" & m_retry_time & " 秒後重試")
                    Dim t_wait As DateTime = Now
                    ' Waits in 50 ms steps, so a stop is noticed within about 50 ms instead of
                    ' after the whole m_retry_time.
                    While (Now - t_wait).TotalSeconds < m_retry_time
                        If form.cancel_thread(use_thread) Then Return
                        Threading.Thread.Sleep(50)
                    End While
                End If
            Next
            Report("2", "圖糾片")
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other exception ends every retry at once and reports total failure.
            Report_log("刕" & ex.Message)
            Report("2", "圖糾片")
        Finally
            ' Finally runs on every exit, including a thread abort. It marks this slot idle in the
            ' shared Module1 arrays before the last report is sent.
            speed_(use_thread) = 0
            upl_idpw(use_thread) = ""
            Report("0", "線糾程")
        End Try
    End Sub

    ' 執行一次腳本; True 表示正常結束, False 表示失敗 (err_message) 或腳本錯誤 (err_report)
    Private Function Run_Script() As Boolean
        m_cookies = New CookieContainer()
        user_var.Clear()
        ' Keys are lower-case to match how Set_var stores names and how Variable looks them up.
        user_var.Add("id", id)
        user_var.Add("pw", pw)
        user_var.Add("filename", filename_)
        user_var.Add("filesize", filesize)
        user_var.Add("desc", desc)
        user_header_ = ""
        page_ = ""
        form_fields.Clear()
        ' ReDim without Preserve discards any links from a failed earlier run.
        ReDim links_(11)
        redirect_302 = True
        proc_exit = False
        err_message = ""
        err_report = ""
        Procedure_seek = 1
        ' A run ends after the last line, or earlier when EXIT sets proc_exit; GOTO and IFFIND
        ' move Procedure_seek.
        While Procedure_seek <= Procedure_total_seek And Not proc_exit
            If form.cancel_thread(use_thread) Then Return False
            Procedure_seek_Now = Procedure_seek
            ' The seek is advanced before the command runs, so a jump from Go_label replaces the
            ' next line. Procedure_seek_Now keeps the current line for error messages.
            Procedure_seek += 1
            Dim line As String = gdl_run(Procedure_seek_Now)
            ' Blank lines, ' comment lines and :label lines do nothing; labels serve only as jump
            ' targets.
            If line = "" OrElse line.StartsWith("'") OrElse line.StartsWith(":") Then Continue While
            Dim sp As Integer = line.IndexOf(" ")
            ' The command is the text before the first space, upper-cased, so "post" works too.
            ' For example "POST u|a=1" gives command "POST" and rest "u|a=1".
            Dim command As String = If(sp < 0, line, line.Substring(0, sp)).ToUpper
            Dim rest As String = If(sp < 0, "", line.Substring(sp + 1))
            ' Any False ends the run. Up_Main then tells a script error (err_report) apart from a
            ' retryable failure (err_message).
            If Not Run_Command(command, rest) Then Return False
        End While
        Return True
    End Function

    ' 依指令要的參數個數切開, 最後一個取整行剩下的部分, 再換掉 %變數%
    Private Function Args(ByVal rest As String, ByVal count As Integer) As String()
        ' count caps the pieces, so the last argument keeps any further "|". For example "v|a|b"
        ' with count 2 gives "v" and "a|b". Missing pieces are padded with Nothing, which the loop
        ' turns into "".
        Dim a() As String = rest.Split(New Char() {"|"c}, count)
        If a.Length < count Then ReDim Preserve a(count - 1)
        For i As Integer = 0 To count - 1
            ' Replaces %name% (no % or whitespace inside) through Variable; an unknown name stays
            ' in the text, percent signs included.
            a(i) = Regex.Replace(If(a(i), ""), "%([^%\s]+)%", AddressOf Variable)
        Next
        Return a
    End Function

    ''' <summary>
    ''' %M(i,j)% reads group j of match i from the last MATCH, with both indices 0 to 10; %M(0,1)%
    ''' is the first group of the first match. Out-of-range forms such as M(11,0) fall through to an
    ''' ordinary variable lookup.
    ''' </summary>
    Private Function Variable(ByVal m As Match) As String
        Dim name As String = m.Groups(1).Value
        Dim mm As Match = Regex.Match(name, "^M\((\d+),(\d+)\)$", RegexOptions.IgnoreCase)
        If mm.Success AndAlso Val(mm.Groups(1).Value) <= 10 AndAlso Val(mm.Groups(2).Value) <= 10 Then
            ' Appending "" turns a slot that MATCH never filled into an empty string.
            Return match_groups(CInt(mm.Groups(1).Value), CInt(mm.Groups(2).Value)) & ""
        End If
        ' 變數名稱都以小寫存放 (Set_var)
        Dim value As String = Nothing
        If user_var.TryGetValue(name.ToLower, value) Then Return value
        Return m.Value
    End Function

    Private Function Run_Command(ByVal command As String, ByVal rest As String) As Boolean
        Dim a() As String
        Select Case command
            Case "GET"
                a = Args(rest, 1)
                Return Request("GET", a(0), Nothing, Nothing)
            Case "POST"
                ' POST takes url|data, and the data may contain "|".
                a = Args(rest, 2)
                post_data_ = a(1)
                Return Request("POST", a(0), post_data_, Nothing)
            Case "UPLOAD"
                a = Args(rest, 2)
                ' UPLOAD takes url|field name and streams file1 as that multipart field.
                Dim ok As Boolean = Request("POST", a(0), Nothing, a(1))
                ' Fields are cleared whether or not the request succeeded, so the next UPLOAD
                ' never resends them.
                form_fields.Clear()
                Return ok
            Case "HEADER"
                a = Args(rest, 1)
                ' HEADER lines pile up and apply to every later request in this run.
                user_header_ &= a(0) & vbLf
            Case "FIELD"
                form_fields.Add(Args(rest, 2))
            Case "CUT"
                a = Args(rest, 4)
                ' The order is CUT name|number|start|end; a non-numeric number becomes 0 through
                ' Val.
                Set_var(a(0), GetstrToVariable(page_, a(2), a(3), Val(a(1))))
            Case "MATCH"
                a = Args(rest, 1)
                ' Old groups are cleared so %M(i,j)% cannot pick up a previous MATCH. At most 11
                ' matches of 11 groups are kept, matching Variable's limit of 10.
                Array.Clear(match_groups, 0, match_groups.Length)
                match_col = Regex.Matches(page_, a(0))
                Matches_Boolean = (match_col.Count > 0).ToString
                For i As Integer = 0 To Math.Min(match_col.Count, 11) - 1
                    For j As Integer = 0 To Math.Min(match_col(i).Groups.Count, 11) - 1
                        match_groups(i, j) = match_col(i).Groups(j).Value
                    Next
                Next
            Case "IFFIND"
                a = Args(rest, 2)
                FindStrText_Boolean = FindStrText(page_, a(0))
                ' Jumps only when FindStrText returns the string "True"; otherwise the next line
                ' runs.
                If FindStrText_Boolean = "True" Then Return Go_label(a(1))
            Case "GOTO"
                Return Go_label(Args(rest, 1)(0))
            Case "SET"
                a = Args(rest, 2)
                Set_var(a(0), a(1))
            Case "RND"
                a = Args(rest, 2)
                Set_var(a(0), RndNum(a(1)))
            Case "TIME"
                Set_var(Args(rest, 1)(0), getTime())
            Case "RANDOM"
                a = Args(rest, 3)
                Set_var(a(0), Random(Val(a(1)), Val(a(2))))
            Case "UNICODE"
                a = Args(rest, 2)
                Set_var(a(0), StrToUnicode(a(1)))
            Case "HTML"
                a = Args(rest, 2)
                Set_var(a(0), Unicode2HTML(a(1)))
            Case "BASE"
                a = Args(rest, 4)
                Try
                    ' A ConvertString exception becomes a retryable failure rather than a thread
                    ' crash.
                    Set_var(a(0), ConvertString(a(1), Val(a(2)), Val(a(3))))
                Catch ex As Exception
                    err_message = "BASE: " & ex.Message
                    Return False
                End Try
            Case "LINK"
                a = Args(rest, 2)
                Dim n As Integer = Val(a(0))
                ' Non-numeric text gives 0 through Val and is rejected here as a script error, so
                ' it is not retried.
                If n < 1 Or n > 11 Then
                    err_report = "第 " & Procedure_seek_Now & " 行: LINK 編號須為 1 到 11"
                    Return False
                End If
                links_(n) = a(1)
            Case "REDIRECT"
                ' Only "off", in any case, disables automatic redirects for later requests; any
                ' other value enables them.
                redirect_302 = Args(rest, 1)(0).Trim.ToLower <> "off"
            Case "UNSAFEHEADER"
                AllowUnsafeHeaderParsing = True
                SetAllowUnsafeHeaderParsing()
            Case "ERROR"
                ' ERROR makes a retryable failure with the script's own message.
                err_message = Args(rest, 1)(0)
                Return False
            Case "EXIT"
                ' EXIT ends the run as a success; Up_Main still requires at least one LINK.
                proc_exit = True
            Case Else
                ' An unknown command is a script error, so the row is not retried.
                err_report = "第 " & Procedure_seek_Now & " 行: 不明的指令 " & command
                Return False
        End Select
        Return True
    End Function

    Private Sub Set_var(ByVal name As String, ByVal value As String)
        ' Lower-casing makes SET Foo and %foo% refer to the same variable, and a repeated name
        ' overwrites the old value.
        user_var(name.ToLower) = value
    End Sub

    ''' <summary>
    ''' Searches from the top, ignoring case, for the line ":label"; the first match wins and
    ''' execution resumes after it. A missing label is a script error.
    ''' </summary>
    Private Function Go_label(ByVal label As String) As Boolean
        For i As Integer = 1 To Procedure_total_seek
            If String.Compare(gdl_run(i), ":" & label.Trim, True) = 0 Then
                Procedure_seek = i + 1
                Return True
            End If
        Next
        err_report = "第 " & Procedure_seek_Now & " 行: 找不到標籤 " & label
        Return False
    End Function

    ' 送出一個請求, 回應成為 page_; upload_field 不是 Nothing 時以 multipart 上傳檔案
    Private Function Request(ByVal method As String, ByVal url As String, ByVal data As String, ByVal upload_field As String) As Boolean
        ' Declared outside Try so that Finally can close the file on every exit path.
        Dim file_stream As FileStream = Nothing
        Try
            m_Request = CType(WebRequest.Create(url), HttpWebRequest)
            m_Request.Method = method
            m_Request.CookieContainer = m_cookies
            m_Request.AllowAutoRedirect = redirect_302
            m_Request.MaximumAutomaticRedirections = MaximumAutomaticRedirections
            ' The timeouts are in milliseconds, so 30 seconds becomes 30000.
            m_Request.ReadWriteTimeout = m_max_timeout * 1000
            m_Request.Timeout = m_max_timeout * 1000
            If _ProxyUrl <> "" Then
                Dim proxy As New WebProxy(_ProxyUrl, _Port)
                If _Proxy_id <> "" Then
                    proxy.Credentials = New NetworkCredential(_Proxy_id, _Proxy_pw)
                    ' 帳密隨請求本身送出: 串流上傳的檔案無法在 407 之後重送
                    m_Request.Headers("Proxy-Authorization") = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(_Proxy_id & ":" & _Proxy_pw))
                End If
                m_Request.Proxy = proxy
            End If
            ' Each line splits at its first colon. User-Agent, Referer, Accept and Content-Type go
            ' through properties because HttpWebRequest refuses these restricted headers in its
            ' Headers collection.
            For Each h As String In user_header_.Split(New Char() {vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim name As String = h.Split(":"c)(0).Trim
                Dim value As String = h.Substring(h.IndexOf(":") + 1).Trim
                Select Case name.ToLower
                    Case "user-agent" : m_Request.UserAgent = value
                    Case "referer" : m_Request.Referer = value
                    Case "accept" : m_Request.Accept = value
                    Case "content-type" : m_Request.ContentType = value
                    Case Else : m_Request.Headers(name) = value
                End Select
            Next
            Report_log("众" & method & " " & url)

            Dim head() As Byte = Nothing, tail() As Byte = Nothing
            If upload_field IsNot Nothing Then
                ' The boundary is the current tick count in hex.
                Dim boundary As String = "----------" & DateTime.Now.Ticks.ToString("x")
                up_header = New StringBuilder
                For Each f As String() In form_fields
                    up_header.Append("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & f(0) & """" & vbCrLf & vbCrLf & f(1) & vbCrLf)
                Next
                up_header.Append("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & upload_field & """; filename=""" & filename_ & """" & vbCrLf)
                up_header.Append("Content-Type: application/octet-stream" & vbCrLf & vbCrLf)
                head = Encoding.UTF8.GetBytes(up_header.ToString)
                tail = Encoding.UTF8.GetBytes(vbCrLf & "--" & boundary & "--" & vbCrLf)
                file_stream = New FileStream(file1, FileMode.Open, FileAccess.Read)
                m_Request.ContentType = "multipart/form-data; boundary=" & boundary
                ' The exact length must be known up front because AllowWriteStreamBuffering is
                ' off. For example, a 200-byte head, a 1,000,000-byte file and a 40-byte tail give
                ' 1,000,240.
                m_Request.ContentLength = head.Length + file_stream.Length + tail.Length
                m_Request.AllowWriteStreamBuffering = False
            ElseIf data IsNot Nothing Then
                head = Encoding.UTF8.GetBytes(data)
                ' Form encoding is only the default; a HEADER Content-Type set earlier is kept.
                If m_Request.ContentType = "" Then m_Request.ContentType = "application/x-www-form-urlencoded"
                m_Request.ContentLength = head.Length
            End If

            If head IsNot Nothing Then
                ' The flags are cleared before the Begin call so Wait_async waits for this request
                ' and not a finished earlier one.
                AsyncrProcess0 = False
                AsyncrProcess_err = False
                m_Request.BeginGetRequestStream(myasy2, m_Request)
                If Not Wait_async(AsyncrProcess0) Then Return False
                requestStream.Write(head, 0, head.Length)
                If file_stream IsNot Nothing AndAlso Not Send_file(file_stream, tail) Then Return False
                ' Closing the stream ends the body before the response is requested.
                requestStream.Close()
            End If

            AsyncrProcess = False
            AsyncrProcess_err = False
            m_Request.BeginGetResponse(myasy, m_Request)
            If Not Wait_async(AsyncrProcess) Then Return False
            Dim charset As String = m_response.CharacterSet
            Dim enc As Encoding = Encoding.UTF8
            Try
                ' An unknown charset name makes GetEncoding throw; the error is ignored and UTF-8
                ' is kept.
                If charset <> "" Then enc = Encoding.GetEncoding(charset)
            Catch ex As Exception
            End Try
            reader = New StreamReader(m_response.GetResponseStream(), enc)
            page_ = reader.ReadToEnd()
            reader.Close()
            StatusCode = CInt(m_response.StatusCode)
            Report_log("孴HTTP " & StatusCode & " " & m_response.StatusDescription)
            If Not m_response.ResponseUri.Equals(m_Request.RequestUri) Then Report_log("孴跳轉 " & m_response.ResponseUri.ToString)
            redirect_url = m_response.Headers("Location") & ""
            ' A 3xx reaches this point when automatic redirects are off, and its target is stored
            ' as %location% for the script.
            If StatusCode >= 300 And StatusCode < 400 Then
                Set_var("location", redirect_url)
                Report_log("孴跳轉目標 " & redirect_url)
            End If
            m_response.Close()
            ' Report_log ends every entry with 虼, so that character is replaced in the excerpt of
            ' the page.
            Report_log("惢" & Strings.Left(page_, 500).Replace("虼", "豩"))
            ' The body of a 4xx or 5xx response stays in page_ and is logged, but the request
            ' still fails.
            If StatusCode >= 400 Then
                err_message = "HTTP " & StatusCode & " " & url
                Return False
            End If
            Return True
        Catch ex As Exception
            ' Bad URLs, missing upload files and stream errors all become retryable failures.
            err_message = ex.Message
            Return False
        Finally
            If file_stream IsNot Nothing Then file_stream.Close()
        End Try
    End Function

    ' 以 _Buffer 大小分段送出檔案, 約每秒回報一次進度
    Private Function Send_file(ByVal file_stream As FileStream, ByVal tail() As Byte) As Boolean
        Dim buf(_Buffer - 1) As Byte
        Dim total As Int64 = file_stream.Length
        ' _SizeAcc counts bytes sent so far; _SizeAcc_2 holds its value at the last report.
        _SizeAcc = 0
        _SizeAcc_2 = 0
        _time_before = Now
        _time_before_2 = Now
        Do
            If form.cancel_thread(use_thread) Then
                ' Aborting drops the connection instead of finishing a body that would never be
                ' used.
                m_Request.Abort()
                Return False
            End If
            lngRead = file_stream.Read(buf, 0, buf.Length)
            If lngRead > 0 Then
                requestStream.Write(buf, 0, lngRead)
                _SizeAcc += lngRead
            End If
            _Time_After = Now
            m_elapsed_time = _Time_After - _time_before
            ' Reports at most about once per second, plus once when the file is finished.
            If m_elapsed_time.TotalSeconds >= 1 Or lngRead = 0 Then
                ' Speed is given in KB/s over the interval; for example, 512,000 bytes in 2 s
                ' gives 250. Math.Max prevents division by zero.
                Dim speed As Double = (_SizeAcc - _SizeAcc_2) / 1024 / Math.Max(m_elapsed_time.TotalSeconds, 0.001)
                speed_(use_thread) = speed
                Report("2", Format(_SizeAcc, "#,##0") & " / " & Format(total, "#,##0"))
                ' An empty file shows 100%. For example, 250,000 of 1,000,000 bytes gives 25%.
                Report("3", If(total = 0, 100, Int(_SizeAcc * 100 / total)) & "%")
                Report("4", Format(speed, "0.0") & " KB/s")
                ' 750,000 bytes left at 250 KB/s is 732.4 KB / 250, or about 2.93 s, which Int
                ' turns into 00:00:02.
                If speed > 0 Then Report("5", TimeSpan.FromSeconds(Int((total - _SizeAcc) / 1024 / speed)).ToString)
                _SizeAcc_2 = _SizeAcc
                _time_before = _Time_After
            End If
        Loop While lngRead > 0
        ' The closing boundary follows the file data, as the ContentLength computed in Request
        ' expects.
        requestStream.Write(tail, 0, tail.Length)
        speed_(use_thread) = 0
        Return True
    End Function

    ' 等待非同步完成; 停止時或逾時 (m_max_timeout 秒) 中止請求
    Private Function Wait_async(ByRef done As Boolean) As Boolean
        ' done is a field passed ByRef, so the loop sees the value the callback sets. The timeout
        ' covers only this wait, counted from entry, not the time spent writing the file.
        _time_before_2 = Now
        While Not done
            If form.cancel_thread(use_thread) Then
                m_Request.Abort()
                Return False
            End If
            If (Now - _time_before_2).TotalSeconds > m_max_timeout Then
                m_Request.Abort()
                err_message = "逾時 " & m_max_timeout & " 秒"
                Return False
            End If
            Threading.Thread.Sleep(20)
        End While
        ' Completion alone is not success; the callback may have flagged an error.
        Return Not AsyncrProcess_err
    End Function

    ' BeginGetResponse 的回呼; HTTP 錯誤時仍保留回應以讀出狀態
    Private Sub AsyncrReadCallBack(ByVal ar As IAsyncResult)
        Try
            ' EndGetResponse throws on 4xx and 5xx. The response inside the exception still
            ' carries the status and body, so only the absence of any response counts as an error.
            m_response = CType(CType(ar.AsyncState, HttpWebRequest).EndGetResponse(ar), HttpWebResponse)
        Catch ex As WebException
            m_response = CType(ex.Response, HttpWebResponse)
            If m_response Is Nothing Then
                err_message = ex.Message
                AsyncrProcess_err = True
            End If
        Catch ex As Exception
            err_message = ex.Message
            AsyncrProcess_err = True
        End Try
        ' The flag is set last, after the response or error is recorded, so Wait_async reads
        ' finished state.
        AsyncrProcess = True
    End Sub

    ' BeginGetRequestStream 的回呼
    Private Sub AsyncrReadCallBack2(ByVal ar As IAsyncResult)
        Try
            requestStream = CType(ar.AsyncState, HttpWebRequest).EndGetRequestStream(ar)
        Catch ex As Exception
            err_message = ex.Message
            AsyncrProcess_err = True
        End Try
        ' As in the response callback, the flag is set only after requestStream or the error is
        ' recorded.
        AsyncrProcess0 = True
    End Sub

    ' 訊息: 編號龘槽龘欄或圖龘內容, 在 UI 執行緒上交給 ChangeTextBoxText
    Private Sub Report(ByVal x As String, ByVal y As String)
        Try
            ' Invoke runs ChangeTextBoxText on the UI thread. Exceptions are swallowed so that a
            ' failed report never stops the upload.
            form.Invoke(New ReportDelegate(AddressOf form.ChangeTextBoxText), only_value & "龘" & use_thread & "龘" & x & "龘" & y)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Report_log(ByVal text As String)
        Report("0", Now & "^" & text & "虼")
    End Sub
End Class
