''' <summary>
''' Settings and state shared by the forms and the upload threads. Form1_Load reads the numbers
''' from Welretro.ini and FormClosed writes them back; the flags are set again at every start.
''' </summary>
Module Module1
    Public m_max_up_count As Integer ' 同時上傳數 (1 to 5)
    Public m_max_Retry As Integer ' 每個檔案的執行次數 (1 to 99)
    Public m_max_timeout As Integer ' 逾時秒數 (30 to 600)
    Public m_retry_time As Integer ' 重試前等待秒數 (5 to 1800)
    Public auto_re_up_time As Integer ' 自動重新上傳的間隔分鐘 (10 to 60)
    Public default_upl As String = "" ' 預設上傳腳本
    Public auto_save_dl As Boolean
    Public shutdown As Boolean
    Public auto_re_up As Boolean
    Public one_used As Boolean
    Public shareme_used As Boolean
    Public 配置上傳已確認 As Boolean
    Public m_SendBuffer As Integer ' 傳送緩衝 KB
    ' 各上傳槽 (1 to 5) 的速度 KB/s 與使用中的腳本及帳密
    Public speed_(5) As Integer
    Public upl_idpw(5) As String

    ' 時間轉成數字字串 yyyyMMddHHmmss, 可直接比大小
    Public Function getTime2(ByVal t As Date) As String
        Return t.ToString("yyyyMMddHHmmss")
    End Function

    ' getTime2 的數字轉回可讀的日期時間
    Public Function getTime3(ByVal t As Double) As String
        Dim s As String = Format(t, "00000000000000")
        Return Date.ParseExact(s, "yyyyMMddHHmmss", Globalization.CultureInfo.InvariantCulture).ToString("yyyy/MM/dd HH:mm:ss")
    End Function
End Module
