Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One roll of the game. The last play line goes to gamesummary, the three dice are rolled
    ''' and shown, the CPU sides set their tempo and goalie, and then the first pending state
    ''' runs: period end and advance, shootout, fight, injuries, the delayed-penalty scrum, a
    ''' delayed penalty at a stop, faceoff, rebound shot, shot chance, and otherwise an action.
    ''' Each branch clears the flag it consumes, because the subs it calls never do.
    ''' </summary>
    Private Sub ROLLBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ROLLBUTTON.Click
        If gameend Then Exit Sub
        ' A dump-in left [SELECT] in the play-by-play: the defender picked in PLAYERSELECTOR
        ' (the auto-pick for a CPU side) takes the puck.
        If PLAYERSELECTOR.Visible Then
            If PLAYERSELECTOR.Text <> "" Then puckcarrier = PLAYERSELECTOR.Text
            pxp.Text = pxp.Text.Replace("[SELECT]", puckcarrier)
            PLAYERSELECTOR.Visible = False
        End If
        logplay()
        reddice = Dice.Next(0, 10) : reddiceshow.Text = reddice
        whitedice = Dice.Next(0, 10) : whitediceshow.Text = whitedice
        yellowdice = Dice.Next(0, 10) : yellowdiceshow.Text = yellowdice
        vCPUstrategy()
        hCPUstrategy()
        ' A CPU side sends in its next goalie when the one in net is hurt, pulls its goalie in the
        ' last two minutes while the pull is offered, and puts him back at a whistle once it no
        ' longer trails.
        If vcpucontrol And vgoalieishurt Then changevgoalie_Click(changevgoalie, EventArgs.Empty)
        If hcpucontrol And hgoalieishurt Then Changehgoalie_Click(Changehgoalie, EventArgs.Empty)
        If vcpucontrol And vpulltime And vpull.Text = "PULL GOALIE" And vgk.Visible And time < "02:00" Then vpull_Click(vpull, EventArgs.Empty)
        If vcpucontrol And vpull.Text = "RETURN G" And whistle And (Not vpulltime Or vscore >= hscore) Then vpull_Click(vpull, EventArgs.Empty)
        If hcpucontrol And hpulltime And hpull.Text = "PULL GOALIE" And hgk.Visible And time < "02:00" Then hpull_Click(hpull, EventArgs.Empty)
        If hcpucontrol And hpull.Text = "RETURN G" And whistle And (Not hpulltime Or hscore >= vscore) Then hpull_Click(hpull, EventArgs.Empty)

        If periodend Then
            endofperiod()
        ElseIf advanceperiod Then
            nextperiod()
        ElseIf gotoshootout Then
            shootoutround()
        ElseIf fightingtwo Then
            fightingtwo = False
            fightingtwoaction()
        ElseIf injuryboth Then
            injuryboth = False
            injurybothaction()
        ElseIf injurybothactiontwo Then
            injurybothactiontwo = False
            injurybothactiontwoconclusion()
        ElseIf vinjurytwo Then
            vinjurytwo = False
            vinjurytwoaction()
        ElseIf hinjurytwo Then
            ' There is no home twin of vinjurytwoaction; this sub rolls for the player in hpenname.
            hinjurytwo = False
            injurybothactiontwoconclusion()
        ElseIf penaltytwo Then
            penaltytwo = False
            penaltyafterdelayedpen()
        ElseIf DELAYEDPENALTY And Not (faceoff Or actiondice Or shotchance Or shotaction Or vclear Or hclear) Then
            ' Play has stopped on a delayed penalty: penaltyroll books it and sets penaltytwo.
            penaltyroll()
        ElseIf faceoff Then
            faceoffdraw()
        ElseIf shotaction Then
            shotroll(True)
        ElseIf shotchance Then
            ' A low red die shoots (an aggressive tempo shoots more, a conservative one less); a
            ' high one goes to the action roll, where it is a board battle or one of the rare plays.
            Dim tempo As String = If(vpossession, VSTRATEGYBOX.Text, HSTRATEGYBOX.Text)
            shotchance = False
            If reddice < 8 + If(tempo = "A", 1, If(tempo = "C", -1, 0)) Then shotroll(False) Else actionroll()
        ElseIf (vclear Or hclear) And Not actiondice Then
            ' The short-handed side clears while the power play lasts; there is no icing then.
            vclear = False
            hclear = False
            TimedDumpthePuck()
        Else
            actionroll()
        End If
    End Sub

    ''' <summary>
    ''' Autopilot: one roll a tick while CheckBox1 is ticked. A long fight or scrum text gets one
    ''' extra tick, and the timer stops itself at the end of the game.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If gameend Then
            Timer1.Enabled = False
        ElseIf LongtextPause Then
            LongtextPause = False
        ElseIf CheckBox1.Checked And ROLLBUTTON.Enabled Then
            ROLLBUTTON_Click(ROLLBUTTON, EventArgs.Empty)
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Autoroll = CheckBox1.Checked
        Timer1.Interval = speeed
        Timer1.Enabled = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' Logs the play line as vpull_Click logs its own; a line that is already the last one logged
    ''' (a pull or goalie change logs itself) is not logged twice.
    ''' </summary>
    Private Sub logplay()
        Dim line As String = System.Environment.NewLine & "(" & period & ") " & antitime & " " & pxp.Text
        If Not gamesummary.Text.EndsWith(line) Then gamesummary.AppendText(line)
    End Sub

    ''' <summary>
    ''' The red die picks the play for the side with the puck. After a shot (aftershot with
    ''' aftershotbb) the loose puck is fought for along the boards first.
    ''' </summary>
    Sub actionroll()
        actiondice = False
        If aftershot And aftershotbb Then
            boardbattle()
            Exit Sub
        End If
        Select Case reddice
            Case 0, 1
                carryone()
            Case 2
                carrytwo()
            Case 3, 4
                passoneclean()
            Case 5
                passtwo()
            Case 6
                passtwoclean()
            Case 7
                ' Dumped in from the neutral zone, carried anywhere else.
                If If(vpossession, zone, 5 - zone) = 2 Or If(vpossession, zone, 5 - zone) = 3 Then TimedDumpthePuck() Else carryone()
            Case 8
                boardbattle()
            Case Else
                Select Case Dice.Next(0, 10)
                    Case 0 To 2
                        Turnover()
                    Case 3, 4
                        penaltyroll()
                    Case 5
                        PoP()
                    Case 6
                        breakawaycarry()
                        isabreakaway = True
                    Case 7
                        Dim had As Boolean = vpossession
                        breakawaypass()
                        isabreakaway = (vpossession = had)
                    Case 8
                        ' A pass forced to be picked off (passtwo reads the flag).
                        passISstolen = True
                        passtwo()
                    Case Else
                        TimedDumpthePuck()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The draw at faceofflocation (1-9, left to right across the rink). A forward of each side
    ''' is drawn by the dice, passing over OUT, blank and boxed players; the higher column 3
    ''' rating wins, and a tie goes home unless the game is at a neutral site and the white die
    ''' is under 5, as in boardbattle. The winner has the puck; the draw takes no clock.
    ''' </summary>
    Sub faceoffdraw()
        Dim vr As Integer = skaterpick(visitoroffense, vostatus, whitedice, {vpen1check, vpen2check, vpen3check, vpen4check})
        Dim hr As Integer = skaterpick(Homeoffense, hostatus, yellowdice, {hpen1check, hpen2check, hpen3check, hpen4check})
        vfaceofftaker = visitoroffense(0, vr).Value
        hfaceofftaker = Homeoffense(0, hr).Value
        Dim vrat As Integer = CInt(visitoroffense(3, vr).Value)
        Dim hrat As Integer = CInt(Homeoffense(3, hr).Value)
        vpossession = vrat > hrat Or (vrat = hrat And TeamSelect.ComboBox5.SelectedIndex = 1 And whitedice < 5)
        clearice()
        Dim spot As Label = {vhicircle, vlocircle, v2circlehi, v2circlelo, center, h3circlehi, h3circlelo, hhicircle, hlocircle}(faceofflocation - 1)
        ' At centre ice each side starts in its own half of the neutral zone.
        zone = {1, 1, 2, 2, If(vpossession, 2, 3), 3, 3, 4, 4}(faceofflocation - 1)
        If vpossession Then
            vfow += 1
            puckcarrier = vfaceofftaker
            spot.Text = vraw(1) : spot.BackColor = visitorname.BackColor : spot.ForeColor = visitorname.ForeColor
            pxp.Text = vfaceofftaker & " wins the faceoff against " & hfaceofftaker & "..."
            SwitchTab1()
        Else
            hfow += 1
            puckcarrier = hfaceofftaker
            spot.Text = hraw(1) : spot.BackColor = homename.BackColor : spot.ForeColor = homename.ForeColor
            pxp.Text = hfaceofftaker & " wins the faceoff against " & vfaceofftaker & "..."
            SwitchTab2()
        End If
        spot.Visible = True
        TeamStatBox(2, 10).Value = CInt(vfow / (vfow + hfow) * 100)
        TeamStatBox(2, 11).Value = 100 - CInt(TeamStatBox(2, 10).Value)
        assist1 = ""
        assist2 = ""
        faceoff = False
        faceoffaction = False
        whistle = False
        fightorinjury = False
        isabreakaway = False
        actiondice = True
        changevgoalie.Visible = False
        Changehgoalie.Visible = False
        faceoffsound()
    End Sub

    ''' <summary>
    ''' A shot by puckcarrier at the other net. A fresh shot is rated as orebound rates one
    ''' (column 2, plus the team's raw(130) with its own goalie pulled and once or twice on a power
    ''' play); a rebound keeps the rating orebound gave it. Out of 100: blocked, wide, post, then
    ''' on goal, where the goal share is 4 + rating / 2 + the goalie's rating and hot-mod (-8 best
    ''' .. 2 worst), more on a breakaway or a rebound, and all of it at an empty net.
    ''' </summary>
    Sub shotroll(ByVal rebound As Boolean)
        Dim dg As DataGridView = If(vpossession, Homegoalie, visitorgoalie)
        Dim gr As Integer = goalierow(vpossession)
        Dim d As Integer = skaterrow(If(vpossession, visitordefense, Homedefense))
        Dim raw() As String = If(vpossession, vraw, hraw)
        shotaction = False
        shotchance = False
        actiondice = False
        If rebound Then
            pxp.Text = puckcarrier & " shoots the rebound..."
        Else
            Dim o As Integer = skaterrow(If(vpossession, visitoroffense, Homeoffense))
            shotrating = 0
            If o >= 0 Then
                shotrating = CInt(If(vpossession, visitoroffense, Homeoffense)(2, o).Value)
            ElseIf d >= 0 Then
                shotrating = CInt(If(vpossession, visitordefense, Homedefense)(2, d).Value)
            End If
            If Not If(vpossession, vgk, hgk).Visible Then shotrating += CInt(raw(130))
            If If(vpossession, VPOWERPLAY And Not VPOWERPLAY2, HPOWERPLAY And Not HPOWERPLAY2) Then shotrating += CInt(raw(130))
            If If(vpossession, VPOWERPLAY2 And Not VPOWERPLAY, HPOWERPLAY2 And Not HPOWERPLAY) Then shotrating += 2 * CInt(raw(130))
            If d >= 0 And o < 0 Then
                pxp.Text = puckcarrier & " winds up and fires..."
                slapshot()
            Else
                pxp.Text = puckcarrier & " shoots..."
                wristshot()
            End If
        End If
        Dim goalshare As Integer = 4 + shotrating \ 2
        If gr >= 0 Then goalshare += CInt(dg(1, gr).Value) + CInt(dg(2, gr).Value)
        If isabreakaway Then goalshare += 6
        If rebound Then goalshare += 3
        If goalshare < 1 Then goalshare = 1
        If Not If(vpossession, hgk, vgk).Visible Then goalshare = 100
        Dim blocked As Integer = If(blockchance, 20, 8)
        Dim roll As Integer = Dice.Next(0, 100)
        blockchance = False
        isabreakaway = False
        aftershot = False
        clearice()
        If roll < blocked Then
            pxp.Text &= " Blocked! The puck bounces into the corner..."
            sticktoboards()
            scramble()
        ElseIf roll < blocked + 14 Then
            pxp.Text &= " Wide of the net... gathered by "
            wideshotsound()
            drebound()
        ElseIf roll < blocked + 17 Then
            pxp.Text &= " Off the post! The puck is loose... "
            pipesound()
            If Dice.Next(0, 2) = 0 Then orebound() Else drebound()
        ElseIf roll < blocked + 17 + goalshare Then
            creditshot(False)
            goalscored()
        Else
            creditshot(True)
            Dim goalie As String = If(gr >= 0, CStr(dg(0, gr).Value), "the goalie")
            pxp.Text &= " Saved by " & goalie & "!"
            Select Case Dice.Next(0, 40)
                Case 0 To 13
                    ' Frozen: postsave stops play and sets the faceoff in this end.
                    pxp.Text &= " He covers it up"
                    Select Case Dice.Next(0, 4)
                        Case 0 : glovewhistle()
                        Case 1 : savewhistle()
                        Case 2 : shortwhistle()
                        Case Else : aftersavepenwhistle()
                    End Select
                    postsave()
                Case 14 To 23
                    pxp.Text &= " Rebound! "
                    puckloosesound()
                    orebound()
                Case 24 To 33
                    pxp.Text &= " He steers it aside to "
                    drebound()
                Case 34 To 38
                    pxp.Text &= " The puck goes into the corner..."
                    savetoboards()
                    scramble()
                Case Else
                    hurtgoalie = goalie
                    faceofflocation = If(zone = 1, 2, 9)
                    pxp.Text &= " But he's shaken up on the play... "
                    posthurt()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The shot counts for the shooter, his team and the goalie in net (none at an empty net).
    ''' A goalie with no goal against this game gets one better (hot-mod) every ten saves.
    ''' </summary>
    Sub creditshot(ByVal saved As Boolean)
        If vpossession Then
            vshotcredit()
            vshots += 1
            vshotscoreboard.Text = CStr(vshots)
            TeamStatBox(6, 6).Value = vshots
        Else
            hshotcredit()
            hshots += 1
            hshotscoreboard.Text = CStr(hshots)
            TeamStatBox(6, 7).Value = hshots
        End If
        Dim r As Integer = goalierow(vpossession)
        If r < 0 Then Exit Sub
        Dim g As String = If(vpossession, "hg", "vg") & (r + 1)
        Dim sheet As DataGridView = If(vpossession, hgscoresheet, vgscoresheet)
        sheet(1, r).Value = bump(g & "sh")
        If saved Then
            sheet(2, r).Value = bump(g & "sv")
            sheet(3, r).Value = Math.Round(CDec(100 - bump(g & "ga", 0) / bump(g & "sh", 0) * 100), 1, MidpointRounding.AwayFromZero)
            If If(vpossession, hhotmodeligible, vhotmodeligible) And bump(g & "sv", 0) Mod 10 = 0 Then
                Dim dg As DataGridView = If(vpossession, Homegoalie, visitorgoalie)
                dg(2, r).Value = CInt(dg(2, r).Value) - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' A loose puck in the attacking corner after a shot: boardbattle decides it on the next roll.
    ''' </summary>
    Sub scramble()
        Dim spot As Label = If(vpossession, hhibb, vlobb)
        spot.Text = If(vpossession, vraw(1), hraw(1))
        spot.BackColor = If(vpossession, visitorname.BackColor, homename.BackColor)
        spot.ForeColor = If(vpossession, visitorname.ForeColor, homename.ForeColor)
        spot.Visible = True
        aftershot = True
        aftershotbb = True
        actiondice = True
    End Sub

    ''' <summary>
    ''' A goal by puckcarrier. The score is raised before v/hassignGA, which file the goal under
    ''' it; the team power-play and short-handed counts, the scoring summary and the goal sound
    ''' follow. A goal in overtime ends the game, any other restarts at centre ice (after the
    ''' delayed penalty, if one is pending).
    ''' </summary>
    Sub goalscored()
        Dim tag As String = ""
        If Not If(vpossession, hgk, vgk).Visible Then tag = " EN"
        If vpossession Then
            If HPOWERPLAY Or HPOWERPLAY2 Then vshg += 1 : tag &= " SH"
            If VPOWERPLAY Or VPOWERPLAY2 Then vppg += 1 : tag &= " PP"
            vscore += 1
            vscoreboard.Text = CStr(vscore)
            TeamStatBox(6, 2).Value = vscore
            vassignGA()
            roadgoalsound()
        Else
            If VPOWERPLAY Or VPOWERPLAY2 Then hshg += 1 : tag &= " SH"
            If HPOWERPLAY Or HPOWERPLAY2 Then hppg += 1 : tag &= " PP"
            hscore += 1
            hscoreboard.Text = CStr(hscore)
            TeamStatBox(6, 3).Value = hscore
            hassignGA()
            goalhorn()
        End If
        TeamStatBox(4, 10).Value = vppg
        TeamStatBox(4, 11).Value = hppg
        If vPPcount > 0 Then TeamStatBox(6, 10).Value = CInt(vppg / vPPcount * 100)
        If hPPcount > 0 Then TeamStatBox(6, 11).Value = CInt(hppg / hPPcount * 100)
        Dim helpers As String = " (unassisted)"
        If assist1 <> "" Then helpers = " (" & assist1 & If(assist2 <> "" And assist2 <> assist1, ", " & assist2, "") & ")"
        Scoresummary.AppendText(System.Environment.NewLine & "(" & period & ") " & antitime & " " & If(vpossession, vraw(1), hraw(1)) & " " & puckcarrier & helpers & tag)
        pxp.Text &= " GOAL!!! " & puckcarrier & " scores for the " & If(vpossession, vraw(129), hraw(129)) & "!"
        ' The assign subs release a penalty on a power-play goal but leave the power play to this.
        vboxtotal = 0
        hboxtotal = 0
        awardingPP()
        multirebound = False : postthirdshot = False : postfourthshot = False : postfifthshot = False
        aftershot = False
        aftershotbb = False
        whistle = True
        changevgoalie.Visible = True
        Changehgoalie.Visible = True
        If period > 3 Then
            logplay()
            endgame()
        ElseIf Not DELAYEDPENALTY Then
            faceofflocation = 5
            zone = 2.5
            faceoffline = -1
            faceoff = True
        End If
    End Sub

    ''' <summary>
    ''' The horn at 00:00. A pending delayed penalty is booked first (Delayedpenaltyaction then
    ''' hands over to the advance through periodoverpencheck).
    ''' </summary>
    Sub endofperiod()
        periodend = False
        If DELAYEDPENALTY Then
            periodoverpencheck = True
            Delayedpenaltyaction()
            pxp.Text &= " "
        Else
            pxp.Text = ""
        End If
        pxp.Text &= "That's the horn to end " & If(period > 3, "the overtime", "period " & period) & "..."
        periodhorn()
        advanceperiod = True
        If StopAutoPeriod.Checked Then CheckBox1.Checked = False
    End Sub

    ''' <summary>
    ''' After a period: the game ends when someone leads after the third, or after one overtime
    ''' when TeamSelect.ComboBox4 (0 sudden-death periods until a goal, 1 one period then a tie,
    ''' 2 and 3 five minutes then a shootout) says so. Otherwise the next period starts with
    ''' goalies back, players hurt for the period back, and a centre faceoff.
    ''' </summary>
    Sub nextperiod()
        Dim ot As Integer = TeamSelect.ComboBox4.SelectedIndex
        advanceperiod = False
        periodend = False
        faceoff = False
        If period >= 3 And vscore <> hscore Or period >= 4 And ot = 1 Then
            endgame()
            Exit Sub
        ElseIf period >= 4 And ot > 1 Then
            gotoshootout = True
            perscoreboard.Text = "SO"
            pxp.Text = "Still tied after overtime... we're going to a shootout!"
            Exit Sub
        End If
        period += 1
        perscoreboard.Text = If(period > 3, "OT", CStr(period))
        time = If(period > 3 And ot > 1, "05:00", periodlength())
        clock.Text = time
        antitime = "00:00"
        If vpull.Text = "RETURN G" Then vpull_Click(vpull, EventArgs.Empty)
        If hpull.Text = "RETURN G" Then hpull_Click(hpull, EventArgs.Empty)
        ' Players hurt "for the period" (the *tempinj flags) are back.
        For Each s As String In {"vd", "vo", "hd", "ho"}
            Dim g As DataGridView = If(s = "vd", visitordefense, If(s = "vo", visitoroffense, If(s = "hd", Homedefense, Homeoffense)))
            For i As Integer = 0 To 9
                Dim f As Reflection.FieldInfo = GetType(Module1).GetField(s & i & "tempinj")
                If CBool(f.GetValue(Nothing)) Then
                    f.SetValue(Nothing, False)
                    CType(GetType(Module1).GetField(s & "status").GetValue(Nothing), String())(i) = ""
                    g(0, i).Style.Font = Nothing
                End If
            Next
        Next
        For Each r As Integer In {2, 3, 6, 7}
            If CStr(TeamStatBox(Math.Min(period + 1, 5), r).Value) = "-" Then TeamStatBox(Math.Min(period + 1, 5), r).Value = 0
        Next
        clearice()
        faceofflocation = 5
        zone = 2.5
        faceoffline = -1
        faceoff = True
        whistle = True
        pxp.Text = If(period > 3, "Overtime", "Period " & period) & " is about to begin..."
    End Sub

    ''' <summary>
    ''' One shootout shot a roll, visitor first in each round: three rounds, then sudden death,
    ''' over as soon as one side cannot be caught. The winner's score goes up by one.
    ''' </summary>
    Sub shootoutround()
        If Not Shootoutintro Then
            Shootoutintro = True
            shootoutturn = 1
            vgshootoutname = If(goalierow(False) >= 0, CStr(visitorgoalie(0, goalierow(False)).Value), "")
            hgshootoutname = If(goalierow(True) >= 0, CStr(Homegoalie(0, goalierow(True)).Value), "")
            clearice()
            pxp.Text = "The shootout: " & vgshootoutname & " and " & hgshootoutname & " are in net..."
            Exit Sub
        End If
        Dim visitor As Boolean = Not shootoutvisitorshot
        Dim o As DataGridView = If(visitor, visitoroffense, Homeoffense)
        Dim r As Integer = skaterpick(o, If(visitor, vostatus, hostatus), reddice, {})
        Dim gr As Integer = goalierow(visitor)
        Dim goalshare As Integer = 25 + CInt(o(2, r).Value)
        If gr >= 0 Then goalshare += 2 * CInt(If(visitor, Homegoalie, visitorgoalie)(1, gr).Value)
        Dim scored As Boolean = Dice.Next(0, 100) < goalshare
        pxp.Text = "Round " & shootoutturn & ": " & o(0, r).Value & " skates in on " & If(visitor, hgshootoutname, vgshootoutname) & "..." & If(scored, " HE SCORES!", " Saved!")
        wristshot()
        If visitor Then
            shootoutvisitorshot = True
            shootoutvisitorshotresult = scored
            If scored Then vshootoutscore += 1 : bump("v" & (r + 1) & "shootoutG")
            If Not scored And gr >= 0 Then bump("hg" & (gr + 1) & "shootoutSV")
        Else
            shootouthomeshot = True
            shootouthomeshotresult = scored
            If scored Then hshootoutscore += 1 : bump("h" & (r + 1) & "shootoutG")
            If Not scored And gr >= 0 Then bump("vg" & (gr + 1) & "shootoutSV")
        End If
        Dim vleft As Integer = If(shootoutturn <= 3, 3 - shootoutturn, 0) + If(shootoutvisitorshot, 0, 1)
        Dim hleft As Integer = If(shootoutturn <= 3, 3 - shootoutturn, 0) + If(shootouthomeshot, 0, 1)
        If shootouthomeshot Then
            shootoutturn += 1
            shootoutvisitorshot = False
            shootouthomeshot = False
        End If
        If vshootoutscore > hshootoutscore + hleft Or hshootoutscore > vshootoutscore + vleft Then
            gotoshootout = False
            If vshootoutscore > hshootoutscore Then
                vscore += 1
                vscoreboard.Text = CStr(vscore)
            Else
                hscore += 1
                hscoreboard.Text = CStr(hscore)
            End If
            Scoresummary.AppendText(System.Environment.NewLine & "(SO) " & If(vshootoutscore > hshootoutscore, vraw(1), hraw(1)) & " wins the shootout " & vshootoutscore & "-" & hshootoutscore)
            logplay()
            endgame()
        End If
    End Sub

    ''' <summary>
    ''' The final horn: no more rolls, autopilot off.
    ''' </summary>
    Sub endgame()
        gameend = True
        CheckBox1.Checked = False
        CheckBox1.Enabled = False
        ROLLBUTTON.Enabled = False
        Timer1.Enabled = False
        periodhorn()
        pxp.Text = "That's the final horn! " & vraw(0) & " " & vscore & ", " & hraw(0) & " " & hscore & If(vscore = hscore, ", and the game ends in a tie.", ".")
        logplay()
    End Sub

    Private Sub clearice()
        For Each l As Label In {vhibb, vlobb, vcrease, vmid, vhicircle, vlocircle, vhiwin, vlowin, v2hibb, v2lobb, v2circlehi, v2circlelo, v2cwinhi, v2cwinlo, center, h3hibb, h3lobb, h3circlehi, h3circlelo, h3cwinhi, h3cwinlo, hhibb, hlobb, hcrease, hmid, hhicircle, hlocircle, hhiwin, hlowin}
            l.Visible = False
        Next
    End Sub

    ''' <summary>Row 0-2 of the goalie in net for the home (True) or visiting side, -1 if none.</summary>
    Private Function goalierow(ByVal home As Boolean) As Integer
        If home Then Return If(hgoalie1in, 0, If(hgoalie2in, 1, If(hgoalie3in, 2, -1)))
        Return If(vgoalie1in, 0, If(vgoalie2in, 1, If(vgoalie3in, 2, -1)))
    End Function

    Private Function skaterrow(ByVal g As DataGridView) As Integer
        For r As Integer = 0 To 9
            If CStr(g(0, r).Value) = puckcarrier Then Return r
        Next
        Return -1
    End Function

    ''' <summary>The first row from r on (wrapping at 10) whose player is not OUT, blank or boxed.</summary>
    Private Function skaterpick(ByVal g As DataGridView, ByVal status() As String, ByVal r As Integer, ByVal box() As String) As Integer
        Do While status(r) = "OUT" Or CStr(g(0, r).Value).StartsWith(" ") Or Array.IndexOf(box, CStr(g(0, r).Value)) >= 0
            r = (r + 1) Mod 10
        Loop
        Return r
    End Function

    ''' <summary>Adds n to the Module1 counter of that name (hg1sh, v3shootoutG, ...) and returns it.</summary>
    Private Function bump(ByVal name As String, Optional ByVal n As Integer = 1) As Integer
        Dim f As Reflection.FieldInfo = GetType(Module1).GetField(name)
        f.SetValue(Nothing, CInt(f.GetValue(Nothing)) + n)
        Return CInt(f.GetValue(Nothing))
    End Function

End Class
