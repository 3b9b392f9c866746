' Resolves one long pass in a dice-driven hockey game and redraws the rink markers on the form to
' match. It reads shared form state that must be set before the call: vpossession, zone,
' yellowdice, whitedice, the roster grids, the status arrays and the pen check names. From these
' it picks a defender and a receiver, then chooses one of four outcomes in the current zone by
' comparing those names with the pen checks. Each outcome hides the old position label, shows a
' new one with the holding team's short name and colours, writes a play-by-play line to pxp, and
' updates zone, possession, the assists and puckcarrier. The shared tail then reads delpengo,
' aftershot, DELAYEDPENALTY and the power play flags to start a goalie clear, blow the whistle or
' call checkclock.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves one long pass for whichever team vpossession says holds the puck. The yellow
    ''' dice always index home lists and the white dice visitor lists: with the visitor on the
    ''' puck, yellowdice picks the home defender and whitedice the visitor receiver, and with
    ''' home on the puck the roles swap. The visitor moves the puck from zone 1 to 3 to 4 and
    ''' the home team from zone 4 to 2 to 1. Labels whose names start with v sit in zone 1, v2
    ''' in zone 2, h3 in zone 3 and h in zone 4, and center is shared by zones 2 and 3. After
    ''' the zone logic, a shared tail either blows the whistle, starts a clear or calls
    ''' checkclock.
    ''' </summary>
    Sub passtwoclean()

        ' threezone decides whether the first zone case in each half is used. That case is
        ' zone 1 for the visitor and zone 4 for home. When threezone is True, those cases are
        ' skipped and the pass reaches the final Else of that half, which carries the puck
        ' straight into the attacking zone.
        Dim threezone As Boolean = False

        ' Example: period 4 with index 3 selected gives True. Period 3 with index 3, or period
        ' 5 with index 2, gives False. Both parts must hold.
        If period > 3 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
            ' The value is worked out again from the TeamSelect form on every call. A change to
            ' ComboBox4, or reaching a later period, takes effect on the very next pass. Nothing
            ' after this If writes threezone, so both halves and every zone test below see the
            ' same value.
            threezone = True
        Else
            threezone = False
        End If

        ' Only one of these is assigned per call: visitortemp on visitor possession, hometemp
        ' on home possession. Each holds the receiver's name and is compared with puckcarrier
        ' to tell a pass from a carry.
        Dim visitortemp As String
        ' Neither name is given a starting value. Each is read only inside the half that assigns
        ' it, so the one left unassigned is never read during a call.
        Dim hometemp As String

        ' True means the visitor is on the puck and home defends. This half reads home defense
        ' and visitor offense to pick the players, plus visitor defense for the passer lookup.
        If vpossession = True Then

            ' The column index 0 holds the player name for the slot given by the row index.
            ' yellowdice must already be within 0 to 9 here; the wrap below only handles
            ' values reached by counting up.
            passdefender = Homedefense(0, yellowdice).Value

            ' The receiver is drawn from visitor offense only; a visitor defenseman can never
            ' be the target of this pass.
            visitortemp = visitoroffense(0, whitedice).Value

            ' Skips home defenders marked "OUT" or whose name starts with a space by stepping
            ' yellowdice to the next slot, with 9 wrapping to 0. Example: yellowdice is 8,
            ' slots 8 and 9 are unusable and slot 0 is usable, so yellowdice ends at 0. At
            ' least one of the ten slots must be usable or the loop never ends. Each name read
            ' here needs at least one character for Substring(0, 1).
            If hdstatus(yellowdice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                ' The status and the name are re-read from the same index on every step, so
                ' they always describe one slot.
                Do Until hdstatus(yellowdice) <> "OUT" And passdefender.Substring(0, 1) <> " "
                    ' Do Until tests its condition before each run of the body. On entry that test
                    ' repeats the If above and fails, so yellowdice always moves at least one slot
                    ' once the loop starts.
                    yellowdice = yellowdice + 1
                    ' Ten slots, indices 0 to 9; 10 wraps back to 0.
                    If yellowdice = 10 Then
                        ' Without this reset the next read would use index 10, one past the ten
                        ' slots that hdstatus and Homedefense are read with in this loop.
                        yellowdice = 0
                    End If
                    ' The stepped value stays in yellowdice after this Sub returns, so any
                    ' later use of yellowdice sees the adjusted slot, not the original roll.
                    passdefender = Homedefense(0, yellowdice).Value
                Loop
            End If

            ' Same skip for the visitor receiver, on whitedice and vostatus. This search is
            ' independent of the defender search above; neither die affects the other here.
            If vostatus(whitedice) = "OUT" Or visitortemp.Substring(0, 1) = " " Then
                ' The loop stops at the first slot, counting up from the drawn one with 9 wrapping
                ' to 0, whose status is not OUT and whose name does not start with a space.
                ' Example: whitedice is 4, slot 4 is OUT, slot 5's name starts with a space and
                ' slot 6 is usable, so whitedice ends at 6.
                Do Until vostatus(whitedice) <> "OUT" And visitortemp.Substring(0, 1) <> " "
                    ' Example: whitedice is 9 and slot 9 is "OUT". It steps to 10, wraps to 0,
                    ' and slot 0 is tested next.
                    whitedice = whitedice + 1
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    ' The name is read again after each step, so visitortemp stays in line with
                    ' whitedice. The Until test, the pen checks and the texts below therefore all
                    ' use the receiver at the final slot.
                    visitortemp = visitoroffense(0, whitedice).Value
                Loop
            End If

            ' All four ratings are zeroed first. With the visitor on the puck, only
            ' vpasserrating and hdefendrating are filled below, so hpasserrating and
            ' vdefendrating read 0 afterwards. The home half fills the other pair.
            vpasserrating = 0
            hpasserrating = 0
            vdefendrating = 0
            hdefendrating = 0

            ' Finds the passer's rating by name. It checks visitor defense slots 0 to 9 first,
            ' then offense slots 0 to 8, and takes index 3 of the first slot whose index 0
            ' matches. A carrier found in none of these falls through to offense slot 9's
            ' rating, whether or not his name is in that slot. A name used in two slots takes
            ' the first match in this order.
            If puckcarrier = visitordefense(0, 0).Value Then
                ' Column 3 of the matched row is the rating, and column 0 of that same row is the
                ' name just compared, so each rating belongs to the row whose name matched.
                ' Example: a carrier named in row 2 of visitordefense gets that row's column 3,
                ' and no offense row is looked at.
                vpasserrating = visitordefense(3, 0).Value
            ElseIf puckcarrier = visitordefense(0, 1).Value Then
                vpasserrating = visitordefense(3, 1).Value
            ElseIf puckcarrier = visitordefense(0, 2).Value Then
                vpasserrating = visitordefense(3, 2).Value
            ElseIf puckcarrier = visitordefense(0, 3).Value Then
                vpasserrating = visitordefense(3, 3).Value
            ElseIf puckcarrier = visitordefense(0, 4).Value Then
                vpasserrating = visitordefense(3, 4).Value
            ElseIf puckcarrier = visitordefense(0, 5).Value Then
                vpasserrating = visitordefense(3, 5).Value
            ElseIf puckcarrier = visitordefense(0, 6).Value Then
                vpasserrating = visitordefense(3, 6).Value
            ElseIf puckcarrier = visitordefense(0, 7).Value Then
                vpasserrating = visitordefense(3, 7).Value
            ElseIf puckcarrier = visitordefense(0, 8).Value Then
                vpasserrating = visitordefense(3, 8).Value
            ElseIf puckcarrier = visitordefense(0, 9).Value Then
                vpasserrating = visitordefense(3, 9).Value
            ElseIf puckcarrier = visitoroffense(0, 0).Value Then
                vpasserrating = visitoroffense(3, 0).Value
            ElseIf puckcarrier = visitoroffense(0, 1).Value Then
                vpasserrating = visitoroffense(3, 1).Value
            ElseIf puckcarrier = visitoroffense(0, 2).Value Then
                vpasserrating = visitoroffense(3, 2).Value
            ElseIf puckcarrier = visitoroffense(0, 3).Value Then
                vpasserrating = visitoroffense(3, 3).Value
            ElseIf puckcarrier = visitoroffense(0, 4).Value Then
                vpasserrating = visitoroffense(3, 4).Value
            ElseIf puckcarrier = visitoroffense(0, 5).Value Then
                vpasserrating = visitoroffense(3, 5).Value
            ElseIf puckcarrier = visitoroffense(0, 6).Value Then
                vpasserrating = visitoroffense(3, 6).Value
            ElseIf puckcarrier = visitoroffense(0, 7).Value Then
                vpasserrating = visitoroffense(3, 7).Value
            ElseIf puckcarrier = visitoroffense(0, 8).Value Then
                vpasserrating = visitoroffense(3, 8).Value
            Else
                ' This catch-all also gives offense slot 9's rating to a carrier whose name
                ' matches no slot at all.
                vpasserrating = visitoroffense(3, 9).Value
            End If

            ' Same lookup for the defender. passdefender was read from Homedefense(0,
            ' yellowdice), so it matches that slot or an earlier slot with the same name. The
            ' fallback to slot 9 then only applies when slot 9 is his own.
            If passdefender = Homedefense(0, 0).Value Then
                ' The home defender's rating is found by name, not by yellowdice, so it comes from
                ' the first row carrying that name. Example: rows 3 and 7 hold the same name and
                ' yellowdice is 7; hdefendrating takes row 3's column 3.
                hdefendrating = Homedefense(3, 0).Value
            ElseIf passdefender = Homedefense(0, 1).Value Then
                hdefendrating = Homedefense(3, 1).Value
            ElseIf passdefender = Homedefense(0, 2).Value Then
                hdefendrating = Homedefense(3, 2).Value
            ElseIf passdefender = Homedefense(0, 3).Value Then
                hdefendrating = Homedefense(3, 3).Value
            ElseIf passdefender = Homedefense(0, 4).Value Then
                hdefendrating = Homedefense(3, 4).Value
            ElseIf passdefender = Homedefense(0, 5).Value Then
                hdefendrating = Homedefense(3, 5).Value
            ElseIf passdefender = Homedefense(0, 6).Value Then
                hdefendrating = Homedefense(3, 6).Value
            ElseIf passdefender = Homedefense(0, 7).Value Then
                hdefendrating = Homedefense(3, 7).Value
            ElseIf passdefender = Homedefense(0, 8).Value Then
                hdefendrating = Homedefense(3, 8).Value
            Else
                ' Only rows 0 to 8 are compared by name. A defender drawn from row 9 reaches this
                ' Else and gets row 9's rating, the same value a name match would give.
                hdefendrating = Homedefense(3, 9).Value
            End If

            ' The outcome is split four ways by the pen checks, tested the same way in every
            ' zone. If both the defender and the receiver are named in the pen checks, play
            ' goes to DumpthePuck; this Sub makes no zone, marker or carrier change of its
            ' own, but the tail below still runs. If only the defender is named, the pass goes
            ' through. If only the receiver is named, the defender takes the puck and delpengo
            ' is set. If neither is named, the pass completes past the defender. No dice roll
            ' or rating decides that last case, so a pass with no pen match always succeeds in
            ' this Sub.
            If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (visitortemp = vpen1check Or visitortemp = vpen2check Or visitortemp = vpen3check Or visitortemp = vpen4check) Then
                'DEFENSEMAN PEN ON BOTH TEAMS...DUMP THE PUCK BEHIND NET
                DumpthePuck()

            ElseIf zone = 1 And VPOWERPLAY = False And VPOWERPLAY2 = False And threezone = False Then
                ' The marker moves from zone 1 to zone 3. vhibb or vhiwin goes to h3circlehi,
                ' vhicircle or vcrease to h3cwinhi, vmid or vlocircle to h3cwinlo, and vlowin
                ' or vlobb to h3circlelo. The first visible pair wins. If none of the eight
                ' labels is visible no marker is shown, but the zone, the carrier and the
                ' assists still change below.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (visitortemp <> vpen1check And visitortemp <> vpen2check And visitortemp <> vpen3check And visitortemp <> vpen4check) Then
                    'Home penalize at far point...visitor has the puck...
                    If vhibb.Visible = True Or vhiwin.Visible = True Then
                        ' Both labels of the pair are hidden, not just the visible one, so
                        ' neither is left on in zone 1.
                        vhibb.Visible = False
                        ' This arm runs when passdefender equals one of hpen1check to hpen4check
                        ' and visitortemp equals none of vpen1check to vpen4check. Example:
                        ' passdefender equals hpen2check and visitortemp matches no v check, so
                        ' the pass completes and the marker moves to zone 3.
                        vhiwin.Visible = False
                        ' The new marker shows vraw(1) in the visitor name colours. This Sub
                        ' always pairs vraw with visitor colours and hraw with home colours,
                        ' so the marker shows which team now holds the puck.
                        h3circlehi.Text = vraw(1)
                        ' The colours are copied from visitorname each time a marker is placed.
                        ' Color is a value type, so a later change to visitorname does not repaint
                        ' a marker that is already shown.
                        h3circlehi.BackColor = visitorname.BackColor
                        h3circlehi.ForeColor = visitorname.ForeColor
                        ' Visible is set after the text and colours, so the label is shown only
                        ' once it holds the new team's name and colours.
                        h3circlehi.Visible = True
                        ' A receiver equal to the carrier means the dice landed on the carrier
                        ' himself. The text then describes a skate, skatesound plays in place
                        ' of passsound, and the assist step below is skipped.
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " passes long up to " + visitortemp + " across center ice..."
                            ' The sound is started after pxp is written, so the play-by-play
                            ' already shows the new play when passsound runs.
                            passsound()
                        Else
                            ' The carry text names only puckcarrier, because the receiver is the
                            ' same player. No text in this arm names passdefender.
                            pxp.Text = puckcarrier + " has an opening and races through space, across center ice..."
                            skatesound()
                        End If
                    ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                        vhicircle.Visible = False
                        ' vcrease counts as part of the upper-middle pair here. A puck shown at
                        ' the visitor crease therefore moves to h3cwinhi rather than to a low
                        ' spot.
                        vcrease.Visible = False
                        h3cwinhi.Text = vraw(1)
                        h3cwinhi.BackColor = visitorname.BackColor
                        h3cwinhi.ForeColor = visitorname.ForeColor
                        h3cwinhi.Visible = True
                        If puckcarrier <> visitortemp Then
                            ' The four zone-1 pass texts differ only in wording. Which one appears
                            ' depends on the first visible label pair, not on any roll.
                            pxp.Text = puckcarrier + " passes deep to " + visitortemp + " across center ice..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " has an opening and races through space, across center ice..."
                            skatesound()
                        End If
                    ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                        vmid.Visible = False
                        vlocircle.Visible = False
                        ' vmid is paired with vlocircle. Both the middle of zone 1 and the low
                        ' circle move to the low side of zone 3.
                        h3cwinlo.Text = vraw(1)
                        h3cwinlo.BackColor = visitorname.BackColor
                        h3cwinlo.ForeColor = visitorname.ForeColor
                        h3cwinlo.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " sends a long pass up to " + visitortemp + " across center ice..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " has an opening and races through space, across center ice..."
                            skatesound()
                        End If
                    ElseIf vlowin.Visible = True Or vlobb.Visible = True Then
                        vlowin.Visible = False
                        vlobb.Visible = False
                        ' Both low labels move to h3circlelo, the low-side mirror of the
                        ' vhibb/vhiwin pair that goes to h3circlehi.
                        h3circlelo.Text = vraw(1)
                        h3circlelo.BackColor = visitorname.BackColor
                        h3circlelo.ForeColor = visitorname.ForeColor
                        h3circlelo.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " fires a long pass down the wing for " + visitortemp + " across center ice..."
                            passsound()
                        Else
                            ' This carry text says down the wing instead of through space. It is
                            ' the only zone-1 carry text in this arm that changes with the
                            ' position.
                            pxp.Text = puckcarrier + " has an opening and races down the wing, across center ice..."
                            skatesound()
                        End If
                    End If
                    ' zone 3 is the visitor's center zone. Moves that stop short of the
                    ' attacking zone set actiondice; only arrivals in the attacking zone set
                    ' shotchance.
                    zone = 3
                    ' Throughout this Sub, SwitchTab1 goes with visitor possession and
                    ' SwitchTab2 with home possession.
                    SwitchTab1()
                    ' Only actiondice is set here and shotchance is left as it was, because the
                    ' puck stops short of the attacking zone.
                    actiondice = True
                    ' Assists shift only on a real pass, and this must happen before
                    ' puckcarrier is overwritten. Example: after a turnover both assists are
                    ' empty. A passes to B, giving assist1 A. B passes to C, giving assist1 B
                    ' and assist2 A. C then skates with the puck, and nothing changes.
                    If puckcarrier <> visitortemp Then
                        ' An empty assist1 leaves assist2 as it was, so the first pass after a
                        ' turnover fills only assist1.
                        If assist1 <> "" Then assist2 = assist1
                        ' assist1 is overwritten only after its old value has been copied into
                        ' assist2, so the order of these two lines matters. If they were swapped,
                        ' the new passer's name would end up in both fields.
                        assist1 = puckcarrier
                    End If
                    ' Set last because the text and the assist step above read the old
                    ' carrier.
                    puckcarrier = visitortemp
                ElseIf passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (visitortemp = vpen1check Or visitortemp = vpen2check Or visitortemp = vpen3check Or visitortemp = vpen4check) Then
                    'Home wins free puck at end of zone vs visitor penalty...set up pp.
                    delpengo = True
                    ' This branch runs only with both VPOWERPLAY flags False, so in the tail
                    ' the home-possession goalie test cannot pass. The delpengo set above then
                    ' leads to the whistle when DELAYEDPENALTY is True; otherwise it is
                    ' cleared before checkclock.
                    passsound()
                    ' aftershot must be False for the tail to look at delpengo at all; a True
                    ' value would skip every tail branch.
                    aftershot = False
                    ' This arm has no carry case. A receiver named in the visitor pen checks loses
                    ' the puck even when he is also the carrier.
                    If vhibb.Visible = True Or vhiwin.Visible = True Then
                        vhibb.Visible = False
                        vhiwin.Visible = False
                        ' The interception marker uses hraw(1) in home colours at the spot the
                        ' pass was headed, because the home defender now holds the puck there.
                        h3circlehi.Text = hraw(1)
                        ' homename supplies the colours, so the marker shows the home team now
                        ' holding the puck, even though it sits where the visitor's marker was
                        ' headed.
                        h3circlehi.BackColor = homename.BackColor
                        h3circlehi.ForeColor = homename.ForeColor
                        h3circlehi.Visible = True
                        ' There is no carry text here. puckcarrier <> visitortemp is not
                        ' tested, so the text always describes a pass, even when the dice
                        ' picked the carrier himself as the receiver.
                        pxp.Text = puckcarrier + " sends a long pass up across center ice, but it's taken by " + passdefender + "..."
                    ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                        vhicircle.Visible = False
                        vcrease.Visible = False
                        h3cwinhi.Text = hraw(1)
                        h3cwinhi.BackColor = homename.BackColor
                        h3cwinhi.ForeColor = homename.ForeColor
                        h3cwinhi.Visible = True
                        ' None of the interception arms plays a sound of its own, because
                        ' passsound was already called before these position tests.
                        pxp.Text = puckcarrier + " passes it deep across center ice, but it's taken away by " + passdefender + "..."
                    ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                        vmid.Visible = False
                        vlocircle.Visible = False
                        h3cwinlo.Text = hraw(1)
                        h3cwinlo.BackColor = homename.BackColor
                        h3cwinlo.ForeColor = homename.ForeColor
                        h3cwinlo.Visible = True
                        pxp.Text = puckcarrier + " zips a long pass past center ice, but " + passdefender + " steals the puck..."
                    Else
                        ' This Else has no visibility test. Any position not matched above,
                        ' including no visible label, puts the home marker on h3circlelo. The
                        ' completed-pass branches for this zone have no such catch-all.
                        vlowin.Visible = False
                        vlobb.Visible = False
                        h3circlelo.Text = hraw(1)
                        h3circlelo.BackColor = homename.BackColor
                        h3circlelo.ForeColor = homename.ForeColor
                        h3circlelo.Visible = True
                        ' This is the only interception text in this arm that speaks of a saucer
                        ' pass. It also covers the case where no zone-1 label was visible, so it
                        ' can appear with no label hidden.
                        pxp.Text = puckcarrier + " sends a long saucer pass, but " + passdefender + " intercepts it across center ice..."
                    End If
                    ' The home team now holds the puck in zone 3. Its next long pass is
                    ' handled by the final Else of the home half, which crosses to zone 1.
                    zone = 3
                    ' vpossession flips before SwitchTab2, so the tail below sees the home
                    ' team on the puck.
                    vpossession = False
                    ' SwitchTab2 is called after vpossession becomes False. Every interception in
                    ' the visitor half uses this same order.
                    SwitchTab2()
                    ' No interception in this Sub sets shotchance. The team that wins the puck
                    ' gets actiondice instead.
                    actiondice = True
                    ' Both assists are cleared on a turnover, so neither visitor passer stays
                    ' credited once the home team gains the puck.
                    assist1 = ""
                    assist2 = ""
                    ' The defender becomes the carrier. His name comes from a defense list, so
                    ' a home carrier can be a defenseman; the home passer lookup checks
                    ' defense slots before offense slots.
                    puckcarrier = passdefender
                Else
                    'Pass completed from home defense to visitor offense ...switch to 1st tab / green score box...
                    If vpossession = True Then
                        ' Same position table as in the penalty case above, also with no
                        ' catch-all: vhibb/vhiwin to h3circlehi, vhicircle/vcrease to
                        ' h3cwinhi, vmid/vlocircle to h3cwinlo, vlowin/vlobb to h3circlelo.
                        If vhibb.Visible = True Or vhiwin.Visible = True Then
                            ' The If vpossession = True just above always holds in the visitor
                            ' half. This block therefore runs for every zone-1 pass where neither
                            ' name matched a pen check.
                            vhibb.Visible = False
                            vhiwin.Visible = False
                            h3circlehi.Text = vraw(1)
                            h3circlehi.BackColor = visitorname.BackColor
                            h3circlehi.ForeColor = visitorname.ForeColor
                            h3circlehi.Visible = True
                            If puckcarrier <> visitortemp Then
                                ' passdefender is named only in the text; nothing here lets
                                ' him stop the pass.
                                pxp.Text = puckcarrier + " sends it deep through " + passdefender + " and hits " + visitortemp + " across center ice..."
                                passsound()
                            Else
                                ' This carry text says BIG opening and names passdefender. The
                                ' carry texts of the penalty arm name no defender.
                                pxp.Text = puckcarrier + " has a BIG opening and races up, past " + passdefender + ", across center ice..."
                                skatesound()
                            End If
                        ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                            vhicircle.Visible = False
                            vcrease.Visible = False
                            h3cwinhi.Text = vraw(1)
                            h3cwinhi.BackColor = visitorname.BackColor
                            h3cwinhi.ForeColor = visitorname.ForeColor
                            h3cwinhi.Visible = True
                            If puckcarrier <> visitortemp Then
                                pxp.Text = puckcarrier + " sends a long pass wide of " + passdefender + " to " + visitortemp + " across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has a BIG opening and races up, past " + passdefender + ", across center ice..."
                                skatesound()
                            End If
                        ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                            vmid.Visible = False
                            vlocircle.Visible = False
                            h3cwinlo.Text = vraw(1)
                            h3cwinlo.BackColor = visitorname.BackColor
                            h3cwinlo.ForeColor = visitorname.ForeColor
                            h3cwinlo.Visible = True
                            If puckcarrier <> visitortemp Then
                                pxp.Text = puckcarrier + " fires a long pass around " + passdefender + " up to " + visitortemp + " across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has a BIG opening and races up, past " + passdefender + ", across center ice..."
                                skatesound()
                            End If
                        ElseIf vlowin.Visible = True Or vlobb.Visible = True Then
                            vlowin.Visible = False
                            vlobb.Visible = False
                            h3circlelo.Text = vraw(1)
                            h3circlelo.BackColor = visitorname.BackColor
                            h3circlelo.ForeColor = visitorname.ForeColor
                            h3circlelo.Visible = True
                            If puckcarrier <> visitortemp Then
                                ' Only this low-side pass text says the receiver collects the
                                ' puck. The zone, the flags and the carrier change the same way as
                                ' in the other three positions.
                                pxp.Text = puckcarrier + " zips the puck past " + passdefender + " deep to " + visitortemp + ", who collects it across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has a BIG opening and zips through, past " + passdefender + ", across center ice..."
                                skatesound()
                            End If
                        End If
                        ' Same end state as the penalty case: zone 3, SwitchTab1 and
                        ' actiondice, then the assist shift and the new carrier, in that
                        ' order.
                        zone = 3
                        ' SwitchTab1 runs before actiondice is set and before the carrier changes,
                        ' the same order as in the penalty arm. Anything SwitchTab1 reads still
                        ' sees the old carrier.
                        SwitchTab1()
                        actiondice = True
                        If puckcarrier <> visitortemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        ' After this line visitortemp equals puckcarrier. If the next pass draws
                        ' the same receiver, it counts as a carry.
                        puckcarrier = visitortemp
                    End If
                End If

                'ZONE 3 center ice pass SUB
            ElseIf zone = 3 Then
                ' Zone 3 is center ice for the visitor. It is handled whatever the power play
                ' flags are, and every outcome here ends in zone 4. The marker goes to hhiwin,
                ' hmid or hlowin depending on which zone-3 labels are visible.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (visitortemp <> vpen1check And visitortemp <> vpen2check And visitortemp <> vpen3check And visitortemp <> vpen4check) Then
                    'Home penalized...visitor keeps the puck and gains the attacking zone
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                        ' h3hibb or h3circlehi goes to hhiwin; h3cwinhi, h3cwinlo or center
                        ' goes to hmid; anything else goes to hlowin. The last branch is a
                        ' catch-all, so a marker always appears in zone 4.
                        h3hibb.Visible = False
                        ' h3circlehi is where zone-1 passes from vhibb or vhiwin land, so such a
                        ' puck goes on to hhiwin here. Example: vhibb in zone 1 moves to
                        ' h3circlehi on one pass and to hhiwin on the next, staying on one side
                        ' through all three zones.
                        h3circlehi.Visible = False
                        hhiwin.Text = vraw(1)
                        hhiwin.BackColor = visitorname.BackColor
                        hhiwin.ForeColor = visitorname.ForeColor
                        hhiwin.Visible = True
                        If puckcarrier <> visitortemp Then
                            ' Only the defender's match in the home pen checks routes this arm.
                            ' The receiver is named in the text whatever his own standing is, as
                            ' long as he is not in the visitor pen checks.
                            pxp.Text = puckcarrier + " passes cleanly to " + visitortemp + " on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " has some space and skates the puck up..."
                            skatesound()
                        End If
                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                        ' center is tested here and in the home zone-2 case. A puck shown at
                        ' center goes to hmid when the visitor advances and to vmid when home
                        ' advances.
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        ' center has no pair of its own. It is hidden along with the two cwin
                        ' labels, so a puck at center ice also ends on hmid.
                        center.Visible = False
                        hmid.Text = vraw(1)
                        hmid.BackColor = visitorname.BackColor
                        hmid.ForeColor = visitorname.ForeColor
                        hmid.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " sends a pass to " + visitortemp + " who's across the blue line on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " has some space and skates the puck up across the blue line..."
                            skatesound()
                        End If
                    Else
                        ' Reached for h3lobb, h3circlelo, or no visible zone-3 label at all.
                        h3lobb.Visible = False
                        ' h3circlelo is where low-side zone-1 passes land. Those pucks finish on
                        ' hlowin, keeping their side from zone 1 to zone 4.
                        h3circlelo.Visible = False
                        hlowin.Text = vraw(1)
                        hlowin.BackColor = visitorname.BackColor
                        hlowin.ForeColor = visitorname.ForeColor
                        hlowin.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " passes to " + visitortemp + " into the attacking zone..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " has some space and skates into the attacking zone..."
                            skatesound()
                        End If
                    End If
                    ' Arrival in zone 4 sets shotchance instead of actiondice.
                    zone = 4
                    ' SwitchTab1 is called even though the visitor already held the puck. Every
                    ' visitor arrival in this Sub makes this call.
                    SwitchTab1()
                    ' actiondice is not touched in this arm, so any value it held before the pass
                    ' stays as it was.
                    shotchance = True
                    If puckcarrier <> visitortemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    puckcarrier = visitortemp
                ElseIf passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (visitortemp = vpen1check Or visitortemp = vpen2check Or visitortemp = vpen3check Or visitortemp = vpen4check) Then
                    'Home wins free puck vs visitor penalty...set up pp.
                    passsound()
                    ' Tail routing: the home team ends on the puck in zone 4, and 4 > 2. So
                    ' when VPOWERPLAY or VPOWERPLAY2 is set, DELAYEDPENALTY is False and the
                    ' clock text is not "00:00", the tail's home goalie branch runs and clears
                    ' delpengo. With DELAYEDPENALTY True, the whistle branch runs instead.
                    delpengo = True
                    aftershot = False
                    ' Interception positions mirror the pass case: h3hibb/h3circlehi to
                    ' hhiwin, h3cwinhi/h3cwinlo/center to hmid, and anything else to hlowin,
                    ' all in home colours with hraw(1).
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhiwin.Text = hraw(1)
                        hhiwin.BackColor = homename.BackColor
                        hhiwin.ForeColor = homename.ForeColor
                        hhiwin.Visible = True
                        ' The text says the home defender takes the puck in his own end, because
                        ' zone 4 is the home end that the visitor was attacking.
                        pxp.Text = puckcarrier + " passes it up, but " + passdefender + " takes the puck away in his own end..."
                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False
                        hmid.Text = hraw(1)
                        hmid.BackColor = homename.BackColor
                        hmid.ForeColor = homename.ForeColor
                        hmid.Visible = True
                        pxp.Text = puckcarrier + " sends a pass into the attacking zone, but " + passdefender + " comes away with it..."
                    Else
                        h3lobb.Visible = False
                        h3circlelo.Visible = False
                        hlowin.Text = hraw(1)
                        hlowin.BackColor = homename.BackColor
                        hlowin.ForeColor = homename.ForeColor
                        hlowin.Visible = True
                        pxp.Text = puckcarrier + " passes into the attacking zone, but " + passdefender + " takes control..."
                    End If
                    ' zone is written as 4 because the home team now holds the puck in the
                    ' visitor's attacking zone, which is its own end.
                    zone = 4
                    ' actiondice is set here and again after SwitchTab2, so it is True once that
                    ' call returns, whatever SwitchTab2 does.
                    actiondice = True
                    ' vpossession flips before SwitchTab2. The home defender now holds the
                    ' puck in his own end, zone 4, and his next long pass starts from the home
                    ' zone-4 case.
                    vpossession = False
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' passdefender came from Homedefense, so the new carrier is a home defenseman.
                    ' On the next home pass his rating is found in the defense rows, which are
                    ' checked first.
                    puckcarrier = passdefender
                Else
                    'PASS COMPLETED VISITOR OFFENSE VS HOME DEFENSE FROM ZONE 3C AND GETTING IN TO PLAY ZONE 4A.....
                    If vpossession = True Then
                        ' A completed pass from center uses the same three destinations as
                        ' above; passdefender is named only in the text.
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                            ' As in zone 1, the If vpossession = True above always holds. This
                            ' block handles every zone-3 pass where neither name matched a pen
                            ' check.
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            hhiwin.Text = vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                            If puckcarrier <> visitortemp Then
                                pxp.Text = puckcarrier + " passes through " + passdefender + ", " + visitortemp + " goes on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has some space and skates the puck up on the attack..."
                                skatesound()
                            End If
                        ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                            h3cwinhi.Visible = False
                            h3cwinlo.Visible = False
                            center.Visible = False
                            hmid.Text = vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True
                            If puckcarrier <> visitortemp Then
                                ' Only a start in the middle gives a text about a pass chipped
                                ' around the defender. The marker still ends on hmid.
                                pxp.Text = puckcarrier + " chips a pass around " + passdefender + " to " + visitortemp + " who's across the blue line on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has some space and skates the puck up on the attack..."
                                skatesound()
                            End If
                        Else
                            h3lobb.Visible = False
                            h3circlelo.Visible = False
                            hlowin.Text = vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                            If puckcarrier <> visitortemp Then
                                ' Only this low-side arm has the carrier skate by the defender
                                ' before passing. The marker rule is the same catch-all as in the
                                ' penalty arm.
                                pxp.Text = puckcarrier + " skates by " + passdefender + " and passes to " + visitortemp + " into the attacking zone..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has some space and races into the attacking zone..."
                                skatesound()
                            End If
                        End If
                        ' Same order as the other visitor arrivals: zone, SwitchTab1,
                        ' shotchance, assist shift, then carrier.
                        zone = 4
                        SwitchTab1()
                        shotchance = True
                        If puckcarrier <> visitortemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        ' The carrier is set after the assist shift, so the credit goes to the
                        ' center-ice passer and not to the receiver who now attacks.
                        puckcarrier = visitortemp
                    End If
                End If

                'ZONE 4 attacking zone pass SUB
            ElseIf zone = 4 Then

                ' spotdice is a local roll read only by this zone's Select Case blocks. The
                ' blocks cover the values 1 to 6; a value outside that range hides the old
                ' marker and shows no new one.
                Dim spotdice As Integer
                ' The roll is made once, before the pen checks. The penalty, interception and pass
                ' arms of this zone all read the same value.
                spotdice = Dice.Next(1, 7)

                ' All three branches here use one movement table per starting label, so the
                ' same roll sends the puck to the same spot whether the pass is completed or
                ' intercepted. Labels are tested in the order hhibb, hlobb, the circles,
                ' hcrease, hhiwin, hlowin, hmid, and only the first visible one moves. With
                ' none of them visible no marker appears, though the zone, the flags and the
                ' carrier still update.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (visitortemp <> vpen1check And visitortemp <> vpen2check And visitortemp <> vpen3check And visitortemp <> vpen4check) Then
                    'Home penalize...visitor has the puck...
                    If hhibb.Visible = True Then
                        ' From hhibb, each roll has its own spot, one chance in six each: 1
                        ' hhiwin, 2 hhicircle, 3 hmid, 4 hcrease, 5 hlowin, 6 hlocircle.
                        hhibb.Visible = False
                        ' hhibb is hidden before Select Case runs, so the old marker is turned off
                        ' whatever the roll is.
                        Select Case spotdice
                            Case 1
                                If puckcarrier <> visitortemp Then
                                    ' In this zone each roll arm writes the text and plays the
                                    ' sound before it places the label. The zone-1 and zone-3 arms
                                    ' place the label first. Both orders finish within the same
                                    ' call.
                                    pxp.Text = puckcarrier + " feeds the puck back to " + visitortemp + " at the near point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the near point..."
                                    skatesound()
                                End If
                                ' Example: starting on hhibb with spotdice 1, the marker moves to
                                ' hhiwin, the near point named in the text just written.
                                hhiwin.Text = vraw(1)
                                hhiwin.BackColor = visitorname.BackColor
                                hhiwin.ForeColor = visitorname.ForeColor
                                hhiwin.Visible = True
                            Case 2
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " chips the puck over to " + visitortemp + " in the near circle..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the near circle..."
                                    skatesound()
                                End If
                                hhicircle.Text = vraw(1)
                                hhicircle.BackColor = visitorname.BackColor
                                hhicircle.ForeColor = visitorname.ForeColor
                                hhicircle.Visible = True
                            Case 3
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " fires to " + visitortemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the high slot..."
                                    skatesound()
                                End If
                                ' Roll 3 puts the puck on hmid. From there, rolls 3 or 4 on the
                                ' next pass reach hcrease.
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                            Case 4
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes into the slot for " + visitortemp + "!..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free into the slot..."
                                    skatesound()
                                End If
                                ' Roll 4 is the only roll from hhibb that reaches hcrease
                                ' directly, so a straight move into the crease from hhibb has one
                                ' chance in six.
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                            Case 5
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + visitortemp + " at the far point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " dangles nicely across the zone towards the far point..."
                                    skatesound()
                                End If
                                ' Roll 5 crosses the zone. hlowin is the low point label, which
                                ' the text calls the far point.
                                hlowin.Text = vraw(1)
                                hlowin.BackColor = visitorname.BackColor
                                hlowin.ForeColor = visitorname.ForeColor
                                hlowin.Visible = True
                            Case 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " dangles around several players..."
                                    skatesound()
                                End If
                                hlocircle.Text = vraw(1)
                                hlocircle.BackColor = visitorname.BackColor
                                hlocircle.ForeColor = visitorname.ForeColor
                                hlocircle.Visible = True
                        End Select
                    ElseIf hlobb.Visible = True Then
                        ' hlobb mirrors hhibb with the sides swapped: 1 hlowin, 2 hlocircle, 3
                        ' hmid, 4 hcrease, 5 hhiwin, 6 hhicircle.
                        hlobb.Visible = False
                        ' The hlobb test comes after hhibb. If both were visible, only hhibb would
                        ' move and hlobb would stay shown.
                        Select Case spotdice
                            Case 1
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " feeds the puck back to " + visitortemp + " at the near point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates it back to the near point..."
                                    skatesound()
                                End If
                                ' Example: from hlobb, roll 1 keeps the puck on the low side at
                                ' hlowin, while roll 5 swings it across to hhiwin.
                                hlowin.Text = vraw(1)
                                hlowin.BackColor = visitorname.BackColor
                                hlowin.ForeColor = visitorname.ForeColor
                                hlowin.Visible = True
                            Case 2
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " chips the puck over to " + visitortemp + " in the near circle..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " dekes his way to the near circle..."
                                    skatesound()
                                End If
                                hlocircle.Text = vraw(1)
                                hlocircle.BackColor = visitorname.BackColor
                                hlocircle.ForeColor = visitorname.ForeColor
                                hlocircle.Visible = True
                            Case 3
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " fires to " + visitortemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " turns and races to the high slot..."
                                    skatesound()
                                End If
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                            Case 4
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes into the slot for " + visitortemp + "!..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates into the slot!..."
                                    skatesound()
                                End If
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                            Case 5
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + visitortemp + " at the far point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates through traffic to the far side..."
                                    skatesound()
                                End If
                                hhiwin.Text = vraw(1)
                                hhiwin.BackColor = visitorname.BackColor
                                hhiwin.ForeColor = visitorname.ForeColor
                                hhiwin.Visible = True
                            Case 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates towards daylight in the far circle..."
                                    skatesound()
                                End If
                                hhicircle.Text = vraw(1)
                                hhicircle.BackColor = visitorname.BackColor
                                hhicircle.ForeColor = visitorname.ForeColor
                                hhicircle.Visible = True
                        End Select
                    ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                        ' Either circle feeds the middle: 1 to 3 goes to hmid and 4 to 6 to
                        ' hcrease, an even split. Both circle labels are hidden, whichever one
                        ' was on.
                        hhicircle.Visible = False
                        ' Both circles are hidden even if only one passed the test, so no second
                        ' circle marker can stay behind.
                        hlocircle.Visible = False
                        ' Example: from hlocircle, spotdice 2 moves the puck to hmid and spotdice
                        ' 5 moves it to hcrease.
                        Select Case spotdice
                            Case 1 To 3
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes to " + visitortemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " takes the puck into the high slot..."
                                    skatesound()
                                End If
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                            Case 4 To 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " chips a pass into the slot for " + visitortemp + "!..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free into the slot!..."
                                    skatesound()
                                End If
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                        End Select
                    ElseIf hcrease.Visible = True Then
                        ' From the crease the puck goes back out: 1-2 hhicircle, 3-4
                        ' hlocircle, 5-6 hmid, one chance in three each.
                        hcrease.Visible = False
                        ' Example: from hcrease, spotdice 4 moves the puck out to hlocircle. No
                        ' roll keeps it in the crease.
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes out to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                hhicircle.Text = vraw(1)
                                hhicircle.BackColor = visitorname.BackColor
                                hhicircle.ForeColor = visitorname.ForeColor
                                hhicircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes out to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates into space..."
                                    skatesound()
                                End If
                                hlocircle.Text = vraw(1)
                                hlocircle.BackColor = visitorname.BackColor
                                hlocircle.ForeColor = visitorname.ForeColor
                                hlocircle.Visible = True
                            Case 5 To 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes out to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hhiwin.Visible = True Then
                        ' From hhiwin: 1-2 hhicircle, 3-4 hcrease, 5-6 hmid.
                        hhiwin.Visible = False
                        ' From hhiwin, rolls 3 and 4 reach the crease, one chance in three. From
                        ' hhibb only roll 4 does, one chance in six.
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " chips a pass to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free towards the circle..."
                                    skatesound()
                                End If
                                hhicircle.Text = vraw(1)
                                hhicircle.BackColor = visitorname.BackColor
                                hhicircle.ForeColor = visitorname.ForeColor
                                hhicircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends it in to " + visitortemp + " in the slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates to the slot!..."
                                    skatesound()
                                End If
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                            Case 5 To 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes to " + visitortemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the high slot..."
                                    skatesound()
                                End If
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hlowin.Visible = True Then
                        ' From hlowin, the low-side mirror of hhiwin: 1-2 hlocircle, 3-4
                        ' hcrease, 5-6 hmid.
                        hlowin.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " chips a pass to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                hlocircle.Text = vraw(1)
                                hlocircle.BackColor = visitorname.BackColor
                                hlocircle.ForeColor = visitorname.ForeColor
                                hlocircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends it in to " + visitortemp + " in the slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates to the slot..."
                                    skatesound()
                                End If
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                            Case 5 To 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes to " + visitortemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " gets loose to the high slot..."
                                    skatesound()
                                End If
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hmid.Visible = True Then
                        ' From hmid: 1-2 hhicircle, 3-4 hcrease, 5-6 hlocircle. No roll from
                        ' hmid returns to hmid. hhiwin and hlowin are reached only from hhibb
                        ' and hlobb, so once the marker leaves those two, no roll in this zone
                        ' returns it to a point label.
                        hmid.Visible = False
                        ' Example: from hmid, spotdice 6 moves the puck to hlocircle. A later roll
                        ' of 1 to 3 from there brings it back to hmid.
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes left side to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free left side..."
                                    skatesound()
                                End If
                                hhicircle.Text = vraw(1)
                                hhicircle.BackColor = visitorname.BackColor
                                hhicircle.ForeColor = visitorname.ForeColor
                                hhicircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " sends it in to " + visitortemp + " in the slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the slot..."
                                    skatesound()
                                End If
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                            Case 5 To 6
                                If puckcarrier <> visitortemp Then
                                    pxp.Text = puckcarrier + " passes right side to " + visitortemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates right side with the puck..."
                                    skatesound()
                                End If
                                hlocircle.Text = vraw(1)
                                hlocircle.BackColor = visitorname.BackColor
                                hlocircle.ForeColor = visitorname.ForeColor
                                hlocircle.Visible = True
                        End Select
                    End If
                    ' zone stays 4 and shotchance is set, the same as on entry to the zone.
                    zone = 4
                    ' The assist shift and the carrier change below happen the same way whether
                    ' the marker moved or no label matched.
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> visitortemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    ' visitortemp becomes the carrier even though the puck stays in zone 4, so
                    ' each completed pass here moves the assist chain along.
                    puckcarrier = visitortemp
                ElseIf passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (visitortemp = vpen1check Or visitortemp = vpen2check Or visitortemp = vpen3check Or visitortemp = vpen4check) Then
                    'Home wins free puck vs visitor penalty...set up pp.
                    passsound()
                    ' Tail routing: the home team ends on the puck in zone 4. With a visitor
                    ' power play flag set, DELAYEDPENALTY False and the clock not at "00:00",
                    ' the home goalie branch runs and sets hclear unless hpulltime is True.
                    delpengo = True
                    ' aftershot is cleared so the tail can act on delpengo. Whether the tail then
                    ' blows the whistle, starts a clear or falls through to checkclock depends on
                    ' DELAYEDPENALTY and the power play flags.
                    aftershot = False
                    If hhibb.Visible = True Then
                        hhibb.Visible = False
                        ' The home defender takes the puck at the spot the roll picks. This
                        ' uses the same roll-to-label table as the pass case, shown with
                        ' hraw(1) in home colours. There is no carry text here.
                        Select Case spotdice
                            Case 1
                                pxp.Text = puckcarrier + " feeds the puck back to the near point, stolen by " + passdefender + "..."
                                hhiwin.Text = hraw(1)
                                hhiwin.BackColor = homename.BackColor
                                hhiwin.ForeColor = homename.ForeColor
                                hhiwin.Visible = True
                            ' Example: the marker was on hhibb and spotdice is 2. The home
                            ' defender's marker appears on hhicircle, the same spot a completed
                            ' pass would have used.
                            Case 2
                                pxp.Text = puckcarrier + " chips the puck over to the near circle, taken away by " + passdefender + "..."
                                hhicircle.Text = hraw(1)
                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor
                                hhicircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier + " passes into the high slot, but it's taken away by " + passdefender + "..."
                                hmid.Text = hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier + " passes into the slot, but it's stolen by " + passdefender + "..."
                                hcrease.Text = hraw(1)
                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor
                                hcrease.Visible = True
                            Case 5
                                ' Rolls 5 and 6 share one text here, so only the label, hlowin or
                                ' hlocircle, tells them apart.
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                                hlowin.Text = hraw(1)
                                hlowin.BackColor = homename.BackColor
                                hlowin.ForeColor = homename.ForeColor
                                hlowin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                                hlocircle.Text = hraw(1)
                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor
                                hlocircle.Visible = True
                        End Select
                    ElseIf hlobb.Visible = True Then
                        ' hlobb interception table: 1 hlowin, 2 hlocircle, 3 hmid, 4 hcrease,
                        ' 5 hhiwin, 6 hhicircle.
                        hlobb.Visible = False
                        Select Case spotdice
                            Case 1
                                pxp.Text = puckcarrier + " feeds the puck back to the near point, but it's taken by " + passdefender + "..."
                                hlowin.Text = hraw(1)
                                hlowin.BackColor = homename.BackColor
                                hlowin.ForeColor = homename.ForeColor
                                hlowin.Visible = True
                            Case 2
                                pxp.Text = puckcarrier + " chips the puck over to the near circle, intercepted by " + passdefender + "..."
                                hlocircle.Text = hraw(1)
                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor
                                hlocircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier + " fires to the high slot, but it's well defended by " + passdefender + " who controls..."
                                hmid.Text = hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier + " passes into the slot, but " + passdefender + " is there with the intercept!..."
                                hcrease.Text = hraw(1)
                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor
                                hcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " is there with the intercept..."
                                hhiwin.Text = hraw(1)
                                hhiwin.BackColor = homename.BackColor
                                hhiwin.ForeColor = homename.ForeColor
                                hhiwin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " takes it away..."
                                hhicircle.Text = hraw(1)
                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor
                                hhicircle.Visible = True
                        End Select
                    ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                        ' Circles: 1-3 hmid, 4-6 hcrease, the same as on a completed pass.
                        hhicircle.Visible = False
                        hlocircle.Visible = False
                        Select Case spotdice
                            Case 1 To 3
                                pxp.Text = puckcarrier + " passes to the high slot, but " + passdefender + " is there with the steal..."
                                hmid.Text = hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                            Case 4 To 6
                                pxp.Text = puckcarrier + " chips a pass into the slot, but " + passdefender + " takes it away..."
                                hcrease.Text = hraw(1)
                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor
                                hcrease.Visible = True
                        End Select
                    ElseIf hcrease.Visible = True Then
                        ' The same text is used for all rolls here; only the spot differs: 1-2
                        ' hhicircle, 3-4 hlocircle, 5-6 hmid.
                        hcrease.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " has his pass stolen by " + passdefender + "..."
                                hhicircle.Text = hraw(1)
                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor
                                hhicircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " has his pass stolen by " + passdefender + "..."
                                hlocircle.Text = hraw(1)
                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor
                                hlocircle.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " has his pass stolen by " + passdefender + "..."
                                hmid.Text = hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hhiwin.Visible = True Then
                        ' hhiwin interception: 1-2 hhicircle, 3-4 hcrease, 5-6 hmid.
                        hhiwin.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " has his pass taken away by " + passdefender + "..."
                                hhicircle.Text = hraw(1)
                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor
                                hhicircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " sends it into the slot, but " + passdefender + " comes away with the steal..."
                                hcrease.Text = hraw(1)
                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor
                                hcrease.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " passes into the high slot, stolen by " + passdefender + "..."
                                hmid.Text = hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hlowin.Visible = True Then
                        ' hlowin interception: 1-2 hlocircle, 3-4 hcrease, 5-6 hmid.
                        hlowin.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " has his pass stolen away by " + passdefender + "..."
                                hlocircle.Text = hraw(1)
                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor
                                hlocircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " sends it into the slot, but it's stolen by " + passdefender + "..."
                                hcrease.Text = hraw(1)
                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor
                                hcrease.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " passes to the high slot, but " + passdefender + " is there with the steal..."
                                hmid.Text = hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hmid.Visible = True Then
                        ' hmid interception: 1-2 hhicircle, 3-4 hcrease, 5-6 hlocircle.
                        hmid.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " passes left side, but " + passdefender + " is there with the steal..."
                                hhicircle.Text = hraw(1)
                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor
                                hhicircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " sends it into the slot, but " + passdefender + " knocks the puck away..."
                                hcrease.Text = hraw(1)
                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor
                                hcrease.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " passes right side, intercepted by " + passdefender + "..."
                                hlocircle.Text = hraw(1)
                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor
                                hlocircle.Visible = True
                        End Select
                    End If
                    ' zone stays 4, which is now the home end. The team that just gained the
                    ' puck gets actiondice rather than shotchance.
                    zone = 4
                    actiondice = True
                    vpossession = False
                    ' SwitchTab2 follows the possession change, as in the other interceptions.
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The home defender becomes the carrier in zone 4. With no home power play
                    ' flag and threezone False, his next long pass uses the zone-4 case that moves
                    ' the puck to zone 2.
                    puckcarrier = passdefender
                Else
                    'PASS EXECUTED VISITOR OFFENSE VS HOME DEFENSE IN THE ATTACKING ZONE...
                    If vpossession = True Then
                        ' A completed pass in zone 4 uses the same tables as above.
                        ' passdefender appears only in the pass texts; the carry texts do not
                        ' name him.
                        If hhibb.Visible = True Then
                            ' The If vpossession = True above always holds. This block runs for
                            ' every zone-4 pass where neither name matched a pen check.
                            hhibb.Visible = False
                            ' hhibb: 1 hhiwin, 2 hhicircle, 3 hmid, 4 hcrease, 5 hlowin, 6
                            ' hlocircle.
                            Select Case spotdice
                                Case 1
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " feeds the puck past " + passdefender + ", back to " + visitortemp + " at the near point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free out to the near point..."
                                        skatesound()
                                    End If
                                    ' Example: from hhibb with roll 1, the marker lands on hhiwin
                                    ' in visitor colours, the same spot as in the penalty arm.
                                    hhiwin.Text = vraw(1)
                                    hhiwin.BackColor = visitorname.BackColor
                                    hhiwin.ForeColor = visitorname.ForeColor
                                    hhiwin.Visible = True
                                Case 2
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " chips the puck past " + passdefender + " over to " + visitortemp + " in the near circle..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the near circle..."
                                        skatesound()
                                    End If
                                    hhicircle.Text = vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " fires through " + passdefender + " to " + visitortemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " turns and skates to the high slot..."
                                        skatesound()
                                    End If
                                    hmid.Text = vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                                Case 4
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes around " + passdefender + " into the slot for " + visitortemp + "!..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " races into the slot!..."
                                        skatesound()
                                    End If
                                    hcrease.Text = vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass through " + passdefender + " for " + visitortemp + " at the far point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free... gets around a man to the far side..."
                                        skatesound()
                                    End If
                                    hlowin.Text = vraw(1)
                                    hlowin.BackColor = visitorname.BackColor
                                    hlowin.ForeColor = visitorname.ForeColor
                                    hlowin.Visible = True
                                Case 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass wide of " + passdefender + ", over for " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates out of trouble, loose to the far side..."
                                        skatesound()
                                    End If
                                    hlocircle.Text = vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                            End Select
                        ElseIf hlobb.Visible = True Then
                            ' hlobb: 1 hlowin, 2 hlocircle, 3 hmid, 4 hcrease, 5 hhiwin, 6
                            ' hhicircle.
                            hlobb.Visible = False
                            Select Case spotdice
                                Case 1
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " feeds the puck past " + passdefender + ", over to " + visitortemp + " at the near point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates out to the near point..."
                                        skatesound()
                                    End If
                                    hlowin.Text = vraw(1)
                                    hlowin.BackColor = visitorname.BackColor
                                    hlowin.ForeColor = visitorname.ForeColor
                                    hlowin.Visible = True
                                Case 2
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " chips the puck beyond the reach of " + passdefender + ", over to " + visitortemp + " in the near circle..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the near circle..."
                                        skatesound()
                                    End If
                                    hlocircle.Text = vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                                Case 3
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " fires through " + passdefender + " to " + visitortemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates with the puck to the high slot..."
                                        skatesound()
                                    End If
                                    hmid.Text = vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                                Case 4
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes into the slot past " + passdefender + " for " + visitortemp + "!..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " carries the puck into the slot..."
                                        skatesound()
                                    End If
                                    hcrease.Text = vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass around " + passdefender + " for " + visitortemp + " at the far point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free from trouble all the way out far side..."
                                        skatesound()
                                    End If
                                    hhiwin.Text = vraw(1)
                                    hhiwin.BackColor = visitorname.BackColor
                                    hhiwin.ForeColor = visitorname.ForeColor
                                    hhiwin.Visible = True
                                Case 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass through " + passdefender + " for " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free out to the left wing with the puck..."
                                        skatesound()
                                    End If
                                    hhicircle.Text = vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                            End Select
                        ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                            ' Circles: 1-3 hmid, 4-6 hcrease.
                            hhicircle.Visible = False
                            hlocircle.Visible = False
                            ' Example: from hhicircle, spotdice 3 moves the puck to hmid and
                            ' spotdice 4 moves it to hcrease.
                            Select Case spotdice
                                Case 1 To 3
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes around " + passdefender + " to " + visitortemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the high slot..."
                                        skatesound()
                                    End If
                                    hmid.Text = vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                                Case 4 To 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " chips a pass around " + passdefender + " into the slot for " + visitortemp + "!..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates in deep to the slot!..."
                                        skatesound()
                                    End If
                                    hcrease.Text = vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                            End Select
                        ElseIf hcrease.Visible = True Then
                            ' The three crease outcomes share one pass text; only the target
                            ' label differs: 1-2 hhicircle, 3-4 hlocircle, 5-6 hmid.
                            hcrease.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " out to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    hhicircle.Text = vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " out to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    hlocircle.Text = vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " out to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    hmid.Text = vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hhiwin.Visible = True Then
                            ' hhiwin: 1-2 hhicircle, 3-4 hcrease, 5-6 hmid.
                            hhiwin.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " chips a pass around " + passdefender + " to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    hhicircle.Text = vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends it in around " + passdefender + " to " + visitortemp + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the slot with the puck..."
                                        skatesound()
                                    End If
                                    hcrease.Text = vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " to " + visitortemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the high slot..."
                                        skatesound()
                                    End If
                                    hmid.Text = vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hlowin.Visible = True Then
                            ' hlowin: 1-2 hlocircle, 3-4 hcrease, 5-6 hmid.
                            hlowin.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " chips a pass around " + passdefender + " to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    hlocircle.Text = vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends it past " + passdefender + " in to " + visitortemp + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " carries the puck to the slot..."
                                        skatesound()
                                    End If
                                    hcrease.Text = vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes around " + passdefender + " to " + visitortemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " carries the puck to the high slot..."
                                        skatesound()
                                    End If
                                    hmid.Text = vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hmid.Visible = True Then
                            ' hmid: 1-2 hhicircle, 3-4 hcrease, 5-6 hlocircle.
                            hmid.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes left side, past " + passdefender + " to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free left wing..."
                                        skatesound()
                                    End If
                                    hhicircle.Text = vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " sends it past " + passdefender + " in to " + visitortemp + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the slot..."
                                        skatesound()
                                    End If
                                    hcrease.Text = vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> visitortemp Then
                                        pxp.Text = puckcarrier + " passes right side, through " + passdefender + " to " + visitortemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the right wing..."
                                        skatesound()
                                    End If
                                    hlocircle.Text = vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                            End Select
                        End If
                        ' Same order as the other arrivals: zone, SwitchTab1, shotchance,
                        ' assist shift, then carrier.
                        zone = 4
                        ' SwitchTab1 is still called although possession has not changed, as on
                        ' every visitor arrival.
                        SwitchTab1()
                        shotchance = True
                        If puckcarrier <> visitortemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        puckcarrier = visitortemp
                    End If
                End If

            Else
                ' Final branch for the visitor. It is reached with zone 2, and also with zone
                ' 1 when VPOWERPLAY, VPOWERPLAY2 or threezone is set. The long pass jumps
                ' straight into zone 4. Example: zone 1 with VPOWERPLAY True and the marker on
                ' vhibb ends on hhiwin with shotchance set, skipping zone 3.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (visitortemp <> vpen1check And visitortemp <> vpen2check And visitortemp <> vpen3check And visitortemp <> vpen4check) Then
                    'Home team penalized..visitor gains the attacking zone
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                        ' The test names both zone-2 (v2) and zone-1 (v) labels because either
                        ' zone can lead here. Every label of the group is hidden, so no marker
                        ' is left behind in the zone the puck left.
                        v2hibb.Visible = False
                        ' Labels from zone 2 and zone 1 are hidden together, so the code does not
                        ' need to know which of the two zones the pass started from.
                        v2circlehi.Visible = False
                        vhibb.Visible = False
                        vhicircle.Visible = False
                        vhiwin.Visible = False
                        ' hhiwin is the high-side point of zone 4. A start on any of the high
                        ' labels in zone 1 or zone 2 lands there.
                        hhiwin.Text = vraw(1)
                        hhiwin.BackColor = visitorname.BackColor
                        hhiwin.ForeColor = visitorname.ForeColor
                        hhiwin.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + visitortemp + ", who attacks down the left wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " find an opening and skates free up the left wing, into the attacking end..."
                            skatesound()
                        End If
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                        ' Middle group: v2cwinhi, v2cwinlo, center, vcrease or vmid goes to
                        ' hmid.
                        v2cwinhi.Visible = False
                        ' vcrease and vmid are grouped with the zone-2 middle labels, so a zone-1
                        ' puck in the middle of the ice jumps to hmid.
                        v2cwinlo.Visible = False
                        center.Visible = False
                        vcrease.Visible = False
                        vmid.Visible = False
                        hmid.Text = vraw(1)
                        hmid.BackColor = visitorname.BackColor
                        hmid.ForeColor = visitorname.ForeColor
                        hmid.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + visitortemp + ", who cuts across the blue line on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " finds a nice hole and races up the ice, all the way in!..."
                            skatesound()
                        End If
                    Else
                        ' Catch-all: the remaining positions, or no visible label, put the
                        ' marker on hlowin.
                        v2lobb.Visible = False
                        ' vlocircle belongs to the low group here and goes to hlowin. In the
                        ' zone-1 case above it is paired with vmid and goes to h3cwinlo.
                        v2circlelo.Visible = False
                        vlocircle.Visible = False
                        vlobb.Visible = False
                        vlowin.Visible = False
                        hlowin.Text = vraw(1)
                        hlowin.BackColor = visitorname.BackColor
                        hlowin.ForeColor = visitorname.ForeColor
                        hlowin.Visible = True
                        If puckcarrier <> visitortemp Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + visitortemp + ", who attacks down the right wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates around the defender right side and races up ice, all the way in!..."
                            skatesound()
                        End If
                    End If
                    ' zone 4 and shotchance are set straight from zone 1 or 2.
                    zone = 4
                    ' SwitchTab1 and shotchance follow straight from zone 1 or zone 2, so one long
                    ' pass can give the visitor a shot chance.
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> visitortemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    puckcarrier = visitortemp
                ElseIf passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (visitortemp = vpen1check Or visitortemp = vpen2check Or visitortemp = vpen3check Or visitortemp = vpen4check) Then
                    'Visitor team penalized..home takes the puck in its own end
                    passsound()
                    ' Tail routing: the home team holds the puck in zone 4. This branch can
                    ' run during a visitor power play, so with DELAYEDPENALTY False and the
                    ' clock not at "00:00" the home goalie branch fires and sets hclear unless
                    ' hpulltime is True.
                    aftershot = False
                    ' Both flags are set before the labels move, so the tail sees the same values
                    ' whichever group matched.
                    delpengo = True
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                        ' Same three groups as in the penalty case, shown in home colours with
                        ' hraw(1).
                        v2hibb.Visible = False
                        v2circlehi.Visible = False
                        vhibb.Visible = False
                        vhicircle.Visible = False
                        vhiwin.Visible = False
                        hhiwin.Text = hraw(1)
                        hhiwin.BackColor = homename.BackColor
                        hhiwin.ForeColor = homename.ForeColor
                        hhiwin.Visible = True
                        ' The home defender's marker takes the spot the pass was aimed at, in home
                        ' colours, and the text says he has the puck in his own end.
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " comes away with it in his own end..."
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        center.Visible = False
                        vcrease.Visible = False
                        vmid.Visible = False
                        hmid.Text = hraw(1)
                        hmid.BackColor = homename.BackColor
                        hmid.ForeColor = homename.ForeColor
                        hmid.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " gains the puck in his own end..."
                    Else
                        v2lobb.Visible = False
                        v2circlelo.Visible = False
                        vlocircle.Visible = False
                        vlobb.Visible = False
                        vlowin.Visible = False
                        hlowin.Text = hraw(1)
                        hlowin.BackColor = homename.BackColor
                        hlowin.ForeColor = homename.ForeColor
                        hlowin.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " steals the pass in his own end..."
                    End If
                    ' Ends in zone 4 with home possession; assists are cleared and the
                    ' defender takes over.
                    zone = 4
                    ' zone becomes 4 even when the pass started in zone 1. A turnover here moves
                    ' play to the home end in one step.
                    actiondice = True
                    vpossession = False
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' With zone 4 and the home team on the puck, the next home long pass uses the
                    ' zone-4 case, unless a home power play flag or threezone sends it to the
                    ' final Else.
                    puckcarrier = passdefender
                Else
                    'PASS COMPLETED VISITOR OFFENSE VS HOME DEFENSE...play attacking zone.....
                    If vpossession = True Then
                        ' Same three groups for a clean pass; passdefender appears only in the
                        ' text.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                            ' The vpossession test above always holds in this half. Every pass
                            ' with no pen match goes through these three groups.
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhibb.Visible = False
                            vhicircle.Visible = False
                            vhiwin.Visible = False
                            hhiwin.Text = vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                            If puckcarrier <> visitortemp Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + visitortemp + ", who races by " + passdefender + " and attacks down the left wing..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " has an opening and races up the left wing, all the way through!..."
                                skatesound()
                            End If
                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            vcrease.Visible = False
                            vmid.Visible = False
                            hmid.Text = vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True
                            If puckcarrier <> visitortemp Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + visitortemp + ", who gets around " + passdefender + " across the blue line on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck into open ice, all the way up the middle into the attacking zone..."
                                skatesound()
                            End If
                        Else
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            vlocircle.Visible = False
                            vlobb.Visible = False
                            vlowin.Visible = False
                            hlowin.Text = vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                            If puckcarrier <> visitortemp Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + visitortemp + ", who gets by " + passdefender + " and attacks down the right wing..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " accelerates up the right wing, through the neutral zone and into the attacking end!..."
                                skatesound()
                            End If
                        End If
                        ' Same order as the other visitor arrivals, ending with the new
                        ' carrier.
                        zone = 4
                        ' This jump from zone 1 or zone 2 sets shotchance after one pass. From
                        ' zone 1 with no power play flag and threezone False, the same pass would
                        ' have stopped at zone 3 with actiondice.
                        SwitchTab1()
                        shotchance = True
                        If puckcarrier <> visitortemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        puckcarrier = visitortemp
                    End If
                End If
            End If

            'HOME POSSESSION
        Else
            ' Home half: whitedice now picks the visitor defender and yellowdice the home
            ' receiver, which keeps yellow on home lists and white on visitor lists.
            passdefender = visitordefense(0, whitedice).Value

            ' The receiver comes from home offense only; a home defenseman is never the target
            ' of this pass.
            hometemp = Homeoffense(0, yellowdice).Value
            ' Skip loop for the visitor defender. It steps whitedice past "OUT" slots and past
            ' names starting with a space, wrapping 9 to 0. It never ends if all ten slots are
            ' unusable, and each name needs at least one character.
            If vdstatus(whitedice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                ' In the home half whitedice is the die that steps, because white always indexes
                ' visitor lists. Example: whitedice is 9, slot 9 is OUT and slot 0 is usable, so
                ' whitedice wraps and ends at 0.
                Do Until vdstatus(whitedice) <> "OUT" And passdefender.Substring(0, 1) <> " "
                    whitedice = whitedice + 1
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    ' The name is read again after each step, so passdefender always belongs to
                    ' the slot the Until test checks.
                    passdefender = visitordefense(0, whitedice).Value
                Loop
            End If
            ' Skip loop for the home receiver on yellowdice and hostatus; the adjusted value
            ' stays in yellowdice after this Sub returns.
            If hostatus(yellowdice) = "OUT" Or hometemp.Substring(0, 1) = " " Then
                ' Only Homeoffense is read, so this search can never pick a home defenseman. Slots
                ' whose name starts with a space are passed over just like OUT slots.
                Do Until hostatus(yellowdice) <> "OUT" And hometemp.Substring(0, 1) <> " "
                    yellowdice = yellowdice + 1
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    ' hometemp is refreshed on each step, so the pen checks and texts below use
                    ' the name at the final slot.
                    hometemp = Homeoffense(0, yellowdice).Value
                Loop
            End If

            ' Only hpasserrating and vdefendrating are refilled below; vpasserrating and
            ' hdefendrating stay 0 for a home possession.
            vpasserrating = 0
            hpasserrating = 0
            vdefendrating = 0
            hdefendrating = 0
            ' Home passer lookup: defense slots 0 to 9, then offense slots 0 to 8. A name not
            ' found anywhere gets offense slot 9's rating. After a home interception the
            ' carrier is a home defenseman, and the defense-first order finds him.
            If puckcarrier = Homedefense(0, 0).Value Then
                ' Example: after a home interception, puckcarrier holds the name of a home
                ' defenseman in row 5 of Homedefense. This chain stops at row 5, and hpasserrating
                ' takes that row's column 3.
                hpasserrating = Homedefense(3, 0).Value
            ElseIf puckcarrier = Homedefense(0, 1).Value Then
                hpasserrating = Homedefense(3, 1).Value
            ElseIf puckcarrier = Homedefense(0, 2).Value Then
                hpasserrating = Homedefense(3, 2).Value
            ElseIf puckcarrier = Homedefense(0, 3).Value Then
                hpasserrating = Homedefense(3, 3).Value
            ElseIf puckcarrier = Homedefense(0, 4).Value Then
                hpasserrating = Homedefense(3, 4).Value
            ElseIf puckcarrier = Homedefense(0, 5).Value Then
                hpasserrating = Homedefense(3, 5).Value
            ElseIf puckcarrier = Homedefense(0, 6).Value Then
                hpasserrating = Homedefense(3, 6).Value
            ElseIf puckcarrier = Homedefense(0, 7).Value Then
                hpasserrating = Homedefense(3, 7).Value
            ElseIf puckcarrier = Homedefense(0, 8).Value Then
                hpasserrating = Homedefense(3, 8).Value
            ElseIf puckcarrier = Homedefense(0, 9).Value Then
                hpasserrating = Homedefense(3, 9).Value
            ElseIf puckcarrier = Homeoffense(0, 0).Value Then
                hpasserrating = Homeoffense(3, 0).Value
            ElseIf puckcarrier = Homeoffense(0, 1).Value Then
                hpasserrating = Homeoffense(3, 1).Value
            ElseIf puckcarrier = Homeoffense(0, 2).Value Then
                hpasserrating = Homeoffense(3, 2).Value
            ElseIf puckcarrier = Homeoffense(0, 3).Value Then
                hpasserrating = Homeoffense(3, 3).Value
            ElseIf puckcarrier = Homeoffense(0, 4).Value Then
                hpasserrating = Homeoffense(3, 4).Value
            ElseIf puckcarrier = Homeoffense(0, 5).Value Then
                hpasserrating = Homeoffense(3, 5).Value
            ElseIf puckcarrier = Homeoffense(0, 6).Value Then
                hpasserrating = Homeoffense(3, 6).Value
            ElseIf puckcarrier = Homeoffense(0, 7).Value Then
                hpasserrating = Homeoffense(3, 7).Value
            ElseIf puckcarrier = Homeoffense(0, 8).Value Then
                hpasserrating = Homeoffense(3, 8).Value
            Else
                hpasserrating = Homeoffense(3, 9).Value
            End If

            ' Visitor defender rating. passdefender came from visitordefense(0, whitedice), so
            ' it always finds a match at or before that slot.
            If passdefender = visitordefense(0, 0).Value Then
                ' Example: whitedice ended at 6, and rows 2 and 6 hold the same name.
                ' vdefendrating takes row 2's column 3, because row 2 is compared first.
                vdefendrating = visitordefense(3, 0).Value
            ElseIf passdefender = visitordefense(0, 1).Value Then
                vdefendrating = visitordefense(3, 1).Value
            ElseIf passdefender = visitordefense(0, 2).Value Then
                vdefendrating = visitordefense(3, 2).Value
            ElseIf passdefender = visitordefense(0, 3).Value Then
                vdefendrating = visitordefense(3, 3).Value
            ElseIf passdefender = visitordefense(0, 4).Value Then
                vdefendrating = visitordefense(3, 4).Value
            ElseIf passdefender = visitordefense(0, 5).Value Then
                vdefendrating = visitordefense(3, 5).Value
            ElseIf passdefender = visitordefense(0, 6).Value Then
                vdefendrating = visitordefense(3, 6).Value
            ElseIf passdefender = visitordefense(0, 7).Value Then
                vdefendrating = visitordefense(3, 7).Value
            ElseIf passdefender = visitordefense(0, 8).Value Then
                vdefendrating = visitordefense(3, 8).Value
            Else
                vdefendrating = visitordefense(3, 9).Value
            End If
            ' Same four-way split by pen checks as in the visitor half. If both sides are
            ' named, play goes to DumpthePuck and the tail still runs.
            If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (hometemp = hpen1check Or hometemp = hpen2check Or hometemp = hpen3check Or hometemp = hpen4check) Then
                'DEFENSEMAN PEN ON BOTH TEAMS...DUMP THE PUCK BEHIND NET
                DumpthePuck()

            ElseIf zone = 4 And HPOWERPLAY = False And HPOWERPLAY2 = False And threezone = False Then
                ' Zone 4 is the home end. This case runs only with both HPOWERPLAY flags False
                ' and threezone False, and crosses into zone 2. With a home power play flag or
                ' threezone set, zone 4 falls to the final Else and lands in zone 1.
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (hometemp <> hpen1check And hometemp <> hpen2check And hometemp <> hpen3check And hometemp <> hpen4check) Then
                    'Visitor penalize at far point...Home has the puck...
                    If hhibb.Visible = True Or hhiwin.Visible = True Then
                        ' hhibb or hhiwin goes to v2circlehi, hhicircle or hcrease to
                        ' v2cwinhi, hmid or hlocircle to v2cwinlo, and hlowin or hlobb to
                        ' v2circlelo. There is no catch-all: with none visible no marker
                        ' moves, but the zone and the carrier still change.
                        hhibb.Visible = False
                        ' This arm runs when passdefender equals one of vpen1check to vpen4check
                        ' and hometemp equals none of hpen1check to hpen4check. Example:
                        ' passdefender equals vpen3check and hometemp matches no h check, so the
                        ' home pass completes into zone 2.
                        hhiwin.Visible = False
                        ' hraw(1) with homename colours marks the home team as still holding the
                        ' puck after it crosses into zone 2.
                        v2circlehi.Text = hraw(1)
                        v2circlehi.BackColor = homename.BackColor
                        v2circlehi.ForeColor = homename.ForeColor
                        v2circlehi.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " passes deep up to " + hometemp + " across center ice..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " races alone up across center ice..."
                            skatesound()
                        End If
                    ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                        hhicircle.Visible = False
                        ' hcrease is paired with hhicircle here, just as vcrease is paired with
                        ' vhicircle in the visitor zone-1 case.
                        hcrease.Visible = False
                        v2cwinhi.Text = hraw(1)
                        v2cwinhi.BackColor = homename.BackColor
                        v2cwinhi.ForeColor = homename.ForeColor
                        v2cwinhi.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " fires a long pass to " + hometemp + " across center ice..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck, with space across center ice..."
                            skatesound()
                        End If
                    ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                        hmid.Visible = False
                        hlocircle.Visible = False
                        v2cwinlo.Text = hraw(1)
                        v2cwinlo.BackColor = homename.BackColor
                        v2cwinlo.ForeColor = homename.ForeColor
                        v2cwinlo.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " wires a long pass up to " + hometemp + " across center ice..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates through an opening and races up, now across center ice..."
                            skatesound()
                        End If
                    ElseIf hlowin.Visible = True Or hlobb.Visible = True Then
                        hlowin.Visible = False
                        hlobb.Visible = False
                        v2circlelo.Text = hraw(1)
                        v2circlelo.BackColor = homename.BackColor
                        v2circlelo.ForeColor = homename.ForeColor
                        v2circlelo.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " passes deep down the wing to " + hometemp + " across center ice..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck up the wing all the way across center ice..."
                            skatesound()
                        End If
                    End If
                    ' zone 2 is the home team's center zone. SwitchTab2 and actiondice are
                    ' set, as when the visitor reaches zone 3.
                    zone = 2
                    ' SwitchTab2 is called even though home already held the puck, as on every
                    ' home arrival in this Sub.
                    SwitchTab2()
                    actiondice = True
                    ' Assist shift as in the visitor half, done before the carrier changes.
                    If puckcarrier <> hometemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    ' After this line hometemp equals puckcarrier. If the next pass draws the same
                    ' home forward, it counts as a carry.
                    puckcarrier = hometemp
                ElseIf passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (hometemp = hpen1check Or hometemp = hpen2check Or hometemp = hpen3check Or hometemp = hpen4check) Then
                    'Visitor wins free puck vs home penalty...set up pp.
                    passsound()
                    ' Tail routing: the visitor takes the puck in zone 2 (< 3). This branch
                    ' needs both HPOWERPLAY flags False, so the tail's visitor goalie test
                    ' fails. delpengo then leads to the whistle if DELAYEDPENALTY is True;
                    ' otherwise it is cleared before checkclock.
                    aftershot = False
                    delpengo = True
                    If hhibb.Visible = True Or hhiwin.Visible = True Then
                        hhibb.Visible = False
                        hhiwin.Visible = False
                        ' The interception marker appears in visitor colours at the zone-2
                        ' spot the pass was heading for.
                        v2circlehi.Text = vraw(1)
                        ' The visitor's marker goes on v2circlehi in visitorname colours, in zone
                        ' 2, while the text speaks of center ice.
                        v2circlehi.BackColor = visitorname.BackColor
                        v2circlehi.ForeColor = visitorname.ForeColor
                        v2circlehi.Visible = True
                        pxp.Text = puckcarrier + " passes deep across center ice, but it's taken by " + passdefender + "..."
                    ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                        hhicircle.Visible = False
                        hcrease.Visible = False
                        v2cwinhi.Text = vraw(1)
                        v2cwinhi.BackColor = visitorname.BackColor
                        v2cwinhi.ForeColor = visitorname.ForeColor
                        v2cwinhi.Visible = True
                        pxp.Text = puckcarrier + " passes it deep, but it's taken away by " + passdefender + " across center ice..."
                    ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                        hmid.Visible = False
                        hlocircle.Visible = False
                        v2cwinlo.Text = vraw(1)
                        v2cwinlo.BackColor = visitorname.BackColor
                        v2cwinlo.ForeColor = visitorname.ForeColor
                        v2cwinlo.Visible = True
                        pxp.Text = puckcarrier + " fires it deep up across center ice, but " + passdefender + " steals the pass..."
                    Else
                        ' Catch-all: any other position, including no visible label, ends on
                        ' v2circlelo.
                        hlowin.Visible = False
                        hlobb.Visible = False
                        v2circlelo.Text = vraw(1)
                        v2circlelo.BackColor = visitorname.BackColor
                        v2circlelo.ForeColor = visitorname.ForeColor
                        v2circlelo.Visible = True
                        pxp.Text = puckcarrier + " sends a long pass up across center ice, but " + passdefender + " intercepts it..."
                    End If
                    ' zone 2 stays as the spot of the turnover, which the visitor now holds.
                    zone = 2
                    ' vpossession flips before SwitchTab1. The visitor's next long pass from
                    ' zone 2 goes through the visitor final Else straight to zone 4.
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The visitor defenseman becomes the carrier. On the next visitor pass his
                    ' rating is found in the visitordefense rows, which are checked first.
                    puckcarrier = passdefender
                Else
                    'Pass completed from visitor defense to home offense across center ice...
                    If vpossession = False Then
                        ' Clean pass across center; same table as above, with passdefender
                        ' only in the text.
                        If hhibb.Visible = True Or hhiwin.Visible = True Then
                            ' The vpossession = False test above always holds in the home half.
                            ' This block covers every zone-4 home pass where neither name matched
                            ' a pen check.
                            hhibb.Visible = False
                            hhiwin.Visible = False
                            v2circlehi.Text = hraw(1)
                            v2circlehi.BackColor = homename.BackColor
                            v2circlehi.ForeColor = homename.ForeColor
                            v2circlehi.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " passes through " + passdefender + " and hits " + hometemp + " deep across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck and races up across center ice..."
                                skatesound()
                            End If
                        ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                            hhicircle.Visible = False
                            hcrease.Visible = False
                            v2cwinhi.Text = hraw(1)
                            v2cwinhi.BackColor = homename.BackColor
                            v2cwinhi.ForeColor = homename.ForeColor
                            v2cwinhi.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " sends a long pass wide of " + passdefender + " to " + hometemp + " across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck and finds daylight... all the way up across center ice..."
                                skatesound()
                            End If
                        ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                            hmid.Visible = False
                            hlocircle.Visible = False
                            v2cwinlo.Text = hraw(1)
                            v2cwinlo.BackColor = homename.BackColor
                            v2cwinlo.ForeColor = homename.ForeColor
                            v2cwinlo.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " passes deep down-ice around " + passdefender + "... " + hometemp + " takes it across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free through traffic, across the blue line and center ice..."
                                skatesound()
                            End If

                        ElseIf hlowin.Visible = True Or hlobb.Visible = True Then
                            hlowin.Visible = False
                            hlobb.Visible = False
                            v2circlelo.Text = hraw(1)
                            v2circlelo.BackColor = homename.BackColor
                            v2circlelo.ForeColor = homename.ForeColor
                            v2circlelo.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " fires the puck past " + passdefender + " deep to " + hometemp + " across center ice..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck, he makes a nice move and gains center ice..."
                                skatesound()
                            End If
                        End If
                        zone = 2
                        SwitchTab2()
                        actiondice = True
                        If puckcarrier <> hometemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        ' Example: home forward A carries the puck out of zone 4 and passes to B.
                        ' assist1 becomes A, B becomes the carrier, and the marker sits on the v2
                        ' label that matches the starting pair.
                        puckcarrier = hometemp
                    End If
                End If

                'ZONE 2 center ice pass SUB
            ElseIf zone = 2 Then

                ' Zone 2 for home is handled whatever the power play flags are, and every
                ' outcome here ends in zone 1.
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (hometemp <> hpen1check And hometemp <> hpen2check And hometemp <> hpen3check And hometemp <> hpen4check) Then
                    'Visitor penalize at far point...Home has the puck...
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                        ' v2hibb or v2circlehi goes to vhiwin; v2cwinhi, v2cwinlo or center
                        ' goes to vmid; anything else goes to vlowin. The last branch is a
                        ' catch-all, so a marker always appears.
                        v2hibb.Visible = False
                        ' v2circlehi is where home passes from hhibb or hhiwin land, so a puck on
                        ' that side goes on to vhiwin here and keeps its side through the zones.
                        v2circlehi.Visible = False
                        vhiwin.Text = hraw(1)
                        vhiwin.BackColor = homename.BackColor
                        vhiwin.ForeColor = homename.ForeColor
                        vhiwin.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " passes cleanly to " + hometemp + " on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck into the attacking zone..."
                            skatesound()
                        End If
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        ' center is hidden along with the two v2 cwin labels, so a puck at center
                        ' ice ends on vmid.
                        center.Visible = False
                        vmid.Text = hraw(1)
                        vmid.BackColor = homename.BackColor
                        vmid.ForeColor = homename.ForeColor
                        vmid.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " sends a pass to " + hometemp + " who's across the blue line on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck across the blue line on the attack..."
                            skatesound()
                        End If
                    Else
                        ' Anything else reaches vlowin here, including v2lobb, v2circlelo or no
                        ' visible label at all.
                        v2lobb.Visible = False
                        v2circlelo.Visible = False
                        ' hmid is hidden here together with the low zone-2 labels. It is the only
                        ' zone-4 label this case clears.
                        hmid.Visible = False
                        vlowin.Text = hraw(1)
                        vlowin.BackColor = homename.BackColor
                        vlowin.ForeColor = homename.ForeColor
                        vlowin.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " passes to " + hometemp + " into the attacking zone..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates the puck up into the attacking zone..."
                            skatesound()
                        End If
                    End If
                    ' Arrival in zone 1, the home attacking zone, sets shotchance.
                    zone = 1
                    ' SwitchTab2 runs before shotchance is set, as in the other home arrivals in
                    ' an attacking zone.
                    SwitchTab2()
                    shotchance = True

                    ' Assist shift before the carrier changes; a carry leaves both assists as
                    ' they were.
                    If puckcarrier <> hometemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    puckcarrier = hometemp
                ElseIf passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (hometemp = hpen1check Or hometemp = hpen2check Or hometemp = hpen3check Or hometemp = hpen4check) Then
                    'Visitor wins free puck vs home penalty...set up pp.
                    passsound()
                    ' Tail routing: the visitor holds the puck in zone 1 (< 3). If HPOWERPLAY
                    ' or HPOWERPLAY2 is set, DELAYEDPENALTY is False and the clock is not at
                    ' "00:00", the visitor goalie branch runs and sets vclear unless vpulltime
                    ' is True.
                    aftershot = False
                    ' Both flags are fixed before the label tests, so the tail does not depend on
                    ' which group matched.
                    delpengo = True
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                        v2hibb.Visible = False
                        v2circlehi.Visible = False
                        ' Same three destinations as in the pass case, shown in visitor
                        ' colours with vraw(1).
                        vhiwin.Text = vraw(1)
                        vhiwin.BackColor = visitorname.BackColor
                        vhiwin.ForeColor = visitorname.ForeColor
                        vhiwin.Visible = True
                        ' The visitor defender's marker appears on vhiwin in visitor colours, in
                        ' the zone the home pass was entering.
                        pxp.Text = puckcarrier + " passes it up, but " + passdefender + " takes the puck away in his own end..."
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        center.Visible = False
                        vmid.Text = vraw(1)
                        vmid.BackColor = visitorname.BackColor
                        vmid.ForeColor = visitorname.ForeColor
                        vmid.Visible = True
                        pxp.Text = puckcarrier + " sends a pass into the attacking zone, but " + passdefender + " comes away with it..."
                    Else
                        v2lobb.Visible = False
                        v2circlelo.Visible = False
                        ' hmid is hidden here as in the pass arm, alongside v2lobb and v2circlelo.
                        hmid.Visible = False
                        vlowin.Text = vraw(1)
                        vlowin.BackColor = visitorname.BackColor
                        vlowin.ForeColor = visitorname.ForeColor
                        vlowin.Visible = True
                        pxp.Text = puckcarrier + " passes into the attacking zone, but " + passdefender + " takes control..."
                    End If
                    ' zone 1 is the visitor's own end, where this visitor defenseman now holds the
                    ' puck.
                    zone = 1
                    ' actiondice is set here and again after SwitchTab1, so it is True once that
                    ' call returns.
                    actiondice = True
                    ' The visitor gains the puck in his own end, zone 1. His next long pass
                    ' uses the visitor zone-1 case or, on a visitor power play, the final
                    ' Else.
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    puckcarrier = passdefender
                Else
                    'Pass completed home offense vs visitor defense into the attacking zone...
                    If vpossession = False Then
                        ' Clean pass into zone 1; passdefender appears only in the text.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                            ' The vpossession = False test above always holds, so every zone-2
                            ' home pass with no pen match comes here.
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhiwin.Text = hraw(1)
                            vhiwin.BackColor = homename.BackColor
                            vhiwin.ForeColor = homename.ForeColor
                            vhiwin.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " passes through " + passdefender + ", " + hometemp + " goes on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck into the attacking zone..."
                                skatesound()
                            End If
                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            vmid.Text = hraw(1)
                            vmid.BackColor = homename.BackColor
                            vmid.ForeColor = homename.ForeColor
                            vmid.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " chips a pass around " + passdefender + " to " + hometemp + " who's across the blue line on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free into the attacking zone..."
                                skatesound()
                            End If
                        Else
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            ' In this zone-2 case, hmid is hidden in the last arm of every branch,
                            ' the one that moves the puck to vlowin.
                            hmid.Visible = False
                            vlowin.Text = hraw(1)
                            vlowin.BackColor = homename.BackColor
                            vlowin.ForeColor = homename.ForeColor
                            vlowin.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " skates by " + passdefender + " and passes to " + hometemp + " into the attacking zone..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " sees an opening and skates free with the puck on the attack..."
                                skatesound()
                            End If

                        End If
                        zone = 1
                        SwitchTab2()
                        shotchance = True
                        If puckcarrier <> hometemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        ' Example: A passes to B, and B carries the puck into zone 1 and passes to
                        ' C. assist2 becomes A, assist1 becomes B, and C is the carrier with
                        ' shotchance set.
                        puckcarrier = hometemp
                    End If
                End If

                'ZONE 1 attacking zone pass SUB
            ElseIf zone = 1 Then

                ' This spotdice is a separate variable from the one in the visitor zone-4 block. A
                ' Dim inside an If block is local to that block.
                Dim spotdice As Integer
                ' Local roll for this zone's tables, which cover 1 to 6. A value outside that
                ' range hides the old marker without showing a new one.
                spotdice = Dice.Next(1, 7)

                ' Mirror of the visitor zone-4 tables, using v labels. The same roll gives the
                ' same spot in the penalty, interception and pass branches. Labels are tested
                ' in the order vhibb, vlobb, the circles, vcrease, vhiwin, vlowin, vmid, and
                ' only the first visible one moves.
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (hometemp <> hpen1check And hometemp <> hpen2check And hometemp <> hpen3check And hometemp <> hpen4check) Then
                    'Visitor penalize...Home has the puck...
                    If vhibb.Visible = True Then
                        ' vhibb: 1 vhiwin, 2 vhicircle, 3 vmid, 4 vcrease, 5 vlowin, 6
                        ' vlocircle.
                        vhibb.Visible = False
                        ' vhibb is hidden before the roll is read, so the old marker is turned off
                        ' on every roll.
                        Select Case spotdice
                            Case 1
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " feeds the puck back to " + hometemp + " at the near point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                ' Example: from vhibb with spotdice 1, the home marker goes to
                                ' vhiwin, the near point named in the text.
                                vhiwin.Text = hraw(1)
                                vhiwin.BackColor = homename.BackColor
                                vhiwin.ForeColor = homename.ForeColor
                                vhiwin.Visible = True
                            Case 2
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " chips the puck over to " + hometemp + " in the near circle..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the near circle..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                            Case 3
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " fires to " + hometemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the high slot..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                            Case 4
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes into the slot for " + hometemp + "!..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck to the slot..."
                                    skatesound()
                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            Case 5
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + hometemp + " at the far point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck along the perimeter..."
                                    skatesound()
                                End If
                                vlowin.Text = hraw(1)
                                vlowin.BackColor = homename.BackColor
                                vlowin.ForeColor = homename.ForeColor
                                ' Every move onto vlowin in this zone also hides hmid, in all
                                ' three branches.
                                hmid.Visible = False
                                vlowin.Visible = True
                            Case 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " races through traffic over to the far side..."
                                    skatesound()
                                End If
                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                        End Select
                    ElseIf vlobb.Visible = True Then
                        ' vlobb: 1 vlowin, 2 vlocircle, 3 vmid, 4 vcrease, 5 vhiwin, 6
                        ' vhicircle.
                        vlobb.Visible = False
                        ' The vlobb test follows vhibb. If both were visible, only vhibb would
                        ' move.
                        Select Case spotdice
                            Case 1
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " feeds the puck back to " + hometemp + " at the near point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the near point..."
                                    skatesound()
                                End If
                                vlowin.Text = hraw(1)
                                vlowin.BackColor = homename.BackColor
                                vlowin.ForeColor = homename.ForeColor
                                hmid.Visible = False
                                vlowin.Visible = True
                            Case 2
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " chips the puck over to " + hometemp + " in the near circle..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " dangles over to the near circle..."
                                    skatesound()
                                End If
                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                            Case 3
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " fires to " + hometemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck to the high slot..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                            Case 4
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes into the slot for " + hometemp + "!..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates hard into the slot..."
                                    skatesound()
                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            Case 5
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + hometemp + " at the far point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates back and around the perimeter, holding the line..."
                                    skatesound()
                                End If
                                vhiwin.Text = hraw(1)
                                vhiwin.BackColor = homename.BackColor
                                vhiwin.ForeColor = homename.ForeColor
                                vhiwin.Visible = True
                            Case 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " works the puck over to the far side..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                        End Select
                    ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                        ' Circles: 1-3 vmid, 4-6 vcrease, an even split.
                        vhicircle.Visible = False
                        vlocircle.Visible = False
                        ' Example: from vlocircle, spotdice 5 sends the home marker to vcrease.
                        Select Case spotdice
                            Case 1 To 3
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes to " + hometemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the high slot..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                            Case 4 To 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " chips a pass into the slot for " + hometemp + "!..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free into the slot..."
                                    skatesound()
                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                        End Select
                    ElseIf vcrease.Visible = True Then
                        ' vcrease: 1-2 vhicircle, 3-4 vlocircle, 5-6 vmid.
                        vcrease.Visible = False
                        ' Example: from vcrease, spotdice 2 sends the puck out to vhicircle. No
                        ' roll keeps it at vcrease.
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes out to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes out to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                            Case 5 To 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes out to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                        End Select
                    ElseIf vhiwin.Visible = True Then
                        ' vhiwin: 1-2 vhicircle, 3-4 vcrease, 5-6 vmid.
                        vhiwin.Visible = False
                        ' From vhiwin, rolls 3 and 4 reach vcrease, one chance in three.
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " chips a pass to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends it in to " + hometemp + " in the slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates the puck to the slot!..."
                                    skatesound()
                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            Case 5 To 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes to " + hometemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates to the high slot..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                        End Select
                    ElseIf vlowin.Visible = True Then
                        ' vlowin: 1-2 vlocircle, 3-4 vcrease, 5-6 vmid.
                        vlowin.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " chips a pass to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends it in to " + hometemp + " in the slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates to the slot!..."
                                    skatesound()
                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            Case 5 To 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes to " + hometemp + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates loose to the high slot..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                        End Select
                    ElseIf vmid.Visible = True Then
                        ' vmid: 1-2 vhicircle, 3-4 vcrease, 5-6 vlocircle. As in zone 4, the
                        ' point labels vhiwin and vlowin are reached only from vhibb and
                        ' vlobb.
                        vmid.Visible = False
                        ' Example: from vmid, spotdice 1 lands on vhicircle with a right-side
                        ' text, and spotdice 6 lands on vlocircle with a left-side text.
                        Select Case spotdice
                            Case 1 To 2
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes right side to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates right side with the puck..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                            Case 3 To 4
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " sends it in to " + hometemp + " in the slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates hard into the slot..."
                                    skatesound()
                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            Case 5 To 6
                                If puckcarrier <> hometemp Then
                                    pxp.Text = puckcarrier + " passes left side to " + hometemp + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates up the left wing holding the puck..."
                                    skatesound()
                                End If
                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                        End Select
                    End If
                    ' zone stays 1 and shotchance is set, as on entry to the zone.
                    zone = 1
                    ' SwitchTab2 is called although home keeps the puck, as on every home arrival.
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> hometemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    ' Each completed pass in zone 1 moves the assist chain one step, so two passes
                    ' in a row leave both assists filled.
                    puckcarrier = hometemp
                ElseIf passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (hometemp = hpen1check Or hometemp = hpen2check Or hometemp = hpen3check Or hometemp = hpen4check) Then
                    'Visitor wins free puck vs home penalty...set up pp.
                    passsound()
                    ' Tail routing: the visitor holds the puck in zone 1. With a home power
                    ' play flag set and DELAYEDPENALTY False, the visitor goalie branch can
                    ' run; with DELAYEDPENALTY True, the whistle blows.
                    aftershot = False
                    ' This arm leaves the visitor on the puck in zone 1. The tail's visitor goalie
                    ' test can pass only if a home power play flag is set.
                    delpengo = True
                    If vhibb.Visible = True Then
                        vhibb.Visible = False
                        ' The interception uses the vhibb table with vraw(1) in visitor
                        ' colours.
                        Select Case spotdice
                            Case 1
                                pxp.Text = puckcarrier + " feeds the puck back to the near point, stolen by " + passdefender + "..."
                                vhiwin.Text = vraw(1)
                                vhiwin.BackColor = visitorname.BackColor
                                vhiwin.ForeColor = visitorname.ForeColor
                                vhiwin.Visible = True
                            ' Example: from vhibb with spotdice 2, the visitor's marker appears on
                            ' vhicircle in visitor colours, the spot a completed home pass would
                            ' have used.
                            Case 2
                                pxp.Text = puckcarrier + " chips the puck over to the near circle, taken away by " + passdefender + "..."
                                vhicircle.Text = vraw(1)
                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor
                                vhicircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier + " passes into the high slot, but it's taken away by " + passdefender + "..."
                                vmid.Text = vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier + " passes into the slot, but it's stolen by " + passdefender + "..."
                                vcrease.Text = vraw(1)
                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor
                                vcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                                vlowin.Text = vraw(1)
                                vlowin.BackColor = visitorname.BackColor
                                vlowin.ForeColor = visitorname.ForeColor
                                ' hmid is hidden on the move to vlowin here as well, matching the
                                ' pass arms of this zone.
                                hmid.Visible = False
                                vlowin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                                vlocircle.Text = vraw(1)
                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor
                                vlocircle.Visible = True
                        End Select
                    ElseIf vlobb.Visible = True Then
                        vlobb.Visible = False
                        Select Case spotdice
                            Case 1
                                pxp.Text = puckcarrier + " feeds the puck back to the near point, but it's taken by " + passdefender + "..."
                                vlowin.Text = vraw(1)
                                vlowin.BackColor = visitorname.BackColor
                                vlowin.ForeColor = visitorname.ForeColor
                                hmid.Visible = False
                                vlowin.Visible = True
                            Case 2
                                pxp.Text = puckcarrier + " chips the puck over to the near circle, intercepted by " + passdefender + "..."
                                vlocircle.Text = vraw(1)
                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor
                                vlocircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier + " fires to the high slot, but it's well defended by " + passdefender + " who controls..."
                                vmid.Text = vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier + " passes into the slot, but " + passdefender + " is there with the intercept!..."
                                vcrease.Text = vraw(1)
                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor
                                vcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " is there with the intercept..."
                                vhiwin.Text = vraw(1)
                                vhiwin.BackColor = visitorname.BackColor
                                vhiwin.ForeColor = visitorname.ForeColor
                                vhiwin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " takes it away..."
                                vhicircle.Text = vraw(1)
                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor
                                vhicircle.Visible = True
                        End Select
                    ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                        vhicircle.Visible = False
                        vlocircle.Visible = False
                        Select Case spotdice
                            Case 1 To 3
                                pxp.Text = puckcarrier + " passes to the high slot, but " + passdefender + " is there with the steal..."
                                vmid.Text = vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                            Case 4 To 6
                                pxp.Text = puckcarrier + " chips a pass into the slot, but " + passdefender + " takes it away..."
                                vcrease.Text = vraw(1)
                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor
                                vcrease.Visible = True
                        End Select
                    ElseIf vcrease.Visible = True Then
                        vcrease.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " has his pass stolen by " + passdefender + "..."
                                vhicircle.Text = vraw(1)
                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor
                                vhicircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " has his pass stolen by " + passdefender + "..."
                                vlocircle.Text = vraw(1)
                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor
                                vlocircle.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " has his pass stolen by " + passdefender + "..."
                                vmid.Text = vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                        End Select
                    ElseIf vhiwin.Visible = True Then
                        vhiwin.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " has his pass taken away by " + passdefender + "..."
                                vhicircle.Text = vraw(1)
                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor
                                vhicircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " sends it into the slot, but " + passdefender + " comes away with the steal..."
                                vcrease.Text = vraw(1)
                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor
                                vcrease.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " passes into the high slot, stolen by " + passdefender + "..."
                                vmid.Text = vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                        End Select
                    ElseIf vlowin.Visible = True Then
                        vlowin.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " has his pass stolen away by " + passdefender + "..."
                                vlocircle.Text = vraw(1)
                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor
                                vlocircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " sends it into the slot, but it's stolen by " + passdefender + "..."
                                vcrease.Text = vraw(1)
                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor
                                vcrease.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " passes to the high slot, but " + passdefender + " is there with the steal..."
                                vmid.Text = vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                        End Select
                    ElseIf vmid.Visible = True Then
                        vmid.Visible = False
                        Select Case spotdice
                            Case 1 To 2
                                pxp.Text = puckcarrier + " passes right side, but " + passdefender + " is there with the steal..."
                                vhicircle.Text = vraw(1)
                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor
                                vhicircle.Visible = True
                            Case 3 To 4
                                pxp.Text = puckcarrier + " sends it into the slot, but " + passdefender + " knocks the puck away..."
                                vcrease.Text = vraw(1)
                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor
                                vcrease.Visible = True
                            Case 5 To 6
                                pxp.Text = puckcarrier + " passes left side, intercepted by " + passdefender + "..."
                                vlocircle.Text = vraw(1)
                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor
                                vlocircle.Visible = True
                        End Select
                    End If
                    ' The visitor takes over in zone 1 with actiondice set, and both assists
                    ' are cleared.
                    zone = 1
                    ' zone stays 1, which is now the visitor's own end. The visitor's next long
                    ' pass goes through the visitor zone-1 case or, with a visitor power play flag
                    ' or threezone set, the final Else.
                    actiondice = True
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' Both assists were cleared just above, so the first visitor pass after this
                    ' turnover fills only assist1.
                    puckcarrier = passdefender
                Else
                    'HOME OFFENSE SINGLE PASS IN THE ATTACKING ZONE...
                    If vpossession = False Then
                        ' Clean pass in zone 1; same tables, with passdefender only in the
                        ' pass text.
                        If vhibb.Visible = True Then
                            ' The vpossession = False test above always holds, so this block
                            ' handles every zone-1 home pass where neither name matched a pen
                            ' check.
                            vhibb.Visible = False
                            Select Case spotdice
                                Case 1
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " feeds the puck past " + passdefender + ", back to " + hometemp + " at the near point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " turns and skates to the near point..."
                                        skatesound()
                                    End If
                                    vhiwin.Text = hraw(1)
                                    vhiwin.BackColor = homename.BackColor
                                    vhiwin.ForeColor = homename.ForeColor
                                    vhiwin.Visible = True
                                Case 2
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " chips the puck past " + passdefender + " over to " + hometemp + " in the near circle..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the near circle..."
                                        skatesound()
                                    End If
                                    vhicircle.Text = hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " fires through " + passdefender + " to " + hometemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " makes a cut and skates over to the high slot..."
                                        skatesound()
                                    End If
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes around " + passdefender + " into the slot for " + hometemp + "!..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " works his way free into the slot..."
                                        skatesound()
                                    End If
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass through " + passdefender + " for " + hometemp + " at the far point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates back around the perimeter to the far side..."
                                        skatesound()
                                    End If
                                    vlowin.Text = hraw(1)
                                    vlowin.BackColor = homename.BackColor
                                    vlowin.ForeColor = homename.ForeColor
                                    hmid.Visible = False
                                    vlowin.Visible = True
                                Case 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass wide of " + passdefender + ", over for " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free, looking for space on the far side..."
                                        skatesound()
                                    End If
                                    vlocircle.Text = hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                            End Select
                        ElseIf vlobb.Visible = True Then
                            vlobb.Visible = False
                            Select Case spotdice
                                Case 1
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " feeds the puck past " + passdefender + ", over to " + hometemp + " at the near point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the near point..."
                                        skatesound()
                                    End If
                                    vlowin.Text = hraw(1)
                                    vlowin.BackColor = homename.BackColor
                                    vlowin.ForeColor = homename.ForeColor
                                    hmid.Visible = False
                                    vlowin.Visible = True
                                Case 2
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " chips the puck beyond the reach of " + passdefender + ", over to " + hometemp + " in the near circle..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck to the near circle..."
                                        skatesound()
                                    End If
                                    vlocircle.Text = hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                                Case 3
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " fires through " + passdefender + " to " + hometemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates over to the high slot..."
                                        skatesound()
                                    End If
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes into the slot past " + passdefender + " for " + hometemp + "!..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the slot..."
                                        skatesound()
                                    End If
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass around " + passdefender + " for " + hometemp + " at the far point..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates through traffic, around the perimeter to the far side..."
                                        skatesound()
                                    End If
                                    vhiwin.Text = hraw(1)
                                    vhiwin.BackColor = homename.BackColor
                                    vhiwin.ForeColor = homename.ForeColor
                                    vhiwin.Visible = True
                                Case 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends a cross-ice pass through " + passdefender + " for " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates around a check, looking for space all the way on the far side..."
                                        skatesound()
                                    End If
                                    vhicircle.Text = hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                            End Select
                        ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                            vhicircle.Visible = False
                            vlocircle.Visible = False
                            Select Case spotdice
                                Case 1 To 3
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes around " + passdefender + " to " + hometemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the high slot with the puck..."
                                        skatesound()
                                    End If
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4 To 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " chips a pass around " + passdefender + " into the slot for " + hometemp + "!..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the slot..."
                                        skatesound()
                                    End If
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                            End Select
                        ElseIf vcrease.Visible = True Then
                            vcrease.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " out to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    vhicircle.Text = hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " out to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    vlocircle.Text = hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " out to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vhiwin.Visible = True Then
                            vhiwin.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " chips a pass around " + passdefender + " to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    vhicircle.Text = hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends it in around " + passdefender + " to " + hometemp + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the slot..."
                                        skatesound()
                                    End If
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes through " + passdefender + " to " + hometemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the high slot..."
                                        skatesound()
                                    End If
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vlowin.Visible = True Then
                            vlowin.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " chips a pass around " + passdefender + " to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    vlocircle.Text = hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True

                                Case 3 To 4
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends it past " + passdefender + " in to " + hometemp + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the slot..."
                                        skatesound()
                                    End If
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes around " + passdefender + " to " + hometemp + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free to the high slot with the puck..."
                                        skatesound()
                                    End If
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vmid.Visible = True Then
                            vmid.Visible = False
                            Select Case spotdice
                                Case 1 To 2
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes right side, past " + passdefender + " to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free right side..."
                                        skatesound()
                                    End If
                                    vhicircle.Text = hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " sends it past " + passdefender + " in to " + hometemp + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck to the slot..."
                                        skatesound()
                                    End If
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> hometemp Then
                                        pxp.Text = puckcarrier + " passes left side, through " + passdefender + " to " + hometemp + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates left wing with the puck..."
                                        skatesound()
                                    End If
                                    vlocircle.Text = hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                            End Select
                        End If
                        ' Same order as the other home arrivals: zone, SwitchTab2, shotchance,
                        ' assist shift, then carrier.
                        zone = 1
                        SwitchTab2()
                        shotchance = True
                        If puckcarrier <> hometemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        ' Example: the carrier is drawn again as the receiver. The text describes
                        ' a skate, skatesound plays, and assist1 and assist2 keep their values.
                        puckcarrier = hometemp
                    End If
                End If

            Else

                ' Final branch of the home half. It is reached with zone 3, and also with zone
                ' 4 when HPOWERPLAY, HPOWERPLAY2 or threezone is set. The long pass goes
                ' straight into zone 1 with shotchance set, skipping zone 2.
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (hometemp <> hpen1check And hometemp <> hpen2check And hometemp <> hpen3check And hometemp <> hpen4check) Then
                    'visitor penalize at far point...Home has the puck...
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                        ' Zone-3 and zone-4 high labels are hidden together, so the code does not
                        ' need to know which zone the pass left.
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhibb.Visible = False
                        hhicircle.Visible = False
                        hhiwin.Visible = False
                        ' vhiwin, the high point of zone 1, is where a high-side start lands. The
                        ' text for this spot says right wing.
                        vhiwin.Text = hraw(1)
                        vhiwin.BackColor = homename.BackColor
                        vhiwin.ForeColor = homename.ForeColor
                        vhiwin.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + hometemp + ", who attacks down the right wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck, through an opening up the right wing, all the way in!..."
                            skatesound()
                        End If
                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False
                        hcrease.Visible = False
                        ' hhicircle is hidden in every arm of this case, in the middle and low
                        ' groups as well as the high one.
                        hhicircle.Visible = False
                        hmid.Visible = False
                        vmid.Text = hraw(1)
                        vmid.BackColor = homename.BackColor
                        vmid.ForeColor = homename.ForeColor
                        vmid.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + hometemp + ", who cuts across the blue line on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck, gaining space, all the way up and acrosss the blue line on the attack..."
                            skatesound()
                        End If
                    Else
                        ' The low group hides seven labels, including hmid and hhicircle, before
                        ' placing the home marker on vlowin.
                        h3lobb.Visible = False
                        h3circlelo.Visible = False
                        hlocircle.Visible = False
                        hhicircle.Visible = False
                        hmid.Visible = False
                        hlobb.Visible = False
                        hlowin.Visible = False
                        vlowin.Text = hraw(1)
                        vlowin.BackColor = homename.BackColor
                        vlowin.ForeColor = homename.ForeColor
                        vlowin.Visible = True
                        If puckcarrier <> hometemp Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + hometemp + ", who attacks down the left wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates hard up the left wing, he has a big opening into the attacking end..."
                            skatesound()
                        End If
                    End If
                    ' zone 1 and shotchance are set straight from zone 3 or 4.
                    zone = 1
                    ' SwitchTab2 and shotchance follow straight from zone 3 or zone 4, so one long
                    ' pass can give the home team a shot chance.
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> hometemp Then
                        If assist1 <> "" Then assist2 = assist1
                        assist1 = puckcarrier
                    End If
                    puckcarrier = hometemp
                ElseIf passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (hometemp = hpen1check Or hometemp = hpen2check Or hometemp = hpen3check Or hometemp = hpen4check) Then
                    'Visitor wins free puck vs home penalty...set up pp.
                    passsound()
                    ' Tail routing: the visitor holds the puck in zone 1. This can run during
                    ' a home power play, so the visitor goalie branch can fire when
                    ' DELAYEDPENALTY is False.
                    delpengo = True
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhibb.Visible = False
                        hhicircle.Visible = False
                        hhiwin.Visible = False
                        ' The interception marker appears in visitor colours at the zone-1
                        ' spot the pass was heading for.
                        vhiwin.Text = vraw(1)
                        vhiwin.BackColor = visitorname.BackColor
                        vhiwin.ForeColor = visitorname.ForeColor
                        vhiwin.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " comes away with it in his own end..."
                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False
                        hcrease.Visible = False
                        hhicircle.Visible = False
                        hmid.Visible = False
                        vmid.Text = vraw(1)
                        vmid.BackColor = visitorname.BackColor
                        vmid.ForeColor = visitorname.ForeColor
                        vmid.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " gains the puck in his own end..."
                    Else
                        h3lobb.Visible = False
                        h3circlelo.Visible = False
                        hlocircle.Visible = False
                        hlobb.Visible = False
                        hhicircle.Visible = False
                        hlowin.Visible = False
                        hmid.Visible = False
                        vlowin.Text = vraw(1)
                        vlowin.BackColor = visitorname.BackColor
                        vlowin.ForeColor = visitorname.ForeColor
                        vlowin.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " steals the pass in his own end..."
                    End If
                    ' The visitor takes over in zone 1; assists are cleared and the defender
                    ' becomes the carrier.
                    zone = 1
                    ' actiondice is set before vpossession flips and again after SwitchTab1, so it
                    ' is True once that call returns.
                    actiondice = True
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The visitor defenseman becomes the carrier in his own zone 1. The visitor's
                    ' next long pass starts from the zone-1 case or the final Else.
                    puckcarrier = passdefender
                Else
                    'PASS COMPLETED HOME OFFENSE VS VISITOR DEFENSE AND GETTING IN TO THE ATTACKING ZONE.....
                    If vpossession = False Then
                        ' A clean pass into zone 1 uses the same three destinations, with
                        ' passdefender only in the text.
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                            ' The vpossession = False test above always holds, so every home pass
                            ' from zone 3 or zone 4 with no pen match lands here.
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            hhibb.Visible = False
                            hhicircle.Visible = False
                            hhiwin.Visible = False
                            vhiwin.Text = hraw(1)
                            vhiwin.BackColor = homename.BackColor
                            vhiwin.ForeColor = homename.ForeColor
                            vhiwin.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + hometemp + ", who races by " + passdefender + " and attacks down the right wing..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates hard through traffic up the right wing, into the attacking end..."
                                skatesound()
                            End If
                        ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                            h3cwinhi.Visible = False
                            h3cwinlo.Visible = False
                            hhicircle.Visible = False
                            center.Visible = False
                            hcrease.Visible = False
                            hmid.Visible = False
                            vmid.Text = hraw(1)
                            vmid.BackColor = homename.BackColor
                            vmid.ForeColor = homename.ForeColor
                            vmid.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + hometemp + ", who gets around " + passdefender + " across the blue line on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " races up through space, around " + passdefender + " into the attacking zone..."
                                skatesound()
                            End If
                        Else
                            h3lobb.Visible = False
                            h3circlelo.Visible = False
                            hlocircle.Visible = False
                            hlobb.Visible = False
                            hhicircle.Visible = False
                            hlowin.Visible = False
                            hmid.Visible = False
                            vlowin.Text = hraw(1)
                            vlowin.BackColor = homename.BackColor
                            vlowin.ForeColor = homename.ForeColor
                            vlowin.Visible = True
                            If puckcarrier <> hometemp Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + hometemp + ", who gets by " + passdefender + " and attacks down the left wing..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck up the left wing, all the way in..."
                                skatesound()
                            End If
                        End If
                        ' Same order as the other home arrivals, ending with the new carrier.
                        zone = 1
                        SwitchTab2()
                        shotchance = True
                        If puckcarrier <> hometemp Then
                            If assist1 <> "" Then assist2 = assist1
                            assist1 = puckcarrier
                        End If
                        ' Example: from zone 4 with HPOWERPLAY True and the marker on hmid, the
                        ' puck ends on vmid in zone 1 with shotchance set, skipping zone 2.
                        puckcarrier = hometemp
                    End If
                End If

            End If

        End If

        'GOALKEEPER FORCE PEN AND CHANGE POSSESSION SUB
        If aftershot = True Then
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
            'home fouls the goalie in the ATTACKING ZONE when set up on PP after delaypen is blown earlier in offensive zone.
            vinjurytwo = False
            ' Reached only with no delayed penalty pending, delpengo set, the visitor on the
            ' puck in zone 1 or 2 (zone < 3), a home power play flag set, and a clock text
            ' other than "00:00". At "00:00" both goalie branches are skipped and the later
            ' tests decide. The faceoff, injury, fight, shot and crunchtime flags are cleared
            ' along with delpengo, so no pending state from the pass carries over.
            faceoff = False
            ' The faceoff flags are cleared here and in the other two branches that handle
            ' delpengo. None of those branches leaves a faceoff flag set.
            faceoffaction = False
            ' Clearing actiondice undoes the True set by the turnover. It comes back only through
            ' the vpulltime test below.
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
            ' Clearing delpengo means a later call reaches this tail with delpengo False, unless
            ' it is set again first.
            delpengo = False
            ' With vpulltime False, the visitor's clear starts through vclear. With vpulltime
            ' True no clear is set, and actiondice is set instead.
            If vpulltime = False Then
                ' Example: HPOWERPLAY is True and DELAYEDPENALTY is False, and a home zone-2 pass
                ' is intercepted, leaving vpossession True, zone 1 and delpengo True. With a clock
                ' text other than 00:00 and vpulltime False, vclear is set.
                vclear = True
            Else
                ' With vpulltime True, actiondice is the only flag this branch sets after clearing
                ' all the others above.
                actiondice = True
            End If
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
            ' Mirror case for the home team on the puck in zone 3 or 4 (zone > 2) with a
            ' visitor power play flag set. The clear goes through hclear unless hpulltime is
            ' True.
            vinjurytwo = False
            ' This branch is reached only after the first goalie test fails. The two tests can
            ' never both hold, because one needs vpossession True and the other needs it False.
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
                ' Example: VPOWERPLAY is True and DELAYEDPENALTY is False, and a visitor pass from
                ' zone 3 is intercepted, leaving vpossession False, zone 4 and delpengo True. With
                ' hpulltime False, hclear is set.
                hclear = True
            Else
                actiondice = True

            End If
        ElseIf DELAYEDPENALTY = True And delpengo = True Then
            ' A delayed penalty with delpengo set stops play. clockrollspecial runs first. The
            ' whistle text is then appended to whatever pxp already shows, so the line reads
            ' as the pass description followed by " There's the whistle...".
            clockrollspecial()
            ' The whistle text is appended after clockrollspecial returns, so whatever that call
            ' leaves in pxp stays in front of it.
            pxp.Text = pxp.Text + " There's the whistle..."
            'start penaltybox clocks post whistle.
            touchwhistle()
            ' Both pull flags and both pull labels are reset on the whistle, whichever team
            ' was affected.
            vpulltime = False
            hpulltime = False
            ' Each pull label is hidden along with its flag, so the display matches vpulltime and
            ' hpulltime being False.
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            ' The same flags as in the goalie branches are cleared, but delpengo is left as it
            ' was in this branch, and neither vclear nor hclear is set.
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            ' aftershot ends False after the whistle, so on the next call the tail tests are
            ' reached unless aftershot is set again first.
            aftershot = False
            crunchtime = False

        Else
            ' Any other case, including every clean pass, clears delpengo and calls
            ' checkclock. That covers a turnover whose delpengo matched none of the tests
            ' above, for example one made with no power play flag set and no delayed penalty
            ' pending. When aftershot is True, nothing in this tail runs, checkclock included.
            delpengo = False
            ' checkclock is called only from this branch; the two goalie branches and the whistle
            ' branch do not call it. After the DumpthePuck arm, the tail decides on whatever
            ' delpengo and aftershot hold once that call returns.
            checkclock()
        End If
    End Sub

End Class
