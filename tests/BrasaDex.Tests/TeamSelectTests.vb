Public Class TeamSelectTests

    ' A team file as Creator writes it: every line ends with ",", 158 fields once joined.
    ' Road: colour yellow, sweater navy, accent red. Home: colour navy, sweater white, accent blue.
    Private Function TeamFile(name As String, goalie3 As String) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name & ".pelnorix")
        IO.File.WriteAllLines(path, {
            name & ",ABB,LG,Arena,82,",
            "255,255,0,0,0,128,255,0,0,0,0,128,255,255,255,0,0,255,",
            String.Concat(Enumerable.Range(0, 20).Select(Function(i) "Skater " & i & "," & (i Mod 4 + 1) & ",10,0,10,")),
            "Goalie One,-3,Goalie Two,0," & goalie3,
            "PXP,12," & String.Concat(Enumerable.Repeat("1,", 23)) & "15000,12000,0,"})
        Return path
    End Function

    <Fact>
    Public Sub LoadsBothTeamsInTheirJerseysAndStartsTheGame()
        Dim ts = BrasaDex.My.Forms.TeamSelect
        ts.Show()
        Dialogs.Answer(Sub() ts.Button1.PerformClick(), TeamFile("Visitors", "Goalie Three,2,"))
        Dialogs.Answer(Sub() ts.Button2.PerformClick(), TeamFile("Homers", "Goalie Three,2,"))
        Assert.Equal(158, vraw.Length)
        Assert.Equal("Homers", hraw(0))
        Assert.Equal("Visitors", ts.visitorname.Text)
        Assert.Equal(Drawing.Color.FromArgb(0, 0, 128), ts.visitorname.BackColor)
        Assert.Equal(Drawing.Color.FromArgb(255, 255, 0), ts.visitorname.ForeColor)
        Assert.Equal(Drawing.Color.FromArgb(255, 0, 0), ts.Label2.BackColor)
        Assert.Equal(Drawing.Color.FromArgb(255, 255, 255), ts.homename.BackColor)
        Assert.Equal(Drawing.Color.FromArgb(0, 0, 255), ts.Label7.BackColor)
        Assert.Equal("21%", ts.vppper.Text)
        Assert.Equal("Goalie Two", ts.CheckBox5.Text)
        Assert.True(ts.CheckBox7.Checked And ts.CheckBox4.Checked)
        Assert.Equal(2, hgoalie3rating)

        ts.Button3.PerformClick()
        Assert.True(BrasaDex.My.Forms.GameScreen.Visible)
        Assert.False(ts.Visible)
        BrasaDex.My.Forms.GameScreen.Dispose()
        ts.Dispose()
    End Sub

    <Fact>
    Public Sub BlankGoalieRates100AndOneTeamStartsNoGame()
        Dim ts = BrasaDex.My.Forms.TeamSelect
        ts.Show()
        Dialogs.Answer(Sub() ts.Button1.PerformClick(), TeamFile("Visitors", " , ,"))
        Assert.Equal(-3, vgoalie1rating)
        Assert.Equal(100, vgoalie3rating)

        Dim shown = Dialogs.Answer(Sub() ts.Button3.PerformClick(), "OK")
        Assert.Single(shown)
        Assert.True(ts.Visible)
        Assert.False(Application.OpenForms.OfType(Of BrasaDex.GameScreen).Any())
        ts.Dispose()
    End Sub

End Class
