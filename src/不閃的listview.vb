''' <summary>
''' ListView subclass that turns on double buffering when constructed, to reduce flicker while
''' redrawing.
''' </summary>
Public Class 不閃的listview
    Inherits ListView
    Public Sub New()
        MyBase.new
        Me.DoubleBuffered = True
    End Sub
End Class
