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
                         body()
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

    ''' <summary>Shows the main window as the program starts it, from the files beside the exe.</summary>
    Public Function StartMain() As Form1
        Dim main As Form1 = Forms.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Closes the main window the way a user does, answering 確定要關閉程式 with Yes.</summary>
    Public Sub CloseMain()
        Dim main As Form1 = Forms.Form1
        AnswerMessageBox()
        main.Close()
        WaitFor(Function() main.IsDisposed, 10)
    End Sub
End Module
