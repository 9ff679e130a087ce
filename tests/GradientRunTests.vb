''' <summary>
''' Runs the calculation as a user would: fills Form1, presses Calcular and closes each message box.
''' </summary>
Public Class GradientRunTests
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Data As String = Path.Combine(Folder, "data.csv")
    Private ReadOnly Report As String = Path.Combine(Folder, "report.txt")

    ' Two components paying (2, 0.4) and (1, 1) on two rows with Y = 0.5: the optimum is 1/3 and 2/3,
    ' Max Wb = ½ ln(4/3) + ½ ln(0.8) = 3.2269%.
    Private Const Rows As String = "2,1,0.5" & vbLf & "0.4,1,0.5" & vbLf

    Private Function Calculate(csv As String, p As Integer, m As Integer, Optional header As Boolean = False,
                               Optional keepNegative As Boolean = False, Optional writeReport As Boolean = False,
                               Optional radius As String = "1") As List(Of String)
        CultureInfo.CurrentCulture = CultureInfo.InvariantCulture
        File.WriteAllText(Data, csv)
        Dim form = Global.WbMax.My.MyProject.Forms.Form1
        form.BDInput.Text = Data
        form.BDOutput.Text = Report
        form.TextBox1.Text = "0.001"
        form.TextBox2.Text = p
        form.TextBox3.Text = m
        form.TextBox4.Text = radius
        form.CheckBox1.Checked = header
        form.CheckBox2.Checked = keepNegative
        form.CheckBox3.Checked = writeReport
        form.Show()
        Dim shown As New List(Of String)
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                ' Mono's message box keeps its text in the field msgbox_text.
                For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
                    shown.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                Next
            End Sub
        closer.Start()
        Try
            form.Button1.PerformClick()
        Finally
            closer.Dispose()
        End Try
        Return shown
    End Function

    ' The weights in the report, in percent.
    Private Shared Function Weights(text As String) As Double()
        Dim lines = text.Split({vbLf}, StringSplitOptions.None)
        Dim start = Array.FindIndex(lines, Function(l) l.StartsWith("The Resultant Vector")) + 1
        Dim finish = Array.FindIndex(lines, Function(l) l.StartsWith("El Numero de iteraciones"))
        Return lines.Skip(start).Take(finish - start).Select(Function(l) Double.Parse(l.Substring(l.IndexOf(":") + 1).TrimEnd("%"c))).ToArray()
    End Function

    <Fact>
    Public Sub RunWithoutHeaderFindsTheOptimum()
        Dim shown = Calculate("0.3,0.7" & vbLf & Rows, 2, 2)
        Dim text = Assert.Single(shown)
        Assert.StartsWith("Hemos terminado. The Max Wb: 3.2269%", text)
        Dim w = Weights(text)
        Assert.Equal(2, w.Length)
        Assert.InRange(w(0), 100 / 3 - 0.1, 100 / 3 + 0.1)
        Assert.InRange(w(1), 200 / 3 - 0.1, 200 / 3 + 0.1)
        ' From 0.3 up by h = 0.001: 33 steps that rise, then the 34th passes 1/3 and falls.
        Assert.EndsWith("El Numero de iteraciones: 34", text)
    End Sub

    <Fact>
    Public Sub HeaderRowNamesEachWeight()
        Dim text = Assert.Single(Calculate("a,b,Y" & vbLf & "0.3,0.7" & vbLf & Rows, 2, 2, header:=True))
        Assert.Matches("The Resultant Vector b\*_i: \na:33\.\d+%\nb:66\.\d+%\n", text)
    End Sub

    <Fact>
    Public Sub ReportFileReplacesOldOneAndHoldsTheData()
        ' An old file longer than the new report, so that anything left of it shows.
        File.WriteAllText(Report, String.Join(vbLf, Enumerable.Repeat("old line", 20)))
        Dim text = Assert.Single(Calculate("0.3,0.7" & vbLf & Rows, 2, 2, writeReport:=True))
        Dim written = File.ReadAllText(Report)
        Assert.Equal(text.Replace("Hemos terminado. ", "") & vbLf & "2,1," & vbLf & "0.4,1," & vbLf, written.TrimEnd(vbCr, vbLf) & vbLf)
    End Sub

    ' A first component paying half of the third on every row: its weight falls below zero.
    <Fact>
    Public Sub NegativeWeightIsDroppedOrKept()
        Dim csv = "0.4,0.3,0.3" & vbLf & "0.5,2,1,0.5" & vbLf & "0.5,0.4,1,0.5" & vbLf
        Dim dropped = Weights(Assert.Single(Calculate(csv, 2, 3)))
        Assert.Equal(0, dropped(0))
        Assert.InRange(dropped(1), 100 / 3 - 0.1, 100 / 3 + 0.1)
        Assert.Equal(100, dropped(1) + dropped(2), 6)

        Dim kept = Weights(Assert.Single(Calculate(csv, 2, 3, keepNegative:=True)))
        Assert.True(kept(0) < 0)
        Assert.Equal(100, kept.Sum(), 6)
    End Sub

    ' From 0.5 down by h the first weight reaches 0.404, where the weights are 0.72002 from the origin:
    ' the run ends with a half step from 0.405, no weight having gone negative.
    <Fact>
    Public Sub LeavingTheRadiusEndsTheRun()
        Dim text = Assert.Single(Calculate("0.5,0.5" & vbLf & Rows, 2, 2, radius:="0.72"))
        Dim w = Weights(text)
        Assert.Equal(40.45, w(0), 6)
        Assert.Equal(59.55, w(1), 6)
        Assert.EndsWith("El Numero de iteraciones: 96", text)
    End Sub

    <Fact>
    Public Sub MalformedLineIsSkipped()
        Dim shown = Calculate("0.3,0.7" & vbLf & Rows & "1,""2,0.5" & vbLf, 3, 2)
        Assert.Equal(2, shown.Count)
        Assert.Contains("is not valid and will be skipped.", shown(0))
        Assert.StartsWith("Hemos terminado. The Max Wb: 3.2269%", shown(1))
    End Sub

End Class
