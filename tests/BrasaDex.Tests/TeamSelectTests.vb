''' <summary>
''' Exercises Team Select by loading team files that the Teams helper writes to the temp folder,
''' answering each file dialog through Dialogs.Answer. It checks that the loaded fields, jersey
''' colours, power play and goalie ratings appear on the form, and whether Start opens the game
''' screen.
''' </summary>
Public Class TeamSelectTests

    <Fact>
    Public Sub LoadsBothTeamsInTheirJerseysAndStartsTheGame()
        Dim ts = BrasaDex.My.Forms.TeamSelect
        ts.Show()
        Dialogs.Answer(Sub() ts.Button1.PerformClick(), TeamFile("Visitors"))
        Dialogs.Answer(Sub() ts.Button2.PerformClick(), TeamFile("Homers"))
        Assert.Equal(158, vraw.Length)
        Assert.Equal("Homers", hraw(0))
        Assert.Equal("Visitors", ts.visitorname.Text)
        ' Road colours land as sweater navy for the back and colour yellow for the text, and the
        ' accent red lands on Label2. The home sweater is white, with accent blue.
        Assert.Equal(Drawing.Color.FromArgb(0, 0, 128), ts.visitorname.BackColor)
        Assert.Equal(Drawing.Color.FromArgb(255, 255, 0), ts.visitorname.ForeColor)
        Assert.Equal(Drawing.Color.FromArgb(255, 0, 0), ts.Label2.BackColor)
        Assert.Equal(Drawing.Color.FromArgb(255, 255, 255), ts.homename.BackColor)
        Assert.Equal(Drawing.Color.FromArgb(0, 0, 255), ts.Label7.BackColor)
        ' Bonus 12 in the team file shows here as a 21% power play.
        Assert.Equal("21%", ts.vppper.Text)
        Assert.Equal("Homers G2", ts.CheckBox5.Text)
        Assert.True(ts.CheckBox7.Checked And ts.CheckBox4.Checked)
        ' Goalies are written rated -3, 0 and 2, so the third reads 2.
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
        Dialogs.Answer(Sub() ts.Button1.PerformClick(), TeamFile("Visitors", 3))
        Assert.Equal(-3, vgoalie1rating)
        ' With blankGoalie 3 the third goalie slot is blank, and it is expected to rate 100.
        Assert.Equal(100, vgoalie3rating)

        ' With only one team loaded, Start is expected to raise exactly one message, answered
        ' "OK", and to leave Team Select open with no game screen.
        Dim shown = Dialogs.Answer(Sub() ts.Button3.PerformClick(), "OK")
        Assert.Single(shown)
        Assert.True(ts.Visible)
        Assert.False(Application.OpenForms.OfType(Of BrasaDex.GameScreen).Any())
        ts.Dispose()
    End Sub

End Class
