Public Class MainWindowTests
    <Fact>
    Public Sub Probe()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Dim seen = Ui.AnswerMessageBox()
                   main.Close()
                   Ui.WaitFor(Function() main.IsDisposed, 5)
                   Console.WriteLine("disposed " & main.IsDisposed & " seen " & String.Join(",", seen) & " files " & String.Join(",", Directory.GetFiles(Ui.Dir, "*.dat")))
               End Sub)
    End Sub
End Class
