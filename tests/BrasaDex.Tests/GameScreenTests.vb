Imports System.Drawing

''' <summary>
''' Tests for GameScreen's start-up state, the Back and Exit questions, the options panel and the
''' volume setting. Each test starts a game through StartGame, changes controls or answers dialogs,
''' then checks visibility, captions, timer intervals and the settings saved to My.Settings. Scroll
''' raises a TrackBar's Scroll event from code, because setting Value alone does not raise it. Each
''' test disposes GameScreen and the default TeamSelect instance so the next one gets new forms.
''' </summary>
Public Class GameScreenTests

    Private Sub Scroll(bar As TrackBar, value As Integer)
        bar.Value = value
        ' OnScroll is protected, so it is called through reflection with empty event arguments.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub StartFromTeamSelectOpensTheGameScreen()
        Dim gs = StartGame(Sub(ts) ts.ComboBox3.SelectedIndex = 1)
        Assert.True(gs.Visible)
        Assert.Equal("Rovers 0", gs.visitoroffense(0, 0).Value)
        Assert.Equal("Hosts 19", gs.Homedefense(0, 9).Value)
        Assert.Equal("Hosts G3", gs.Homegoalie(0, 2).Value)
        ' The defence sheet has 10 rows and the goalie sheet 3.
        Assert.Equal(10, gs.hdscoresheet.Rows.Count)
        Assert.Equal(3, gs.vgscoresheet.Rows.Count)
        Assert.Equal("ROVERS", gs.TabPage1.Text)
        Assert.Equal(Color.FromArgb(255, 0, 0), gs.TabPage1.BackColor)
        Assert.Equal(Color.FromArgb(0, 0, 128), gs.visitorname.BackColor)
        Assert.Equal("15:00", gs.clock.Text)
        Assert.StartsWith("Welcome to Arena", gs.pxp.Text)
        Assert.True(gs.center.Visible And gs.vgk.Visible And gs.hgk.Visible)
        Assert.False(gs.vhibb.Visible Or gs.hcrease.Visible Or gs.optionpanel.Visible Or gs.SavePanel.Visible)
        ' The home goalie marker sits directly on the form, not inside a panel.
        Assert.Same(gs, gs.hgk.Parent)
        gs.Dispose()
        BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    <Fact>
    Public Sub BackAndExitAskFirst()
        Dim gs = StartGame()
        gs.CheckBox1.Checked = True
        ' Answering No keeps the game open, but autopilot is still switched off.
        Dim shown = Dialogs.Answer(Sub() gs.Button2.PerformClick(), "No")
        Assert.Contains("Team Select", shown(0))
        Assert.False(gs.CheckBox1.Checked)
        ' Yes disposes the game screen and shows Team Select again.
        Dialogs.Answer(Sub() gs.Button2.PerformClick(), "Yes")
        Assert.True(gs.IsDisposed)
        Assert.True(BrasaDex.My.Forms.TeamSelect.Visible)

        ' Starting again from Team Select gives a new default GameScreen instance, because the
        ' earlier one was disposed.
        BrasaDex.My.Forms.TeamSelect.Button3.PerformClick()
        gs = BrasaDex.My.Forms.GameScreen
        Dim intro = BrasaDex.My.Forms.Intro
        intro.Show()
        Dialogs.Answer(Sub() gs.Button1.PerformClick(), "No")
        Assert.True(intro.Visible)
        Dialogs.Answer(Sub() gs.Button1.PerformClick(), "Yes")
        Assert.False(intro.Visible)
        gs.Dispose()
        BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    <Fact>
    Public Sub OptionPanelControls()
        Dim gs = StartGame()
        gs.CheckBox1.Checked = True
        ' Opening options disables the Back, Exit and save buttons and clears autopilot.
        gs.Button5.PerformClick()
        Assert.True(gs.optionpanel.Visible)
        Assert.False(gs.Button1.Enabled Or gs.Button2.Enabled Or gs.Button4.Enabled Or gs.CheckBox1.Checked)

        ' Speed position 9 is 600%, with a 200 ms tick, and sound is forced off and locked;
        ' position 3 gives a 5000 ms tick and unlocks the sound button.
        Scroll(gs.NEWspeedbox, 9)
        Assert.Equal("600%", gs.NEWSpeedreader.Text)
        Assert.Equal(200, gs.Timer1.Interval)
        Assert.False(gs.Button3.Enabled)
        Assert.Equal("SOUND: OFF", gs.Button3.Text)
        Scroll(gs.NEWspeedbox, 3)
        Assert.Equal(5000, gs.Timer1.Interval)
        Assert.True(gs.Button3.Enabled)

        ' Index 1 on the visitor control box disables the visitor's pull, goalie-change and tempo
        ' controls, while the home tempo box stays usable.
        gs.vcontrol.SelectedIndex = 1
        Assert.False(gs.vpull.Enabled Or gs.changevgoalie.Enabled Or gs.vtempobox.Enabled)
        Assert.True(gs.htempobox.Enabled)
        gs.htempobox.SelectedIndex = 1
        Assert.Equal("A", gs.HSTRATEGYBOX.Text)
        gs.htempobox.SelectedIndex = 2
        Assert.Equal("C", gs.HSTRATEGYBOX.Text)

        ' Each option is saved to My.Settings as soon as it is ticked and is cleared again, so
        ' later tests start with it off.
        gs.TabchangerDISABLE.Checked = True
        Assert.Same(gs.TabPage3, gs.Scoretab.SelectedTab)
        Assert.True(BrasaDex.My.Settings.StopTabLoad)
        gs.TabchangerDISABLE.Checked = False
        gs.StopAutoPeriod.Checked = True
        Assert.True(BrasaDex.My.Settings.StopAutoLoad)
        gs.StopAutoPeriod.Checked = False

        gs.Button5.PerformClick()
        Assert.False(gs.optionpanel.Visible)
        Assert.True(gs.Button1.Enabled And gs.Button2.Enabled And gs.Button4.Enabled And gs.CheckBox1.Checked)
        gs.Dispose()
        BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    <Fact>
    Public Sub VolumeSliderSetsTheVolumeTheNextGameReads()
        Dim gs = StartGame()
        Scroll(gs.TrackBar1, 40)
        gs.Dispose()
        BrasaDex.My.Forms.TeamSelect.Show()
        BrasaDex.My.Forms.TeamSelect.Button3.PerformClick()
        ' A volume set in one game is what the next game's slider starts at.
        Assert.Equal(40, BrasaDex.My.Forms.GameScreen.TrackBar1.Value)
        BrasaDex.My.Forms.GameScreen.Dispose()
        BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

End Class
