''' <summary>
''' Tests that drive GameScreen's dice rolls. Each test replaces the shared Dice with FixedDice or
''' leaves it random, sets shared game-state variables such as possession, zone, period and the end
''' flags directly, and then clicks ROLLBUTTON. Assertions check the shared variables together with
''' the scoreboards, scoresheets and play-by-play text. Leave puts back a real Random and answers
''' Back with Yes, so GameScreen resets the shared state before the next test. The tests cover a
''' full autopilot game, faceoffs, blocked, saved and scored shots, period changes with overtime,
''' and a shootout.
''' </summary>
Public Class RollTests

    ' Dice.Next(a, b) lands at the same share p of every range, except that a 0-99 roll takes
    ' the next of the given values while any are left.
    Private Class FixedDice
        Inherits Random
        Private ReadOnly p As Double
        Private ReadOnly rolls As Queue(Of Integer)
        Public Sub New(p As Double, ParamArray rolls As Integer())
            Me.p = p
            Me.rolls = New Queue(Of Integer)(rolls)
        End Sub
        Public Overrides Function [Next](minValue As Integer, maxValue As Integer) As Integer
            ' Any call whose upper bound is 100 takes the next queued value while the queue is not
            ' empty; only the two-argument form is overridden.
            If maxValue = 100 And rolls.Count > 0 Then Return rolls.Dequeue()
            ' For example, p = 0.5 on Next(1, 7) gives 1 + Floor(6 × 0.5) = 4.
            Return minValue + CInt(Math.Floor((maxValue - minValue) * p))
        End Function
    End Class

    ' Menu path: Team Select, two teams, overtime rule, fastest speed, Start.
    Private Shared Function StartGame(overtime As Integer) As BrasaDex.GameScreen
        Return Teams.StartGame(Sub(ts)
                                   ts.ComboBox4.SelectedIndex = overtime
                                   ts.TrackBar1.Value = 10
                               End Sub)
    End Function

    ' Back to Team Select through GameScreen's own reset of the shared game state.
    Private Shared Sub Leave(gs As BrasaDex.GameScreen)
        ' Dice is shared, so a FixedDice left in place would fix the rolls of later tests.
        Dice = New Random
        Dialogs.Answer(Sub() gs.Button2.PerformClick(), "Yes")
        BrasaDex.My.Forms.TeamSelect.Dispose()
    End Sub

    Private Shared Function SheetGoals(gs As BrasaDex.GameScreen) As Integer
        ' Column 1 is summed over rows 0-9 of all four skater scoresheets, and the total must
        ' match the goals on the scoreboard.
        Return Enumerable.Range(0, 10).Sum(Function(r) CInt(gs.voscoresheet(1, r).Value) + CInt(gs.vdscoresheet(1, r).Value) + CInt(gs.hoscoresheet(1, r).Value) + CInt(gs.hdscoresheet(1, r).Value))
    End Function

    <Fact>
    Public Sub AutopilotPlaysAGameToTheFinalHornWithTotalsAgreeing()
        Dim gs = StartGame(0)
        Try
            gs.CheckBox1.Checked = True
            ' The three-minute limit makes a stalled game fail instead of hanging; DoEvents lets
            ' the game timer's ticks run.
            Dim limit = DateTime.Now.AddMinutes(3)
            While Not gameend And DateTime.Now < limit
                Application.DoEvents()
            End While
            Assert.True(gameend)
            Assert.False(gs.ROLLBUTTON.Enabled Or gs.CheckBox1.Enabled Or gs.CheckBox1.Checked Or gs.Timer1.Enabled)
            Assert.NotEqual(vscore, hscore)
            Assert.Equal(CStr(vscore) & "-" & hscore, gs.vscoreboard.Text & "-" & gs.hscoreboard.Text)
            Assert.Equal(vscore + hscore, SheetGoals(gs))
            Assert.Equal(vscore + hscore, gs.Scoresummary.Lines.Count(Function(l) l.StartsWith("(")))
            Assert.Equal(CStr(vshots), gs.vshotscoreboard.Text)
            Assert.StartsWith("That's the final horn!", gs.pxp.Text)
        Finally
            Leave(gs)
        End Try
    End Sub

    <Fact>
    Public Sub FaceoffGoesToTheHigherRatedTakerAndATieToHome()
        Dim gs = StartGame(0)
        Try
            ' Equal ratings of 5 on both sides make a tie, which gives possession to the home team
            ' in zone 3.
            For r = 0 To 9
                gs.visitoroffense(3, r).Value = 5
                gs.Homeoffense(3, r).Value = 5
            Next
            gs.ROLLBUTTON.PerformClick()
            Assert.False(vpossession)
            Assert.Equal(3.0, zone)
            Assert.True(gs.center.Visible And actiondice And Not faceoff)

            ' A rating of 6 beats the home team's 5, and a faceoff at location 9 gives the
            ' visitors the puck in zone 4.
            For r = 0 To 9
                gs.visitoroffense(3, r).Value = 6
            Next
            faceoff = True
            faceofflocation = 9
            gs.ROLLBUTTON.PerformClick()
            Assert.True(vpossession)
            Assert.Equal(4.0, zone)
            Assert.True(gs.hlocircle.Visible)
            Assert.Equal("50", CStr(gs.TeamStatBox(2, 10).Value))
        Finally
            Leave(gs)
        End Try
    End Sub

    <Fact>
    Public Sub ShotIsBlockedSavedOrScoredAndAnOvertimeGoalEndsTheGame()
        Dim gs = StartGame(0)
        Try
            ' A visitor attack in zone 4 is set up by hand, with the first forward carrying the
            ' puck.
            faceoff = False
            vpossession = True
            zone = 4
            puckcarrier = CStr(gs.visitoroffense(0, 0).Value)

            ' Low roll: blocked into the corner, no shot on goal, a board battle next.
            Dice = New FixedDice(0.05)
            shotchance = True
            gs.ROLLBUTTON.PerformClick()
            Assert.Equal(0, vshots)
            Assert.True(aftershot And aftershotbb And gs.hhibb.Visible)

            ' Best goalie against a 0 shooter: saved, the rebound is the visitors' next shot.
            For r = 0 To 9
                gs.visitoroffense(2, r).Value = 0
            Next
            gs.Homegoalie(1, 0).Value = -8
            Dice = New FixedDice(0.5)
            aftershot = False : aftershotbb = False : actiondice = False : shotchance = True
            gs.ROLLBUTTON.PerformClick()
            Assert.Equal(1, vshots)
            Assert.Equal("1/1", CStr(gs.hgscoresheet(1, 0).Value) & "/" & gs.hgscoresheet(2, 0).Value)
            Assert.True(shotaction)

            ' The same shot at an empty net in overtime: a goal, and sudden death ends it.
            period = 4
            gs.hgk.Visible = False
            gs.ROLLBUTTON.PerformClick()
            Assert.Equal("1", gs.vscoreboard.Text)
            Assert.EndsWith(" EN", gs.Scoresummary.Lines.Last())
            Assert.True(gameend And Not gs.ROLLBUTTON.Enabled)
        Finally
            Leave(gs)
        End Try
    End Sub

    <Fact>
    Public Sub PeriodsAdvanceAndOnePeriodOfOvertimeEndsTied()
        Dim gs = StartGame(1)
        Try
            ' With periodend set, the first roll only flags the period change; the second starts
            ' period 2 at 20:00 with a faceoff at location 5.
            periodend = True
            gs.ROLLBUTTON.PerformClick()
            Assert.True(advanceperiod)
            gs.ROLLBUTTON.PerformClick()
            Assert.Equal("2 20:00", period & " " & gs.clock.Text)
            Assert.Equal("0", CStr(gs.TeamStatBox(3, 2).Value))
            Assert.True(faceoff And faceofflocation = 5)

            ' Three minutes left in the third: only the side now behind is offered the pull.
            period = 3 : time = "03:30" : hscore = 1
            hpulltime = True : gs.hpull.Visible = True
            gs.checkclock()
            Assert.True(vpulltime And gs.vpull.Visible)
            Assert.False(hpulltime Or gs.hpull.Visible)
            ' Setting the score back to level sends the game into overtime rather than ending it.
            hscore = 0
            periodend = True
            gs.ROLLBUTTON.PerformClick()
            gs.ROLLBUTTON.PerformClick()
            Assert.Equal("OT", gs.perscoreboard.Text)
            Assert.False(gameend)

            periodend = True
            ' Under overtime rule 1, the end of the single overtime period ends the game tied.
            gs.ROLLBUTTON.PerformClick()
            gs.ROLLBUTTON.PerformClick()
            Assert.True(gameend And vscore = hscore And Not gs.ROLLBUTTON.Enabled)
            Assert.EndsWith("ends in a tie.", gs.pxp.Text)
        Finally
            Leave(gs)
        End Try
    End Sub

    <Fact>
    Public Sub ATiedShootoutGoesToSuddenDeathAfterThreeRounds()
        Dim gs = StartGame(2)
        Try
            ' Visitor, home, visitor, ...: 1-1 after round 1, 1-1 after round 3, 2-1 in round 4.
            Dice = New FixedDice(0.5, 0, 0, 99, 99, 99, 99, 0, 99)
            period = 4
            periodend = True
            Dim rolls = 0
            While Not gameend And rolls < 20
                gs.ROLLBUTTON.PerformClick()
                rolls += 1
            End While
            Assert.True(gameend)
            ' The shootout winner gets one goal on the final score, and shootoutturn stands at 5
            ' after the eighth attempt.
            Assert.Equal("1-0 2-1 5", vscore & "-" & hscore & " " & vshootoutscore & "-" & hshootoutscore & " " & shootoutturn)
            Assert.Equal("(SO) Rov wins the shootout 2-1", gs.Scoresummary.Lines.Last())
            ' The home team's three 99 rolls each count as a save for visitor goalie 1.
            Assert.Equal(3, vg1shootoutSV)
            ' The shootout goal fields v1-v10 and h1-h10 in Module1 are read by reflection; they
            ' must total 3, two for the visitors and one for the home team.
            Assert.Equal(3, Enumerable.Range(1, 10).Sum(Function(i) CInt(GetType(Module1).GetField("v" & i & "shootoutG").GetValue(Nothing)) + CInt(GetType(Module1).GetField("h" & i & "shootoutG").GetValue(Nothing))))
        Finally
            Leave(gs)
        End Try
    End Sub

End Class
