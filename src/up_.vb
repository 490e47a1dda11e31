' Holds the state and string helpers for HTTP work driven by a Form1 instance. Public fields carry
' the file details, credentials, proxy settings and a path. Private fields hold the request,
' response, streams, cookies, timing counters, async flags and regex results shared between
' methods. The helpers cut text between markers, test for substrings, turn strings into HTML
' entities or %u escapes, and produce timestamps, random numbers and random codes from a pattern.
' Two hooks adjust .NET networking: a certificate callback that accepts only error-free chains,
' and a reflection routine that turns on lenient header parsing.
Imports System.IO, System.Net, System.Net.Security, System.Text, System.Text.RegularExpressions, System.Security.Cryptography.X509Certificates, System.Reflection
Partial Public Class up_
    ''' <summary>
    ''' Set only by the constructor, so every instance is tied to the form passed to New.
    ''' </summary>
    Public form As Form1
    Public filename_ As String = ""
    Public filesize As Int64 = 0
    Public file1 As String = ""
    Public desc As String = ""
    Public use_thread As Integer
    Public only_value As String = ""
    Public id As String = "", pw As String = ""
    Public _ProxyUrl As String = ""
    Public _Port As Integer = 0
    Public _Proxy_id As String = "", _Proxy_pw As String = ""
    Public _gdl_path As String = ""
    ''' <summary>
    ''' Shared scratch collection: StrToUnicode overwrites it on each call, so its contents only
    ''' last until the next call.
    ''' </summary>
    Private col As MatchCollection
    Private col2 As MatchCollection
    Private match_col As MatchCollection
    Private match_col2 As MatchCollection
    Private m_Request As HttpWebRequest = Nothing
    Private m_response As HttpWebResponse = Nothing
    Private postStream As Stream = Nothing
    Private reader As StreamReader = Nothing
    Private requestStream As Stream = Nothing
    Private m_Stream As Stream = Nothing


    ''' <summary>
    ''' Two separate cookie stores, so cookies gathered in one never mix with the other unless
    ''' copied across.
    ''' </summary>
    Private m_cookies As New CookieContainer()
    Private fun_cookies As New CookieContainer()
    Dim list_cookies As String = ""


    ''' <summary>
    ''' Sized 600, so it holds indexes 0 to 600 (601 entries).
    ''' </summary>
    Dim gdl_run(600) As String
    Dim Procedure_seek As Integer = 1
    Dim Procedure_total_seek As Integer = 1
    Dim Procedure_seek_Now As Integer = 1
    ' ----------------------------------------------------

    Dim FindStrText_Boolean As String = ""

    ''' <summary>
    ''' Two-dimensional with bounds 10 and 10, giving an 11 by 11 grid of Object values.
    ''' </summary>
    Dim match_groups(10, 10) As Object

    Dim Matches_Boolean As String = ""

    Dim match_groups2(10, 10) As Object

    Dim Matches_Boolean2 As String = ""
    Dim user_var As New Dictionary(Of String, String) ' 使用者變數

    ' ----------------------------------------------------
    Public Sub up2()


    End Sub

    Dim up_header As New StringBuilder
    Dim post_data_ As String = "" ' 參數列(monita多載送出用)
    Dim user_header_ As String = "" ' 使用者設定的欄頭
    Dim proc_exit As Boolean = False
    Dim up_success As Boolean = False
    Dim up_success_wait As Boolean = False
    ''' <summary>
    ''' Prebuilt callbacks bound to AsyncrReadCallBack and AsyncrReadCallBack2, so they are reused
    ''' for every asynchronous read.
    ''' </summary>
    Dim myasy As New AsyncCallback(AddressOf AsyncrReadCallBack)
    Dim myasy2 As New AsyncCallback(AddressOf AsyncrReadCallBack2)
    Dim AsyncrProcess_err As Boolean = False ' 非同步錯誤
    Dim AsyncrProcess0 As Boolean
    Dim AsyncrProcess As Boolean
    Dim _Abort As Boolean = False
    Dim _Abort2 As Boolean = False
    ''' <summary>
    ''' Buffer size in bytes, found by scaling m_SendBuffer by 1024 when the instance is created.
    ''' </summary>
    Dim _Buffer As Int64 = Val(m_SendBuffer * 1024)
    Dim _SizeAcc As Int64 = 0
    Dim _SizeAcc_2 As Int64 = 0
    Dim lngRead As Int64
    Dim _Time_After As DateTime
    Dim _time_before As DateTime
    Dim _time_before_2 As DateTime
    Dim m_elapsed_time As TimeSpan
    Dim err_message As String = "" ' 錯誤時的訊息顯示欄
    Dim err_report As String = ""
    Dim false_proxy As Boolean = False
    Dim have_MaxRetry As Boolean = False
    Dim d_filesize As String = "" ' 列表傳來的檔案大小
    Dim redirect_302 As Boolean = False ' -------------------------------------------------------------------------------------- 302跳轉
    Dim redirect_url As String = "" ' 跳轉網址
    Dim MaximumAutomaticRedirections As Integer = 10
    Dim AllowUnsafeHeaderParsing As Boolean = False
    Dim SetUpRespondTime As Integer = 0
    Dim Sub_Get As Threading.Thread
    Dim StatusCode As String = ""

    ''' <summary>
    ''' The form reference is the only thing set here; every other field keeps its declared default.
    ''' </summary>
    Public Sub New(ByVal form As Form1)
        Me.form = form
    End Sub
    '---------------------------------取得時間戳
    Function getTime()
        ' Subtracting an epoch shifted by eight hours from local time gives Unix milliseconds when
        ' the local zone is UTC+8, and Int drops the fractional part before the result becomes a
        ' string.
        Dim t As Date = #1/1/1970 8:00:00 AM#
        Dim nowtime As Date = Now()
        Return Int((nowtime - t).TotalMilliseconds).ToString
    End Function
    '---------------------------------
    ' 隨機數-------------------------
    Function Random(ByVal min As Integer, ByVal max As Integer) As Integer '傳入範圍大的值和小的值
        ' Reseeds from the system timer on every call. The Double result is rounded to Integer on
        ' return, so with min 1 and max 3 a Rnd of 0.8 gives 2.6, which becomes 3; max itself can
        ' come back.
        Randomize()
        Return (max - min) * Rnd() + min
    End Function
    '---------------------------------字串擷取函數
    Function GetstrToVariable(ByVal stHTML As String, ByVal stStart As String, ByVal stEnd As String, ByVal loCount As Integer) As String
        'stHTML 網頁HTML; stStart 標記起; stEnd 標記結; loCount 匹配次數,若大於1,則會回傳第n筆值
        If loCount = 0 Then loCount = 1
        ' Returns the text between the loCount-th start/end marker pair. Markers match
        ' case-insensitively, but the slice is cut from the original stHTML, so its case is kept.
        ' Example: "<b>x</b><b>y</b>" with "<B>", "</B>", 2 finds the second start at 9 and its
        ' end at 13, giving Mid(stHTML, 12, 1) = "y".
        Dim loSE As Long, loNext As Long
        Dim loLen As Long
        Dim lo_stEnd As Long
        Dim stLine As String
        Dim ui As Integer
        loLen = Len(stStart)
        lo_stEnd = Len(stEnd)
        ' UCase keeps the length for ordinary text, so positions found in stLine index the same
        ' characters in stHTML.
        stLine = UCase(stHTML)
        GetstrToVariable = ""

        ui = 1
        loNext = 1
        Try
            Do
                loNext = InStr(loNext, stLine, stStart, CompareMethod.Text) '從1開是找起始標記
                If loNext > 0 Then
                    loSE = InStr(loNext + loLen, stLine, stEnd, CompareMethod.Text) '從起始標記往後搜尋結束標記
                    If loSE > 0 Then
                        ' Only the requested occurrence is kept. If there are fewer pairs than
                        ' loCount, the result stays empty.
                        If ui = loCount Then GetstrToVariable = Mid$(stHTML, loNext + loLen, loSE - loNext - loLen)
                        ' Searching resumes after the end marker, so pairs never overlap.
                        loNext = loSE + lo_stEnd
                        ui = ui + 1
                    Else
                        Exit Do
                    End If
                End If
            Loop While loNext > 0
        Catch ex As Exception
        End Try
    End Function
    '---------------------------------尋找字串
    Function FindStrText(ByVal stHTML As String, ByVal stStart As String) As String
        ' 目標stHTML;尋找stStart 有傳回'True' 沒有回'False'

        If stHTML = "" Or stHTML.Length < stStart.Length Then
            ' An empty or too-short source is answered without searching. The result is the string
            ' "False" or "True", not a Boolean.
            Return ("False")
        End If
        Dim stLine As String
        stLine = UCase(stHTML)
        FindStrText = "False"
        Try
            If InStr(1, stLine, stStart, CompareMethod.Text) > 0 Then FindStrText = "True"
        Catch ex As Exception
        End Try
    End Function
    ' 字串阻斷器
    Private Function Unicode2HTML(ByVal unc As String) As String
        Dim t1 As New StringBuilder
        Try
            For Each c As Char In unc.ToCharArray
                ' Each UTF-16 code unit becomes its own decimal entity, so a surrogate pair gives
                ' two entities. Example: "A" becomes "&#65;".
                t1.Append("&#" & AscW(c) & ";")
            Next
        Catch ex As Exception

        End Try
        Return t1.ToString()
    End Function
    ''' <summary>
    ''' Encodes each UTF-16 unit as "%u" plus four hex digits. Example: "A" becomes entity 65, then
    ''' hex "41", padded to "0041", giving "%u0041". Convert.ToString gives lowercase hex, so "é"
    ''' (233) gives "%u00e9".
    ''' </summary>
    Private Function StrToUnicode(ByVal unc As String) As String
        Dim encoded As String
        encoded = ""
        Dim t1 As New StringBuilder
        Try
            For Each c As Char In unc.ToCharArray
                t1.Append("&#" & AscW(c) & ";")
            Next
            ' Reparses the entities just built to get back each code as a number.
            col = Regex.Matches(t1.ToString, "&#([^;]+);")
            Dim hex As Integer
            For i As Integer = 0 To col.Count - 1
                hex = Val(col(i).Groups(1).ToString)
                Dim str As String = Convert.ToString(hex, 16)
                If str.Length = 1 Then
                    str = "000" & str
                ElseIf str.Length = 2 Then
                    str = "00" & str
                ElseIf str.Length = 3 Then
                    str = "0" & str
                End If
                encoded &= "%u" & str
            Next
        Catch ex As Exception

        End Try
        Return encoded
    End Function
    ''' <summary>
    ''' Converts between bases through Int32. Example: "ff" from 16 to 10 gives "255". Invalid
    ''' digits throw, since there is no Catch here.
    ''' </summary>
    Private Function ConvertString(ByVal value As String, ByVal fromBase As Integer, ByVal toBase As Integer) As String
        Dim intValue As Integer = Convert.ToInt32(value, fromBase)
        Return Convert.ToString(intValue, toBase)
    End Function
    ''' <summary>
    ''' Builds a code from a pattern: "A" adds a random uppercase letter, "a" a lowercase letter,
    ''' "n" a digit and "x" a character from the 60-entry mixed table. Any other character adds
    ''' nothing, so "Ann" might give "K07".
    ''' </summary>
    Private Function RndNum(ByVal VcodeNum As String) As String
        Dim arr(59) As String
        arr(0) = "0"
        arr(1) = "1"
        arr(2) = "2"
        arr(3) = "3"
        arr(4) = "4"
        arr(5) = "5"
        arr(6) = "6"
        arr(7) = "7"
        arr(8) = "8"
        arr(9) = "9"

        arr(10) = "A"
        arr(11) = "B"
        arr(12) = "C"
        arr(13) = "D"
        arr(14) = "E"
        arr(15) = "F"
        arr(16) = "G"
        arr(17) = "H"
        arr(18) = "I"
        arr(19) = "J"
        arr(20) = "K"
        arr(21) = "L"
        arr(22) = "M"
        arr(23) = "N"
        arr(24) = "O"
        arr(25) = "P"
        arr(26) = "Q"

        arr(27) = "R"
        arr(28) = "S"
        arr(29) = "T"
        arr(30) = "U"
        arr(31) = "W"
        arr(32) = "X"
        arr(33) = "Y"
        arr(34) = "Z"

        arr(35) = "a"
        arr(36) = "b"
        arr(37) = "c"
        arr(38) = "d"
        arr(39) = "e"
        arr(40) = "f"
        arr(41) = "g"
        arr(42) = "h"
        arr(43) = "i"
        arr(44) = "j"
        arr(45) = "k"
        arr(46) = "l"
        arr(47) = "m"
        arr(48) = "n"
        arr(49) = "o"
        arr(50) = "p"
        arr(51) = "q"

        arr(52) = "r"
        arr(53) = "s"
        arr(54) = "t"
        arr(55) = "u"
        arr(56) = "w"
        arr(57) = "x"
        arr(58) = "y"
        arr(59) = "z"

        Dim arr_(9) As String
        arr_(0) = "0"
        arr_(1) = "1"
        arr_(2) = "2"
        arr_(3) = "3"
        arr_(4) = "4"
        arr_(5) = "5"
        arr_(6) = "6"
        arr_(7) = "7"
        arr_(8) = "8"
        arr_(9) = "9"

        Dim arrABC(24) As String
        arrABC(0) = "A"
        arrABC(1) = "B"
        arrABC(2) = "C"
        arrABC(3) = "D"
        arrABC(4) = "E"
        arrABC(5) = "F"
        arrABC(6) = "G"
        arrABC(7) = "H"
        arrABC(8) = "I"
        arrABC(9) = "J"
        arrABC(10) = "K"
        arrABC(11) = "L"
        arrABC(12) = "M"
        arrABC(13) = "N"
        arrABC(14) = "O"
        arrABC(15) = "P"
        arrABC(16) = "Q"

        arrABC(17) = "R"
        arrABC(18) = "S"
        arrABC(19) = "T"
        arrABC(20) = "U"
        arrABC(21) = "W"
        arrABC(22) = "X"
        arrABC(23) = "Y"
        arrABC(24) = "Z"

        Dim arrABC_(24) As String
        arrABC_(0) = "a"
        arrABC_(1) = "b"
        arrABC_(2) = "c"
        arrABC_(3) = "d"
        arrABC_(4) = "e"
        arrABC_(5) = "f"
        arrABC_(6) = "g"
        arrABC_(7) = "h"
        arrABC_(8) = "i"
        arrABC_(9) = "j"
        arrABC_(10) = "k"
        arrABC_(11) = "l"
        arrABC_(12) = "m"
        arrABC_(13) = "n"
        arrABC_(14) = "o"
        arrABC_(15) = "p"
        arrABC_(16) = "q"

        arrABC_(17) = "r"
        arrABC_(18) = "s"
        arrABC_(19) = "t"
        arrABC_(20) = "u"
        arrABC_(21) = "w"
        arrABC_(22) = "x"
        arrABC_(23) = "y"
        arrABC_(24) = "z"

        Dim vCode_ As String = ""
        Try
            ' The counter is a Byte, so a pattern longer than 255 characters raises an overflow,
            ' which the Catch swallows, returning what was built so far.
            For x1 As Byte = 1 To VcodeNum.Length
                Randomize()
                If Mid(VcodeNum, x1, 1) = "A" Then
                    ' Int(25 * Rnd()) gives 0 to 24, which matches the bounds of both letter
                    ' tables. Digits use 10 and the mixed table uses 60 in the same way.
                    vCode_ &= arrABC(Int(25 * Rnd()))
                ElseIf Mid(VcodeNum, x1, 1) = "a" Then
                    vCode_ &= arrABC_(Int(25 * Rnd()))
                ElseIf Mid(VcodeNum, x1, 1) = "n" Then
                    vCode_ &= arr_(Int(10 * Rnd()))
                ElseIf Mid(VcodeNum, x1, 1) = "x" Then
                    vCode_ &= arr(Int(60 * Rnd()))
                End If
            Next
        Catch ex As Exception

        End Try
        Return vCode_
    End Function
    ''' <summary>
    ''' Accepts a server certificate only when SslPolicyErrors is None, so any chain, name or
    ''' availability problem rejects the connection.
    ''' </summary>
    Public Shared Function RemoteCertificateValidationCallback(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function
    Private Sub SetAllowUnsafeHeaderParsing()
        'Get the assembly information for the Framework 
        'http://support.microsoft.com/kb/915599/en-us

        Try

            ' For Framework 4.0 
            Dim s As New System.Net.Configuration.SettingsSection()
            ' Reaches the internal settings type through the assembly of the public
            ' SettingsSection, then reads its static non-public Section instance.
            Dim aNetAssembly As Reflection.Assembly = Reflection.Assembly.GetAssembly(s.GetType)
            Dim aSettingsType As Type = aNetAssembly.GetType("System.Net.Configuration.SettingsSectionInternal")
            Dim aUseUnsafeHeaderParsing As Object = aSettingsType.InvokeMember("Section", System.Reflection.BindingFlags.Static _
                Or System.Reflection.BindingFlags.NonPublic _
                Or System.Reflection.BindingFlags.GetProperty, Nothing, Nothing, Nothing)

            Dim aUseUnsafeHeaderParsingField As System.Reflection.FieldInfo = aSettingsType.GetField("useUnsafeHeaderParsing", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Sets the private useUnsafeHeaderParsing field to True, which lets HttpWebRequest
            ' accept responses with nonstandard headers. If any lookup fails, the Catch leaves the
            ' setting unchanged without reporting it.
            aUseUnsafeHeaderParsingField.SetValue(aUseUnsafeHeaderParsing, True)

        Catch ex As Exception
        End Try
    End Sub
End Class
''' <summary>
''' Delegate for callbacks that take a single string argument and return nothing.
''' </summary>
Friend Delegate Sub ReportDelegate(ByVal str As String)
