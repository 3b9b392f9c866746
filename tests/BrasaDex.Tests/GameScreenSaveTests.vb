''' <summary>
''' Tests for GameScreen's sound toggle, goalie changes, CSV export and save panel. Each test starts
''' a game through StartGame, works the form's buttons, and checks both the controls and the shared
''' game variables. Each test ends by disposing GameScreen and the default TeamSelect instance, so
''' the next test starts from new forms.
''' </summary>
Public Class GameScreenSaveTests

    <Fact>
    Public Sub SoundButtonSwitchesSoundAndCaption()
        Dim gs = StartGame()
        Assert.Equal("SOUND: ON", gs.Button3.Text)
        gs.Button3.PerformClick()
        Assert.Equal("SOUND: OFF", gs.Button3.Text)
        ' The button changes the shared Sound flag as well as its caption.
        Assert.False(Sound)
        gs.Button3.PerformClick()
        Assert.Equal("SOUND: ON", gs.Button3.Text)
        Assert.True(Sound)
        gs.Dispose() : BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    <Fact>
    Public Sub ChangeGoalieSendsInTheNextOneWhoCanPlay()
        Dim gs = StartGame(blankGoalie:=2) ' the Rovers' second goalie slot is blank
        gs.changevgoalie.Visible = True : gs.Changehgoalie.Visible = True ' as at a stoppage
        ' Marking the visitor goalie hurt is what the change button acts on here.
        vgoalieishurt = True
        gs.changevgoalie.PerformClick()
        Assert.True(vgoalie3in)
        ' G2's slot is blank, so the change passes over it to G3 and clears the hurt flag.
        Assert.False(vgoalie1in Or vgoalie2in Or vgoalieishurt)
        ' Going in credits G3 with a game played.
        Assert.Equal(1, vg3gp)
        Assert.EndsWith("(1) 00:00 Rovers G3 takes over in goal for Rovers...", gs.gamesummary.Text)
        gs.changevgoalie.PerformClick() ' the blank slot 2 is skipped both ways
        Assert.True(vgoalie1in)
        Assert.False(vgoalie3in)

        ' With this status entry set to OUT, the home change goes to G3 and G2 gets no game
        ' played; the entry is cleared at once so later tests do not see it.
        hgstatus(1) = "OUT"
        gs.Changehgoalie.PerformClick()
        hgstatus(1) = Nothing
        Assert.True(hgoalie3in)
        Assert.False(hgoalie1in Or hgoalie2in)
        Assert.Equal(0, hg2gp)
        Assert.EndsWith("Hosts G3 takes over in goal for Hosts...", gs.pxp.Text)
        gs.Dispose() : BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    <Fact>
    Public Sub SaveCsvWritesTheChosenTeams()
        Dim gs = StartGame(blankGoalie:=2)
        gs.Button4.PerformClick()
        ' PIM stored under index 20 appears on the row for "Hosts 19" in the export.
        h20PIM = 4
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "stats42.csv")
        gs.CSVvis.Checked = True
        Dialogs.Answer(Sub() gs.SAVECSV.PerformClick(), path)
        Dim lines = IO.File.ReadAllLines(path)
        Assert.Equal(24, lines.Length) ' header, 20 skaters, header, goalies 1 and 3
        Assert.Equal("TEAM,PLAYER,GP,SH,G,A,P,+/-,PIM,PPG,SHG,GWG", lines(0))
        Assert.Equal("Rov,Rovers 19,1,0,0,0,0,0,0,0,0,0", lines(20))
        Assert.Equal("TEAM,GOALIE,GP,GA,SH,SV,SV%", lines(21))
        Assert.Equal("Rov,Rovers G3,0,0,0,0," & gs.vgscoresheet(3, 2).Value, lines(23))

        gs.CSVboth.Checked = True
        Dialogs.Answer(Sub() gs.SAVECSV.PerformClick(), path)
        lines = IO.File.ReadAllLines(path)
        ' Both teams give 47 lines: a header, 40 skaters, a header and 5 goalies. Row 40 is the
        ' last home skater, because rows 1-20 are the visitors and rows 21-40 the home team.
        Assert.Equal(47, lines.Length)
        Assert.Equal("Hos,Hosts 19,1,0,0,0,0,0,4,0,0,0", lines(40))
        ' The folder of the chosen file is remembered in the InitialSave setting.
        Assert.Equal(IO.Path.GetDirectoryName(path), BrasaDex.My.Settings.InitialSave)
        gs.Dispose() : BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    <Fact>
    Public Sub BackLeavesTheSaveScreenWithAutopilotAsItWas()
        Dim gs = StartGame()
        gs.CheckBox1.Checked = True
        gs.Button4.PerformClick()
        ' Opening the save panel switches autopilot off; going back switches it on again.
        Assert.False(gs.CheckBox1.Checked)
        gs.SAVEback.PerformClick()
        Assert.False(gs.SavePanel.Visible)
        Assert.True(gs.CheckBox1.Checked)
        ' Autopilot is turned off before disposing, so no play continues during teardown.
        gs.CheckBox1.Checked = False
        gs.Dispose() : BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

End Class
