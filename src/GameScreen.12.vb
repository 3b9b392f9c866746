' Resolves a takeaway attempt against the current puck carrier on the game form. It picks the
' opposing player from the grid for the opposing team and the current zone, starting at row
' yellowdice and skipping rows marked "OUT" or blank. A player whose name matches one of four
' penalty-check values makes the takeaway fail: the puck is dumped and possession stays. Otherwise
' it narrates the steal, hands the puck to that player, flips vpossession and repaints the first
' visible rink-location label in the new team's colours. A final block then sets follow-up flags
' for a powerplay clear, stops play with a whistle during a delayed penalty, or hands control to
' checkclock.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing; every result goes into shared form fields. It reads vpossession, zone,
    ''' yellowdice and the status arrays, and writes puckcarrier, passdefender, vpossession,
    ''' yellowdice, delpengo and the shotchance, actiondice, vclear and hclear flags that later
    ''' steps read.
    ''' </summary>
    Public Sub Turnover()

        ' Name of the chosen opposing player, read from column 0 of a roster grid. It becomes the
        ' new puckcarrier when the takeaway succeeds, and is the name placed in the play-by-play
        ' text.
        Dim dd As String
        ' Each of the four branches below sets passcheck itself, so this starting value never
        ' decides the outcome.
        Dim passcheck As Boolean = True
        ' When the visitors hold the puck, a home player makes the takeaway. Zones below 3 use the
        ' home offense grid and other zones use the home defense grid.
        If vpossession = True Then
            If zone < 3 Then
                dd = Homeoffense.Item(0, yellowdice).Value
                ' A row counts as unusable when its status is "OUT" or the name in column 0 starts
                ' with a space. Only then is the search loop entered, so a usable starting row
                ' keeps the rolled yellowdice unchanged.
                If hostatus(yellowdice) = "OUT" Or dd.Substring(0, 1) = " " Then
                    ' Walks forward through rows 0 to 9 and wraps around at 10. Example:
                    ' yellowdice is 8, row 8 is "OUT" and row 9 is blank. The loop moves to 9,
                    ' then to 10, which wraps to 0, and stops if row 0 is usable. The advanced
                    ' index stays in yellowdice after the method returns.
                    Do Until hostatus(yellowdice) <> "OUT" And dd.Substring(0, 1) <> " "
                        yellowdice = yellowdice + 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        dd = Homeoffense.Item(0, yellowdice).Value
                    Loop
                End If
                ' If the chosen name equals any of the four hpen check values, the takeaway is
                ' cancelled and the failure path below runs.
                If dd = hpen1check Or dd = hpen2check Or dd = hpen3check Or dd = hpen4check Then
                    passcheck = False
                Else
                    ' delpengo records that a takeaway went ahead. The final block reads it to
                    ' decide on a powerplay clear or on a delayed-penalty whistle.
                    delpengo = True
                    passcheck = True
                End If
            Else            'defensive person is here 
                ' Same search as the offense branch, but over the home defense grid and the
                ' hdstatus array.
                dd = Homedefense.Item(0, yellowdice).Value
                If hdstatus(yellowdice) = "OUT" Or dd.Substring(0, 1) = " " Then
                    Do Until hdstatus(yellowdice) <> "OUT" And dd.Substring(0, 1) <> " "
                        yellowdice = yellowdice + 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        dd = Homedefense.Item(0, yellowdice).Value
                    Loop
                End If
                If dd = hpen1check Or dd = hpen2check Or dd = hpen3check Or dd = hpen4check Then
                    passcheck = False
                Else
                    delpengo = True
                    passcheck = True
                End If
            End If
        Else
            ' Home holds the puck, so a visiting player makes the takeaway. The zone test is
            ' reversed here: zones above 2 use the visitor offense grid, and zones 1 and 2 use the
            ' visitor defense grid.
            If zone > 2 Then
                dd = visitoroffense.Item(0, yellowdice).Value
                If vostatus(yellowdice) = "OUT" Or dd.Substring(0, 1) = " " Then
                    Do Until vostatus(yellowdice) <> "OUT" And dd.Substring(0, 1) <> " "
                        yellowdice = yellowdice + 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        dd = visitoroffense.Item(0, yellowdice).Value
                    Loop
                End If
                ' The visiting side is checked against the four vpen values instead of the hpen
                ' values.
                If dd = vpen1check Or dd = vpen2check Or dd = vpen3check Or dd = vpen4check Then
                    passcheck = False
                Else
                    delpengo = True
                    passcheck = True
                End If
            Else            'SEE IF D-MAN HAS BEEN  TAKEN OUT OR A BLANK--IF SO, FIND TPEN TAKE THEIR PLACE
                ' Mirrors the home defense search, using vdstatus and the visitor defense grid.
                dd = visitordefense.Item(0, yellowdice).Value
                If vdstatus(yellowdice) = "OUT" Or dd.Substring(0, 1) = " " Then
                    Do Until vdstatus(yellowdice) <> "OUT" And dd.Substring(0, 1) <> " "
                        yellowdice = yellowdice + 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        dd = visitordefense.Item(0, yellowdice).Value
                    Loop
                End If
                ' A match here blocks the takeaway in the same way as the other three branches.
                If dd = vpen1check Or dd = vpen2check Or dd = vpen3check Or dd = vpen4check Then
                    passcheck = False
                Else
                    delpengo = True
                    passcheck = True
                End If
            End If
        End If

        ' The roll is drawn on both paths but is only used to pick the narration on the success
        ' path. The Select Case below has one case for each value from 1 to 20.
        Dim randomNumber As Integer = Dice.Next(1, 21)
        ' Failed takeaway: the puck is dumped and vpossession is not changed here. The tab switch
        ' follows the same pairing as the success path: SwitchTab1 goes with the visitors holding
        ' the puck and SwitchTab2 with home.
        If passcheck = False Then
            DumpthePuck()
            blockchance = False
            If vpossession = True Then
                SwitchTab1()


            Else
                SwitchTab2()
            End If
        Else
            ' On the success path aftershot is cleared, so the aftershot test in the final block
            ' can only be true when the failure path ran. assist1 and assist2 are emptied so no
            ' assist names from the losing side's possession remain.
            aftershot = False
            blockchance = False
            assist1 = ""
            assist2 = ""
            ' Seven of the twenty cases (5, 10, 11, 12, 13, 15 and 20) play hitsound and the rest
            ' play passsound, so about 35% of takeaways sound like a hit. Several lines repeat: 6
            ' and 16, 7 and 17, 9 and 19, and 10 and 20.
            Select Case randomNumber
                Case 1
                    ' The text is built from the old carrier's name and dd. For a carrier X and
                    ' taker Y it reads "X has the puck taken away by Y...".
                    pxp.Text = puckcarrier & " has the puck taken away by " & dd & "..."
                    passsound()

                Case 2
                    pxp.Text = puckcarrier & " loses the puck to " & dd & "..."
                    passsound()

                Case 3
                    pxp.Text = puckcarrier & " loses control, it's taken away by " & dd & "..."
                    passsound()

                Case 4
                    pxp.Text = puckcarrier & " has the puck poke-checked away by " & dd & "..."
                    passsound()

                Case 5
                    pxp.Text = "Oh! " & puckcarrier & " lost his edge, and the puck is taken away by " & dd & "!..."
                    hitsound()

                Case 6
                    pxp.Text = puckcarrier & " has the puck stolen away by " & dd & "..."
                    passsound()
                Case 7
                    pxp.Text = puckcarrier & " has control poked away by " & dd & "..."
                    passsound()
                Case 8
                    pxp.Text = puckcarrier & " loses the handle on the puck, it's taken away by " & dd & "..."
                    passsound()
                Case 9
                    pxp.Text = puckcarrier & " loses the puck! It's taken away by " & dd & "..."
                    passsound()
                Case 10
                    pxp.Text = puckcarrier & " couldn't get around " & dd & ", who takes the puck..."
                    hitsound()
                Case 11
                    pxp.Text = puckcarrier & " takes a hit and loses the puck, taken away by " & dd & "..."
                    hitsound()
                Case 12
                    pxp.Text = puckcarrier & " takes a slash, no call--he loses the puck to " & dd & "..."
                    hitsound()
                Case 13
                    pxp.Text = puckcarrier & " is hit hard and the puck comes free, taken away by " & dd & "..."
                    hitsound()
                Case 14
                    pxp.Text = puckcarrier & " tries a dangle, but loses the puck to " & dd & "..."
                    passsound()
                Case 15
                    pxp.Text = puckcarrier & " is rocked by " & dd & ", who comes away with the puck!..."
                    hitsound()
                Case 16
                    pxp.Text = puckcarrier & " has the puck stolen away by " & dd & "..."
                    passsound()
                Case 17
                    pxp.Text = puckcarrier & " has control poked away by " & dd & "..."
                    passsound()
                Case 18
                    pxp.Text = puckcarrier & " loses control of the puck, it's taken away by " & dd & "..."
                    passsound()
                Case 19
                    pxp.Text = puckcarrier & " loses the puck! It's taken away by " & dd & "..."
                    passsound()
                Case 20
                    pxp.Text = puckcarrier & " couldn't get around " & dd & ", who takes the puck..."
                    hitsound()
            End Select
            ' passdefender must be copied before puckcarrier is overwritten on the next line, or
            ' the old carrier's name would be lost.
            passdefender = puckcarrier
            puckcarrier = dd

            ' Possession flips here. The tab is switched first, then vpossession is updated, then
            ' the puck label is recoloured.
            If vpossession = True Then
                SwitchTab2()

                vpossession = False
                ' Only the first visible label in this ElseIf order is recoloured and given
                ' hraw(1) as its text. If several labels were visible, the later ones would keep
                ' the visitor's colours.
                If center.Visible = True Then
                    center.BackColor = homename.BackColor
                    center.ForeColor = homename.ForeColor
                    center.Text = hraw(1)
                    actiondice = True
                ElseIf vhibb.Visible = True Then
                    vhibb.Visible = False
                    vhicircle.Visible = True
                    vhicircle.BackColor = homename.BackColor
                    vhicircle.ForeColor = homename.ForeColor
                    vhicircle.Text = hraw(1)
                    ' When home gains the puck, the v-prefixed locations (vhibb, vlobb, vcrease,
                    ' vmid, the two v circles and the two v win labels) set shotchance. The v2 and
                    ' h labels set actiondice instead.
                    shotchance = True
                ElseIf vlobb.Visible = True Then
                    vlobb.Visible = False
                    vlocircle.Visible = True
                    vlocircle.BackColor = homename.BackColor
                    vlocircle.ForeColor = homename.ForeColor
                    vlocircle.Text = hraw(1)
                    shotchance = True
                ElseIf vcrease.Visible = True Then
                    vcrease.BackColor = homename.BackColor
                    vcrease.ForeColor = homename.ForeColor
                    vcrease.Text = hraw(1)
                    shotchance = True
                ElseIf vmid.Visible = True Then
                    vmid.BackColor = homename.BackColor
                    vmid.ForeColor = homename.ForeColor
                    vmid.Text = hraw(1)
                    shotchance = True
                ElseIf vhicircle.Visible = True Then
                    vhicircle.BackColor = homename.BackColor
                    vhicircle.ForeColor = homename.ForeColor
                    vhicircle.Text = hraw(1)
                    shotchance = True
                ElseIf vlocircle.Visible = True Then
                    vlocircle.BackColor = homename.BackColor
                    vlocircle.ForeColor = homename.ForeColor
                    vlocircle.Text = hraw(1)
                    shotchance = True

                ElseIf v2hibb.Visible = True Then
                    v2hibb.BackColor = homename.BackColor
                    v2hibb.ForeColor = homename.ForeColor
                    v2hibb.Text = hraw(1)
                    actiondice = True
                ElseIf v2lobb.Visible = True Then
                    v2lobb.BackColor = homename.BackColor
                    v2lobb.ForeColor = homename.ForeColor
                    v2lobb.Text = hraw(1)
                    actiondice = True
                ElseIf v2circlehi.Visible = True Then
                    v2circlehi.BackColor = homename.BackColor
                    v2circlehi.ForeColor = homename.ForeColor
                    v2circlehi.Text = hraw(1)
                    actiondice = True
                ElseIf v2circlelo.Visible = True Then
                    v2circlelo.BackColor = homename.BackColor
                    v2circlelo.ForeColor = homename.ForeColor
                    v2circlelo.Text = hraw(1)
                    actiondice = True

                ElseIf vhiwin.Visible = True Then
                    vhiwin.BackColor = homename.BackColor
                    vhiwin.ForeColor = homename.ForeColor
                    vhiwin.Text = hraw(1)
                    shotchance = True
                ElseIf vlowin.Visible = True Then
                    vlowin.BackColor = homename.BackColor
                    vlowin.ForeColor = homename.ForeColor
                    vlowin.Text = hraw(1)
                    shotchance = True
                ElseIf v2cwinhi.Visible = True Then
                    v2cwinhi.BackColor = homename.BackColor
                    v2cwinhi.ForeColor = homename.ForeColor
                    v2cwinhi.Text = hraw(1)
                    actiondice = True
                ElseIf v2cwinlo.Visible = True Then
                    v2cwinlo.BackColor = homename.BackColor
                    v2cwinlo.ForeColor = homename.ForeColor
                    v2cwinlo.Text = hraw(1)
                    actiondice = True


                ElseIf hhibb.Visible = True Then
                    hhibb.Visible = False
                    hhicircle.Visible = True
                    hhicircle.BackColor = homename.BackColor
                    hhicircle.ForeColor = homename.ForeColor
                    hhicircle.Text = hraw(1)
                    actiondice = True
                ElseIf hlobb.Visible = True Then
                    hlobb.Visible = False
                    hlocircle.Visible = True
                    hlocircle.BackColor = homename.BackColor
                    hlocircle.ForeColor = homename.ForeColor
                    hlocircle.Text = hraw(1)
                    actiondice = True
                ElseIf hcrease.Visible = True Then
                    hcrease.BackColor = homename.BackColor
                    hcrease.ForeColor = homename.ForeColor
                    hcrease.Text = hraw(1)
                    actiondice = True
                ElseIf hmid.Visible = True Then
                    hmid.BackColor = homename.BackColor
                    hmid.ForeColor = homename.ForeColor
                    hmid.Text = hraw(1)
                    actiondice = True
                ElseIf hhicircle.Visible = True Then
                    hhicircle.BackColor = homename.BackColor
                    hhicircle.ForeColor = homename.ForeColor
                    hhicircle.Text = hraw(1)
                    actiondice = True
                ElseIf hlocircle.Visible = True Then
                    hlocircle.BackColor = homename.BackColor
                    hlocircle.ForeColor = homename.ForeColor
                    hlocircle.Text = hraw(1)
                    actiondice = True

                ElseIf h3hibb.Visible = True Then
                    h3hibb.BackColor = homename.BackColor
                    h3hibb.ForeColor = homename.ForeColor
                    h3hibb.Text = hraw(1)
                    actiondice = True
                ElseIf h3lobb.Visible = True Then
                    h3lobb.BackColor = homename.BackColor
                    h3lobb.ForeColor = homename.ForeColor
                    h3lobb.Text = hraw(1)
                    actiondice = True
                ElseIf h3circlehi.Visible = True Then
                    h3circlehi.BackColor = homename.BackColor
                    h3circlehi.ForeColor = homename.ForeColor
                    h3circlehi.Text = hraw(1)
                    actiondice = True
                ElseIf h3circlelo.Visible = True Then
                    h3circlelo.BackColor = homename.BackColor
                    h3circlelo.ForeColor = homename.ForeColor
                    h3circlelo.Text = hraw(1)
                    actiondice = True

                ElseIf hhiwin.Visible = True Then
                    hhiwin.BackColor = homename.BackColor
                    hhiwin.ForeColor = homename.ForeColor
                    hhiwin.Text = hraw(1)
                    actiondice = True
                ElseIf hlowin.Visible = True Then
                    hlowin.BackColor = homename.BackColor
                    hlowin.ForeColor = homename.ForeColor
                    hlowin.Text = hraw(1)
                    actiondice = True
                ElseIf h3cwinhi.Visible = True Then
                    h3cwinhi.BackColor = homename.BackColor
                    h3cwinhi.ForeColor = homename.ForeColor
                    h3cwinhi.Text = hraw(1)
                    actiondice = True
                ElseIf h3cwinlo.Visible = True Then
                    h3cwinlo.BackColor = homename.BackColor
                    h3cwinlo.ForeColor = homename.ForeColor
                    h3cwinlo.Text = hraw(1)
                    actiondice = True
                End If
            Else
                ' Mirror image for the visitors gaining the puck: visitorname colours and vraw(1).
                ' The shotchance and actiondice pattern is reversed, so h-prefixed locations give
                ' the shot chance.
                SwitchTab1()
                vpossession = True
                If center.Visible = True Then
                    center.BackColor = visitorname.BackColor
                    center.ForeColor = visitorname.ForeColor
                    center.Text = vraw(1)
                    actiondice = True
                ElseIf vhibb.Visible = True Then
                    vhibb.Visible = False
                    vhicircle.Visible = True
                    vhicircle.BackColor = visitorname.BackColor
                    vhicircle.ForeColor = visitorname.ForeColor
                    vhicircle.Text = vraw(1)
                    actiondice = True
                ElseIf vlobb.Visible = True Then
                    vlobb.Visible = False
                    vlocircle.Visible = True
                    vlocircle.BackColor = visitorname.BackColor
                    vlocircle.ForeColor = visitorname.ForeColor
                    vlocircle.Text = vraw(1)
                    actiondice = True

                ElseIf vcrease.Visible = True Then
                    vcrease.BackColor = visitorname.BackColor
                    vcrease.ForeColor = visitorname.ForeColor
                    vcrease.Text = vraw(1)
                    actiondice = True
                ElseIf vmid.Visible = True Then
                    vmid.BackColor = visitorname.BackColor
                    vmid.ForeColor = visitorname.ForeColor
                    vmid.Text = vraw(1)
                    actiondice = True
                ElseIf vhicircle.Visible = True Then
                    vhicircle.BackColor = visitorname.BackColor
                    vhicircle.ForeColor = visitorname.ForeColor
                    vhicircle.Text = vraw(1)
                    actiondice = True
                ElseIf vlocircle.Visible = True Then
                    vlocircle.BackColor = visitorname.BackColor
                    vlocircle.ForeColor = visitorname.ForeColor
                    vlocircle.Text = vraw(1)
                    actiondice = True

                ElseIf v2hibb.Visible = True Then
                    v2hibb.BackColor = visitorname.BackColor
                    v2hibb.ForeColor = visitorname.ForeColor
                    v2hibb.Text = vraw(1)
                    actiondice = True
                ElseIf v2lobb.Visible = True Then
                    v2lobb.BackColor = visitorname.BackColor
                    v2lobb.ForeColor = visitorname.ForeColor
                    v2lobb.Text = vraw(1)
                    actiondice = True
                ElseIf v2circlehi.Visible = True Then
                    v2circlehi.BackColor = visitorname.BackColor
                    v2circlehi.ForeColor = visitorname.ForeColor
                    v2circlehi.Text = vraw(1)
                    actiondice = True
                ElseIf v2circlelo.Visible = True Then
                    v2circlelo.BackColor = visitorname.BackColor
                    v2circlelo.ForeColor = visitorname.ForeColor
                    v2circlelo.Text = vraw(1)
                    actiondice = True


                ElseIf vhiwin.Visible = True Then
                    vhiwin.BackColor = visitorname.BackColor
                    vhiwin.ForeColor = visitorname.ForeColor
                    vhiwin.Text = vraw(1)
                    actiondice = True
                ElseIf vlowin.Visible = True Then
                    vlowin.BackColor = visitorname.BackColor
                    vlowin.ForeColor = visitorname.ForeColor
                    vlowin.Text = vraw(1)
                    actiondice = True
                ElseIf v2cwinhi.Visible = True Then
                    v2cwinhi.BackColor = visitorname.BackColor
                    v2cwinhi.ForeColor = visitorname.ForeColor
                    v2cwinhi.Text = vraw(1)
                    actiondice = True
                ElseIf v2cwinlo.Visible = True Then
                    v2cwinlo.BackColor = visitorname.BackColor
                    v2cwinlo.ForeColor = visitorname.ForeColor
                    v2cwinlo.Text = vraw(1)
                    actiondice = True


                ElseIf hhibb.Visible = True Then
                    hhibb.Visible = False
                    hhicircle.Visible = True
                    hhicircle.BackColor = visitorname.BackColor
                    hhicircle.ForeColor = visitorname.ForeColor
                    hhicircle.Text = vraw(1)
                    shotchance = True
                ElseIf hlobb.Visible = True Then
                    hlobb.Visible = False
                    hlocircle.Visible = True
                    hlocircle.BackColor = visitorname.BackColor
                    hlocircle.ForeColor = visitorname.ForeColor
                    hlocircle.Text = vraw(1)
                    shotchance = True

                ElseIf hcrease.Visible = True Then
                    hcrease.BackColor = visitorname.BackColor
                    hcrease.ForeColor = visitorname.ForeColor
                    hcrease.Text = vraw(1)
                    shotchance = True
                ElseIf hmid.Visible = True Then
                    hmid.BackColor = visitorname.BackColor
                    hmid.ForeColor = visitorname.ForeColor
                    hmid.Text = vraw(1)
                    shotchance = True
                ElseIf hhicircle.Visible = True Then
                    hhicircle.BackColor = visitorname.BackColor
                    hhicircle.ForeColor = visitorname.ForeColor
                    hhicircle.Text = vraw(1)
                    shotchance = True
                ElseIf hlocircle.Visible = True Then
                    hlocircle.BackColor = visitorname.BackColor
                    hlocircle.ForeColor = visitorname.ForeColor
                    hlocircle.Text = vraw(1)
                    shotchance = True

                ElseIf h3hibb.Visible = True Then
                    h3hibb.BackColor = visitorname.BackColor
                    h3hibb.ForeColor = visitorname.ForeColor
                    h3hibb.Text = vraw(1)
                    actiondice = True
                ElseIf h3lobb.Visible = True Then
                    h3lobb.BackColor = visitorname.BackColor
                    h3lobb.ForeColor = visitorname.ForeColor
                    h3lobb.Text = vraw(1)
                    actiondice = True
                ElseIf h3circlehi.Visible = True Then
                    h3circlehi.BackColor = visitorname.BackColor
                    h3circlehi.ForeColor = visitorname.ForeColor
                    h3circlehi.Text = vraw(1)
                    actiondice = True
                ElseIf h3circlelo.Visible = True Then
                    h3circlelo.BackColor = visitorname.BackColor
                    h3circlelo.ForeColor = visitorname.ForeColor
                    h3circlelo.Text = vraw(1)
                    actiondice = True
                ElseIf hhiwin.Visible = True Then
                    hhiwin.BackColor = visitorname.BackColor
                    hhiwin.ForeColor = visitorname.ForeColor
                    hhiwin.Text = vraw(1)
                    shotchance = True
                ElseIf hlowin.Visible = True Then
                    hlowin.BackColor = visitorname.BackColor
                    hlowin.ForeColor = visitorname.ForeColor
                    hlowin.Text = vraw(1)
                    shotchance = True
                ElseIf h3cwinhi.Visible = True Then
                    h3cwinhi.BackColor = visitorname.BackColor
                    h3cwinhi.ForeColor = visitorname.ForeColor
                    h3cwinhi.Text = vraw(1)
                    actiondice = True
                ElseIf h3cwinlo.Visible = True Then
                    h3cwinlo.BackColor = visitorname.BackColor
                    h3cwinlo.ForeColor = visitorname.ForeColor
                    h3cwinlo.Text = vraw(1)
                    actiondice = True
                End If

            End If
        End If
        ' Forces the play-by-play label to redraw at once, so the takeaway text shows before the
        ' clock and whistle steps below run.
        pxp.Refresh()
        ' Skips all follow-up handling when aftershot is still true. That can only happen after a
        ' failed takeaway, since the success path clears aftershot.
        If aftershot = True Then
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" And vpulltime = False Then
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
            ' delpengo is reset before vclear is set, so the flag cannot trigger this block again
            ' on a later call.
            delpengo = False
            vclear = True
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" And hpulltime = False Then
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
            hclear = True
        ElseIf DELAYEDPENALTY = True And delpengo = True Then
            clockrollspecial()
            ' The text is appended to the takeaway narration already set above, not written over
            ' it.
            pxp.Text = pxp.Text & " There's the whistle..."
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
            ' For every other case, delpengo is cleared and checkclock takes over normal game
            ' flow.
            delpengo = False
            checkclock()
        End If
    End Sub

End Class
