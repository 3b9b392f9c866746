' Holds the game screen's two menu buttons: one exits the program and the other abandons the
' current game and returns to team selection. Both handlers first clear CheckBox1 and then ask a
' yes/no question. If the answer is No, nothing else changes. The abandon path runs in a fixed
' order. It clears the per-slot status and injury arrays for skaters and goalies, then resets the
' game-flow, penalty, shootout, faceoff and power-play state. Next it zeroes every per-player,
' per-goalie and team game statistic. Only after all of that does it show TeamSelect and dispose
' this form.
Imports System.Media
Imports System.IO.Directory
Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO

Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

#Region "Menu Module"

    ''' <summary>
    ''' Handles the exit request. The only work done on Yes is closing the form named Intro.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' CheckBox1 is cleared before the prompt, so it stays unchecked even when the user answers
        ' No.
        CheckBox1.Checked = False
        ' MessageBox.Show returns the DialogResult of the button pressed, and only Yes leads on to
        ' closing anything.
        If MessageBox.Show("Are you sure you want to exit PELNORIX Hockey?", "PELNORIX Hockey", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' Closes Intro, not this form. This handler does not dispose or reset the game screen
            ' itself.
            Intro.Close()
        End If
    End Sub

    'Tie Team Select Screen Players
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' As with the exit button, CheckBox1 is cleared unconditionally, before the user has
        ' confirmed anything.
        CheckBox1.Checked = False
        ' f starts at 0 because an Integer defaults to 0. The first loop relies on this, since f
        ' is not set explicitly before it.
        Dim f As Integer

        ' Every reset below sits inside this branch. On No, the game and all its state are left
        ' exactly as they were.
        If MessageBox.Show("Are you sure you want to return to the Team Select screen? The game will be abandoned.", "PELNORIX Hockey", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

            'The following unties the Team Select screens players and resets the damaged and day to day listings.
            '--------------
            While f <> 10
                'Clear both offensive players and defensive players Popup frames
                If vostatus(f) <> "" And voINJstatus(f) <> "" Then vostatus(f) = ""
                ' The single-line If above clears vostatus(f) only when both vostatus(f) and
                ' voINJstatus(f) are non-empty, and the And evaluates both sides. A slot with a
                ' status but an empty injury entry keeps its status. The injury entry on this line
                ' is then cleared for every slot whatever its earlier value.
                voINJstatus(f) = ""
                ' Same conditional pattern for the vd arrays: the status is kept unless an injury
                ' entry was also present, and the injury entry is always cleared.
                If vdstatus(f) <> "" And vdINJstatus(f) <> "" Then vdstatus(f) = ""
                vdINJstatus(f) = ""
                ' Same pattern for the ho arrays.
                If hostatus(f) <> "" And hoINJstatus(f) <> "" Then hostatus(f) = ""
                hoINJstatus(f) = ""
                ' Same pattern for the hd arrays.
                If hdstatus(f) <> "" And hdINJstatus(f) <> "" Then hdstatus(f) = ""
                hdINJstatus(f) = ""
                ' The loop ends when f reaches 10, so it visits indices 0 through 9. Each of these
                ' eight arrays must therefore hold at least 10 elements, or indexing fails.
                f = f + 1

            End While
            '----------End

            'Resets confirmation flags
            '----------
            hputgoalieback = False
            ' These confirmation flags are cleared before the goalie arrays are touched. Several
            ' of them are assigned False again later in this branch, which leaves them unchanged.
            vputgoalieback = False
            DELAYEDPENALTY = False
            vgamemisconduct = False
            hgamemisconduct = False
            LongtextPause = False
            freetoadvance = False
            vgoalieishurt = False
            hgoalieishurt = False
            hinjurytwo = False
            vinjurytwo = False
            delpengo = False
            shotaction = False
            advanceperiod = False
            injuryboth = False
            injurybothactiontwo = False
            faceoffaction = False
            faceoff = False
            '----------End

            'Game Screen Goalies Popup frames 
            '----------
            f = 0
            ' f was reset to 0 just above because the skater loop left it at 10. This loop covers
            ' indices 0 to 2, so the goalie arrays need at least 3 elements.
            While (f) <> 3
                'Clear both offensive players and defensive players Popup frames
                If vgstatus(f) <> "" And vgINJstatus(f) <> "" Then vgstatus(f) = ""
                ' Same rule as for skaters: a goalie's status is cleared only when an injury entry
                ' was also present, and the injury entry is always cleared.
                vgINJstatus(f) = ""
                If hgstatus(f) <> "" And hgINJstatus(f) <> "" Then hgstatus(f) = ""
                hgINJstatus(f) = ""
                f = f + 1
            End While
            '----------End

            'Set Game Screen Player arrays for form load - resets the lineups
            '----------
            f = 0
            gotoshootout = False
            vpulltime = False
            hpulltime = False
            ' Unlike the surrounding value resets, these two lines hide controls on this form.
            ' They are hidden just before the form is disposed at the end of this branch.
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
            onetimer = False
            aftershot = False
            shootouthomeshot = False
            shootouthomeshotresult = False
            shootoutvisitorshot = False
            shootoutvisitorshotresult = False
            crunchtime = False
            ' fightcount goes to 0 here and again near the end of the branch, so it is zero when
            ' TeamSelect is shown.
            fightcount = 0
            gameend = False
            ' zone is set to 2.5, a fractional value. If zone were declared as an Integer, VB
            ' would round this to 2 on assignment, so its type matters if this line is changed.
            zone = 2.5
            ' The running penalty order counters return to 0, while each per-slot order below is
            ' set to 9999 instead.
            vpenorder = 0
            hpenorder = 0
            ' All eight penalty order slots, four per side, are given the same value of 9999, so
            ' no slot stands ahead of another after the reset.
            vpen1order = 9999
            vpen2order = 9999
            vpen3order = 9999
            vpen4order = 9999
            hpen1order = 9999
            hpen2order = 9999
            hpen3order = 9999
            hpen4order = 9999
            vnogoalieinjury = False
            hnogoalieinjury = False
            vpossession = False
            hpenalized1 = ""
            vpenalized1 = ""
            penaltyon = ""
            penaltytype = ""
            penaltyname = ""
            DELPENSIDE = ""
            DELPENTYPE = ""
            DELPENNAME = ""
            DELPENPLAYER = ""
            DELAYEDPENALTY = False
            ' Penalty times are kept as text in minutes:seconds form, so the reset writes "0:00"
            ' rather than a number.
            vpen1time = "0:00"
            vpen2time = "0:00"
            vpen3time = "0:00"
            vpen4time = "0:00"
            hpen1time = "0:00"
            hpen2time = "0:00"
            hpen3time = "0:00"
            hpen4time = "0:00"
            vpen1type = ""
            vpen2type = ""
            vpen3type = ""
            vpen4type = ""
            hpen1type = ""
            hpen2type = ""
            hpen3type = ""
            hpen4type = ""
            penison = ""
            fightorinjury = False
            vpenaltyname = ""
            vpenaltytype = ""
            hpenaltyname = ""
            hpenaltytype = ""
            ' Both box totals go to 0, together with the four-slot penalty times, types and orders
            ' reset above.
            vboxtotal = 0
            hboxtotal = 0

            'set game screen player damaged and temp facts
            '----------
            vd0tempinj = False
            ' One temporary-injury Boolean per lineup slot: 10 each for vd, vo, hd and ho,
            ' numbered 0 to 9, and 3 each for vg and hg, numbered 0 to 2. This matches the array
            ' ranges cleared in the two loops.
            vd1tempinj = False
            vd2tempinj = False
            vd3tempinj = False
            vd4tempinj = False
            vd5tempinj = False
            vd6tempinj = False
            vd7tempinj = False
            vd8tempinj = False
            vd9tempinj = False
            vo0tempinj = False
            vo1tempinj = False
            vo2tempinj = False
            vo3tempinj = False
            vo4tempinj = False
            vo5tempinj = False
            vo6tempinj = False
            vo7tempinj = False
            vo8tempinj = False
            vo9tempinj = False
            vg0tempinj = False
            vg1tempinj = False
            vg2tempinj = False
            hd0tempinj = False
            hd1tempinj = False
            hd2tempinj = False
            hd3tempinj = False
            hd4tempinj = False
            hd5tempinj = False
            hd6tempinj = False
            hd7tempinj = False
            hd8tempinj = False
            hd9tempinj = False
            ho0tempinj = False
            ho1tempinj = False
            ho2tempinj = False
            ho3tempinj = False
            ho4tempinj = False
            ho5tempinj = False
            ho6tempinj = False
            ho7tempinj = False
            ho8tempinj = False
            ho9tempinj = False
            hg0tempinj = False
            hg1tempinj = False
            hg2tempinj = False
            ' The hotmod values are numbered 1 to 3, while the goalie temporary-injury flags just
            ' above are numbered 0 to 2.
            vg1hotmod = 0
            vg2hotmod = 0
            vg3hotmod = 0
            hg1hotmod = 0
            hg2hotmod = 0
            hg3hotmod = 0
            ' Four shot counters and four goal counters per side are zeroed, in matching groups
            ' for v and h.
            voneshots = 0
            vtwoshots = 0
            vthreeshots = 0
            vfourshots = 0
            honeshots = 0
            htwoshots = 0
            hthreeshots = 0
            hfourshots = 0
            v1pgoals = 0
            v2pgoals = 0
            v3pgoals = 0
            v4pgoals = 0
            h1pgoals = 0
            h2pgoals = 0
            h3pgoals = 0
            h4pgoals = 0
            ' After the reset neither side is under CPU control and neither has a pending CPU
            ' goalie change. Autoroll is also off.
            hcpucontrol = False
            vcpucontrol = False
            vcpugoaliechange = False
            hcpugoaliechange = False
            Autoroll = False
            ' The two hotmodeligible flags reset to True, unlike most flags here, so both sides
            ' start eligible again.
            vhotmodeligible = True
            goalscoredby = ""
            hhotmodeligible = True
            firstpenalty = ""
            secondpenalty = ""
            clearit = False
            shotrating = 0
            multirebound = False
            multireboundchance = False
            multireboundrestriction = False
            postthirdshot = False
            postfourthshot = False
            postfifthshot = False
            Shootoutintro = False
            ' The shootout state is reset as a group: turn, goalie names, scores, and the per-side
            ' shot and result flags.
            shootoutturn = 0
            vgshootoutname = ""
            hgshootoutname = ""
            vshootoutscore = 0
            hshootoutscore = 0
            shootouthomeshot = False
            shootouthomeshotresult = False
            shootoutvisitorshot = False
            shootoutvisitorshotresult = False
            vclear = False
            hclear = False
            vinjurytwo = False
            periodoverpencheck = False
            shotaction = False
            faceoff = False
            injurybothactiontwo = False
            faceoffaction = False
            delpengo = False
            actiondice = False
            ' aftershotbb is one of the few flags here that resets to True rather than False.
            aftershotbb = True
            reboundchance = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
            periodend = False
            VPOWERPLAY = False
            VPOWERPLAY2 = False
            HPOWERPLAY = False
            HPOWERPLAY2 = False
            advanceperiod = False
            gotoshootout = False
            passdefender = ""
            vpulltime = False
            hpulltime = False
            goaliechange = ""
            penaltytwo = False
            hpenname = ""
            vpenname = ""
            whistle = False
            ' faceoffline returns to -1 rather than 0.
            faceoffline = -1
            ' All eight penalty check slots get the same "---" text, matching the four-per-side
            ' layout of the other penalty fields.
            vpen1check = "---"
            vpen2check = "---"
            vpen3check = "---"
            vpen4check = "---"
            hpen1check = "---"
            hpen2check = "---"
            hpen3check = "---"
            hpen4check = "---"
            delayedorinstant = ""
            vfaceofftaker = ""
            hfaceofftaker = ""
            vfaceoffgood = False
            hfaceoffgood = False
            goalieforfo = ""
            '----------End

            'update PBP and Game Stats - From report and team select table    'Playing Defense-----------
            '------------------------------------------------------------------
            'Players 1-10 Game Stats - Shots, Goals, Assists, Points, PIMS, Notes
            '----------
            v1sh = 0
            ' Per-skater game stats for slots 1 to 10: shots, goals, assists, points, pm and PIM
            ' all go to 0.
            v2sh = 0
            v3sh = 0
            v4sh = 0
            v5sh = 0
            v6sh = 0
            v7sh = 0
            v8sh = 0
            v9sh = 0
            v10sh = 0
            v1g = 0
            v2g = 0
            v3g = 0
            v4g = 0
            v5g = 0
            v6g = 0
            v7g = 0
            v8g = 0
            v9g = 0
            v10g = 0
            v1a = 0
            v2a = 0
            v3a = 0
            v4a = 0
            v5a = 0
            v6a = 0
            v7a = 0
            v8a = 0
            v9a = 0
            v10a = 0
            v1p = 0
            v2p = 0
            v3p = 0
            v4p = 0
            v5p = 0
            v6p = 0
            v7p = 0
            v8p = 0
            v9p = 0
            v10p = 0
            v1pm = 0
            v2pm = 0
            v3pm = 0
            v4pm = 0
            v5pm = 0
            v6pm = 0
            v7pm = 0
            v8pm = 0
            v9pm = 0
            v10pm = 0
            v1PIM = 0
            v2PIM = 0
            v3PIM = 0
            v4PIM = 0
            v5PIM = 0
            v6PIM = 0
            v7PIM = 0
            v8PIM = 0
            v9PIM = 0
            v10PIM = 0
            ' Notes are reset to a single space, not an empty string. Code that compares a note
            ' with "" will therefore see these as non-empty.
            v1notes = " "
            v2notes = " "
            v3notes = " "
            v4notes = " "
            v5notes = " "
            v6notes = " "
            v7notes = " "
            v8notes = " "
            v9notes = " "
            v10notes = " "
            ' The same stat fields are reset for slots 11 to 20, so each side's 20 numbered
            ' skaters are covered.
            v11sh = 0
            v12sh = 0
            v13sh = 0
            v14sh = 0
            v15sh = 0
            v16sh = 0
            v17sh = 0
            v18sh = 0
            v19sh = 0
            v20sh = 0
            v11g = 0
            v12g = 0
            v13g = 0
            v14g = 0
            v15g = 0
            v16g = 0
            v17g = 0
            v18g = 0
            v19g = 0
            v20g = 0
            v11a = 0
            v12a = 0
            v13a = 0
            v14a = 0
            v15a = 0
            v16a = 0
            v17a = 0
            v18a = 0
            v19a = 0
            v20a = 0
            v11p = 0
            v12p = 0
            v13p = 0
            v14p = 0
            v15p = 0
            v16p = 0
            v17p = 0
            v18p = 0
            v19p = 0
            v20p = 0
            v11pm = 0
            v12pm = 0
            v13pm = 0
            v14pm = 0
            v15pm = 0
            v16pm = 0
            v17pm = 0
            v18pm = 0
            v19pm = 0
            v20pm = 0
            v11PIM = 0
            v12PIM = 0
            v13PIM = 0
            v14PIM = 0
            v15PIM = 0
            v16PIM = 0
            v17PIM = 0
            v18PIM = 0
            v19PIM = 0
            v20PIM = 0
            v11notes = " "
            v12notes = " "
            v13notes = " "
            v14notes = " "
            v15notes = " "
            v16notes = " "
            v17notes = " "
            v18notes = " "
            v19notes = " "
            v20notes = " "
            '----------End

            'Goalies GA, SH, SV, SV% Game Stats

            vg1ga = 0
            ' Goals against, shots and saves for each of the three v goalies go to 0.
            vg1sh = 0
            vg1sv = 0
            ' Save percentage resets to 100 while shots and saves are 0. A goalie who faces no
            ' shots in the new game shows 100, not 0.
            vg1svp = 100
            vg2ga = 0
            vg2sh = 0
            vg2sv = 0
            vg2svp = 100
            vg3ga = 0
            vg3sh = 0
            vg3sv = 0
            vg3svp = 100

            'Players 1-10 Game Stats - Shots, Goals, Assists, Points, PIMS, Notes
            '----------
            h1sh = 0
            ' The h skater stats mirror the v block: slots 1 to 20, each with the same six numeric
            ' fields and a single-space note.
            h2sh = 0
            h3sh = 0
            h4sh = 0
            h5sh = 0
            h6sh = 0
            h7sh = 0
            h8sh = 0
            h9sh = 0
            h10sh = 0
            h1g = 0
            h2g = 0
            h3g = 0
            h4g = 0
            h5g = 0
            h6g = 0
            h7g = 0
            h8g = 0
            h9g = 0
            h10g = 0
            h1a = 0
            h2a = 0
            h3a = 0
            h4a = 0
            h5a = 0
            h6a = 0
            h7a = 0
            h8a = 0
            h9a = 0
            h10a = 0
            h1p = 0
            h2p = 0
            h3p = 0
            h4p = 0
            h5p = 0
            h6p = 0
            h7p = 0
            h8p = 0
            h9p = 0
            h10p = 0
            h1pm = 0
            h2pm = 0
            h3pm = 0
            h4pm = 0
            h5pm = 0
            h6pm = 0
            h7pm = 0
            h8pm = 0
            h9pm = 0
            h10pm = 0
            h1PIM = 0
            h2PIM = 0
            h3PIM = 0
            h4PIM = 0
            h5PIM = 0
            h6PIM = 0
            h7PIM = 0
            h8PIM = 0
            h9PIM = 0
            h10PIM = 0
            h1notes = " "
            h2notes = " "
            h3notes = " "
            h4notes = " "
            h5notes = " "
            h6notes = " "
            h7notes = " "
            h8notes = " "
            h9notes = " "
            h10notes = " "
            h11sh = 0
            h12sh = 0
            h13sh = 0
            h14sh = 0
            h15sh = 0
            h16sh = 0
            h17sh = 0
            h18sh = 0
            h19sh = 0
            h20sh = 0
            h11g = 0
            h12g = 0
            h13g = 0
            h14g = 0
            h15g = 0
            h16g = 0
            h17g = 0
            h18g = 0
            h19g = 0
            h20g = 0
            h11a = 0
            h12a = 0
            h13a = 0
            h14a = 0
            h15a = 0
            h16a = 0
            h17a = 0
            h18a = 0
            h19a = 0
            h20a = 0
            h11p = 0
            h12p = 0
            h13p = 0
            h14p = 0
            h15p = 0
            h16p = 0
            h17p = 0
            h18p = 0
            h19p = 0
            h20p = 0
            h11pm = 0
            h12pm = 0
            h13pm = 0
            h14pm = 0
            h15pm = 0
            h16pm = 0
            h17pm = 0
            h18pm = 0
            h19pm = 0
            h20pm = 0
            h11PIM = 0
            h12PIM = 0
            h13PIM = 0
            h14PIM = 0
            h15PIM = 0
            h16PIM = 0
            h17PIM = 0
            h18PIM = 0
            h19PIM = 0
            h20PIM = 0
            h11notes = " "
            h12notes = " "
            h13notes = " "
            h14notes = " "
            h15notes = " "
            h16notes = " "
            h17notes = " "
            h18notes = " "
            h19notes = " "
            h20notes = " "
            '----------End

            'Goalies GA, SH, SV, SV% Game Stats

            hg1ga = 0
            ' The h goalies mirror the v goalie reset, with three goalies each getting zero goals
            ' against, shots and saves.
            hg1sh = 0
            hg1sv = 0
            ' As for the v goalies, save percentage starts at 100 with no shots faced.
            hg1svp = 100
            hg2ga = 0
            hg2sh = 0
            hg2sv = 0
            hg2svp = 100
            hg3ga = 0
            hg3sh = 0
            hg3sv = 0
            hg3svp = 100
            '----------End

            'Teams total game Shots and Scores
            '----------
            vshots = 0
            ' Team shot totals and scores are zeroed, so the next game starts at 0 to 0 with no
            ' shots.
            hshots = 0
            vscore = 0
            hscore = 0
            ' period goes to 0, the last of the game-clock state cleared before leaving this
            ' screen.
            period = 0
            freetoadvance = False
            vgoalieishurt = False
            hgoalieishurt = False
            vputgoalieback = False
            hputgoalieback = False
            vgamemisconduct = False
            hgamemisconduct = False
            fightcount = 0
            isabreakaway = False
            LongtextPause = False
            passISstolen = False
            ' TeamSelect is shown non-modally, so execution continues straight on to Dispose.
            ' Every reset above has already run by this point.
            TeamSelect.Show()
            ' Disposing this form closes it and releases its controls, including vpull and hpull.
            ' Nothing after this line uses the form.
            Dispose()
            '----------End

        End If

    End Sub
    '------------End

#End Region

End Class
