Imports System.Text.RegularExpressions
Imports System.threading
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 不含檔名ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包括檔名ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 所有連結ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 包括檔名ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 不含檔名ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This field is not declared WithEvents, so Handles clauses cannot bind to it; attach any
    ''' event handlers with AddHandler.
    ''' </summary>
    Public test1 As 不閃的listview
    ''' <summary>
    ''' Passing -1 for both min and max asks Windows to trim the working set. The process keeps
    ''' running and pages fault back in as they are touched. A False return means the call failed,
    ''' and SetLastError lets Marshal.GetLastWin32Error report why.
    ''' </summary>
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
Public Shared Function SetProcessWorkingSetSize( _
            ByVal procHandle As IntPtr, _
            ByVal min As Integer, _
            ByVal max As Integer _
        ) As Boolean
    End Function
    ''' <summary>
    ''' This is the ANSI entry point, so text passes through the system code page, and characters
    ''' that page lacks cannot round-trip through the INI file. The caller must pre-fill
    ''' lpReturnedString with at least nSize characters (for example Space(256) with nSize 256),
    ''' because the call writes into that buffer. The return value is the number of characters
    ''' copied, not counting the terminating null. Cut the buffer to that length before use, since
    ''' the rest is padding and a null. A value that does not fit is truncated, and the return is
    ''' then nSize - 1 (255 in the example). A bare file name with no path is looked up in the
    ''' Windows directory, not the working folder.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' This is also the ANSI entry point, so it shares the code-page limits of the read call.
    ''' Passing Nothing as lpString deletes the key, and passing Nothing as lpKeyName deletes the
    ''' whole section. A zero return means the write failed. A bare file name is again resolved
    ''' against the Windows directory.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' VB names are case-insensitive, so inside this class a bare Thread in an expression binds to
    ''' this field, not to System.Threading.Thread; call the type's shared members through
    ''' Threading.Thread. The three arrays hold indexes 0 to 9; the upload slots are 1 to 5.
    ''' </summary>
    Public thread(9) As Thread
    Public cancel_thread(9) As Boolean
    Public row_thread(9) As Integer
    Public queue_up As Integer
    Public form4_allrow As String
    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time. Adding this item to another list
    ''' throws ArgumentException unless it is removed first or a Clone is added instead.
    ''' </summary>
    Public itemMoved As ListViewItem
    Public itemMoved2 As ListViewItem
    ''' <summary>
    ''' A MatchCollection runs the regex lazily as it is enumerated, and it keeps a reference to the
    ''' input string for as long as it is held.
    ''' </summary>
    Private collection As MatchCollection
    Private close_pc As Boolean
    ''' <summary>
    ''' This icon is not WithEvents either, so its click and menu handlers must be attached with
    ''' AddHandler. A NotifyIcon stays in the tray until it is hidden or disposed.
    ''' </summary>
    Public NotifyIcon1 As New NotifyIcon
    ''' <summary>
    ''' The ownership rule above also applies to these items: each one may sit in only one ListView
    ''' at a time.
    ''' </summary>
    Private item1, item2 As ListViewItem
    Private listview_focus As Integer 'mark listview focus
End Class
