<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub CreditsOpenMainWindow()
        Dim forms = Global.WbMax.My.MyProject.Forms
        ' Form1 is hidden first, so the checks below pass only if showing Form2 brings it up.
        forms.Form1.Hide()
        forms.Form2.Show()
        Assert.False(forms.Form1.Visible)
        Dim limit = Date.Now.AddSeconds(10)
        ' Pumps messages for up to ten seconds so Form2's events can run on this thread until
        ' Form1 appears.
        While Not forms.Form1.Visible AndAlso Date.Now < limit
            Application.DoEvents()
        End While
        Assert.True(forms.Form1.Visible)
        Assert.False(forms.Form2.Visible)

        ' "No mostrar" opens Form1 at once.
        forms.Form1.Hide()
        ' A new instance, not the default Form2, disposed when the block ends.
        Using credits As New Global.WbMax.Form2
            credits.Show()
            credits.CheckBox1.Checked = True
            Assert.True(forms.Form1.Visible)
            Assert.False(credits.Visible)
        End Using
    End Sub

End Class
