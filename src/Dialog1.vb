''' <summary>
''' Dialog whose OK button returns DialogResult.OK to the ShowDialog caller, then closes.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
