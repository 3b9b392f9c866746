' Resolves a defensive rebound on the game form. The white die picks a player from the defending
' side's grid, and players marked OUT are skipped by rerolling. A rebounder matching that side's
' pen check values hands the play to orebound. Otherwise the red die, or a forced 7 after a third,
' fourth or fifth shot, picks one of three labels to show the new side, and possession and
' puckcarrier move to the rebounder. A trailing ElseIf chain then sets up a clear under a power
' play, blows the whistle on a delayed penalty, or clears delpengo. All state is shared form
' fields.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads the dice, possession and penalty fields set
    ''' elsewhere on the form, and it leaves its result in vpossession, puckcarrier, passdefender,
    ''' the pxp text and the action flags.
    ''' </summary>
    Sub drebound()
        ' Cleared on entry and cleared again before the zone branches. So the aftershot test in
        ' each branch below sees False.
        aftershot = False
        ' Converts the white die roll (0 to 9) into a grid row index, with 0 wrapping to the last
        ' row. For example, a roll of 4 reads row 3, and a roll of 0 reads row 9.
        whitedice = whitedice - 1
        If whitedice = -1 Then whitedice = 9
        Dim tracking As String
        ' The rebounder comes from the side that does not hold the puck: Homedefense when
        ' vpossession is True, visitordefense when it is False. Column 0 holds the player name.
        If vpossession = True Then
            tracking = Homedefense.Item(0, whitedice).Value
        Else
            tracking = visitordefense.Item(0, whitedice).Value
        End If
        ' And binds tighter than Or in Visual Basic, so this reads as (visitors in possession and
        ' home row is OUT) or (home in possession and visitor row is OUT). The status array is
        ' indexed by the same adjusted whitedice as the grid row.
        If vpossession = True And hdstatus(whitedice) = "OUT" Or vpossession = False And vdstatus(whitedice) = "OUT" Then
            ' Repeats until the picked row's status is not OUT. The loop has no other exit, so it
            ' relies on at least one row of the defending side not being OUT.
            Do Until (vpossession = True And hdstatus(whitedice) <> "OUT") Or (vpossession = False And vdstatus(whitedice) <> "OUT")
                ' All three dice are rerolled and shown, not only the white one. The new red value
                ' therefore also decides the zone branch below, unless a post-shot flag forces it
                ' to 7.
                reddice = Dice.Next(0, 10)
                reddiceshow.Text = reddice
                whitedice = Dice.Next(0, 10)
                whitediceshow.Text = whitedice
                yellowdice = Dice.Next(0, 10)
                yellowdiceshow.Text = yellowdice
                ' The same 0-to-9 wraparound is applied to the fresh roll before the grid is read
                ' again.
                whitedice = whitedice - 1
                If whitedice = -1 Then whitedice = 9
                If vpossession = True Then
                    tracking = Homedefense.Item(0, whitedice).Value
                Else
                    tracking = visitordefense.Item(0, whitedice).Value
                End If
            Loop
        End If

        ' Here the rebounder was taken from visitordefense, so a successful rebound gives the puck
        ' to the visitors.
        If vpossession = False Then
            ' A rebounder equal to any of the four vpen check values sends the play to orebound,
            ' and none of the possession change below runs.
            If tracking = vpen1check Or tracking = vpen2check Or tracking = vpen3check Or tracking = vpen4check Then
                orebound()
            Else


                ' Runs before the rebound is credited. Both multi-rebound flags are then cleared,
                ' so no earlier rebound chain carries into the new possession.
                savestickwait()
                multireboundrestriction = False
                multirebound = False


                ' After a third, fourth or fifth shot the red die is overridden to 7. 7 is not
                ' below 6, so the play always falls to the crease branch.
                If postfifthshot = True Or postfourthshot = True Or postthirdshot = True Then
                    reddice = 7
                End If
                ' After a third or fourth shot the play-by-play gets the longer phrasing; a fifth
                ' shot alone gets only the name and an ellipsis.
                If postfourthshot = True Or postthirdshot = True Then
                    pxp.Text = pxp.Text + tracking + " comes away with it..."
                Else
                    pxp.Text = pxp.Text + tracking + "..."
                End If
                ' The post-shot flags are reset once they have shaped the red die and the message,
                ' so the next rebound starts from a normal roll.
                postthirdshot = False
                postfourthshot = False
                postfifthshot = False


                ' Records the carrier from before the rebound, because puckcarrier is overwritten
                ' with the rebounder in each zone branch.
                passdefender = puckcarrier
                aftershot = False
                ' Default for the next step. The power play and delayed penalty branches below
                ' clear it again, or set it back only when a goalie pull is active.
                actiondice = True
                ' Red die bands: 0 to 2 choose vhicircle, 3 to 5 vlocircle, 6 to 9 vcrease. For
                ' example, a roll of 4 fails this test and passes the next, so vlocircle is shown.
                If reddice < 3 Then

                    ' The chosen label shows vraw(1) in the visitorname colors and is made
                    ' visible. The other two labels are not changed here.
                    vhicircle.Text = vraw(1)
                    vhicircle.BackColor = visitorname.BackColor
                    vhicircle.ForeColor = visitorname.ForeColor
                    vhicircle.Visible = True
                    SwitchTab1()
                    vpossession = True
                    puckcarrier = tracking
                    ' A new possession starts with no assists, so any assist credit from the
                    ' shooting side is dropped.
                    assist1 = ""
                    assist2 = ""

                    ' Set so that the chain below can test it. The final Else clears it when no
                    ' penalty case applies.
                    delpengo = True

                    ' The first matching branch in this chain wins. The order is aftershot, then
                    ' power play by possession and zone, then delayed penalty, then fallback.
                    If aftershot = True Then

                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                        ' Entered with no delayed penalty, visitors in possession, a home power
                        ' play flag set, zone below 3 and a clock not showing "00:00". The listed
                        ' flags are cleared so no faceoff, injury, fight or shot step is pending.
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
                        ' Without a visitor goalie pull the next step is marked by vclear. With a
                        ' pull active, actiondice is turned back on, so the normal dice action
                        ' follows.
                        If vpulltime = False Then
                            vclear = True
                        Else
                            actiondice = True
                        End If
                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
                        ' Mirror case for home possession during a visitor power play, which
                        ' requires zone above 2 instead of below 3.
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
                        ' Same choice for the home side: hclear when there is no home pull,
                        ' otherwise dice action.
                        If hpulltime = False Then
                            hclear = True
                        Else
                            actiondice = True
                        End If


                    ElseIf DELAYEDPENALTY = True And delpengo = True Then
                        ' With a delayed penalty pending, the clock is settled before the whistle
                        ' text and touchwhistle. So the stoppage is logged after the time update.
                        clockrollspecial()
                        pxp.Text = pxp.Text + " There's the whistle..."
                        touchwhistle()
                        ' The stoppage ends both goalie pulls: the flags are reset and the vpull
                        ' and hpull indicators are hidden.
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
                        ' No penalty situation applies, so delpengo is dropped and actiondice
                        ' stays True from above.
                        delpengo = False
                    End If
                ElseIf reddice < 6 Then

                    ' Middle red die band, 3 to 5. It has the same label handling as above, but
                    ' uses vlocircle.
                    vlocircle.Text = vraw(1)
                    vlocircle.BackColor = visitorname.BackColor
                    vlocircle.ForeColor = visitorname.ForeColor
                    vlocircle.Visible = True
                    ' In this branch possession flips before SwitchTab1 is called, whereas the
                    ' first branch calls SwitchTab1 first.
                    vpossession = True

                    SwitchTab1()
                    puckcarrier = tracking
                    assist1 = ""
                    assist2 = ""
                    ' The penalty chain that follows repeats the first branch's chain unchanged,
                    ' so edits to one copy must be mirrored in all six.
                    delpengo = True

                    If aftershot = True Then

                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                        ' The same clearing set as the high circle case. It leaves only vclear or
                        ' actiondice to drive the next step.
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
                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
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
                        ' Delayed penalty on a rebound to vlocircle. It uses the same whistle
                        ' sequence and resets.
                        clockrollspecial()
                        pxp.Text = pxp.Text + " There's the whistle..."
                        touchwhistle()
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
                        delpengo = False
                    End If
                Else
                    ' Red die 6 to 9, or any rebound after a third, fourth or fifth shot, because
                    ' of the forced 7.
                    vcrease.Text = vraw(1)
                    vcrease.BackColor = visitorname.BackColor
                    vcrease.ForeColor = visitorname.ForeColor
                    vcrease.Visible = True
                    vpossession = True

                    SwitchTab1()

                    ' The rebounder becomes the carrier, and passdefender keeps the previous one.
                    puckcarrier = tracking
                    assist1 = ""
                    assist2 = ""
                    delpengo = True

                    If aftershot = True Then


                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                        ' Power play test for the crease case. The zone and clock limits are the
                        ' same as in the circle branches.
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
                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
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
                        ' Whistle sequence for a delayed penalty in the crease case.
                        clockrollspecial()
                        pxp.Text = pxp.Text + " There's the whistle..."
                        touchwhistle()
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
                        ' Fallback for the crease case. delpengo is left False once the method
                        ' returns.
                        delpengo = False
                    End If
                End If


            End If
        Else

            ' Mirror half: the rebounder came from Homedefense, so the check is against the four
            ' hpen values, and a match goes to orebound.
            If tracking = hpen1check Or tracking = hpen2check Or tracking = hpen3check Or tracking = hpen4check Then
                orebound()
            Else


                ' Same preparation as the visitor half: the stick wait runs and both multi-rebound
                ' flags are cleared.
                savestickwait()
                multireboundrestriction = False
                multirebound = False


                ' Forces the crease branch after a third, fourth or fifth shot, exactly as in the
                ' visitor half.
                If postfifthshot = True Or postfourthshot = True Or postthirdshot = True Then
                    reddice = 7
                End If
                If postfourthshot = True Or postthirdshot = True Then
                    pxp.Text = pxp.Text + tracking + " comes away with it..."
                Else
                    pxp.Text = pxp.Text + tracking + "..."
                End If
                postthirdshot = False
                postfourthshot = False
                postfifthshot = False


                ' As above, the prior carrier is kept as passdefender before the home rebounder
                ' takes the puck.
                passdefender = puckcarrier
                aftershot = False

                actiondice = True
                ' The same red die bands, mapped to hhicircle, hlocircle and hcrease.
                If reddice < 3 Then
                    ' The home labels show hraw(1) in the homename colors.
                    hhicircle.Text = hraw(1)
                    hhicircle.BackColor = homename.BackColor
                    hhicircle.ForeColor = homename.ForeColor
                    hhicircle.Visible = True
                    ' Possession goes to the home side, and SwitchTab2 is used in place of
                    ' SwitchTab1.
                    vpossession = False
                    SwitchTab2()
                    puckcarrier = tracking
                    assist1 = ""
                    assist2 = ""

                    ' Armed for the penalty chain, which has the same conditions as the visitor
                    ' half.
                    delpengo = True

                    If aftershot = True Then

                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                        ' Reached only when vpossession is True, a home power play flag is set and
                        ' zone is below 3.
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
                        ' The visitor pull flag decides between vclear and renewed dice action.
                        If vpulltime = False Then
                            vclear = True
                        Else
                            actiondice = True
                        End If
                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
                        ' Home possession with a visitor power play flag, zone above 2 and time
                        ' not "00:00".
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
                        ' The home pull flag decides between hclear and renewed dice action.
                        If hpulltime = False Then
                            hclear = True
                        Else
                            actiondice = True
                        End If


                    ElseIf DELAYEDPENALTY = True And delpengo = True Then
                        ' Delayed penalty after a home rebound: the clock is rolled, the whistle
                        ' is logged and touchwhistle runs.
                        clockrollspecial()
                        pxp.Text = pxp.Text + " There's the whistle..."
                        touchwhistle()
                        ' Both goalie pulls are cancelled at the whistle, whichever side pulled.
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
                        ' No penalty case matched for the hhicircle rebound.
                        delpengo = False
                    End If
                ElseIf reddice < 6 Then
                    ' Home rebound with red die 3 to 5, shown on hlocircle.
                    hlocircle.Text = hraw(1)
                    hlocircle.BackColor = homename.BackColor
                    hlocircle.ForeColor = homename.ForeColor
                    hlocircle.Visible = True
                    vpossession = False
                    SwitchTab2()
                    puckcarrier = tracking
                    assist1 = ""
                    assist2 = ""

                    ' The chain that follows repeats the hhicircle chain.
                    delpengo = True

                    If aftershot = True Then

                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                        ' Flags cleared for the power play case after an hlocircle rebound.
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
                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
                        ' The visitor power play case after an hlocircle rebound.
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
                        ' Whistle on a delayed penalty after an hlocircle rebound.
                        clockrollspecial()
                        pxp.Text = pxp.Text + " There's the whistle..."
                        touchwhistle()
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
                        ' Fallback for hlocircle.
                        delpengo = False
                    End If
                Else
                    ' Home rebound with red die 6 to 9 or a forced 7, shown on hcrease.
                    hcrease.Text = hraw(1)
                    hcrease.BackColor = homename.BackColor
                    hcrease.ForeColor = homename.ForeColor
                    hcrease.Visible = True
                    vpossession = False
                    SwitchTab2()
                    puckcarrier = tracking
                    assist1 = ""
                    assist2 = ""
                    ' Armed for the last copy of the penalty chain.
                    delpengo = True

                    If aftershot = True Then

                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                        ' The power play case after an hcrease rebound. It leaves vclear or
                        ' actiondice as the next step.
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
                    ElseIf DELAYEDPENALTY = False _
                    And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
                        ' The visitor power play case after an hcrease rebound. It leaves hclear
                        ' or actiondice as the next step.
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
                        ' Delayed penalty after an hcrease rebound. The whistle stops play and
                        ' every pending action flag is cleared.
                        clockrollspecial()
                        pxp.Text = pxp.Text + " There's the whistle..."
                        touchwhistle()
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
                        ' Fallback for hcrease, where delpengo ends False.
                        delpengo = False
                    End If
                End If

            End If
        End If
    End Sub
End Class
