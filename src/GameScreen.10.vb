' Resolves a puck battle along the boards: writes play-by-play into pxp and gives the puck to one
' side. Unless a shot has just been taken, boardbattle first moves the visible marker to a boards
' label and sets zone. zone then decides which home and visitor grids supply the two players,
' picked by the rows in yellowdice and whitedice. The picks are compared with the penalty-check
' names to choose between keeping possession, awarding the puck outright, or a rating contest, and
' the winning side's colors and text are painted on a visible boards label. The state left in
' vpossession, zone, aftershot, aftershotbb, delpengo and the power-play flags then picks one
' follow-up: a clear flag, the whistle sequence, actiondice or checkclock, so zone must be set
' before the picks and possession before the final checks.
Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' yellowdice and whitedice are read as grid rows 0 to 9 before this method changes them, so
    ''' both must already hold a value in that range when it runs. The roll-offs below may step
    ''' either one forward, and the stepped value is kept after the method returns. whitedice is
    ''' read again by the tie rule in the rating contest.
    ''' </summary>
    Sub boardbattle()


        ' With aftershot True the marker does not move, no board-hit sound plays, and zone keeps
        ' its earlier value. The text written later replaces pxp.Text instead of extending the
        ' pinned sentence.
        If aftershot = True Then

        Else

            ' Only the first matching group is used. The marker moves to that group's boards
            ' label, the group's other labels are hidden, and zone is set to a value from 1 to 4.
            If vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Or vcrease.Visible = True Then
                ' Each group replaces pxp.Text rather than appending, so this pinned sentence
                ' starts the line that the possession and battle text below extend. If no group
                ' matches, pxp.Text and zone are left as they were, but the board-hit sound still
                ' plays.
                pxp.Text = puckcarrier & " is pinned to the boards, "
                vhicircle.Visible = False
                vhiwin.Visible = False
                vcrease.Visible = False
                ' The boards label is shown even when the match came from another label in the
                ' group, so the recolor below, which checks only boards labels, has a target.
                vhibb.Visible = True
                zone = 1
            ElseIf vlobb.Visible = True Or vlocircle.Visible = True Or vlowin.Visible = True Or vmid.Visible = True Then
                pxp.Text = puckcarrier & " gets pinned in the corner, "
                vlocircle.Visible = False
                vlowin.Visible = False
                vmid.Visible = False
                vlobb.Visible = True
                zone = 1
            ElseIf v2hibb.Visible = True Or v2circlehi.Visible = True Or v2cwinhi.Visible = True Or center.Visible = True Then
                pxp.Text = puckcarrier & " is driven hard into the boards, "
                v2circlehi.Visible = False
                v2cwinhi.Visible = False
                center.Visible = False
                v2hibb.Visible = True
                zone = 2
            ElseIf v2lobb.Visible = True Or v2circlelo.Visible = True Or v2cwinlo.Visible = True Then
                pxp.Text = puckcarrier & " gets pinned on the wall, "
                v2circlelo.Visible = False
                v2cwinlo.Visible = False
                v2lobb.Visible = True
                zone = 2
            ElseIf h3lobb.Visible = True Or h3circlelo.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                pxp.Text = puckcarrier & " is tied up against the boards, "
                h3circlelo.Visible = False
                h3cwinlo.Visible = False
                center.Visible = False
                h3lobb.Visible = True
                zone = 3
            ElseIf h3hibb.Visible = True Or h3circlehi.Visible = True Or h3cwinhi.Visible = True Then
                pxp.Text = puckcarrier & " is driven into the boards, "
                h3circlehi.Visible = False
                h3cwinhi.Visible = False
                h3hibb.Visible = True
                zone = 3
            ElseIf hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Or hcrease.Visible = True Then
                pxp.Text = puckcarrier & " is tied up in deep, "
                hhicircle.Visible = False
                hhiwin.Visible = False
                hcrease.Visible = False
                hhibb.Visible = True
                zone = 4
            ElseIf hlobb.Visible = True Or hlocircle.Visible = True Or hlowin.Visible = True Or hmid.Visible = True Then
                pxp.Text = puckcarrier & " gets pinned in the corner, "
                hlocircle.Visible = False
                hlowin.Visible = False
                hmid.Visible = False
                hlobb.Visible = True
                zone = 4
            End If
            ' Plays on every call made without aftershot, including a call where no group matched
            ' above.
            boardhitsound()

        End If


        ' hdefense always holds the home pick and vdefense the visitor pick, whichever grid they
        ' are read from.
        Dim hdefense As String
        Dim vdefense As String
        ' Zones 1 and 2 pair a home offense player with a visitor defense player, and zones 3 and
        ' 4 pair home defense with visitor offense. The names chosen here are what the penalty
        ' checks and the rating lookup compare.
        If zone < 3 Then
            ' Zones 1 and 2 read home from Homeoffense, checked against hostatus, and read visitor
            ' from visitordefense, checked against vdstatus. In the roll-off, each grid is paired
            ' with its own status list.
            hdefense = Homeoffense(0, yellowdice).Value
            vdefense = visitordefense(0, whitedice).Value
            'roll off home out dice
            If hostatus(yellowdice) = "OUT" Or hdefense.Substring(0, 1) = " " Then
                ' Steps the die to the next slot, wrapping 9 back to 0, until the player is not
                ' OUT and the name does not start with a space. If all ten slots fail, this loop
                ' never ends, so at least one such player must be on the grid. Each name needs at
                ' least one character or Substring throws.
                Do Until hostatus(yellowdice) <> "OUT" And hdefense.Substring(0, 1) <> " "
                    yellowdice = yellowdice + 1
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    ' Only the name is read again here. The OUT status is checked again through
                    ' hostatus(yellowdice) in the loop test, using the new row. Example: if rows 8
                    ' and 9 are OUT and row 0 is not, a start of 8 stops at 0.
                    hdefense = Homeoffense(0, yellowdice).Value
                Loop
            End If
            'roll off visitors out dice
            If vdstatus(whitedice) = "OUT" Or vdefense.Substring(0, 1) = " " Then
                ' Same roll-off for the visitor pick, stepping whitedice. The stepped value is
                ' kept, so the tie rule later sees the row that was actually used, not the first
                ' roll.
                Do Until vdstatus(whitedice) <> "OUT" And vdefense.Substring(0, 1) <> " "
                    whitedice = whitedice + 1
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    vdefense = visitordefense(0, whitedice).Value
                Loop
            End If
        Else
            ' Zones 3 and 4 swap the grids: home comes from Homedefense and is checked against
            ' hdstatus, and visitor comes from visitoroffense and is checked against vostatus. The
            ' wrap rule is the same as above.
            hdefense = Homedefense(0, yellowdice).Value
            vdefense = visitoroffense(0, whitedice).Value
            'roll off home out dice
            If hdstatus(yellowdice) = "OUT" Or hdefense.Substring(0, 1) = " " Then
                Do Until hdstatus(yellowdice) <> "OUT" And hdefense.Substring(0, 1) <> " "
                    yellowdice = yellowdice + 1
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    hdefense = Homedefense(0, yellowdice).Value
                Loop
            End If
            'roll off visitors out dice
            If vostatus(whitedice) = "OUT" Or vdefense.Substring(0, 1) = " " Then
                Do Until vostatus(whitedice) <> "OUT" And vdefense.Substring(0, 1) <> " "
                    whitedice = whitedice + 1
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    vdefense = visitoroffense(0, whitedice).Value
                Loop
            End If
        End If

        ' When the picks on both sides match one of the four penalty-check names, neither player
        ' wins the puck. Possession stays with the side that already had it, and only the marker
        ' is recolored. This branch leaves delpengo untouched, unlike the three below.
        If (vdefense = vpen1check Or vdefense = vpen2check Or vdefense = vpen3check Or vdefense = vpen4check) And (hdefense = hpen1check Or hdefense = hpen2check Or hdefense = hpen3check Or hdefense = hpen4check) Then 'if home and visitor stick penalty contact...
            ' With aftershot True the text is replaced. With aftershot False and a delayed penalty
            ' nothing is written. With neither, the line is appended to the pinned sentence.
            If aftershot = True Then
                pxp.Text = "More players come together, jabbing away at the puck in the corner..."
                ' Setting aftershotbb skips the clear tests at the end of the method. After a
                ' shot, this branch therefore ends with actiondice set, unless the delayed-penalty
                ' whistle branch applies first.
                aftershotbb = True
                bbsound()
            ElseIf DELAYEDPENALTY = False Then
                ' puckcarrier is not changed in this branch, so the player who was pinned keeps
                ' the puck in the text and in play.
                pxp.Text = pxp.Text & "but manages to skate away with the puck..."
                aftershotbb = False
            End If
            'team gains possession of puck automatically and this turn repeats
            If vpossession = True Then
                ' The visitor keeps the puck: the boards label gets vraw(1) and the visitorname
                ' colors. In every outcome of this method, SwitchTab1 goes with visitor possession
                ' and SwitchTab2 with home possession.
                SwitchTab1()
                ' The recolor takes the first visible boards label in the order vhibb, vlobb,
                ' v2lobb, v2hibb, h3lobb, h3hibb, hhibb, hlobb. If none is visible, no label
                ' changes.
                If vhibb.Visible = True Then
                    ' vraw(1) and hraw(1) are the only texts this method writes onto a boards
                    ' label.
                    vhibb.Text = vraw(1)
                    vhibb.BackColor = visitorname.BackColor
                    vhibb.ForeColor = visitorname.ForeColor
                ElseIf vlobb.Visible = True Then
                    vlobb.Text = vraw(1)
                    vlobb.BackColor = visitorname.BackColor
                    vlobb.ForeColor = visitorname.ForeColor
                ElseIf v2lobb.Visible = True Then
                    v2lobb.Text = vraw(1)
                    v2lobb.BackColor = visitorname.BackColor
                    v2lobb.ForeColor = visitorname.ForeColor
                ElseIf v2hibb.Visible = True Then
                    v2hibb.Text = vraw(1)
                    v2hibb.BackColor = visitorname.BackColor
                    v2hibb.ForeColor = visitorname.ForeColor
                ElseIf h3lobb.Visible = True Then
                    h3lobb.Text = vraw(1)
                    h3lobb.BackColor = visitorname.BackColor
                    h3lobb.ForeColor = visitorname.ForeColor
                ElseIf h3hibb.Visible = True Then
                    h3hibb.Text = vraw(1)
                    h3hibb.BackColor = visitorname.BackColor
                    h3hibb.ForeColor = visitorname.ForeColor
                ElseIf hhibb.Visible = True Then
                    hhibb.Text = vraw(1)
                    hhibb.BackColor = visitorname.BackColor
                    hhibb.ForeColor = visitorname.ForeColor
                ElseIf hlobb.Visible = True Then
                    hlobb.Text = vraw(1)
                    hlobb.BackColor = visitorname.BackColor
                    hlobb.ForeColor = visitorname.ForeColor
                End If
                vpossession = True
                SwitchTab1()
                actiondice = True
            Else
                ' The home side keeps the puck: the label gets hraw(1) and the homename colors,
                ' mirroring the visitor case.
                SwitchTab2()
                If vhibb.Visible = True Then
                    vhibb.Text = hraw(1)
                    vhibb.BackColor = homename.BackColor
                    vhibb.ForeColor = homename.ForeColor
                ElseIf vlobb.Visible = True Then
                    vlobb.Text = hraw(1)
                    vlobb.BackColor = homename.BackColor
                    vlobb.ForeColor = homename.ForeColor
                ElseIf v2lobb.Visible = True Then
                    v2lobb.Text = hraw(1)
                    v2lobb.BackColor = homename.BackColor
                    v2lobb.ForeColor = homename.ForeColor
                ElseIf v2hibb.Visible = True Then
                    v2hibb.Text = hraw(1)
                    v2hibb.BackColor = homename.BackColor
                    v2hibb.ForeColor = homename.ForeColor
                ElseIf h3lobb.Visible = True Then
                    h3lobb.Text = hraw(1)
                    h3lobb.BackColor = homename.BackColor
                    h3lobb.ForeColor = homename.ForeColor
                ElseIf h3hibb.Visible = True Then
                    h3hibb.Text = hraw(1)
                    h3hibb.BackColor = homename.BackColor
                    h3hibb.ForeColor = homename.ForeColor
                ElseIf hhibb.Visible = True Then
                    hhibb.Text = hraw(1)
                    hhibb.BackColor = homename.BackColor
                    hhibb.ForeColor = homename.ForeColor
                ElseIf hlobb.Visible = True Then
                    hlobb.Text = hraw(1)
                    hlobb.BackColor = homename.BackColor
                    hlobb.ForeColor = homename.ForeColor
                End If
                vpossession = False
                actiondice = True
            End If
            ' Every outcome of the battle clears both assists.
            assist1 = ""
            assist2 = ""
            actiondice = True
        ElseIf vdefense <> vpen1check And vdefense <> vpen2check And vdefense <> vpen3check And vdefense <> vpen4check And (hdefense = hpen1check Or hdefense = hpen2check Or hdefense = hpen3check Or hdefense = hpen4check) Then 'if only home defender has stick penalty...
            ' Reached when only the home pick matches a home penalty check, so the visitor pick
            ' takes the puck without a rating contest. delpengo is set so the delayed-penalty
            ' whistle or clear checks at the end can act.
            delpengo = True
            If aftershot = True Then
                pxp.Text = "Players are fighting for position in the corner..."
                aftershotbb = True
                bbsound()
            ElseIf DELAYEDPENALTY = False Then
                ' vdefense is named as the new carrier here. The assignment to puckcarrier below
                ' runs whether or not this text is written.
                pxp.Text = pxp.Text & "but " & vdefense & " manages to skate away with the puck..."
                SwitchTab1()
                aftershotbb = False
                ' blockchance is set only when the visitor gains the puck in zone 4 and is cleared
                ' in any other zone. After a shot or during a delayed penalty it is left
                ' untouched.
                If zone = 4 Then
                    blockchance = True
                Else
                    blockchance = False
                End If
            End If
            assist2 = ""
            assist1 = ""
            puckcarrier = vdefense
            If vhibb.Visible = True Then
                vhibb.Text = vraw(1)
                vhibb.BackColor = visitorname.BackColor
                vhibb.ForeColor = visitorname.ForeColor
            ElseIf vlobb.Visible = True Then
                vlobb.Text = vraw(1)
                vlobb.BackColor = visitorname.BackColor
                vlobb.ForeColor = visitorname.ForeColor
            ElseIf v2lobb.Visible = True Then
                v2lobb.Text = vraw(1)
                v2lobb.BackColor = visitorname.BackColor
                v2lobb.ForeColor = visitorname.ForeColor
            ElseIf v2hibb.Visible = True Then
                v2hibb.Text = vraw(1)
                v2hibb.BackColor = visitorname.BackColor
                v2hibb.ForeColor = visitorname.ForeColor
            ElseIf h3lobb.Visible = True Then
                h3lobb.Text = vraw(1)
                h3lobb.BackColor = visitorname.BackColor
                h3lobb.ForeColor = visitorname.ForeColor
            ElseIf h3hibb.Visible = True Then
                h3hibb.Text = vraw(1)
                h3hibb.BackColor = visitorname.BackColor
                h3hibb.ForeColor = visitorname.ForeColor
            ElseIf hhibb.Visible = True Then
                hhibb.Text = vraw(1)
                hhibb.BackColor = visitorname.BackColor
                hhibb.ForeColor = visitorname.ForeColor
            ElseIf hlobb.Visible = True Then
                hlobb.Text = vraw(1)
                hlobb.BackColor = visitorname.BackColor
                hlobb.ForeColor = visitorname.ForeColor
            End If
            vpossession = True
            SwitchTab1()
            actiondice = True
        ElseIf hdefense <> hpen1check And hdefense <> hpen2check And hdefense <> hpen3check And hdefense <> hpen4check And (vdefense = vpen1check Or vdefense = vpen2check Or vdefense = vpen3check Or vdefense = vpen4check) Then 'if only visitor defender has stick penalty...
            ' Mirror of the branch above: only the visitor pick matches a visitor penalty check,
            ' so the home pick takes the puck outright.
            delpengo = True
            If aftershot = True Then
                pxp.Text = "Players now fighting HARD for position..."
                bbsound()
                aftershotbb = True
            ElseIf DELAYEDPENALTY = False Then
                pxp.Text = pxp.Text & "but " & hdefense & " manages to skate away with the puck..."
                ' For the home side blockchance is set only in zone 1, the counterpart of zone 4
                ' for the visitor.
                If zone = 1 Then
                    blockchance = True
                Else
                    blockchance = False
                End If
                SwitchTab2()
                aftershotbb = False
            End If
            assist2 = ""
            assist1 = ""
            ' Set in every case here, including after a shot and during a delayed penalty.
            puckcarrier = hdefense
            If vhibb.Visible = True Then
                vhibb.Text = hraw(1)
                vhibb.BackColor = homename.BackColor
                vhibb.ForeColor = homename.ForeColor
            ElseIf vlobb.Visible = True Then
                vlobb.Text = hraw(1)
                vlobb.BackColor = homename.BackColor
                vlobb.ForeColor = homename.ForeColor
            ElseIf v2lobb.Visible = True Then
                v2lobb.Text = hraw(1)
                v2lobb.BackColor = homename.BackColor
                v2lobb.ForeColor = homename.ForeColor
            ElseIf v2hibb.Visible = True Then
                v2hibb.Text = hraw(1)
                v2hibb.BackColor = homename.BackColor
                v2hibb.ForeColor = homename.ForeColor
            ElseIf h3lobb.Visible = True Then
                h3lobb.Text = hraw(1)
                h3lobb.BackColor = homename.BackColor
                h3lobb.ForeColor = homename.ForeColor
            ElseIf h3hibb.Visible = True Then
                h3hibb.Text = hraw(1)
                h3hibb.BackColor = homename.BackColor
                h3hibb.ForeColor = homename.ForeColor
            ElseIf hhibb.Visible = True Then
                hhibb.Text = hraw(1)
                hhibb.BackColor = homename.BackColor
                hhibb.ForeColor = homename.ForeColor
            ElseIf hlobb.Visible = True Then
                hlobb.Text = hraw(1)
                hlobb.BackColor = homename.BackColor
                hlobb.ForeColor = homename.ForeColor
            End If
            vpossession = False
            SwitchTab2()
            actiondice = True
        Else
            ' delpengo is set in every branch except the double penalty contact, which lets a
            ' delayed penalty end play below.
            delpengo = True

            assist1 = ""
            assist2 = ""

            ' Random.Next excludes its upper bound, so this gives 1 to 10. Cases 5 and 9 print the
            ' same line, so "battle" comes up two times in ten.
            Dim boarddice As Integer = Dice.Next(1, 11)

            ' The battle line replaces pxp.Text after a shot. Otherwise it is appended to the
            ' pinned sentence written above.
            If aftershot = True Then
                ' Both rating outcomes below set aftershotbb back to False, so after this branch
                ' the checks at the end of the method always see it False.
                aftershotbb = True
                Select Case boarddice
                    Case 1
                        ' The visitor name comes first in every battle line, whichever side was
                        ' pinned.
                        pxp.Text = vdefense & " and " & hdefense & " scrap for the puck... "
                    Case 2
                        pxp.Text = vdefense & " and " & hdefense & " fight for the puck... "
                    Case 3
                        pxp.Text = vdefense & " and " & hdefense & " fish for the puck... "
                    Case 4
                        pxp.Text = vdefense & " and " & hdefense & " try to get the puck free... "
                    Case 5
                        pxp.Text = vdefense & " and " & hdefense & " battle for the puck... "
                    Case 6
                        pxp.Text = vdefense & " and " & hdefense & " dig for the puck... "
                    Case 7
                        pxp.Text = vdefense & " and " & hdefense & " jab for the puck... "
                    Case 8
                        pxp.Text = vdefense & " and " & hdefense & " hunt for the puck... "
                    Case 9
                        pxp.Text = vdefense & " and " & hdefense & " battle for the puck... "
                    Case 10
                        pxp.Text = vdefense & " and " & hdefense & " wrestle for the puck... "
                End Select
            Else
                ' Example: with pxp.Text holding the pinned sentence and boarddice at 3, the line
                ' becomes that sentence followed by both names and "fish for the puck... ".
                Select Case boarddice
                    Case 1
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " scrap for the puck... "
                    Case 2
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " fight for the puck... "
                    Case 3
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " fish for the puck... "
                    Case 4
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " try to get the puck free... "
                    Case 5
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " battle for the puck... "
                    Case 6
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " dig for the puck... "
                    Case 7
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " jab for the puck... "
                    Case 8
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " hunt for the puck... "
                    Case 9
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " battle for the puck... "
                    Case 10
                        pxp.Text = pxp.Text & vdefense & " and " & hdefense & " wrestle for the puck... "
                End Select
            End If
            ' bbsound plays for every battle, after a shot or not. boardhitsound plays only when
            ' aftershot is False.
            bbsound()

            Dim vdrating As Integer
            ' Column 0 holds the name and column 3 the rating. The defense grid is searched before
            ' the offense grid, so a name found in both takes its defense rating. A name found in
            ' neither falls through to offense row 9. Column 3 must convert to Integer or the
            ' assignment throws.
            If vdefense = visitordefense(0, 0).Value Then
                ' The rating comes from column 3 of the row whose column 0 matched. Example: if
                ' vdefense equals visitordefense(0, 4), vdrating becomes visitordefense(3, 4).
                ' When a name appears in more than one row, the first row checked wins.
                vdrating = visitordefense(3, 0).Value
            ElseIf vdefense = visitordefense(0, 1).Value Then
                vdrating = visitordefense(3, 1).Value
            ElseIf vdefense = visitordefense(0, 2).Value Then
                vdrating = visitordefense(3, 2).Value
            ElseIf vdefense = visitordefense(0, 3).Value Then
                vdrating = visitordefense(3, 3).Value
            ElseIf vdefense = visitordefense(0, 4).Value Then
                vdrating = visitordefense(3, 4).Value
            ElseIf vdefense = visitordefense(0, 5).Value Then
                vdrating = visitordefense(3, 5).Value
            ElseIf vdefense = visitordefense(0, 6).Value Then
                vdrating = visitordefense(3, 6).Value
            ElseIf vdefense = visitordefense(0, 7).Value Then
                vdrating = visitordefense(3, 7).Value
            ElseIf vdefense = visitordefense(0, 8).Value Then
                vdrating = visitordefense(3, 8).Value
            ElseIf vdefense = visitordefense(0, 9).Value Then
                vdrating = visitordefense(3, 9).Value
            ElseIf vdefense = visitoroffense(0, 0).Value Then
                vdrating = visitoroffense(3, 0).Value
            ElseIf vdefense = visitoroffense(0, 1).Value Then
                vdrating = visitoroffense(3, 1).Value
            ElseIf vdefense = visitoroffense(0, 2).Value Then
                vdrating = visitoroffense(3, 2).Value
            ElseIf vdefense = visitoroffense(0, 3).Value Then
                vdrating = visitoroffense(3, 3).Value
            ElseIf vdefense = visitoroffense(0, 4).Value Then
                vdrating = visitoroffense(3, 4).Value
            ElseIf vdefense = visitoroffense(0, 5).Value Then
                vdrating = visitoroffense(3, 5).Value
            ElseIf vdefense = visitoroffense(0, 6).Value Then
                vdrating = visitoroffense(3, 6).Value
            ElseIf vdefense = visitoroffense(0, 7).Value Then
                vdrating = visitoroffense(3, 7).Value
            ElseIf vdefense = visitoroffense(0, 8).Value Then
                vdrating = visitoroffense(3, 8).Value
            Else
                vdrating = visitoroffense(3, 9).Value
            End If

            ' Same lookup for home: defense rows 0 to 9 first, then offense rows 0 to 8, with
            ' offense row 9 as the fallback for any unmatched name.
            Dim hdrating As Integer
            ' This lookup ignores zone. A home pick taken from Homeoffense in zone 1 is still
            ' searched in Homedefense first.
            If hdefense = Homedefense(0, 0).Value Then
                hdrating = Homedefense(3, 0).Value
            ElseIf hdefense = Homedefense(0, 1).Value Then
                hdrating = Homedefense(3, 1).Value
            ElseIf hdefense = Homedefense(0, 2).Value Then
                hdrating = Homedefense(3, 2).Value
            ElseIf hdefense = Homedefense(0, 3).Value Then
                hdrating = Homedefense(3, 3).Value
            ElseIf hdefense = Homedefense(0, 4).Value Then
                hdrating = Homedefense(3, 4).Value
            ElseIf hdefense = Homedefense(0, 5).Value Then
                hdrating = Homedefense(3, 5).Value
            ElseIf hdefense = Homedefense(0, 6).Value Then
                hdrating = Homedefense(3, 6).Value
            ElseIf hdefense = Homedefense(0, 7).Value Then
                hdrating = Homedefense(3, 7).Value
            ElseIf hdefense = Homedefense(0, 8).Value Then
                hdrating = Homedefense(3, 8).Value
            ElseIf hdefense = Homedefense(0, 9).Value Then
                hdrating = Homedefense(3, 9).Value
            ElseIf hdefense = Homeoffense(0, 0).Value Then
                hdrating = Homeoffense(3, 0).Value
            ElseIf hdefense = Homeoffense(0, 1).Value Then
                hdrating = Homeoffense(3, 1).Value
            ElseIf hdefense = Homeoffense(0, 2).Value Then
                hdrating = Homeoffense(3, 2).Value
            ElseIf hdefense = Homeoffense(0, 3).Value Then
                hdrating = Homeoffense(3, 3).Value
            ElseIf hdefense = Homeoffense(0, 4).Value Then
                hdrating = Homeoffense(3, 4).Value
            ElseIf hdefense = Homeoffense(0, 5).Value Then
                hdrating = Homeoffense(3, 5).Value
            ElseIf hdefense = Homeoffense(0, 6).Value Then
                hdrating = Homeoffense(3, 6).Value
            ElseIf hdefense = Homeoffense(0, 7).Value Then
                hdrating = Homeoffense(3, 7).Value
            ElseIf hdefense = Homeoffense(0, 8).Value Then
                hdrating = Homeoffense(3, 8).Value
            Else
                hdrating = Homeoffense(3, 9).Value
            End If

            ' Reused with a range of 1 to 5 to match the five outcome lines below.
            boarddice = Dice.Next(1, 6)

            ' Visitor takes the puck on a higher rating. On a tie it takes it only when
            ' TeamSelect.ComboBox5 has index 1 and whitedice, after the roll-off above, is 0 to 4,
            ' which is five of the ten die faces. Any other tie goes to home, so ratings 7 and 7
            ' with index 0 always give home the puck.
            If vdrating > hdrating Or (vdrating = hdrating And (My.Forms.TeamSelect.ComboBox5.SelectedIndex = 1 And whitedice < 5)) Then 'if visitor wins defender vs defender face-off...
                ' During a delayed penalty the outcome text and blockchance are skipped, but
                ' possession still changes.
                If DELAYEDPENALTY = False Then
                    'pick outcome of face-off
                    Select Case boarddice
                        Case 1
                            ' Example: vdrating 8 against hdrating 6 gives the visitor the puck,
                            ' and boarddice 4 appends vdefense followed by " skates away with
                            ' it...".
                            pxp.Text = pxp.Text & vdefense & " comes away with it..."
                        Case 2
                            pxp.Text = pxp.Text & vdefense & " comes away with control..."
                        Case 3
                            pxp.Text = pxp.Text & vdefense & " wins the battle and takes control..."
                        Case 4
                            pxp.Text = pxp.Text & vdefense & " skates away with it..."
                        Case 5
                            pxp.Text = pxp.Text & vdefense & " wins the battle and takes the puck..."
                    End Select
                    If zone = 4 Then
                        blockchance = True
                    Else
                        blockchance = False
                    End If
                End If
                ' Cleared even during a delayed penalty, so the branch chosen at the end depends
                ' on DELAYEDPENALTY and delpengo here, not on aftershotbb.
                aftershotbb = False
                ' passdefender keeps the player who lost the battle.
                passdefender = hdefense
                If vhibb.Visible = True Then
                    vhibb.Text = vraw(1)
                    vhibb.BackColor = visitorname.BackColor
                    vhibb.ForeColor = visitorname.ForeColor
                ElseIf vlobb.Visible = True Then
                    vlobb.Text = vraw(1)
                    vlobb.BackColor = visitorname.BackColor
                    vlobb.ForeColor = visitorname.ForeColor
                ElseIf v2lobb.Visible = True Then
                    v2lobb.Text = vraw(1)
                    v2lobb.BackColor = visitorname.BackColor
                    v2lobb.ForeColor = visitorname.ForeColor
                ElseIf v2hibb.Visible = True Then
                    v2hibb.Text = vraw(1)
                    v2hibb.BackColor = visitorname.BackColor
                    v2hibb.ForeColor = visitorname.ForeColor
                ElseIf h3lobb.Visible = True Then
                    h3lobb.Text = vraw(1)
                    h3lobb.BackColor = visitorname.BackColor
                    h3lobb.ForeColor = visitorname.ForeColor
                ElseIf h3hibb.Visible = True Then
                    h3hibb.Text = vraw(1)
                    h3hibb.BackColor = visitorname.BackColor
                    h3hibb.ForeColor = visitorname.ForeColor
                ElseIf hhibb.Visible = True Then
                    hhibb.Text = vraw(1)
                    hhibb.BackColor = visitorname.BackColor
                    hhibb.ForeColor = visitorname.ForeColor
                ElseIf hlobb.Visible = True Then
                    hlobb.Text = vraw(1)
                    hlobb.BackColor = visitorname.BackColor
                    hlobb.ForeColor = visitorname.ForeColor
                End If
                ' puckcarrier switches to the winner only after the outcome text, which names the
                ' pick directly.
                puckcarrier = vdefense
                vpossession = True
                SwitchTab1()
                actiondice = True
            Else 'if home wins face-off
                If DELAYEDPENALTY = False Then
                    'pick outcome of face-off
                    Select Case boarddice
                        Case 1
                            pxp.Text = pxp.Text & hdefense & " comes away with it..."
                        Case 2
                            pxp.Text = pxp.Text & hdefense & " comes away with control..."
                        Case 3
                            pxp.Text = pxp.Text & hdefense & " wins the battle and takes control..."
                        Case 4
                            pxp.Text = pxp.Text & hdefense & " skates away with it..."
                        Case 5
                            pxp.Text = pxp.Text & hdefense & " wins the battle and takes the puck..."
                    End Select
                    ' Same zone rule as the penalty branches: zone 1 for a home win.
                    If zone = 1 Then
                        blockchance = True
                    Else
                        blockchance = False
                    End If
                End If
                aftershotbb = False
                ' The visitor pick lost the battle, so it becomes passdefender.
                passdefender = vdefense
                If vhibb.Visible = True Then
                    vhibb.Text = hraw(1)
                    vhibb.BackColor = homename.BackColor
                    vhibb.ForeColor = homename.ForeColor
                ElseIf vlobb.Visible = True Then
                    vlobb.Text = hraw(1)
                    vlobb.BackColor = homename.BackColor
                    vlobb.ForeColor = homename.ForeColor
                ElseIf v2lobb.Visible = True Then
                    v2lobb.Text = hraw(1)
                    v2lobb.BackColor = homename.BackColor
                    v2lobb.ForeColor = homename.ForeColor
                ElseIf v2hibb.Visible = True Then
                    v2hibb.Text = hraw(1)
                    v2hibb.BackColor = homename.BackColor
                    v2hibb.ForeColor = homename.ForeColor
                ElseIf h3lobb.Visible = True Then
                    h3lobb.Text = hraw(1)
                    h3lobb.BackColor = homename.BackColor
                    h3lobb.ForeColor = homename.ForeColor
                ElseIf h3hibb.Visible = True Then
                    h3hibb.Text = hraw(1)
                    h3hibb.BackColor = homename.BackColor
                    h3hibb.ForeColor = homename.ForeColor
                ElseIf hhibb.Visible = True Then
                    hhibb.Text = hraw(1)
                    hhibb.BackColor = homename.BackColor
                    hhibb.ForeColor = homename.ForeColor
                ElseIf hlobb.Visible = True Then
                    hlobb.Text = hraw(1)
                    hlobb.BackColor = homename.BackColor
                    hlobb.ForeColor = homename.ForeColor
                End If
                ' The home winner becomes puckcarrier and vpossession is cleared before
                ' SwitchTab2, the same order as in the visitor case.
                puckcarrier = hdefense
                vpossession = False
                SwitchTab2()
                actiondice = True
            End If

        End If

        ' After a shot, aftershot clears only when the visitor holds the puck in zone 1 or home
        ' holds it in zone 4. Any other result leaves aftershot True. When aftershotbb is True,
        ' this block is skipped and the branches below decide.
        If aftershot = True And DELAYEDPENALTY = False And aftershotbb = False Then
            ' After a shot, the puck counts as cleared only for a visitor win in zone 1 or a home
            ' win in zone 4, the same cases that set blockchance. Example: aftershot True and a
            ' visitor win in zone 2 leave aftershot True, and neither inner branch runs. Because
            ' this If was entered, checkclock is not called either.
            If vpossession = True And zone = 1 Then
                aftershot = False
                aftershotbb = False
                ' With HPOWERPLAY or HPOWERPLAY2 set, visitor possession in zone 1 or 2 sets
                ' vclear. If vpulltime is set, another action roll follows instead. No clear is
                ' set once time reads "00:00".
                If DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                    ' The same flag reset is repeated in every clear branch and in the whistle
                    ' branch. A flag added to one copy has to be added to all of them to keep the
                    ' branches in step.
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
                    If hpulltime = False Then
                        hclear = True
                    Else
                        actiondice = True
                    End If
                End If
            ElseIf vpossession = False And zone = 4 Then
                ' The home side holding the puck in zone 4 after a shot clears aftershot. The
                ' inner tests that follow then read vpossession as False and zone as 4.
                aftershot = False
                aftershotbb = False
                If DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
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
                    If hpulltime = False Then
                        hclear = True
                    Else
                        actiondice = True
                    End If
                End If
            End If
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" And aftershotbb = False Then
            ' Reached only when aftershot is False, since this condition repeats the other parts
            ' of the first test. Example: a visitor win in zone 2 with delpengo True, HPOWERPLAY2
            ' True and no delayed penalty sets vclear, or sets actiondice when vpulltime is set.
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
            If vpulltime = False Then
                vclear = True
            Else
                actiondice = True
            End If
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" And aftershotbb = False Then
            ' Home counterpart: a home win in zone 3 or 4 during a visitor power play sets hclear,
            ' or sets actiondice when hpulltime is set.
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
            If hpulltime = False Then
                hclear = True
            Else
                actiondice = True
            End If
        ElseIf DELAYEDPENALTY = True And delpengo = True Then
            ' Runs only under a delayed penalty with delpengo True. Every branch except the double
            ' penalty contact sets delpengo, so that branch reaches here only if delpengo was
            ' already True on entry. Example: a single home penalty match during DELAYEDPENALTY
            ' writes no battle text, and this step appends the whistle sentence.
            clockrollspecial()
            ' clockrollspecial runs before the sentence is appended and touchwhistle runs after
            ' it. The flags below are reset only after both calls return.
            pxp.Text = pxp.Text & " There's a touch and the whistle..."
            aftershotbb = False
            touchwhistle()
            ' Both sides' pull flags are reset and their labels hidden here. The clear branches
            ' only read vpulltime and hpulltime and never change them.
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
        ElseIf aftershotbb = True Then
            ' Reached when aftershotbb is True, which a penalty-match branch sets after a shot;
            ' the battle branch always leaves it False. actiondice is set so play goes on from the
            ' battle without a clear or a clock check.
            actiondice = True
        Else
            ' No clear or whistle applies, so delpengo is reset and the clock check runs.
            delpengo = False
            ' Every remaining path ends here. Example: a home win in zone 1 with no power play, no
            ' delayed penalty and no shot pending.
            checkclock()
        End If

    End Sub

End Class
