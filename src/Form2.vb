''' <summary>
''' On load, places the caret at the start of TextBox1 with no text selected.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Select(0, 0)
    End Sub

End Class
