Imports System.Collections.Concurrent
Imports System.Threading
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The forms and their default instances live on one UI thread for the whole run, as in the
''' program; each test body runs there, and waits by pumping messages.
''' </summary>
Public Module Ui
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private ui_thread As Thread
    Private dialog_failure As Exception

    Friend ReadOnly Property Forms As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Dir As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        If ui_thread Is Nothing Then
            ui_thread = New Thread(Sub()
                                       Do
                                           Dim job As Action = Nothing
                                           If jobs.TryTake(job, 10) Then job() Else Application.DoEvents()
                                       Loop
                                   End Sub)
            ui_thread.IsBackground = True
            ui_thread.SetApartmentState(ApartmentState.STA)
            ui_thread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        jobs.Add(Sub()
                     Try
                         dialog_failure = Nothing
                         body()
                         If dialog_failure IsNot Nothing Then Throw dialog_failure
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.WaitOne()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    ''' <summary>Pumps messages until the condition holds; False after the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 20) As Boolean
        Dim start As DateTime = Now
        While Not condition()
            If (Now - start).TotalSeconds > seconds Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>Answers the next message box with its first button (Yes or OK), as a user would;
    ''' the list gets the box's text.</summary>
    Public Function AnswerMessageBox() As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           Dim first As Button = f.Controls.OfType(Of Button).First()
                                           timer.Stop()
                                           seen.Add(f.Text)
                                           first.PerformClick()
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return seen
    End Function

    ''' <summary>The repository's top folder (the exe runs in tests/bin/Debug/net48).</summary>
    Public ReadOnly Property Top As String
        Get
            Return Path.GetFullPath(Path.Combine(Dir, "..", "..", "..", ".."))
        End Get
    End Property

    ''' <summary>A first start: the default Welretro.ini with the given Connect values, and no saved lists.</summary>
    Public Sub Reset(Optional ByVal max_Retry As Integer = 2, Optional ByVal max_up_count As Integer = 2)
        For Each name As String In New String() {"ULQueue.dat", "DoneQueue.dat", "Proxy.dat"}
            File.Delete(Path.Combine(Dir, name))
        Next
        File.WriteAllText(Path.Combine(Dir, "Welretro.ini"), File.ReadAllText(Path.Combine(Top, "src", "Welretro.ini")) _
            .Replace("max_Retry=3", "max_Retry=" & max_Retry).Replace("max_up_count=2", "max_up_count=" & max_up_count))
        NewProcess()
    End Sub

    ''' <summary>Drops the dialogs' default instances, as a new start of the program has none.</summary>
    Public Sub NewProcess()
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Forms.Form4 = Nothing
        Forms.Form6 = Nothing
        Forms.Form8 = Nothing
    End Sub

    ''' <summary>Runs the action once, inside the dialog's message loop, the next time it is shown.</summary>
    Public Sub WhenShown(ByVal dialog As Form, ByVal action As Action)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      RemoveHandler dialog.Shown, handler
                      dialog.BeginInvoke(New Action(Sub()
                                                        Try
                                                            action()
                                                        Catch ex As Exception
                                                            dialog_failure = ex
                                                            dialog.Close()
                                                        End Try
                                                    End Sub))
                  End Sub
        AddHandler dialog.Shown, handler
    End Sub

    ''' <summary>A queue row in the fifteen columns that Form2 and Form8 write.</summary>
    Public Function Row(ByVal number As String, ByVal file As String, ByVal image As Integer, Optional ByVal account As String = "", _
                        Optional ByVal script As String = "", Optional ByVal schedule As String = "", Optional ByVal proxy As String = "") As ListViewItem
        Return New ListViewItem(New String() {number, Path.GetFileName(file), "1,234", "", "", "", "", account, file, schedule, proxy, "desc " & number, script, "", ""}, image)
    End Function

    ''' <summary>Shows the main window as the program starts it, from the files beside the exe.</summary>
    Public Function StartMain() As Form1
        Dim main As Form1 = Forms.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Runs the body with the main window of a first start (see Reset), and closes it after.</summary>
    Public Sub WithMain(ByVal body As Action(Of Form1), Optional ByVal max_Retry As Integer = 2)
        Run(Sub()
                Reset(max_Retry)
                Dim main As Form1 = StartMain()
                Try
                    body(main)
                Finally
                    CloseMain()
                End Try
            End Sub)
    End Sub

    ''' <summary>Closes the main window the way a user does, answering 確定要關閉程式 with Yes.</summary>
    Public Sub CloseMain()
        Dim main As Form1 = Forms.Form1
        AnswerMessageBox()
        main.Close()
        WaitFor(Function() main.IsDisposed, 10)
    End Sub
End Module
