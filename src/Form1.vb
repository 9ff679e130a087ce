Public Class Form1

    ''' <summary>
    ''' Sets p, m, Rad and VNeg from the fields, then runs the calculation on BDInput.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        p = TextBox2.Text
        m = TextBox3.Text
        Rad = TextBox4.Text
        VNeg = If(CheckBox2.Checked, 1, 0)
        Module1.Main()
    End Sub

    ' Form2, the form the program started with, is only hidden, so closing Form1 ends the program.
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub

End Class
