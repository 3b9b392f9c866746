' Simulates the aftermath of a whistle for a hurt goalie and holds the game's sound-effect
' helpers. posthurt rolls the red, white and yellow dice, may injure the goalie of the side not in
' possession, and records the result in the play-by-play text, the penalty summary and that team's
' goalie status arrays and grid. It then chooses what happens next by setting shared flags: resume
' play after a power-play clear, hold for a delayed penalty, or go to a faceoff through
' checkclock. If the clock reads "00:00" it closes expired penalty slots, calls awardingPP and
' sets periodend. Each sound helper plays a clip only while Sound is True, and some pick one clip
' at random using the same Dice generator.
Imports System.Media

Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called after a goalie is shaken up; hurtgoalie must already hold the goalie's name, and
    ''' vpossession decides which team's goalie can be injured.
    ''' </summary>
    Sub posthurt()
        pauselongwhistle()
        ' delpengo is one of the conditions for the resume and delayed-penalty branches below;
        ' those branches, or the faceoff branch, set it back to False.
        delpengo = True
        ' Dice.Next(0, 10) returns 0 to 9, so each die has ten equally likely faces, and each roll
        ' is shown in its label.
        reddice = Dice.Next(0, 10)
        reddiceshow.Text = reddice

        whitedice = Dice.Next(0, 10)
        whitediceshow.Text = whitedice

        yellowdice = Dice.Next(0, 10)
        yellowdiceshow.Text = yellowdice

        aftershot = False

        ' Both goalie-change buttons are shown whatever the injury roll turns out to be.
        changevgoalie.Visible = True
        Changehgoalie.Visible = True
        If vpossession = True Then
            ' With the visitors in possession the home goalie is the one at risk. He is injured
            ' only when the yellow die is 0 or 1 (2 faces of 10, 20%) and hnogoalieinjury is still
            ' False. That flag is set to True below, so while it stays set, any later hurt home
            ' goalie only gets the "slow to get up" line.
            If yellowdice > 1 Or hnogoalieinjury = True Then
                pxp.Text = pxp.Text & hurtgoalie & " is slow to get up... "
            Else
                fightorinjury = True
                ' The red die is rolled again so the severity does not depend on the first roll. A
                ' 0 means out for the next 3 games, a 9 means out for the next game, and 1 to 8
                ' means out for the rest of this game only. For example, a 4 gives "Out for game"
                ' here and "Left game - is OK" below.
                reddice = Dice.Next(0, 10)
                reddiceshow.Text = reddice
                changevgoalie.Visible = True
                Changehgoalie.Visible = True
                hgoalieishurt = True
                hnogoalieinjury = True
                If reddice = 0 Then
                    pxp.Text = pxp.Text & "Oh, " & hurtgoalie & " is down injured... It looks bad... He'll be helped to the tunnel... " & hurtgoalie & " is probably gone at least 3 games..."
                    ' Each summary entry goes on a new line in the form "(period) antitime team
                    ' goalie + INJURY - ... +". For the home side the team is hraw(1).
                    Pensummary.AppendText(vbNewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hurtgoalie & " + INJURY - Out next 3 games +")
                ElseIf reddice = 9 Then
                    pxp.Text = pxp.Text & "Oh, " & hurtgoalie & " is down injured... He'll be helped to the tunnel... " & hurtgoalie & " won't be back this game, I don't think he'd play in the next one either..."
                    Pensummary.AppendText(vbNewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hurtgoalie & " + INJURY - Out next game +")
                Else
                    pxp.Text = pxp.Text & "Oh, " & hurtgoalie & " is down, injured... He'll be helped to the tunnel, I think he's done for this game..."
                    Pensummary.AppendText(vbNewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hurtgoalie & " + INJURY - Out for game +")
                End If
                ' The slots are checked in order: slot 0 if hgoalie1in, else slot 1 if hgoalie2in,
                ' else slot 2. The same index is used for hgstatus, hgINJstatus and the column of
                ' row 0 in the Homegoalie grid.
                If hgoalie1in = True Then
                    hgstatus(0) = "OUT"
                    ' A bold strikeout font is created for that grid cell so the injured goalie
                    ' shows as crossed out.
                    Homegoalie(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                    ' The severity rule from the red die is applied again here, this time to the
                    ' stored injury status text.
                    If reddice = 0 Then
                        hgINJstatus(0) = "Will miss next 3 games"
                    ElseIf reddice = 9 Then
                        hgINJstatus(0) = "Will miss next game"
                    Else
                        hgINJstatus(0) = "Left game - is OK"
                    End If
                ElseIf hgoalie2in = True Then
                    hgstatus(1) = "OUT"
                    Homegoalie(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                    If reddice = 0 Then
                        hgINJstatus(1) = "Will miss next 3 games"
                    ElseIf reddice = 9 Then
                        hgINJstatus(1) = "Will miss next game"
                    Else
                        hgINJstatus(1) = "Left game - is OK"
                    End If
                Else
                    hgstatus(2) = "OUT"
                    Homegoalie(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                    If reddice = 0 Then
                        hgINJstatus(2) = "Will miss next 3 games"
                    ElseIf reddice = 9 Then
                        hgINJstatus(2) = "Will miss next game"
                    Else
                        hgINJstatus(2) = "Left game - is OK"
                    End If
                End If
            End If
        ElseIf vpossession = False Then
            ' Mirror of the home case for the visiting goalie when the home team has possession.
            ' It uses the same 20% yellow-die chance, but gates on vnogoalieinjury and uses
            ' vraw(1), vgstatus, vgINJstatus and visitorgoalie.
            If yellowdice > 1 Or vnogoalieinjury = True Then
                pxp.Text = pxp.Text & hurtgoalie & " is slow to get up... "
            Else
                fightorinjury = True
                reddice = Dice.Next(0, 10)
                reddiceshow.Text = reddice
                vnogoalieinjury = True
                vgoalieishurt = True
                Changehgoalie.Visible = True
                changevgoalie.Visible = True
                ' Same red-die severity mapping as the home case: 0 means 3 games, 9 means next
                ' game, any other face means this game only.
                If reddice = 0 Then
                    pxp.Text = pxp.Text & "Oh, " & hurtgoalie & " is down injured... It looks bad... He'll be helped to the tunnel... " & hurtgoalie & " is probably gone at least 3 games..."
                    Pensummary.AppendText(vbNewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & hurtgoalie & " + INJURY - Out next 3 games +")
                ElseIf reddice = 9 Then
                    pxp.Text = pxp.Text & "Oh, " & hurtgoalie & " is down injured... He'll be helped to the tunnel... " & hurtgoalie & " won't be back this game, I don't think he'd play in the next one either..."
                    Pensummary.AppendText(vbNewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & hurtgoalie & " + INJURY - Out next game +")
                Else
                    pxp.Text = pxp.Text & "Oh, " & hurtgoalie & " is down, injured... He'll be helped to the tunnel, I think he's done for this game..."
                    Pensummary.AppendText(vbNewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & hurtgoalie & " + INJURY - Out for game +")
                End If
                ' Same slot order as the home side: goalie 1, then goalie 2, then slot 2 by
                ' default.
                If vgoalie1in = True Then
                    vgstatus(0) = "OUT"
                    visitorgoalie(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                    If reddice = 0 Then
                        vgINJstatus(0) = "Will miss next 3 games"
                    ElseIf reddice = 9 Then
                        vgINJstatus(0) = "Will miss next game"
                    Else
                        vgINJstatus(0) = "Left game - is OK"
                    End If
                ElseIf vgoalie2in = True Then
                    vgstatus(1) = "OUT"
                    visitorgoalie(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                    If reddice = 0 Then
                        vgINJstatus(1) = "Will miss next 3 games"
                    ElseIf reddice = 9 Then
                        vgINJstatus(1) = "Will miss next game"
                    Else
                        vgINJstatus(1) = "Left game - is OK"
                    End If
                Else
                    vgstatus(2) = "OUT"
                    visitorgoalie(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                    If reddice = 0 Then
                        vgINJstatus(2) = "Will miss next 3 games"
                    ElseIf reddice = 9 Then
                        vgINJstatus(2) = "Will miss next game"
                    Else
                        vgINJstatus(2) = "Left game - is OK"
                    End If
                End If
            End If
        End If

        aftershot = False

        If aftershot = True Then
GoTo Aftershot
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
            delpengo = False
            ' If the visitors have pulled their goalie, play goes to an action roll instead of a
            ' visitor clear.
            If vpulltime = False Then
                vclear = True
            Else
                actiondice = True
            End If
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
            delpengo = False
            ' As above, a pulled home goalie sends play to the action roll instead of a home
            ' clear.
            If hpulltime = False Then
                hclear = True
            Else
                actiondice = True
            End If
        ElseIf DELAYEDPENALTY = True And delpengo = True Then
            clockrollspecial()
            pxp.Text = pxp.Text & " Penalty coming..."
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
        Else
            ' In every other case play restarts with a faceoff. delpengo is cleared so the
            ' branches above cannot trigger on a later call, and checkclock then runs against the
            ' updated state.
            delpengo = False
            faceoff = True
            Call checkclock()
        Aftershot:
        End If
        ' End-of-period handling runs only when the clock string is exactly "00:00", whichever
        ' branch ran above.
        If time = "00:00" Then

            ' A slot whose time reads "0:00" but whose check is not yet "---" is closed. The check
            ' becomes "---", the box label is rebuilt from time and check (for example "0:00
            ' ---"), and the order is set to 9999. The same rule applies to all four visitor slots
            ' and then all four home slots.
            If vpen1time = "0:00" And vpen1check <> "---" Then
                vpen1check = "---"
                vbox1.Text = vpen1time & "  " & vpen1check
                vpen1order = 9999
            End If
            If vpen2time = "0:00" And vpen2check <> "---" Then
                vpen2check = "---"
                vbox2.Text = vpen2time & "  " & vpen2check
                vpen2order = 9999
            End If
            If vpen3time = "0:00" And vpen3check <> "---" Then
                vpen3check = "---"
                vbox3.Text = vpen3time & "  " & vpen3check
                vpen3order = 9999
            End If
            If vpen4time = "0:00" And vpen4check <> "---" Then
                vpen4check = "---"
                vbox4.Text = vpen4time & "  " & vpen4check
                vpen4order = 9999
            End If

            If hpen1time = "0:00" And hpen1check <> "---" Then
                hpen1check = "---"
                hbox1.Text = hpen1time & "  " & hpen1check
                hpen1order = 9999
            End If
            If hpen2time = "0:00" And hpen2check <> "---" Then
                hpen2check = "---"
                hbox2.Text = hpen2time & "  " & hpen2check
                hpen2order = 9999
            End If
            If hpen3time = "0:00" And hpen3check <> "---" Then
                hpen3check = "---"
                hbox3.Text = hpen3time & "  " & hpen3check
                hpen3order = 9999
            End If
            If hpen4time = "0:00" And hpen4check <> "---" Then
                hpen4check = "---"
                hbox4.Text = hpen4time & "  " & hpen4check
                hpen4order = 9999
            End If

            ' Both penalty-box totals are reset before awardingPP runs, so it sees empty boxes at
            ' the end of the period.
            vboxtotal = 0
            hboxtotal = 0

            ' After the power-play update, goalie pulls are cancelled and every per-play flag is
            ' cleared, so the next period starts from a neutral state.
            awardingPP()
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
            ' periodend tells the rest of the game loop that the period has finished.
            periodend = True

            GoTo Understand
            End If
Understand:
    End Sub
    ''' <summary>
    ''' Like the other fixed-clip helpers, this plays one clip only when Sound is True.
    ''' AudioPlayMode.Background starts playback and returns at once without waiting.
    ''' </summary>
    Sub faceoffsound()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.faceoff, AudioPlayMode.Background)
        End If
    End Sub
    Sub periodhorn()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.Buzzer, AudioPlayMode.Background)
        End If
    End Sub
    Sub goalhorn()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.homegoal, AudioPlayMode.Background)
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 7) returns 1 to 6, so each of the six wrist-shot clips has a 1 in 6 chance. The
    ''' "6 To 7" case is only ever reached with a 6.
    ''' </summary>
    Sub wristshot()
        If Sound = True Then
            Dim wristdice As Integer = Dice.Next(1, 7)
            Select Case wristdice
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.shotone, AudioPlayMode.Background)
                Case Is = 2
                    My.Computer.Audio.Play(My.Resources.shottwo, AudioPlayMode.Background)
                Case Is = 3
                    My.Computer.Audio.Play(My.Resources.shotthree, AudioPlayMode.Background)
                Case Is = 4
                    My.Computer.Audio.Play(My.Resources.shotfour, AudioPlayMode.Background)
                Case Is = 5
                    My.Computer.Audio.Play(My.Resources.shotfive, AudioPlayMode.Background)
                Case 6 To 7
                    My.Computer.Audio.Play(My.Resources.shotsix, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 3) returns 1 or 2, giving an even split between the two slap-shot clips.
    ''' </summary>
    Sub slapshot()
        If Sound = True Then

            Dim slapdice As Integer = Dice.Next(1, 3)
            Select Case slapdice
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.slapshotone, AudioPlayMode.Background)
                Case 2 To 3
                    My.Computer.Audio.Play(My.Resources.slapshottwp, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 9) returns 1 to 8. Values 1 to 6 play the wrist-shot clips and 7 to 8 play the
    ''' slap-shot clips, so a wrist clip plays 6 times in 8 and a slap clip 2 times in 8.
    ''' </summary>
    Sub shotshot()
        If Sound = True Then
            Dim anykinddice As Integer = Dice.Next(1, 9)
            Select Case anykinddice
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.shotone, AudioPlayMode.Background)
                Case Is = 2
                    My.Computer.Audio.Play(My.Resources.shottwo, AudioPlayMode.Background)
                Case Is = 3
                    My.Computer.Audio.Play(My.Resources.shotthree, AudioPlayMode.Background)
                Case Is = 4
                    My.Computer.Audio.Play(My.Resources.shotfour, AudioPlayMode.Background)
                Case Is = 5
                    My.Computer.Audio.Play(My.Resources.shotfive, AudioPlayMode.Background)
                Case Is = 6
                    My.Computer.Audio.Play(My.Resources.shotsix, AudioPlayMode.Background)
                Case Is = 7
                    My.Computer.Audio.Play(My.Resources.slapshotone, AudioPlayMode.Background)
                Case 8 To 9
                    My.Computer.Audio.Play(My.Resources.slapshottwp, AudioPlayMode.Background)
            End Select
        End If
    End Sub

    Sub savewhistle()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.saveandwhistle, AudioPlayMode.Background)
        End If
    End Sub

    Sub glovewhistle()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.gloveandwhistle, AudioPlayMode.Background)
        End If
    End Sub
    Sub longwhistle()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.whistlelong, AudioPlayMode.Background)
        End If
    End Sub
    Sub shortwhistle()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.whistleshort, AudioPlayMode.Background)
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 3) returns 1 or 2, an even choice between two after-save whistle clips.
    ''' </summary>
    Sub aftersavepenwhistle()
        If Sound = True Then
            Dim whistlee As Integer = Dice.Next(1, 3)
            Select Case whistlee
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.aftersavewhistles, AudioPlayMode.Background)
                Case 2 To 3
                    My.Computer.Audio.Play(My.Resources.aftersavewhistlesone, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    Sub manywhistlessound()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.manywhistles, AudioPlayMode.Background)
        End If
    End Sub
    Sub sticktoboards()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.stickboards, AudioPlayMode.Background)
        End If
    End Sub
    Sub savetoboards()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.savetoboards, AudioPlayMode.Background)
        End If
    End Sub
    ''' <summary>
    ''' WaitToComplete blocks the calling thread until the pad-save clip has finished, so whatever
    ''' follows the call waits for the sound to end.
    ''' </summary>
    Sub savewait()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.padsave, AudioPlayMode.WaitToComplete)
        End If
    End Sub
    ''' <summary>
    ''' Also blocking: the caller waits for the save-to-stick clip to finish before going on.
    ''' </summary>
    Sub savestickwait()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.savetostick, AudioPlayMode.WaitToComplete)
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 6) returns 1 to 5, so each of the five board-hit clips has a 1 in 5 chance. The
    ''' "5 To 6" case is reached only with a 5.
    ''' </summary>
    Sub boardhitsound()
        If Sound = True Then
            Dim hitwhistle As Integer = Dice.Next(1, 6)
            Select Case hitwhistle
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.Boardhitone, AudioPlayMode.Background)
                Case Is = 2
                    My.Computer.Audio.Play(My.Resources.boardhittwo, AudioPlayMode.Background)
                Case Is = 3
                    My.Computer.Audio.Play(My.Resources.boardhitthree, AudioPlayMode.Background)
                Case Is = 4
                    My.Computer.Audio.Play(My.Resources.boardhitfour, AudioPlayMode.Background)
                Case 5 To 6
                    My.Computer.Audio.Play(My.Resources.boardhitfive, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    Sub outsticksound()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.outstickwhistle, AudioPlayMode.Background)
        End If
    End Sub
    Sub outboardsound()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.outboardwhistle, AudioPlayMode.Background)
        End If
    End Sub

    ''' <summary>
    ''' Plays the same clip that aftersavepenwhistle picks on a roll of 2. posthurt calls this
    ''' first, at the moment the whistle goes.
    ''' </summary>
    Sub pauselongwhistle()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.aftersavewhistlesone, AudioPlayMode.Background)
        End If
    End Sub

    Sub roadgoalsound()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.roadgoal, AudioPlayMode.Background)
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 7) returns 1 to 6, so each of the six skating clips is equally likely.
    ''' </summary>
    Sub skatesound()
        If Sound = True Then
            Dim skating As Integer = Dice.Next(1, 7)
            Select Case skating
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.skateone, AudioPlayMode.Background)
                Case Is = 2
                    My.Computer.Audio.Play(My.Resources.skatetwo, AudioPlayMode.Background)
                Case Is = 3
                    My.Computer.Audio.Play(My.Resources.skatethree, AudioPlayMode.Background)
                Case Is = 4
                    My.Computer.Audio.Play(My.Resources.skatefour, AudioPlayMode.Background)
                Case Is = 5
                    My.Computer.Audio.Play(My.Resources.skatefive, AudioPlayMode.Background)
                Case 6 To 7
                    My.Computer.Audio.Play(My.Resources.skatesix, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 8) returns 1 to 7, so each of the seven pass clips has a 1 in 7 chance. The "7
    ''' To 8" case is reached only with a 7.
    ''' </summary>
    Sub passsound()
        If Sound = True Then
            Dim pass As Integer = Dice.Next(1, 8)
            Select Case pass
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.passone, AudioPlayMode.Background)
                Case Is = 2
                    My.Computer.Audio.Play(My.Resources.passtwo, AudioPlayMode.Background)
                Case Is = 3
                    My.Computer.Audio.Play(My.Resources.passthree, AudioPlayMode.Background)
                Case Is = 4
                    My.Computer.Audio.Play(My.Resources.passfour, AudioPlayMode.Background)
                Case Is = 5
                    My.Computer.Audio.Play(My.Resources.passfive, AudioPlayMode.Background)
                Case Is = 6
                    My.Computer.Audio.Play(My.Resources.passsix, AudioPlayMode.Background)
                Case 7 To 8
                    My.Computer.Audio.Play(My.Resources.passseven, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Dice.Next(1, 4) returns 1 to 3, giving three equally likely stick-battle clips.
    ''' </summary>
    Sub bbsound()
        If Sound = True Then
            Dim othersticksound As Integer = Dice.Next(1, 4)
            Select Case othersticksound
                Case Is = 1
                    My.Computer.Audio.Play(My.Resources.stickbattle, AudioPlayMode.Background)
                Case Is = 2
                    My.Computer.Audio.Play(My.Resources.stickbattletwo, AudioPlayMode.Background)
                Case 3 To 4
                    My.Computer.Audio.Play(My.Resources.stickbattlethree, AudioPlayMode.Background)
            End Select
        End If
    End Sub
    Sub hurtwhistle()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.hitwhistle, AudioPlayMode.Background)
        End If
    End Sub
    Sub pipesound()
        If Sound = True Then
            My.Computer.Audio.Play(My.Resources.pipeblast, AudioPlayMode.Background)
        End If
    End Sub
End Class
