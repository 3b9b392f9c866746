Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called after a whistle that followed a delayed penalty. It picks one home and one visitor
    ''' player by the dice rolls, decides whether nobody, one team ("v"/"h") or both ("d") get a
    ''' further penalty, fight or injury, and fills the boxes and faceoff spot. At period end it
    ''' clears the finished box slots.
    ''' </summary>
    Sub penaltyafterdelayedpen()
        'this sub is called when there is a delayed penalty that has begun with an icing. It will need to set the penalty
        'when it's called it will assign the name added to the box, based on if they are still available or if their replacements are still available
        hpenname = ""
        vpenname = ""
        ' Zones below 3, including 2.5, pair home offense with visitor defense. Other zones pair
        ' home defense with visitor offense.
        If zone < 3 Then
            'offense shoots on HOME goal 1
            hpenname = Homeoffense(0, yellowdice).Value
            vpenname = visitordefense(0, whitedice).Value
            If hostatus(yellowdice) = "OUT" Or hpenname.Substring(0, 1) = " " Then
                ' The search only stops on a slot that is not OUT and whose name does not start
                ' with a space, so at least one of the ten slots must pass both tests. Every name
                ' cell must also hold at least one character for Substring(0, 1). The changed
                ' yellowdice stays changed after this sub returns.
                Do Until hostatus(yellowdice) <> "OUT" And hpenname.Substring(0, 1) <> " "
                    'if "out" then assigns next guy
                    yellowdice = yellowdice + 1 'if out, then replacement starts shooting, add one to die roll to get the first replacement
                    ' The dice index wraps from 9 back to 0, so the search for a replacement
                    ' covers all ten slots in order, starting after the rolled one.
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    hpenname = Homeoffense(0, yellowdice).Value 'new shooter
                Loop
            End If
            If vdstatus(whitedice) = "OUT" Or vpenname.Substring(0, 1) = " " Then 'repeat for visitor
                ' Same search for the visitor side. whitedice keeps the replacement's index after
                ' the sub returns.
                Do Until vdstatus(whitedice) <> "OUT" And vpenname.Substring(0, 1) <> " "
                    'if "out" then assigns next guy
                    whitedice = whitedice + 1 'if out, then replacement starts shooting, add one to die roll to get the first replacement
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    vpenname = visitordefense(0, whitedice).Value 'new shooter
                Loop
            End If
        Else
            'EDGE 3 for the zone... defense shoots on HOME goal 1
            hpenname = Homedefense(0, yellowdice).Value
            vpenname = visitoroffense(0, whitedice).Value
            If hdstatus(yellowdice) = "OUT" Or hpenname.Substring(0, 1) = " " Then
                Do Until hdstatus(yellowdice) <> "OUT" And hpenname.Substring(0, 1) <> " "
                    'if "out" then assigns next guy
                    yellowdice = yellowdice + 1 'if out, then replacement starts shooting, add one to die roll to get the first replacement
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    hpenname = Homedefense(0, yellowdice).Value 'new shooter
                Loop
            End If
            If vostatus(whitedice) = "OUT" Or vpenname.Substring(0, 1) = " " Then 'repeat for visitor
                Do Until vostatus(whitedice) <> "OUT" And vpenname.Substring(0, 1) <> " "
                    'if "out" then assigns next guy
                    whitedice = whitedice + 1 'if out, then replacement starts shooting, add one to die roll to get the first replacement
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    vpenname = visitoroffense(0, whitedice).Value 'new shooter
                Loop
            End If
        End If
        ' "n" means both picked players already sit in their boxes. "v" and "h" mean only that
        ' team's player is still free, and the other name is cleared. Only when neither is boxed
        ' are ratings compared.
        If (vpenname = vpen1check Or vpenname = vpen2check Or vpenname = vpen3check Or vpenname = vpen4check) And (hpenname = hpen1check Or hpenname = hpen2check Or hpenname = hpen3check Or hpenname = hpen4check) Then
            'verifies that the visitor hasn't already had a penalty, the home has already been called. If so, then it just cleans up and goes to end
            penison = "n"
            vpenname = ""
            hpenname = ""
        ElseIf vpenname <> vpen1check And vpenname <> vpen2check And vpenname <> vpen3check And vpenname <> vpen4check And (hpenname = hpen1check Or hpenname = hpen2check Or hpenname = hpen3check Or hpenname = hpen4check) Then
            'verifies that the visitor hasn't already had a penalty, the home has already been called. If so, then it just cleans up and goes to end
            'THIS CURRENTLY LEAVES A VISSITOR PENALTY
            penison = "v"
            hpenname = ""
        ElseIf hpenname <> hpen1check And hpenname <> hpen2check And hpenname <> hpen3check And hpenname <> hpen4check And (vpenname = vpen1check Or vpenname = vpen2check Or vpenname = vpen3check Or vpenname = vpen4check) Then
            'verifies that the home hasn't already had a penalty, the visitor has already been called. If so, then it just cleans up and goes to end
            'THIS CURRENTLY LEAVES A HOME PENALTY
            penison = "h"
            vpenname = ""
        Else
            'if visitor's name hasn't shown up already and if home's name hasn't...
            'find rating of the penalized visitor
            If vpenname = visitordefense(0, 0).Value Then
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
            'find rating of the penalized home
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
            'find if same ratings were got, and if so who was that
            If (vpenrat <= hpenrat And vpenrat + 10 >= hpenrat) Or (hpenrat <= vpenrat And hpenrat + 10 >= vpenrat) Then
                penison = "d"
            ElseIf vpenrat > hpenrat Then
                penison = "v"
            Else
                penison = "h"
            End If
            'when a fight or injury has a double check (increasing chance of that happens if exceeding fight count until a difference of 4
            If fightorinjury = True And fightcount < 4 Then
                vpenrat = vpenrat * 2
                hpenrat = hpenrat * 2
            End If
        End If
        'now goes to a goal based on who got what
        Dim randomNumber As Integer = Dice.Next(0, 10)
        If penison = "n" Then
            ''next goes back
        ElseIf penison = "v" Or penison = "h" Then 'THIS CODE IS FOR DETERMINING WHICH PENALTY GETS ASSIGNED SINGLY
            penaltyname = ""
            penaltytype = ""
            Select Case randomNumber
                'based number select sets the variables penaltyname and setting the penalty to minor or double minor... then later will assign the box
                Case 1
                    If zone = 1 Or zone = 4 Then
                        penaltyname = "cross-checking"
                        penaltytype = "min"
                    Else
                        penaltyname = "holding"
                        penaltytype = "min"
                    End If
                Case 2
                    penaltyname = "interference"
                    penaltytype = "min"
                Case 3
                    penaltyname = "high sticking"
                    penaltytype = "min"
                Case 4
                    penaltyname = "slashing"
                    penaltytype = "min"
                Case 5
                    ' Outside zones 1 and 4 this roll gives no penalty at all.
                    If zone = 1 Or zone = 4 Then
                        penaltyname = "high sticking"
                        penaltytype = "dm"
                    Else
                        penison = "n"
                        ''leave penaltyname = ""
                    End If
                Case 6
                    penaltyname = "tripping"
                    penaltytype = "min"
                Case 7
                    penaltyname = "hooking"
                    penaltytype = "min"
                Case 8
                    ' Both names are non-empty here only when penison came from the rating
                    ' comparison, because the one-team cases above clear the other name. So a
                    ' single-branch fight can only come from that path.
                    If vpenname <> "" And hpenname <> "" Then 'this makes sure a name is attached, and if so is it an enforcer
                        ' ComboBox7 at index 0 is needed for any fight. Both ratings must be above
                        ' 82, after any doubling.
                        If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                            penaltyname = "fighting"
                            penaltytype = "maj"
                        Else
                            penaltyname = "roughing"
                            penaltytype = "cmin"
                        End If
                    Else
                        penaltyname = "roughing"
                        penaltytype = "min"
                    End If
                Case 9
                    penison = "n"
                    'leave penaltyname = ""
                Case 0
                    ' penaltytype stays empty for an injury. It is caught before any box is
                    ' filled.
                    penaltyname = "injurylo"
            End Select
        Else
            vpenaltyname = ""
            vpenaltytype = ""
            hpenaltyname = ""
            hpenaltytype = ""
            ' ComboBox6 at index 1 turns every both-teams result into no penalty.
            If TeamSelect.ComboBox6.SelectedIndex = 1 Then 'no double minor or game misconduct
                penison = "n"
            Else
                Select Case randomNumber
                    'based number select sets the variables penaltyname and setting the penalty to minor or double minor... then later will assign the box
                    Case 1, 2, 3, 4, 5, 6
                        penison = "n"
                        'leave
                    Case 7
                        hpenaltyname = "roughing"
                        hpenaltytype = "cmin"
                        vpenaltyname = "roughing"
                        vpenaltytype = "cmin"
                    Case 8
                        ' HighLine replaces both the dice-picked players and their ratings, so the
                        ' roughing and fighting that follow apply to the HIGHLINE pair, not the
                        ' pair chosen above. Case 7 keeps the dice-picked pair.
                        HighLine()
                        vpenname = vpennameHIGHLINE
                        hpenname = hpennameHIGHLINE
                        vpenrat = vpenratHIGHLINE
                        hpenrat = hpenratHIGHLINE

                        hpenaltyname = "roughing"
                        hpenaltytype = "cmin"
                        vpenaltyname = "roughing"
                        vpenaltytype = "cmin"
                    Case 9
                        HighLine()
                        vpenname = vpennameHIGHLINE
                        hpenname = hpennameHIGHLINE
                        vpenrat = vpenratHIGHLINE
                        hpenrat = hpenratHIGHLINE

                        If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                            hpenaltyname = "fighting"
                            hpenaltytype = "maj"
                            vpenaltyname = "fighting"
                            vpenaltytype = "maj"
                        Else
                            hpenaltyname = "roughing"
                            hpenaltytype = "cmin"
                            vpenaltyname = "roughing"
                            vpenaltytype = "cmin"
                        End If
                    Case 0
                        vpenaltyname = "injurybo"
                        hpenaltyname = "injurybo"
                End Select
            End If
        End If
        ' Injury results skip the box-space tests below, since nobody goes to the box. penison
        ' stays as it is, so they still reach the instant branch.
        If penison = "n" Or penaltyname = "injurylo" Or vpenaltyname = "injurybo" Then
            ' no penalties at all, nothing to see here...

        ElseIf penison = "v" Then
            If penaltyname = "fighting" Then
                'this code assigns those in the box as a gameplay if the penalized player is an enforcer
                'after fighting, either player will need a box. if either doesn't, penison = n so that it can end (if both have a spot, then penison goes to 0 and both taken to box)
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    'there is no space, so no penalty
                    penison = "n"
                End If
                ' A fight boxes a player on each side, so a full box on either team cancels it.
                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    'there is no space, so no penalty for that team
                    penison = "n"
                End If
            Else

                ' "---" marks a free box slot and there are four per team. When all four are taken
                ' the penalty is dropped. This is what lets the slot-4 assignment further down
                ' skip its own check.
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    'there is no space, so no penalty
                    penison = "n"
                End If

            End If
        ElseIf penison = "h" Then
            If penaltyname = "fighting" Then
                'this code assigns those in the box as a gameplay if the penalized player is an enforcer
                'after fighting, either player will need a box. if either doesn't, penison = n so that it can end (if both have a spot, then penison goes to 0 and both taken to box)
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    'there is no space, so no penalty
                    penison = "n"
                End If
                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    'there is no space, so no penalty for that team
                    penison = "n"
                End If
            Else
                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    'there is no space, so no penalty 
                    penison = "n"
                End If
            End If
        Else
            'this deals with what happens if both teams are penalized

            If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                'there is no space, so no penalty for the visitor team, may have already been added
                penison = "n"
            End If
            If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                'there is no space, so no penalty for that team
                penison = "n"
            End If
        End If
        ' Any outcome other than "n", including injuries, is treated as instant.
        If penison = "n" Then
            delayedorinstant = ""
        Else
            delayedorinstant = "instant"
        End If
        'populates delayed or instant based on what happened, then
        If delayedorinstant = "instant" Then 'do the instant penalty, assigning to penalty boxes
            ' Single-team fights and injuries are excluded here. They are handled by the fighting
            ' and injurylo branches below.
            If (penison = "v" Or penison = "h") And penaltyname <> "fighting" And penaltyname <> "injurylo" Then
                'this assigns a penalty to one of the remaining players, while no reset
                'this goes to the "boxing" routine, depending where it needs to go
                faceoffline = -1
                If penison = "v" Then
                    ' This count is set back to 0 before awardingPP runs. Only the calls in
                    ' between can see the raised value.
                    vboxtotal = vboxtotal + 1 'this makes sure that one side will not have too many (last player goes into goal)
                    pxp.Text = "We're not done, " & vpenname & " is also going off for " & penaltyname & "..."
                    'this sets up the vdeluge with the name, so the computer knows who's off for penalty tiime
                    DELPENPLAYER = vpenname
                    If penaltytype = "dm" Then
                        pxp.Text = pxp.Text + " That's a double minor!..."
                        Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - " & penaltyname & " (4:00)")
                        ' A double minor is entered as two minors, hence the two calls. The box
                        ' slot below still shows a single "4:00".
                        vassigndelminorpen()
                        vassigndelminorpen()
                    Else
                        Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - " & penaltyname)
                        vassigndelminorpen()
                    End If
                    If vpen1check = "---" Then
                        vpen1check = vpenname
                        If penaltytype = "min" Then
                            vpen1type = "min"
                            vpen1time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen1type = "dm"
                            vpen1time = "4:00"
                        ElseIf penaltytype = "cmin" Then
                            vpen1type = "cmin"
                            vpen1time = "2:00"
                        End If
                        vbox1.Text = vpen1time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen1order = vpenorder
                    ElseIf vpen2check = "---" Then
                        vpen2check = vpenname
                        If penaltytype = "min" Then
                            vpen2type = "min"
                            vpen2time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen2type = "dm"
                            vpen2time = "4:00"
                        ElseIf penaltytype = "cmin" Then
                            vpen2type = "cmin"
                            vpen2time = "2:00"
                        End If
                        vbox2.Text = vpen2time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen2order = vpenorder
                    ElseIf vpen3check = "---" Then
                        vpen3check = vpenname
                        If penaltytype = "min" Then
                            vpen3type = "min"
                            vpen3time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen3type = "dm"
                            vpen3time = "4:00"
                        ElseIf penaltytype = "cmin" Then
                            vpen3type = "cmin"
                            vpen3time = "2:00"
                        End If
                        vbox3.Text = vpen3time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen3order = vpenorder
                    Else
                        vpen4check = vpenname
                        If penaltytype = "min" Then
                            vpen4type = "min"
                            vpen4time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            vpen4type = "dm"
                            vpen4time = "4:00"
                        ElseIf penaltytype = "cmin" Then
                            vpen4type = "cmin"
                            vpen4time = "2:00"
                        End If
                        vbox4.Text = vpen4time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen4order = vpenorder
                    End If
                Else
                    hboxtotal = hboxtotal + 1 'this chunk for HPENALTY
                    pxp.Text = "We're not done, " & hpenname & " is also going off for " & penaltyname & "..."
                    'this sets up the hdeluge with the name, so the computer knows who's off for penalty tiime
                    DELPENPLAYER = hpenname
                    If penaltytype = "dm" Then
                        Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - " & penaltyname & " (4:00)")
                        pxp.Text = pxp.Text + " That's a double minor!..."
                        ' Two calls for a double minor, matching the visitor side.
                        hassigndelminorpen()
                        hassigndelminorpen()
                    Else
                        Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - " & penaltyname)
                        hassigndelminorpen()
                    End If

                    If hpen1check = "---" Then
                        hpen1check = hpenname
                        If penaltytype = "min" Then
                            hpen1time = "2:00"
                            hpen1type = "min"
                        ElseIf penaltytype = "dm" Then
                            hpen1time = "4:00"
                            hpen1type = "dm"
                        ElseIf penaltytype = "cmin" Then
                            hpen1type = "cmin"
                            hpen1time = "2:00"
                        End If
                        hbox1.Text = hpen1time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen1order = hpenorder
                    ElseIf hpen2check = "---" Then
                        hpen2check = hpenname
                        If penaltytype = "min" Then
                            hpen2type = "min"
                            hpen2time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            hpen2type = "dm"
                            hpen2time = "4:00"
                        ElseIf penaltytype = "cmin" Then
                            hpen2type = "cmin"
                            hpen2time = "2:00"
                        End If
                        hbox2.Text = hpen2time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen2order = hpenorder
                    ElseIf hpen3check = "---" Then
                        hpen3check = hpenname
                        If penaltytype = "min" Then
                            hpen3type = "min"
                            hpen3time = "2:00"
                        ElseIf penaltytype = "dm" Then
                            hpen3time = "4:00"
                            hpen3type = "dm"
                        ElseIf penaltytype = "cmin" Then
                            hpen3type = "cmin"
                            hpen3time = "2:00"
                        End If
                        hbox3.Text = hpen3time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen3order = hpenorder
                    Else
                        hpen4check = hpenname
                        If penaltytype = "min" Then
                            hpen4time = "2:00"
                            hpen4type = "min"
                        ElseIf penaltytype = "dm" Then
                            hpen4type = "dm"
                            hpen4time = "4:00"
                        ElseIf penaltytype = "cmin" Then
                            hpen4type = "cmin"
                            hpen4time = "2:00"
                        End If
                        hbox4.Text = hpen4time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen4order = hpenorder
                    End If
                End If
                ' The faceoff goes to the end-zone spot only when the penalized team also took the
                ' first penalty. Otherwise it is at centre. firstpenalty is cleared either way.
                If penison = "v" And firstpenalty = "v" Then
                    faceofflocation = 2 'define the faceoff point as the point it happened, (innocent team is in invoveved)
                    zone = 1
                    firstpenalty = ""
                ElseIf penison = "h" And firstpenalty = "h" Then
                    faceofflocation = 9 'define the faceoff point
                    zone = 4
                    firstpenalty = ""
                Else
                    faceofflocation = 5
                    zone = 2.5
                    firstpenalty = ""
                End If
                vboxtotal = 0
                hboxtotal = 0
                awardingPP()
                changevgoalie.Visible = True
                Changehgoalie.Visible = True
                faceoff = True
            ElseIf penaltyname = "fighting" Then
                'this makes sure name goes with the first face
                pxp.Text = "Tempers are flaring after the whistle, and the gloves have come off... " & vpenname & " and " & hpenname & "!..."
                LongtextPause = True
                fightstartsound()
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - fighting (5:00)")
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - fighting (5:00)")
                ' No box slot is filled here. fightingtwo is set instead.
                fightingtwo = True
                faceoffline = -1 'this allows the xvpullplayer to update (at the end of the routine)
            ElseIf penison = "d" And vpenaltyname = "fighting" Then
                'this makes sure name goes with the first face
                LongtextPause = True
                pxp.Text = "Tempers are flaring after the whistle, and the gloves have come off... " & vpenname & " and " & hpenname & "!..."
                fightstartsound()
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - fighting (5:00)")
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - fighting (5:00)")
                fightingtwo = True
                faceoffline = -1 'this allows the xvpullplayer to update (at the end of the routine)
            ElseIf penaltyname = "injurylo" Then
                'this deals with a late injury. It allows one to be injured, but not both (reduced injury).
                If penison = "v" Then
                    If hpenname = "" Then 'if there is no hpenname defined, then there is no chance of an injury, so send back down to no penalties at all
                        penison = "n"
                    Else

                        pxp.Text = "Also, " & hpenname & " is down on the ice, injured for " & hraw(129) & "..."
                        hinjurytwo = True
                        ' Setting this makes the next call double both ratings while fightcount is
                        ' below 4.
                        fightorinjury = True

                    End If
                Else
                    If vpenname = "" Then 'if there is no vpenname defined, then there is no chance of an injury, so send back down to no penalties at all
                        penison = "n"
                    Else


                        pxp.Text = "Also, " & vpenname & " is down on the ice, injured for " & vraw(129) & "..."
                        vinjurytwo = True
                        fightorinjury = True
                    End If
                End If
            ElseIf vpenaltyname = "injurybo" Then
                'DOES NOT SET A FACEOFF POINT< so will get set by event that happened BEFORE they collided
                pxp.Text = "Also " & vpenname & " and " & hpenname & " are both down on the ice, hurt... They may have collided as the whistle was blown"
                injuryboth = True 'lets the facerescenario xv pull thing know that there is no reset for either team when linechangeneeded = true
                'do not need to set foeoffline = -1, as these are updted as soon as the injury happened at end of face... game continues with linechangeNeeded = true to set the lineups
            Else
                ' Both players get a minor entered each. This branch is reached only for "d"
                ' roughing, since fights and injuries were handled above.
                vassigndelminorpen()
                hassigndelminorpen()
                'this deals with a simple roughing
                faceoffline = -1 'this allows the xvpullplayer to update (at the end of the routine)
                pxp.Text = "We have another whistle... " & vpenname & " and " & hpenname & " had been getting into it after the whistle, and both are being sent to the box for roughing..." 'puts in pxp where two are being sent off the ice for penatlties
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - roughing")
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - roughing")
                If vpen1check = "---" Then
                    vpen1check = vpenname
                    vpen1time = "2:00"
                    vpen1type = "cmin"
                    vbox1.Text = vpen1time + "  " + vpenname
                ElseIf vpen2check = "---" Then
                    vpen2check = vpenname
                    vpen2time = "2:00"
                    vpen2type = "cmin"
                    vbox2.Text = vpen2time + "  " + vpenname
                ElseIf vpen3check = "---" Then
                    vpen3check = vpenname
                    vpen3time = "2:00"
                    vpen3type = "cmin"
                    vbox3.Text = vpen3time + "  " + vpenname
                Else
                    vpen4check = vpenname
                    vpen4time = "2:00"
                    vpen4type = "cmin"
                    vbox4.Text = vpen4time + "  " + vpenname
                End If

                If hpen1check = "---" Then
                    hpen1check = hpenname
                    hpen1time = "2:00"
                    hpen1type = "cmin"
                    hbox1.Text = hpen1time + "  " + hpenname
                ElseIf hpen2check = "---" Then
                    hpen2check = hpenname
                    hpen2time = "2:00"
                    hpen2type = "cmin"
                    hbox2.Text = hpen2time + "  " + hpenname
                ElseIf hpen3check = "---" Then
                    hpen3check = hpenname
                    hpen3time = "2:00"
                    hpen3type = "cmin"
                    hbox3.Text = hpen3time + "  " + hpenname
                Else
                    hpen4check = hpenname
                    hpen4time = "2:00"
                    hpen4type = "cmin"
                    hbox4.Text = hpen4time + "  " + hpenname
                End If
                ' penison is always "d" in this branch, so this always takes the centre faceoff
                ' (5, zone 2.5).
                If penison = "v" And firstpenalty = "v" Then
                    faceofflocation = 2 'define the faceoff point as the point it happened
                    zone = 1
                    firstpenalty = ""
                ElseIf penison = "h" And firstpenalty = "h" Then
                    faceofflocation = 9 'define the faceoff point
                    zone = 4
                    firstpenalty = ""
                Else
                    faceofflocation = 5
                    zone = 2.5
                    firstpenalty = ""
                End If
                vboxtotal = 0
                hboxtotal = 0
                awardingPP()
                faceoff = True 'now go to a faceoff
            End If
        End If
        If penison = "n" Then
            ' Next(1, 6) returns 1 to 5, so one of the five lines is always shown.
            Select Case Dice.Next(1, 6)
                'in this case, there is nothing to see, and the players move on
                Case 1
                    pxp.Text = "That looks like it will be all, as the referee has control of things..."
                Case 2
                    pxp.Text = "More players are coming together, but the referee has control of things..."
                Case 3
                    pxp.Text = "Sticks are getting high now as players come together, but there won't be any more penalties."
                Case 4
                    pxp.Text = "Players are still talking, but the the referee is defusing the situation..."
                Case 5
                    pxp.Text = "Players are still tangled up and exchanging words, but the referee is on top of the situation..."
            End Select
            penison = ""
            faceoff = True
            ' With no further penalty, the faceoff follows the team that took the first penalty.
            ' It defaults to centre if there was none.
            If firstpenalty = "v" Then
                faceofflocation = 2 'define the faceoff point as the point it happened
                zone = 1
                firstpenalty = ""
            ElseIf firstpenalty = "h" Then
                faceofflocation = 9 'define the faceoff point
                zone = 4
                firstpenalty = ""
            Else
                faceofflocation = 5
                zone = 2.5
                firstpenalty = ""
            End If
        Else
            'this is for the fighting and the roughing which have been passed on already
        End If
        'end routine and clean up
        If time = "00:00" And penaltyname <> "fighting" And penaltyname <> "injurylo" And vpenaltyname <> "fighting" And vpenaltyname <> "injurybo" Then 'this allows player to clear the boxes if any were just close to each other
            If vpen1time = "0:00" And vpen1check <> "---" Then
                vpen1check = "---"
                vbox1.Text = vpen1time + "  " + vpen1check
                vpen1order = 999
            End If
            If vpen2time = "0:00" And vpen2check <> "---" Then
                vpen2check = "---"
                vbox2.Text = vpen2time + "  " + vpen2check
                vpen2order = 9999
            End If
            If vpen3time = "0:00" And vpen3check <> "---" Then
                vpen3check = "---"
                vbox3.Text = vpen3time + "  " + vpen3check
                vpen3order = 9999
            End If
            If vpen4time = "0:00" And vpen4check <> "---" Then
                vpen4check = "---"
                vbox4.Text = vpen4time + "  " + vpen4check
                vpen4order = 9999
            End If

            If hpen1time = "0:00" And hpen1check <> "---" Then
                hpen1check = "---"
                hbox1.Text = hpen1time + "  " + hpen1check
                hpen1order = 9999
            End If
            If hpen2time = "0:00" And hpen2check <> "---" Then
                hpen2check = "---"
                hbox2.Text = hpen2time + "  " + hpen2check
                hpen2order = 9999
            End If
            If hpen3time = "0:00" And hpen3check <> "---" Then
                hpen3check = "---"
                hbox3.Text = hpen3time + "  " + hpen3check
                hpen3order = 9999
            End If
            If hpen4time = "0:00" And hpen4check <> "---" Then
                hpen4check = "---"
                hbox4.Text = hpen4time + "  " + hpen4check
                hpen4order = 9999
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            ' This overrides faceoff = True set earlier in the sub, so at period end no faceoff
            ' follows.
            faceoff = False
            faceoffaction = False
            actiondice = False
            shotchance = False
            aftershot = False
            crunchtime = False
            ' Set last, after all play flags have been cleared.
            periodend = True
        End If
        'now comes to the end of the wheel... END of the sub, which was brought down from before
    End Sub
End Class
