''' <summary>
''' One button toggles Form1 between two timer states: pausing stops Timer1 and starts Timer2,
''' restarting does the reverse, and the button caption names the next action.
''' </summary>
Public Class Form3

#Region " Form - Variables "
    Private IsPaused As Boolean
#End Region

#Region " Form - Methods "
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If IsPaused = False Then
            Form1.Timer1.Enabled = False
            Form1.Timer2.Enabled = True
            Button1.Text = "Restart"
            IsPaused = True
        Else
            Form1.Timer1.Enabled = True
            Form1.Timer2.Enabled = False
            Button1.Text = "Pause"
            IsPaused = False
        End If
    End Sub

    ''' <summary>
    ''' Resets to the running state on each load, so the first click after opening pauses.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IsPaused = False
    End Sub

#End Region

End Class
