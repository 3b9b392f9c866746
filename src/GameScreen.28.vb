' Resolves what happens after a whistle: three dice from 0 to 9 are rolled, a red roll of 1 to 5
' only sets up a stoppage, and any other roll picks one home and one visitor player whose box
' status and ratings decide whether a penalty falls on one side, both sides or neither. A chosen
' penalty is typed from the red die, checked against the four box slots each team has, and written
' into those slots, the play-by-play and the penalty summary. It then hands off through
' awardingPP, clockrollspecial, checkclock and the faceoff flags. All state lives in form fields
' shared with other GameScreen methods, so names and ratings picked early feed the penalty type,
' the slot fill and the summary text later. When the clock reads 00:00 the method ends by emptying
' expired slots and marking the period end.
Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' Runs in one pass and returns nothing; its result is the set of flags it leaves behind, such
    ''' as faceoff, fightingtwo, whistle, vclear, hclear, actiondice and periodend, which decide the
    ''' caller's next step.
    ''' </summary>
    Sub postsave()
        ' Set before any branch so the delayed-penalty and power-play tests below see it as True;
        ' it is cleared only on the paths that go on to normal play.
        delpengo = True


        'THIS IS THE DICE ROLL FOR WHAT IS DONE AFTER SOME WHISTLED PENALTIES...ONLY FOR DEL PENS IN PROTOTYPE
        reddice = Dice.Next(0, 10) : reddiceshow.Text = reddice
        ' Each die is Dice.Next(0, 10), so 0 to 9 inclusive. Red chooses between a plain stoppage
        ' and a penalty and later sets the penalty type, yellow picks the home player column and
        ' white the visitor player column.
        whitedice = Dice.Next(0, 10) : whitediceshow.Text = whitedice
        yellowdice = Dice.Next(0, 10) : yellowdiceshow.Text = yellowdice
        'THIS IS THE ANOMALY FIX
        aftershot = False

        ' The goalie change buttons are shown after every whistle, whatever branch follows.
        changevgoalie.Visible = True : Changehgoalie.Visible = True

        'faceoffs are no problem... skip all..i think
        If reddice = 1 Or reddice = 2 Or reddice = 3 Or reddice = 4 Or reddice = 5 Then
            ' Only a red roll of 1 to 5 reaches this block, so 0 and 6 to 9 fall through to the
            ' penalty logic below. The faceoff goes to spot 2 when zone is 1 and to spot 9 for
            ' every other zone.
            pxp.Text = pxp.Text + "... Players are coming together now after the whistle..."
            If zone = 1 Then
                faceofflocation = 2
            Else
                faceofflocation = 9
            End If
            aftershot = False
            If aftershot = True Then
            ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then

                ' Reached when no delayed penalty is pending, the visitor has the puck with zone
                ' below 3, home is on a power play and the clock is not at 00:00. All event flags,
                ' crunchtime and delpengo are dropped so play carries on without a faceoff.
                vinjurytwo = False : faceoff = False : faceoffaction = False : actiondice = False : hinjurytwo = False : injuryboth = False : fightingtwo = False : shotchance = False : aftershot = False : crunchtime = False : delpengo = False

                ' Without a pulled visitor goalie the visitor gets a clear; with one, the next
                ' step is another action roll.
                If vpulltime = False Then
                    vclear = True
                Else
                    actiondice = True
                End If
            ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
                'NOTE THAT IF TIME=00:00 AND WHISTLE PENALTY, THE ACTIONDICE WILL MOVE US TO NEXT FACEOFF...
                vinjurytwo = False : faceoff = False : faceoffaction = False : actiondice = False : hinjurytwo = False : injuryboth = False : fightingtwo = False : shotchance = False : aftershot = False : crunchtime = False : delpengo = False

                ' Mirror of the visitor case: home possession with zone above 2 while the visitor
                ' has the power play sets hclear, or an action roll if the home goalie is pulled.
                If hpulltime = False Then
                    hclear = True
                Else
                    actiondice = True
                End If
            Else
                'NORMAL WHISTLE AND NO CRUNCHTIME..AND TIME<>_00:00 AND NOT CRUNCH
                If DELAYEDPENALTY = True And delpengo = True Then
                    ' A pending delayed penalty takes priority over a faceoff: the clock is
                    ' rolled, both goalie pulls are undone and every event flag is cleared, while
                    ' delpengo stays True.
                    clockrollspecial()
                    pxp.Text = pxp.Text + " Penalty coming..."
                    vpulltime = False : hpulltime = False : vpull.Visible = False : hpull.Visible = False : crunchtime = False
                    vinjurytwo = False : faceoff = False : faceoffaction = False : actiondice = False : hinjurytwo = False : injuryboth = False : fightingtwo = False : shotchance = False : aftershot = False : crunchtime = False
                Else
                    ' Ordinary stoppage: delpengo is cleared and faceoff is set before checkclock
                    ' runs.
                    delpengo = False
                    faceoff = True
                    checkclock()
                End If
            End If
            ' Leaving here keeps the penalty code below from running on a stoppage roll.
            Exit Sub
        End If

        'calculate penalty based on three whistled penalty values from both teams based on rolls
        hpenname = "" : vpenname = ""
        ' A zone below 3, including 2.5, pairs the home offense grid with the visitor defense
        ' grid; any other zone pairs home defense with visitor offense. Row 0 holds the player
        ' name, the die is the column, and row 4 supplies the rating used below.
        If zone < 3 Then 'home penalty
            hpenname = Homeoffense(0, yellowdice).Value
            vpenname = visitordefense(0, whitedice).Value
            ' A column is skipped when that player's status is OUT or the name starts with a
            ' space.
            If hostatus(yellowdice) = "OUT" Or hpenname.Substring(0, 1) = " " Then
                Do Until hostatus(yellowdice) <> "OUT" And hpenname.Substring(0, 1) <> " "
                    yellowdice = yellowdice + 1
                    ' The die wraps from 9 back to 0, so the search walks the columns in a circle;
                    ' for example, yellowdice 9 with player 9 OUT moves on to column 0. The name
                    ' is reread each step because the loop test checks both status and name.
                    If yellowdice = 10 Then yellowdice = 0
                    hpenname = Homeoffense(0, yellowdice).Value
                Loop
            End If
            If vdstatus(whitedice) = "OUT" Or vpenname.Substring(0, 1) = " " Then
                Do Until vdstatus(whitedice) <> "OUT" And vpenname.Substring(0, 1) <> " "
                    whitedice = whitedice + 1
                    If whitedice = 10 Then whitedice = 0
                    vpenname = visitordefense(0, whitedice).Value
                Loop
            End If
        Else     'visitor penalty
            hpenname = Homedefense(0, yellowdice).Value
            vpenname = visitoroffense(0, whitedice).Value
            ' Same circular search on the home defense and visitor offense grids, tested with
            ' hdstatus and vostatus.
            If hdstatus(yellowdice) = "OUT" Or hpenname.Substring(0, 1) = " " Then
                Do Until hdstatus(yellowdice) <> "OUT" And hpenname.Substring(0, 1) <> " "
                    yellowdice = yellowdice + 1
                    If yellowdice = 10 Then yellowdice = 0
                    hpenname = Homedefense(0, yellowdice).Value
                Loop
            End If
            If vostatus(whitedice) = "OUT" Or vpenname.Substring(0, 1) = " " Then
                Do Until vostatus(whitedice) <> "OUT" And vpenname.Substring(0, 1) <> " "
                    whitedice = whitedice + 1
                    If whitedice = 10 Then whitedice = 0
                    vpenname = visitoroffense(0, whitedice).Value
                Loop
            End If
        End If
        If (vpenname = vpen1check Or vpenname = vpen2check Or vpenname = vpen3check Or vpenname = vpen4check) And (hpenname = hpen1check Or hpenname = hpen2check Or hpenname = hpen3check Or hpenname = hpen4check) Then
            ' A player counts as already boxed when his name equals one of that side's four check
            ' fields. With both picked players already serving, no penalty is called and both
            ' names are dropped.
            penison = "n"
            vpenname = "" : hpenname = ""
        ElseIf vpenname <> vpen1check And vpenname <> vpen2check And vpenname <> vpen3check And vpenname <> vpen4check And (hpenname = hpen1check Or hpenname = hpen2check Or hpenname = hpen3check Or hpenname = hpen4check) Then
            ' Only the home player is already boxed, so the visitor is penalized and the home name
            ' is emptied; an empty name later rules out a fight or coincidental minor.
            penison = "v"
            hpenname = ""
        ElseIf hpenname <> hpen1check And hpenname <> hpen2check And hpenname <> hpen3check And hpenname <> hpen4check And (vpenname = vpen1check Or vpenname = vpen2check Or vpenname = vpen3check Or vpenname = vpen4check) Then
            ' Mirror case: the visitor player is serving, so the home player is the one penalized.
            penison = "h"
            vpenname = ""
        Else
            'check ratings if neither player has a pregame rivalry to generate an instant complication
            If vpenname = visitordefense(0, 0).Value Then
                ' The ElseIf chain matches vpenname against row 0 of the visitor defense grid,
                ' then the offense grid, columns 0 to 9; the first match gives vpenrat from row 4.
                ' If nothing matches, vpenrat keeps whatever value it held before.
                vpenrat = CInt(visitordefense(4, 0).Value)
            ElseIf vpenname = visitordefense(0, 1).Value Then
                vpenrat = CInt(visitordefense(4, 1).Value)
            ElseIf vpenname = visitordefense(0, 2).Value Then
                vpenrat = CInt(visitordefense(4, 2).Value)
            ElseIf vpenname = visitordefense(0, 3).Value Then
                vpenrat = CInt(visitordefense(4, 3).Value)
            ElseIf vpenname = visitordefense(0, 4).Value Then
                vpenrat = CInt(visitordefense(4, 4).Value)
            ElseIf vpenname = visitordefense(0, 5).Value Then
                vpenrat = CInt(visitordefense(4, 5).Value)
            ElseIf vpenname = visitordefense(0, 6).Value Then
                vpenrat = CInt(visitordefense(4, 6).Value)
            ElseIf vpenname = visitordefense(0, 7).Value Then
                vpenrat = CInt(visitordefense(4, 7).Value)
            ElseIf vpenname = visitordefense(0, 8).Value Then
                vpenrat = CInt(visitordefense(4, 8).Value)
            ElseIf vpenname = visitordefense(0, 9).Value Then
                vpenrat = CInt(visitordefense(4, 9).Value)
            ElseIf vpenname = visitoroffense(0, 0).Value Then
                vpenrat = CInt(visitoroffense(4, 0).Value)
            ElseIf vpenname = visitoroffense(0, 1).Value Then
                vpenrat = CInt(visitoroffense(4, 1).Value)
            ElseIf vpenname = visitoroffense(0, 2).Value Then
                vpenrat = CInt(visitoroffense(4, 2).Value)
            ElseIf vpenname = visitoroffense(0, 3).Value Then
                vpenrat = CInt(visitoroffense(4, 3).Value)
            ElseIf vpenname = visitoroffense(0, 4).Value Then
                vpenrat = CInt(visitoroffense(4, 4).Value)
            ElseIf vpenname = visitoroffense(0, 5).Value Then
                vpenrat = CInt(visitoroffense(4, 5).Value)
            ElseIf vpenname = visitoroffense(0, 6).Value Then
                vpenrat = CInt(visitoroffense(4, 6).Value)
            ElseIf vpenname = visitoroffense(0, 7).Value Then
                vpenrat = CInt(visitoroffense(4, 7).Value)
            ElseIf vpenname = visitoroffense(0, 8).Value Then
                vpenrat = CInt(visitoroffense(4, 8).Value)
            ElseIf vpenname = visitoroffense(0, 9).Value Then
                vpenrat = CInt(visitoroffense(4, 9).Value)
            End If

            ' Same lookup for the home player, defense grid before offense grid.
            If hpenname = Homedefense(0, 0).Value Then
                hpenrat = CInt(Homedefense(4, 0).Value)
            ElseIf hpenname = Homedefense(0, 1).Value Then
                hpenrat = CInt(Homedefense(4, 1).Value)
            ElseIf hpenname = Homedefense(0, 2).Value Then
                hpenrat = CInt(Homedefense(4, 2).Value)
            ElseIf hpenname = Homedefense(0, 3).Value Then
                hpenrat = CInt(Homedefense(4, 3).Value)
            ElseIf hpenname = Homedefense(0, 4).Value Then
                hpenrat = CInt(Homedefense(4, 4).Value)
            ElseIf hpenname = Homedefense(0, 5).Value Then
                hpenrat = CInt(Homedefense(4, 5).Value)
            ElseIf hpenname = Homedefense(0, 6).Value Then
                hpenrat = CInt(Homedefense(4, 6).Value)
            ElseIf hpenname = Homedefense(0, 7).Value Then
                hpenrat = CInt(Homedefense(4, 7).Value)
            ElseIf hpenname = Homedefense(0, 8).Value Then
                hpenrat = CInt(Homedefense(4, 8).Value)
            ElseIf hpenname = Homedefense(0, 9).Value Then
                hpenrat = CInt(Homedefense(4, 9).Value)
            ElseIf hpenname = Homeoffense(0, 0).Value Then
                hpenrat = CInt(Homeoffense(4, 0).Value)
            ElseIf hpenname = Homeoffense(0, 1).Value Then
                hpenrat = CInt(Homeoffense(4, 1).Value)
            ElseIf hpenname = Homeoffense(0, 2).Value Then
                hpenrat = CInt(Homeoffense(4, 2).Value)
            ElseIf hpenname = Homeoffense(0, 3).Value Then
                hpenrat = CInt(Homeoffense(4, 3).Value)
            ElseIf hpenname = Homeoffense(0, 4).Value Then
                hpenrat = CInt(Homeoffense(4, 4).Value)
            ElseIf hpenname = Homeoffense(0, 5).Value Then
                hpenrat = CInt(Homeoffense(4, 5).Value)
            ElseIf hpenname = Homeoffense(0, 6).Value Then
                hpenrat = CInt(Homeoffense(4, 6).Value)
            ElseIf hpenname = Homeoffense(0, 7).Value Then
                hpenrat = CInt(Homeoffense(4, 7).Value)
            ElseIf hpenname = Homeoffense(0, 8).Value Then
                hpenrat = CInt(Homeoffense(4, 8).Value)
            ElseIf hpenname = Homeoffense(0, 9).Value Then
                hpenrat = CInt(Homeoffense(4, 9).Value)
            End If

            ' Ratings within 10 of each other send both players off ("d"); otherwise the
            ' higher-rated side is penalized. Example: 75 against 82 differ by 7, giving "d";
            ' visitor 90 against home 75 gives "v"; visitor 70 against home 88 gives "h".
            If (vpenrat <= hpenrat And vpenrat + 10 >= hpenrat) Or (hpenrat <= vpenrat And hpenrat + 10 >= vpenrat) Then
                penison = "d"
            ElseIf vpenrat > hpenrat Then
                penison = "v"
            Else
                penison = "h"
            End If

            ' The doubling comes after the side is chosen, so it only feeds the above-82 fight
            ' test later, and only while fightorinjury is True and fightcount is below 4. Example:
            ' a rating of 45 becomes 90 and passes that test.
            If fightorinjury = True And fightcount < 4 Then
                vpenrat = vpenrat * 2 : hpenrat = hpenrat * 2
            End If

        End If

        ' From period 4 onward every roll ends with no penalty.
        If period > 3 Then penison = "n"

        If penison = "n" Then
        ElseIf penison = "v" Or penison = "h" Then
            'ACT ON PENALTY
            penaltyname = ""
            penaltytype = ""
            ' Red can only be 0 or 6 to 9 here. For a single-side penalty, 6 to 8 give a roughing
            ' minor, while 9 and 0 can become a fight or coincidental minor, and Case 0 first
            ' swaps in the HighLine players.
            Select Case reddice
                Case 6 To 8
                    penaltyname = "roughing" : penaltytype = "min"
                Case 9
                    ' A fight or coincidental minor needs two named players; when one name was
                    ' emptied because that player is already boxed, the call stays a plain minor.
                    If vpenname <> "" And hpenname <> "" Then
                        ' A fight needs both ratings above 82 and ComboBox7 at index 0; otherwise
                        ' the pair gets a coincidental minor ("cmin").
                        If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                            penaltyname = "fighting" : penaltytype = "maj"
                        Else
                            penaltyname = "roughing" : penaltytype = "cmin"
                        End If
                    Else
                        penaltyname = "roughing" : penaltytype = "min"
                    End If
                Case 0
                    If vpenname <> "" And hpenname <> "" Then
                        ' HighLine is called for its side effects: it fills the four HIGHLINE
                        ' fields, which replace the names and ratings picked above before the
                        ' fight test.
                        HighLine()
                        vpenname = vpennameHIGHLINE
                        hpenname = hpennameHIGHLINE
                        vpenrat = vpenratHIGHLINE
                        hpenrat = hpenratHIGHLINE
                        If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                            penaltyname = "fighting" : penaltytype = "maj"
                        Else
                            penaltyname = "roughing" : penaltytype = "cmin"
                        End If
                    Else
                        penaltyname = "roughing" : penaltytype = "min"
                    End If
            End Select
        Else
            ' The per-team penalty names are reset only here in this method, which feeds the
            ' vpenaltyname fighting test further down.
            vpenaltyname = "" : vpenaltytype = "" : hpenaltyname = "" : hpenaltytype = ""
            ' With ComboBox6 at index 1, a both-sides roll produces no penalty at all.
            If TeamSelect.ComboBox6.SelectedIndex = 1 Then
                penison = "n"
            Else
                ' For a both-sides call the thresholds shift by one: 6 and 7 are plain minors, 8
                ' can become a fight or coincidental minor with the picked players, and 9 and 0
                ' both go through HighLine first.
                Select Case reddice
                    Case 6 To 7
                        penaltyname = "roughing" : penaltytype = "min"
                    Case 8
                        If vpenname <> "" And hpenname <> "" Then
                            If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                                penaltyname = "fighting" : penaltytype = "maj"
                            Else
                                penaltyname = "roughing" : penaltytype = "cmin"
                            End If
                        Else
                            penaltyname = "roughing" : penaltytype = "min"
                        End If
                    Case 9
                        If vpenname <> "" And hpenname <> "" Then
                            HighLine()
                            vpenname = vpennameHIGHLINE
                            hpenname = hpennameHIGHLINE
                            vpenrat = vpenratHIGHLINE
                            hpenrat = hpenratHIGHLINE
                            If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                                penaltyname = "fighting" : penaltytype = "maj"
                            Else
                                penaltyname = "roughing" : penaltytype = "cmin"
                            End If
                        Else
                            penaltyname = "roughing" : penaltytype = "min"
                        End If
                    Case 0
                        If vpenname <> "" And hpenname <> "" Then
                            HighLine()
                            vpenname = vpennameHIGHLINE
                            hpenname = hpennameHIGHLINE
                            vpenrat = vpenratHIGHLINE
                            hpenrat = hpenratHIGHLINE
                            If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                                penaltyname = "fighting" : penaltytype = "maj"
                            Else
                                penaltyname = "roughing" : penaltytype = "cmin"
                            End If
                        Else
                            penaltyname = "roughing" : penaltytype = "min"
                        End If
                End Select
            End If
        End If
        'check that the penalty is applicable at the moment
        If penison = "n" Then
        ElseIf penison = "v" Then
            ' Each team has four box slots. A fight or a "cmin" involves one player from each side,
            ' so it is dropped if either side is full. Other single penalties need a free slot only
            ' on the penalized side.
            If penaltyname = "fighting" Or penaltytype = "cmin" Then
                ' A slot holding "---" is free; the penalty is dropped only when all four slots on
                ' a side are taken.
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    penison = "n"
                End If
                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    penison = "n"
                End If
            Else
                ' Single penalty on the visitor: only the visitor slots matter.
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    penison = "n"
                End If
            End If
        ElseIf penison = "h" Then
            If penaltyname = "fighting" Or penaltytype = "cmin" Then
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    penison = "n"
                End If
                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    penison = "n"
                End If
            Else
                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    penison = "n"
                End If
            End If
        Else
            ' Both players go to the box on a "d" call, so a full box on either team cancels it.
            If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                penison = "n"
            End If
            If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                penison = "n"
            End If
        End If
        'instant or delayed
        If penison = "n" Then
            ' No delayed path is produced here: any penalty that survived the checks is applied at
            ' once.
            delayedorinstant = ""
        Else
            delayedorinstant = "instant"
        End If
        ' CHECK IF IT IS DELAYED OR INSTANT
        If delayedorinstant = "instant" Then
            ' Only a single-side penalty that is neither a fight nor a coincidental minor takes
            ' this branch; a "cmin" or a non-fight "d" ends in the combat branch below, which
            ' boxes both players.
            If (penison = "v" Or penison = "h") And penaltyname <> "fighting" And penaltytype <> "cmin" Then

                ' The clock is rolled before the penalty is written, and faceoffline is set to -1
                ' along with the whistle.
                clockrollspecial()

                whistle = True : faceoffline = -1
                If penison = "v" Then
                    vboxtotal = vboxtotal + 1
                    pxp.Text = pxp.Text + "... Players are coming together after the whistle... and a penalty is coming on " + vpenname + " for " + penaltyname + "!"
                    ' Each summary line reads "(period) antitime vraw(1) player - penalty", one
                    ' line per penalty.
                    Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + vraw(1) + " " + vpenname + " - " + penaltyname)
                    vassignminorpen()
                    ' The first free slot among 1 to 3 takes the penalty; the final Else writes
                    ' slot 4 without testing it, relying on the full-box check above having left
                    ' at least one slot free.
                    If vpen1check = "---" Then
                        vpen1check = vpenname
                        ' Minor and coincidental types both run 2:00 and are stored as "min"; "dm"
                        ' runs 4:00.
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            vpen1type = "min" : vpen1time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen1type = "dm" : vpen1time = "4:00"
                        End If
                        vbox1.Text = vpen1time + "  " + vpenname
                        ' vpenorder is a running count, so each new slot gets the next sequence
                        ' number; with vpenorder at 3, the new slot's order becomes 4. Expired
                        ' slots are later set to 9999.
                        vpenorder = vpenorder + 1 : vpen1order = vpenorder
                    ElseIf vpen2check = "---" Then
                        vpen2check = vpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            vpen2type = "min" : vpen2time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen2type = "dm" : vpen2time = "4:00"
                        End If
                        vbox2.Text = vpen2time + "  " + vpenname
                        vpenorder = vpenorder + 1 : vpen2order = vpenorder
                    ElseIf vpen3check = "---" Then
                        vpen3check = vpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            vpen3type = "min" : vpen3time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen3type = "dm" : vpen3time = "4:00"
                        End If
                        vbox3.Text = vpen3time + "  " + vpenname
                        vpenorder = vpenorder + 1 : vpen3order = vpenorder
                    Else
                        vpen4check = vpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            vpen4type = "min" : vpen4time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen4type = "dm" : vpen4time = "4:00"
                        End If
                        vbox4.Text = vpen4time + "  " + vpenname
                        vpenorder = vpenorder + 1 : vpen4order = vpenorder
                    End If
                Else
                    hboxtotal = hboxtotal + 1
                    pxp.Text = pxp.Text + "... Players are coming together after the whistle... and a penalty is coming on " + hpenname + " for " + penaltyname + "!"
                    Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + hraw(1) + " " + hpenname + " - " + penaltyname)
                    hassignminorpen()
                    ' Home slots fill the same way, with hpenorder giving the sequence number.
                    If hpen1check = "---" Then
                        hpen1check = hpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            hpen1time = "2:00" : hpen1type = "min"
                        ElseIf penaltytype = "dm" Then
                            hpen1time = "4:00" : hpen1type = "dm"
                        End If
                        hbox1.Text = hpen1time + "  " + hpenname
                        hpenorder = hpenorder + 1 : hpen1order = hpenorder
                    ElseIf hpen2check = "---" Then
                        hpen2check = hpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            hpen2type = "min" : hpen2time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            hpen2type = "dm" : hpen2time = "4:00"
                        End If
                        hbox2.Text = hpen2time + "  " + hpenname
                        hpenorder = hpenorder + 1 : hpen2order = hpenorder
                    ElseIf hpen3check = "---" Then
                        hpen3check = hpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            hpen3type = "min" : hpen3time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            hpen3time = "4:00" : hpen3type = "dm"
                        End If
                        hbox3.Text = hpen3time + "  " + hpenname
                        hpenorder = hpenorder + 1 : hpen3order = hpenorder
                    Else
                        hpen4check = hpenname
                        If penaltytype = "min" Or penaltytype = "cmin" Then
                            hpen4time = "2:00" : hpen4type = "min"
                        ElseIf penaltytype = "dm" Then
                            hpen4type = "dm" : hpen4time = "4:00"
                        End If
                        hbox4.Text = hpen4time + "  " + hpenname
                        hpenorder = hpenorder + 1 : hpen4order = hpenorder
                    End If
                End If
                ' The faceoff goes to the penalized team's end: spot 2 in zone 1 for a visitor
                ' penalty, spot 9 in zone 4 for a home penalty.
                If penison = "v" Then
                    faceofflocation = 2 : zone = 1
                ElseIf penison = "h" Then
                    faceofflocation = 9 : zone = 4
                Else
                    faceofflocation = 5 : zone = 2.5
                End If
                vboxtotal = 0 : hboxtotal = 0
                ' awardingPP runs after the slot fields are written, so it sees the new penalty;
                ' faceoff is set last to resume play.
                awardingPP()
                faceoff = True
            ElseIf penaltyname = "fighting" Then
                ' A fight writes no box slot here: it logs a 5:00 fighting entry for each player
                ' and sets fightingtwo for later handling, with LongtextPause and a centre-ice
                ' faceoff at spot 5, zone 2.5.
                clockrollspecial()
                whistle = True : LongtextPause = True
                pxp.Text = pxp.Text + " Players are coming together, now the gloves have come off!... " + vpenname + " and " + hpenname + "!..."
                fightstartsound()
                Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + vraw(1) + " " + vpenname + " - fighting (5:00)")
                Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + hraw(1) + " " + hpenname + " - fighting (5:00)")
                fightingtwo = True
                faceoffline = -1 : zone = 2.5 : faceofflocation = 5
            ElseIf penison = "d" And vpenaltyname = "fighting" Then
                ' Same fight setup, reached by a both-sides call when vpenaltyname reads fighting.
                clockrollspecial()
                whistle = True : LongtextPause = True
                pxp.Text = pxp.Text + " Players are coming together, now the gloves have come off!... " + vpenname + " and " + hpenname + "!..."
                fightstartsound()
                Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + vraw(1) + " " + vpenname + " - fighting (5:00)")
                Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + hraw(1) + " " + hpenname + " - fighting (5:00)")
                fightingtwo = True
                faceoffline = -1 : zone = 2.5 : faceofflocation = 5
            Else
                ' Every remaining penalty boxes both players for a coincidental 2:00, including a
                ' single-side "cmin" and a both-sides plain minor, so penison is forced to "d" and
                ' the faceoff moves to centre ice.
                clockrollspecial()
                'COMBAT PENALTY
                penison = "d"
                zone = 2.5 : faceofflocation = 5
                whistle = True
                vassignminorpen()
                hassignminorpen()
                faceoffline = -1
                pxp.Text = pxp.Text + " Players are coming together... " + vpenname + " and " + hpenname + " are getting into it... they're both sent to the box for roughing!"
                Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + vraw(1) + " " + vpenname + " - roughing")
                Pensummary.AppendText(Environment.NewLine + "(" + CStr(period) + ") " + antitime + " " + hraw(1) + " " + hpenname + " - roughing")
                ' Each side takes its first free slot with type "cmin"; the full-box check above
                ' ensures slot 4 is free whenever slots 1 to 3 are not.
                If vpen1check = "---" Then
                    vpen1check = vpenname : vpen1time = "2:00" : vpen1type = "cmin" : vbox1.Text = vpen1time + "  " + vpenname
                ElseIf vpen2check = "---" Then
                    vpen2check = vpenname : vpen2time = "2:00" : vpen2type = "cmin" : vbox2.Text = vpen2time + "  " + vpenname
                ElseIf vpen3check = "---" Then
                    vpen3check = vpenname : vpen3time = "2:00" : vpen3type = "cmin" : vbox3.Text = vpen3time + "  " + vpenname
                Else
                    vpen4check = vpenname : vpen4time = "2:00" : vpen4type = "cmin" : vbox4.Text = vpen4time + "  " + vpenname
                End If
                If hpen1check = "---" Then
                    hpen1check = hpenname : hpen1time = "2:00" : hpen1type = "cmin" : hbox1.Text = hpen1time + "  " + hpenname
                ElseIf hpen2check = "---" Then
                    hpen2check = hpenname : hpen2time = "2:00" : hpen2type = "cmin" : hbox2.Text = hpen2time + "  " + hpenname
                ElseIf hpen3check = "---" Then
                    hpen3check = hpenname : hpen3time = "2:00" : hpen3type = "cmin" : hbox3.Text = hpen3time + "  " + hpenname
                Else
                    hpen4check = hpenname : hpen4time = "2:00" : hpen4type = "cmin" : hbox4.Text = hpen4time + "  " + hpenname
                End If
                vboxtotal = 0 : hboxtotal = 0
                awardingPP()
                faceoff = True
            End If
        End If

        ' With no penalty after all checks, the stoppage handling from the top of the method is
        ' repeated, without the power-play clear cases.
        If penison = "n" Then
            whistle = False
            Dim x3 As Integer = 0
            x3 = Dice.Next(1, 6)
            pxp.Text = pxp.Text + "... Players are coming together now after the whistle..."

            If zone = 1 Then
                faceofflocation = 2
            Else
                faceofflocation = 9
            End If
            aftershot = False
            If aftershot = True Then
            ElseIf DELAYEDPENALTY = True And delpengo = True Then
                clockrollspecial()
                pxp.Text = pxp.Text + " Penalty coming..."
                vpulltime = False : hpulltime = False : vpull.Visible = False : hpull.Visible = False : crunchtime = False
                vinjurytwo = False : faceoff = False : faceoffaction = False : actiondice = False : hinjurytwo = False : injuryboth = False : fightingtwo = False : shotchance = False : aftershot = False : crunchtime = False
            Else
                delpengo = False
                faceoff = True
                checkclock()
            End If
            ' penison is emptied only on this no-penalty path; a penalty leaves its side code in
            ' place.
            penison = ""
        Else
        End If
        'ZERO PENALTY PRIORITIES FOR SUB PENALTY CHECKS
        If time = "00:00" And penaltyname <> "fighting" And penaltyname <> "injurylo" And vpenaltyname <> "fighting" And vpenaltyname <> "injurybo" Then
            ' At 00:00, unless a fight or injury code is set, each slot whose time reads "0:00"
            ' and still holds a player is emptied and given order 9999, and its label then shows
            ' "0:00  ---".
            If vpen1time = "0:00" And vpen1check <> "---" Then : vpen1check = "---" : vbox1.Text = vpen1time + "  " + vpen1check : vpen1order = 9999 : End If
            If vpen2time = "0:00" And vpen2check <> "---" Then : vpen2check = "---" : vbox2.Text = vpen2time + "  " + vpen2check : vpen2order = 9999 : End If
            If vpen3time = "0:00" And vpen3check <> "---" Then : vpen3check = "---" : vbox3.Text = vpen3time + "  " + vpen3check : vpen3order = 9999 : End If
            If vpen4time = "0:00" And vpen4check <> "---" Then : vpen4check = "---" : vbox4.Text = vpen4time + "  " + vpen4check : vpen4order = 9999 : End If

            If hpen1time = "0:00" And hpen1check <> "---" Then : hpen1check = "---" : hbox1.Text = hpen1time + "  " + hpen1check : hpen1order = 9999 : End If
            If hpen2time = "0:00" And hpen2check <> "---" Then : hpen2check = "---" : hbox2.Text = hpen2time + "  " + hpen2check : hpen2order = 9999 : End If
            If hpen3time = "0:00" And hpen3check <> "---" Then : hpen3check = "---" : hbox3.Text = hpen3time + "  " + hpen3check : hpen3order = 9999 : End If
            If hpen4time = "0:00" And hpen4check <> "---" Then : hpen4check = "---" : hbox4.Text = hpen4time + "  " + hpen4check : hpen4order = 9999 : End If

            ' awardingPP recalculates with the emptied slots, then goalie pulls and all event
            ' flags are cleared before the period end is flagged.
            vboxtotal = 0 : hboxtotal = 0
            awardingPP()
            vpulltime = False : hpulltime = False : vpull.Visible = False : hpull.Visible = False : crunchtime = False
            vinjurytwo = False : faceoff = False : faceoffaction = False : actiondice = False : hinjurytwo = False : injuryboth = False : fightingtwo = False : shotchance = False : aftershot = False : crunchtime = False
            'bandaid fix
            periodend = True
        End If
    End Sub


End Class
