''' <summary>
''' Shows a timed intro screen: each Timer1 tick lowers sec from 30, and at zero, or once CheckBox1
''' is checked, the form hides and Form1 opens.
''' </summary>
Public Class Form2
    Private sec As Integer

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Gradient Algorithm"
        Timer1.Start()
        sec = 30
        If CheckBox1.Checked Then Me.Hide()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        sec -= 1
        If sec = 0 Then
            ' Stopping first ends further ticks after the hand-off to Form1.
            Timer1.Stop()
            Me.Hide()
            Form1.Show()
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Me.Hide()
            Form1.Show()
        End If
    End Sub


End Class
