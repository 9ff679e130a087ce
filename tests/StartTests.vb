<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub CreditsOpenMainWindow()
        Dim forms = Global.WbMax.My.MyProject.Forms
        forms.Form2.Show()
        Assert.False(forms.Form1.Visible)
        Dim limit = Date.Now.AddSeconds(10)
        While Not forms.Form1.Visible AndAlso Date.Now < limit
            Application.DoEvents()
        End While
        Assert.True(forms.Form1.Visible)
        Assert.False(forms.Form2.Visible)
    End Sub

End Class
