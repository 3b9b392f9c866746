' Simulates one pass in a hockey game screen and writes its result into the form's shared state.
' The routine first draws a defender and a receiver from the lineup arrays, skipping slots marked
' "OUT" or whose name begins with a space, then fills the passer and defender rating fields from
' row 3 of the matching lineup slot. The outcome comes from testing both names against the hpen
' and vpen check names; each zone branch then hides the old puck label, shows a new one, writes
' pxp and updates zone, vpossession, puckcarrier and the assist chain. A shared tail reads
' aftershot, delpengo, the power-play flags and DELAYEDPENALTY to clear play, stop it with
' touchwhistle, or call checkclock.
Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' Plays one pass for whichever side holds the puck (vpossession True means the visitor). It
    ''' picks a passer's target and a defender from the lineups, then writes the play-by-play and
    ''' moves the puck marker. It also updates zone, possession, puckcarrier and the assists, and
    ''' finally decides between the clock check, a clear, or a whistle. Visitor passes move the puck
    ''' from zone 1 toward zone 4, and home passes move it from zone 4 toward zone 1.
    ''' </summary>
    Sub passoneclean()
        '*********************
        'THIS IS PASS ONE
        '*********************
        Dim overtime4 As Boolean = False


        ' overtime4 becomes True only after the third period while ComboBox4 has its fourth entry
        ' (index 3) selected. While it is True, passes out of zones 1 and 2 for the visitor, or
        ' zones 4 and 3 for the home side, take the long-pass branch instead of moving one zone.
        If period > 3 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
            ' overtime4 is a local recomputed on every call, so a change to period or to the
            ' ComboBox4 selection takes effect from the next pass on. With period 3 or less it is
            ' False whatever ComboBox4 shows, and the regular zone branches apply.
            overtime4 = True
        Else : overtime4 = False
        End If

        ' passreceiver lives only for this call, while passdefender is a field and keeps the last
        ' defender after return.
        Dim passreceiver As String

        ' In both halves of this routine, yellowdice indexes a home list (Homeoffense,
        ' Homedefense, hostatus, hdstatus) and whitedice indexes a visitor list. Swapping a dice
        ' variable in one lookup breaks the pairing between a name and its status entry.
        If vpossession = True Then
            ' A visitor pass from zone 1 without VPOWERPLAY, VPOWERPLAY2 or overtime4 is defended
            ' by a home forward and aimed at a visitor defenseman. Every other visitor pass,
            ' including zone 1 during a power play or overtime4, uses Homedefense against
            ' visitoroffense.
            If zone = 1 And VPOWERPLAY = False And VPOWERPLAY2 = False And overtime4 = False Then
                ' Row 0 of each lineup array holds the player name that is compared, printed in
                ' pxp and later stored in puckcarrier, while row 3 holds the rating read by the
                ' lookups further down. yellowdice is used directly as the column here.
                passdefender = Homeoffense(0, yellowdice).Value
                ' The receiver is rolled without regard to who holds the puck, so nothing here
                ' stops passreceiver from equalling puckcarrier.
                passreceiver = visitordefense(0, whitedice).Value

                ' Each name must be at least one character long, because Substring(0, 1) is taken
                ' from it before the status is even considered.
                If hostatus(yellowdice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                    ' The search walks forward from the rolled slot and wraps from 9 back to 0. It
                    ' stops at the first slot whose status is not "OUT" and whose name does not
                    ' begin with a space. For example, if yellowdice is 8, slot 8 is "OUT" and the
                    ' name in slot 9 starts with a space, the loop ends on slot 0 if slot 0 is
                    ' playable. The adjusted value stays in yellowdice for the rest of the
                    ' routine. The loop has no other exit, so at least one of the ten slots must
                    ' be playable.
                    While hostatus(yellowdice) = "OUT" Or passdefender.Substring(0, 1) = " "
                        yellowdice += 1
                        ' The wrap only happens at exactly 10, so each list has ten slots (0 to 9)
                        ' and the dice must start inside that range.
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        ' The name is read again after every step, so the While test always checks
                        ' the status and the name of the same slot rather than a stale name left
                        ' from the rolled slot.
                        passdefender = Homeoffense(0, yellowdice).Value
                    End While
                End If
                ' This search is separate from the defender search: it advances whitedice and
                ' tests vdstatus, the status list that lines up with visitordefense, and leaves
                ' yellowdice alone.
                If vdstatus(whitedice) = "OUT" Or passreceiver.Substring(0, 1) = " " Then
                    While vdstatus(whitedice) = "OUT" Or passreceiver.Substring(0, 1) = " "
                        whitedice += 1
                        If whitedice = 10 Then
                            whitedice = 0
                        End If
                        ' Worked case: whitedice 4 with vdstatus(4) playable but a name starting
                        ' with a space moves to slot 5, reads visitordefense(0, 5), and stops
                        ' there when slot 5 is neither "OUT" nor led by a space.
                        passreceiver = visitordefense(0, whitedice).Value
                    End While
                End If
            Else
                ' This pairing covers zones 2 to 4 and the zone-1 long pass, so the defender here
                ' always comes from Homedefense.
                passdefender = Homedefense(0, yellowdice).Value
                ' Here the receiver is a visitor forward and the defender a home defenseman, so
                ' the status lists checked below switch to hdstatus and vostatus.
                passreceiver = visitoroffense(0, whitedice).Value
                ' hdstatus is the status list paired with Homedefense, the list this defender was
                ' drawn from; testing hostatus here would judge the defender by a different
                ' player's status.
                If hdstatus(yellowdice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                    While hdstatus(yellowdice) = "OUT" Or passdefender.Substring(0, 1) = " "
                        yellowdice += 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        passdefender = Homedefense(0, yellowdice).Value
                    End While
                End If
                ' The receiver search mirrors the one above on whitedice, using vostatus to match
                ' visitoroffense.
                If vostatus(whitedice) = "OUT" Or passreceiver.Substring(0, 1) = " " Then
                    While vostatus(whitedice) = "OUT" Or passreceiver.Substring(0, 1) = " "
                        whitedice += 1
                        If whitedice = 10 Then
                            whitedice = 0
                        End If
                        ' Rereading visitoroffense after each step keeps the name and vostatus on
                        ' the same slot for the next While test.
                        passreceiver = visitoroffense(0, whitedice).Value
                    End While
                End If
            End If

            'first set both player ratings to zero then assign the appropriate values
            vpasserrating = 0
            ' After a visitor pass, hpasserrating and vdefendrating stay at 0, because only the
            ' passing side's passer and the other side's defender are looked up.
            hpasserrating = 0
            vdefendrating = 0
            ' Each rating lookup below ends in an Else, so vpasserrating and hdefendrating are
            ' assigned on every visitor pass whatever the names are.
            hdefendrating = 0

            ' The passer's rating comes from row 3 of the first slot whose row-0 name equals
            ' puckcarrier. Defense slots are checked before offense slots, so a name present in
            ' both lists gets the defense rating. A carrier matching none of the first nineteen
            ' slots falls through to visitoroffense(3, 9). This lookup must stay ahead of the
            ' branches below, because they replace puckcarrier with the receiver or the defender.
            If puckcarrier = visitordefense(0, 0).Value Then
                ' Names are compared one slot at a time and the chain stops at the first equal
                ' row-0 entry, so the order of these tests decides which slot's rating is used.
                vpasserrating = visitordefense(3, 0).Value
            ElseIf puckcarrier = visitordefense(0, 1).Value Then
                vpasserrating = visitordefense(3, 1).Value
            ElseIf puckcarrier = visitordefense(0, 2).Value Then
                vpasserrating = visitordefense(3, 2).Value
            ElseIf puckcarrier = visitordefense(0, 3).Value Then
                ' Worked case: with puckcarrier equal to visitordefense(0, 3), the first three
                ' tests fail, this one succeeds, and vpasserrating takes visitordefense(3, 3); no
                ' offense slot is examined.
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
                ' The offense slots are reached only after all ten defense names have failed to
                ' match.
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
                ' visitoroffense(0, 9) is never compared, so slot 9 serves both a carrier who
                ' really sits there and any carrier, empty string included, that matched nothing
                ' above.
                vpasserrating = visitoroffense(3, 9).Value
            End If

            ' Only Homedefense is searched here. Any passdefender not equal to slots 0 to 8 gets
            ' the rating in slot 9, whichever list the name was drawn from.
            If passdefender = Homedefense(0, 0).Value Then
                ' passdefender is already final here, because the status search above has moved
                ' yellowdice past any "OUT" slot or name led by a space.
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
                ' Worked case: in the zone-1 pairing passdefender comes from Homeoffense; unless
                ' that exact name also sits in Homedefense slots 0 to 8, all nine tests fail and
                ' hdefendrating becomes Homedefense(3, 9).
                hdefendrating = Homedefense(3, 9).Value
            End If

            'NOW DOES SOMEONE GET PENALIZED???? STARTING IN DEFENSE FIRST
            'first line drop the puck due to penalty
            If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                ' When both the defender and the receiver match the listed names, the play goes to
                ' DumpthePuck. No zone, possession, carrier or assist change is made here, and the
                ' closing checks at the end of the routine still run.
                DumpthePuck()

            ElseIf zone = 1 And VPOWERPLAY = False And VPOWERPLAY2 = False And overtime4 = False Then
                ' An interception happens only when the defender is absent from hpen1check to
                ' hpen4check and the receiver appears in vpen1check to vpen4check. When both are
                ' listed, the case was sent to DumpthePuck above. Every other combination,
                ' including a listed defender against an unlisted receiver, completes the pass.
                If passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    ' delpengo records that possession just changed by interception. The checks
                    ' after END PASS ONE read it to decide between a clear, a whistle or the
                    ' normal clock check. It is set on every interception path in this routine and
                    ' never on a completed pass.
                    delpengo = True
                    ' passsound plays on the steal as well, because the puck still travels before
                    ' it is taken.
                    passsound()

                    ' All eight zone-1 markers are hidden on both outcomes, so none is left behind
                    ' once the puck leaves zone 1.
                    aftershot = False
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    ' The text names puckcarrier as the passer, so it must be built before
                    ' puckcarrier is replaced below.
                    pxp.Text = puckcarrier + " whips it out of his zone, where it's intercepted by " + passdefender + "..."
                    ' Text and both colours are set before Visible, so v2cwinhi appears already
                    ' showing the home holder instead of whatever it showed last.
                    v2cwinhi.Text = hraw(1)
                    v2cwinhi.BackColor = homename.BackColor
                    v2cwinhi.ForeColor = homename.ForeColor
                    ' v2cwinhi is hidden again by the zone-2 branches of either half, so the next
                    ' pass out of zone 2 clears it.
                    v2cwinhi.Visible = True
                    ' The steal happens in zone 2, so the home side now holds the puck in zone 2,
                    ' and its next pass moves it back toward zone 1.
                    zone = 2
                    ' Possession flips here and zone is 2, so at the closing checks neither
                    ' power-play case matches (one needs vpossession True, the other zone above
                    ' 2); this steal ends with the whistle under DELAYEDPENALTY or with
                    ' checkclock.
                    vpossession = False
                    ' SwitchTab2 always goes with home possession and SwitchTab1 with visitor
                    ' possession. An interception by the home side therefore switches tabs here
                    ' even though the visitor made the pass.
                    SwitchTab2()
                    ' actiondice, not shotchance, is raised, since zone 2 is not the home side's
                    ' attacking end.
                    actiondice = True
                    ' A turnover clears both assists, and the stealing defender starts a new chain
                    ' as the carrier.
                    assist1 = ""
                    assist2 = ""
                    ' From now on the home defender is the carrier, so the next call looks up his
                    ' rating in the home lists and names him as the passer.
                    puckcarrier = passdefender
                Else

                    ' Setting aftershot False on this completion lets the closing checks after the
                    ' pass run instead of jumping straight to skippass.
                    aftershot = False

                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False

                    ' The marker label takes vraw(1) with the visitor colours when the visitor
                    ' keeps the puck, and hraw(1) with the home colours when the home side gets
                    ' it. Every marker in this routine follows that pairing, so the marker's
                    ' colour shows who holds the puck.
                    v2cwinhi.Text = vraw(1)
                    v2cwinhi.BackColor = visitorname.BackColor
                    v2cwinhi.ForeColor = visitorname.ForeColor
                    ' v2cwinhi is the same label the steal path uses, so both outcomes of a zone-1
                    ' pass end on one spot in zone 2 and differ only in text and colour.
                    v2cwinhi.Visible = True
                    ' Receiver equal to carrier means the receiver roll landed on the passer
                    ' himself. This is told as a skate with the skate sound and earns no assist.
                    If puckcarrier <> passreceiver Then
                        ' pxp is overwritten, not appended, so only this play's sentence is on
                        ' screen until the closing checks possibly add the whistle line.
                        pxp.Text = puckcarrier + " passes cleanly up to " + passreceiver + "..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier + " has space and skates out of his own end..."
                        ' The self-pass case swaps passsound for skatesound, so the sound matches
                        ' the sentence written.
                        skatesound()
                    End If
                    ' zone changes from 1 to 2 with vpossession unchanged, so the next visitor
                    ' call takes the zone-2 branch unless a power play or overtime4 sends it long.
                    zone = 2

                    ' SwitchTab1 is called on every visitor completion even though possession has
                    ' not changed, so the visitor tab stays selected for the new carrier.
                    SwitchTab1()
                    actiondice = True

                    ' Assists shift only on a real pass (receiver differs from carrier); a skate
                    ' leaves them alone. For example, A passes to B with assist1 empty, giving
                    ' assist1 = A. B passes to C, giving assist2 = A and assist1 = B. C skates on
                    ' and nothing changes. C passes to D, giving assist2 = B and assist1 = C.
                    ' assist2 is only overwritten while assist1 holds a name.
                    If puckcarrier <> passreceiver Then
                        ' assist2 takes the old assist1 only when assist1 held a name, so after
                        ' the first pass of a chain assist2 stays empty.
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If


                    ' The carrier must change last. The play-by-play text and the assist update
                    ' above both read the old puckcarrier as the passer.
                    puckcarrier = passreceiver

                End If


            ElseIf zone = 2 And VPOWERPLAY = False And VPOWERPLAY2 = False And overtime4 = False Then
                ' All zone-2 markers, including center, are hidden before either outcome is drawn.
                aftershot = False
                ' Hiding all zone-2 labels once before the test means neither outcome needs its
                ' own hide list.
                v2hibb.Visible = False
                v2lobb.Visible = False
                v2circlehi.Visible = False
                v2circlelo.Visible = False
                v2cwinhi.Visible = False
                v2cwinlo.Visible = False
                ' center is treated as part of zone 2 here, so a puck shown at center ice is
                ' cleared along with the zone-2 labels.
                center.Visible = False

                ' The same four check names on each side decide the outcome as in zone 1; only the
                ' marker, the text and the new zone differ.
                If passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    delpengo = True
                    passsound()
                    ' The steal text is built while puckcarrier still holds the visitor passer,
                    ' before the carrier is switched to the home defender.
                    pxp.Text = puckcarrier + " chips the puck over center ice, taken away by " + passdefender + "..."
                    ' h3cwinhi is a zone-3 label, so the stolen puck is shown on the far side of
                    ' center ice in home colours.
                    h3cwinhi.Text = hraw(1)
                    h3cwinhi.BackColor = homename.BackColor
                    h3cwinhi.ForeColor = homename.ForeColor
                    h3cwinhi.Visible = True
                    ' The home side takes the puck in zone 3, with the marker at h3cwinhi in home
                    ' colours.
                    zone = 3
                    ' With vpossession False and zone 3 at the closing checks, the visitor
                    ' power-play case cannot match here, because this branch is only entered when
                    ' VPOWERPLAY and VPOWERPLAY2 are both False.
                    vpossession = False
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The carrier switch comes last, after both assists are cleared, so the new
                    ' chain starts with the defender and no assists.
                    puckcarrier = passdefender
                Else
                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier + " chips the puck over center ice to " + passreceiver + "..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier + " skates freely across center ice..."
                        skatesound()
                    End If

                    ' The completion lights the same h3cwinhi label as the steal, in visitor
                    ' colours, so either way the marker sits at one spot in zone 3.
                    h3cwinhi.Text = vraw(1)
                    h3cwinhi.BackColor = visitorname.BackColor
                    h3cwinhi.ForeColor = visitorname.ForeColor
                    h3cwinhi.Visible = True
                    zone = 3
                    ' SwitchTab1 keeps the visitor tab selected for the receiver.
                    SwitchTab1()
                    ' Zone 3 is only the visitor's way into zone 4, so this move raises actiondice
                    ' rather than shotchance.
                    actiondice = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If


                    ' The receiver becomes the carrier after the assist shift, so the next call
                    ' looks him up as the passer.
                    puckcarrier = passreceiver

                End If

            ElseIf zone = 3 Then
                ' Unlike zones 1 and 2, zone 3 is not gated by power play or overtime4. Every
                ' visitor pass from zone 3 ends in zone 4 whether it is completed or stolen. All
                ' seven zone-3 markers, plus center, are hidden before either outcome.
                h3hibb.Visible = False
                h3circlehi.Visible = False
                h3cwinhi.Visible = False
                h3cwinlo.Visible = False
                center.Visible = False
                h3lobb.Visible = False
                h3circlelo.Visible = False

                ' The zone-3 branch also runs during a visitor power play or overtime4, so this
                ' test decides zone-3 passes that would otherwise have gone long from zones 1 and
                ' 2.
                If passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    passsound()
                    delpengo = True
                    aftershot = False
                    ' As in the other steals, the text names the old carrier as passer and the
                    ' home defender as the one who takes it.
                    pxp.Text = puckcarrier + " sends it into the attacking end, where it's stolen by " + passdefender + "..."
                    ' hmid sits in the middle of zone 4, so a steal here starts the home side from
                    ' its middle label, and the home zone-4 pass that follows hides it with the
                    ' other zone-4 labels.
                    hmid.Text = hraw(1)
                    hmid.BackColor = homename.BackColor
                    hmid.ForeColor = homename.ForeColor
                    hmid.Visible = True
                    ' The home side recovers in zone 4, its own end, with the marker at hmid in
                    ' home colours.
                    zone = 4
                    ' actiondice is assigned on both sides of SwitchTab2, so it holds True after
                    ' that call whatever the call does with it.
                    actiondice = True
                    ' vpossession False with zone 4 after a steal during VPOWERPLAY or VPOWERPLAY2
                    ' is what the second closing case looks for, so with DELAYEDPENALTY False and
                    ' the clock not reading "00:00" play is cleared there.
                    vpossession = False
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    puckcarrier = passdefender
                Else
                    ' Clearing aftershot lets the completed zone-3 entry reach the closing checks.
                    aftershot = False
                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier + " passes cleanly to " + passreceiver + " in the attacking end..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier + " races in on the attack..."
                        skatesound()
                    End If


                    ' The completed entry also lands at hmid, so the zone-4 chains below start
                    ' from hmid after a pass out of zone 3.
                    hmid.Text = vraw(1)
                    hmid.BackColor = visitorname.BackColor
                    hmid.ForeColor = visitorname.ForeColor
                    hmid.Visible = True
                    ' zone 4 is the visitor's attacking end, so the next visitor call runs the
                    ' zone-4 chains below whatever the power-play flags say.
                    zone = 4

                    SwitchTab1()
                    ' Arriving in zone 4 with the puck sets shotchance rather than actiondice.
                    ' Moves between other zones set actiondice.
                    shotchance = True

                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If


                    ' The receiver becomes the carrier after the assists have read the old carrier
                    ' as passer.
                    puckcarrier = passreceiver
                End If
            ElseIf zone = 4 Then
                ' Dice.Next(1, 7) excludes its upper bound, so openingdice is 1 to 6. It is rolled
                ' once before the outcome test, so the steal and the completed pass read the same
                ' roll.
                Dim openingdice As Integer = Dice.Next(1, 7)


                ' Zone 4 is tested without the power-play flags, so once the visitor is in its
                ' attacking end every pass stays in zone 4 whether or not VPOWERPLAY, VPOWERPLAY2
                ' or overtime4 holds.
                If passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    passsound()
                    delpengo = True
                    ' aftershot is cleared for every steal in zone 4, so the closing checks run
                    ' after a turnover here.
                    aftershot = False
                    ' The first visible marker in this order decides where the puck goes next, and
                    ' only that marker is hidden. This assumes just one zone-4 marker is visible.
                    ' If none is, no new marker appears, but possession, zone and carrier still
                    ' change below.
                    If hhibb.Visible = True Then
                        ' This routine hides hhibb but never shows it, so this arm runs only when
                        ' hhibb was already visible on entry.
                        hhibb.Visible = False
                        ' From hhibb each face sends the puck to its own spot. Face 1 goes to the
                        ' near point hhiwin, 2 to hhicircle, 3 to hmid and 4 to hcrease. Faces 5
                        ' and 6 cross to the low side at hlowin and hlocircle, each with one
                        ' chance in six.
                        If openingdice = 1 Then
                            ' Each face writes pxp and then shows one target label, so the text
                            ' and the marker always describe the same spot.
                            pxp.Text = puckcarrier + " feeds the puck back to the near point, stolen by " + passdefender + "..."
                            hhiwin.Text = hraw(1)
                            hhiwin.BackColor = homename.BackColor
                            hhiwin.ForeColor = homename.ForeColor
                            hhiwin.Visible = True
                        ElseIf openingdice = 2 Then
                            pxp.Text = puckcarrier + " chips the puck over to the near circle, taken away by " + passdefender + "..."
                            hhicircle.Text = hraw(1)
                            hhicircle.BackColor = homename.BackColor
                            hhicircle.ForeColor = homename.ForeColor
                            hhicircle.Visible = True
                        ElseIf openingdice = 3 Then
                            pxp.Text = puckcarrier + " passes into the high slot, but it's taken away by " + passdefender + "..."
                            hmid.Text = hraw(1)
                            hmid.BackColor = homename.BackColor
                            hmid.ForeColor = homename.ForeColor
                            hmid.Visible = True
                        ElseIf openingdice = 4 Then
                            pxp.Text = puckcarrier + " passes into the slot, but it's stolen by " + passdefender + "..."
                            hcrease.Text = hraw(1)
                            hcrease.BackColor = homename.BackColor
                            hcrease.ForeColor = homename.ForeColor
                            hcrease.Visible = True
                        ElseIf openingdice = 5 Then
                            ' Faces 5 and 6 print the same sentence; only the label that lights up
                            ' tells them apart.
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                            hlowin.Text = hraw(1)
                            hlowin.BackColor = homename.BackColor
                            hlowin.ForeColor = homename.ForeColor
                            hlowin.Visible = True
                        ElseIf openingdice = 6 Then
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                            hlocircle.Text = hraw(1)
                            hlocircle.BackColor = homename.BackColor
                            hlocircle.ForeColor = homename.ForeColor
                            hlocircle.Visible = True
                        End If
                    ElseIf hlobb.Visible = True Then
                        ' hlobb mirrors hhibb. Faces 1 and 2 stay on the low side (hlowin,
                        ' hlocircle), while faces 5 and 6 cross to hhiwin and hhicircle.
                        hlobb.Visible = False
                        ' Worked case: with hlobb visible and openingdice 1 the stolen puck goes
                        ' to hlowin in home colours, where the same face from hhibb would give
                        ' hhiwin.
                        If openingdice = 1 Then
                            pxp.Text = puckcarrier + " feeds the puck back to the near point, but it's taken by " + passdefender + "..."
                            hlowin.Text = hraw(1)
                            hlowin.BackColor = homename.BackColor
                            hlowin.ForeColor = homename.ForeColor
                            hlowin.Visible = True
                        ElseIf openingdice = 2 Then
                            pxp.Text = puckcarrier + " chips the puck over to the near circle, intercepted by " + passdefender + "..."
                            hlocircle.Text = hraw(1)
                            hlocircle.BackColor = homename.BackColor
                            hlocircle.ForeColor = homename.ForeColor
                            hlocircle.Visible = True
                        ElseIf openingdice = 3 Then
                            ' Face 3 goes to hmid from either bottom label, so the high slot is
                            ' reached on the same face from both sides.
                            pxp.Text = puckcarrier + " fires to the high slot, but it's well defended by " + passdefender + " who controls..."
                            hmid.Text = hraw(1)
                            hmid.BackColor = homename.BackColor
                            hmid.ForeColor = homename.ForeColor
                            hmid.Visible = True
                        ElseIf openingdice = 4 Then
                            pxp.Text = puckcarrier + " passes into the slot, but " + passdefender + " is there with the intercept!..."
                            hcrease.Text = hraw(1)
                            hcrease.BackColor = homename.BackColor
                            hcrease.ForeColor = homename.ForeColor
                            hcrease.Visible = True
                        ElseIf openingdice = 5 Then
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " is there with the intercept..."
                            hhiwin.Text = hraw(1)
                            hhiwin.BackColor = homename.BackColor
                            hhiwin.ForeColor = homename.ForeColor
                            hhiwin.Visible = True
                        ElseIf openingdice = 6 Then
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " takes it away..."
                            hhicircle.Text = hraw(1)
                            hhicircle.BackColor = homename.BackColor
                            hhicircle.ForeColor = homename.ForeColor
                            hhicircle.Visible = True
                        End If
                    ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                        ' From either circle, faces 1 to 3 go to hmid and faces 4 to 6 go to
                        ' hcrease, an even split of three faces in six each.
                        hhicircle.Visible = False
                        ' Both circle labels are hidden because the test above accepts either one;
                        ' only the one that was showing actually changes.
                        hlocircle.Visible = False
                        ' Case 1 To 3 is inclusive at both ends, so faces 1, 2 and 3 take the
                        ' first arm and faces 4, 5 and 6 the second.
                        Select Case openingdice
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
                        ' From hcrease, each of the three targets gets two faces, so each comes up
                        ' one time in three.
                        hcrease.Visible = False
                        ' No face from hcrease leaves the puck at hcrease; every roll moves it to
                        ' a circle or to hmid.
                        Select Case openingdice
                            Case 1 To 2
                                ' The three arms share this sentence, so only the marker shows
                                ' where the steal ended.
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
                        ' From hhiwin, faces 1 and 2 go to hhicircle, 3 and 4 to hcrease, and 5
                        ' and 6 to hmid.
                        hhiwin.Visible = False
                        ' No hhiwin face leads to a point or bottom label, so a steal from the
                        ' point always moves the puck inward to a circle, the slot or the high
                        ' slot.
                        Select Case openingdice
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
                        ' From hlowin, faces 1 and 2 go to hlocircle, 3 and 4 to hcrease, and 5
                        ' and 6 to hmid. This is the low-side copy of hhiwin.
                        hlowin.Visible = False
                        ' The low-side copy uses hlocircle where hhiwin used hhicircle; the slot
                        ' and high-slot targets are shared.
                        Select Case openingdice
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
                        ' From hmid, faces 1 and 2 go to hhicircle and are told as "left side",
                        ' and faces 5 and 6 go to hlocircle as "right side". The zone-1 chain uses
                        ' the opposite words for the same positions.
                        hmid.Visible = False
                        ' hmid is the last label tested, so it decides the move only when none of
                        ' the labels above is visible.
                        Select Case openingdice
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

                    ' A steal here leaves the puck in zone 4 with the home side. zone is set again
                    ' only so every interception path ends with the same zone, possession, tab,
                    ' assist and carrier steps.
                    zone = 4
                    ' actiondice is set here on the steal; a completion in zone 4 sets shotchance
                    ' instead.
                    actiondice = True
                    vpossession = False
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The next call runs the home half with zone 4; unless a home power play or
                    ' overtime4 applies, that is the clearing pairing of a visitor forward against
                    ' a home defenseman.
                    puckcarrier = passdefender
                Else
                    ' The completed-pass chain uses the same marker and face mapping as the steal
                    ' chain above, only in visitor colours with the receiver named. An edit to one
                    ' chain needs the same edit in the other, or a steal and a completion from the
                    ' same spot will send the puck to different places.
                    If hhibb.Visible = True Then
                        hhibb.Visible = False
                        If openingdice = 1 Then
                            ' Each face tests for a self-pass on its own, so one roll can give
                            ' either a pass or a skate sentence while the target label stays the
                            ' same.
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " feeds the puck back to " + passreceiver + " at the near point..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free to the near point..."
                                skatesound()
                            End If
                            ' vraw(1) and visitor colours are used because the visitor keeps the
                            ' puck after a completed pass.
                            hhiwin.Text = vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                        ElseIf openingdice = 2 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " chips the puck over to " + passreceiver + " in the near circle..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free to the near circle..."
                                skatesound()
                            End If
                            ' Face 2 lands at hhicircle, the same label as the steal chain's face
                            ' 2 from hhibb.
                            hhicircle.Text = vraw(1)
                            hhicircle.BackColor = visitorname.BackColor
                            hhicircle.ForeColor = visitorname.ForeColor
                            hhicircle.Visible = True
                        ElseIf openingdice = 3 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires to " + passreceiver + " in the high slot..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free to the high slot..."
                                skatesound()
                            End If

                            hmid.Text = vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True
                        ElseIf openingdice = 4 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " passes into the slot for " + passreceiver + "!..."
                                passsound()
                            Else

                                pxp.Text = puckcarrier + " skates free into the slot..."
                                skatesound()

                            End If
                            ' Face 4 puts the receiver at hcrease, the spot in front of the net in
                            ' zone 4.
                            hcrease.Text = vraw(1)
                            hcrease.BackColor = visitorname.BackColor
                            hcrease.ForeColor = visitorname.ForeColor
                            hcrease.Visible = True
                        ElseIf openingdice = 5 Then
                            If puckcarrier <> passreceiver Then
                                ' Face 5 speaks of the far point and lands at hlowin, the low-side
                                ' point; face 6 lands at hlocircle.
                                pxp.Text = puckcarrier + " sends a cross-ice pass for " + passreceiver + " at the far point..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " dangles nicely across the zone towards the far point..."
                                skatesound()
                            End If
                            hlowin.Text = vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                        ElseIf openingdice = 6 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " sends a cross-ice pass for " + passreceiver + "..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " dangles around several players..."
                                skatesound()
                            End If
                            hlocircle.Text = vraw(1)
                            hlocircle.BackColor = visitorname.BackColor
                            hlocircle.ForeColor = visitorname.ForeColor
                            hlocircle.Visible = True
                        End If
                    ElseIf hlobb.Visible = True Then
                        ' hlobb faces keep the hhibb order with the sides swapped: faces 1 and 2
                        ' stay low, while 5 and 6 cross to hhiwin and hhicircle.
                        hlobb.Visible = False
                        If openingdice = 1 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " feeds the puck back to " + passreceiver + " at the near point..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates it back to the near point..."
                                skatesound()
                            End If
                            hlowin.Text = vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                        ElseIf openingdice = 2 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " chips the puck over to " + passreceiver + " in the near circle..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " dekes his way to the near circle..."
                                skatesound()
                            End If
                            ' Face 2 from the low side stays low at hlocircle, matching the steal
                            ' chain's face 2 from hlobb.
                            hlocircle.Text = vraw(1)
                            hlocircle.BackColor = visitorname.BackColor
                            hlocircle.ForeColor = visitorname.ForeColor
                            hlocircle.Visible = True
                        ElseIf openingdice = 3 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires to " + passreceiver + " in the high slot..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " turns and races to the high slot..."
                                skatesound()
                            End If
                            hmid.Text = vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True
                        ElseIf openingdice = 4 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " passes into the slot for " + passreceiver + "!..."
                                passsound()
                            Else

                                pxp.Text = puckcarrier + " skates into the slot!..."
                                skatesound()

                            End If
                            hcrease.Text = vraw(1)
                            hcrease.BackColor = visitorname.BackColor
                            hcrease.ForeColor = visitorname.ForeColor
                            hcrease.Visible = True
                        ElseIf openingdice = 5 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " sends a cross-ice pass for " + passreceiver + " at the far point..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates through traffic to the far side..."
                                skatesound()
                            End If
                            ' Face 5 from the low side crosses to hhiwin, matching the steal
                            ' chain's face 5 from hlobb.
                            hhiwin.Text = vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                        ElseIf openingdice = 6 Then
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " sends a cross-ice pass for " + passreceiver + "..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates towards daylight in the far circle..."
                                skatesound()
                            End If
                            hhicircle.Text = vraw(1)
                            hhicircle.BackColor = visitorname.BackColor
                            hhicircle.ForeColor = visitorname.ForeColor
                            hhicircle.Visible = True
                        End If
                    ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                        ' Both circles are hidden before the roll is read, as in the steal chain,
                        ' since either one selects this arm.
                        hhicircle.Visible = False
                        hlocircle.Visible = False
                        Select Case openingdice
                            Case 1 To 3
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes to " + passreceiver + " in the high slot..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " chips a pass into the slot for " + passreceiver + "!..."
                                    passsound()
                                Else

                                    pxp.Text = puckcarrier + " skates free into the slot!..."
                                    skatesound()
                                End If
                                ' Faces 4 to 6 from a circle put the receiver at hcrease, so a
                                ' pass from a circle reaches the slot half the time.
                                hcrease.Text = vraw(1)
                                hcrease.BackColor = visitorname.BackColor
                                hcrease.ForeColor = visitorname.ForeColor
                                hcrease.Visible = True
                        End Select
                    ElseIf hcrease.Visible = True Then
                        ' From hcrease the completed pass goes to hhicircle on 1 or 2, hlocircle
                        ' on 3 or 4, and hmid on 5 or 6, the same split as the steal chain.
                        hcrease.Visible = False
                        Select Case openingdice
                            Case 1 To 2
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes out to " + passreceiver + "..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes out to " + passreceiver + "..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes out to " + passreceiver + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck..."
                                    skatesound()
                                End If
                                ' Faces 5 and 6 from hcrease move the puck back out to hmid.
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hhiwin.Visible = True Then
                        ' Worked case: with hhiwin visible and openingdice 4, Case 3 To 4 matches,
                        ' so the receiver is placed at hcrease and the text says the puck went
                        ' into the slot.
                        hhiwin.Visible = False
                        Select Case openingdice
                            Case 1 To 2
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " chips a pass to " + passreceiver + "..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " sends it in to " + passreceiver + " in the slot..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes to " + passreceiver + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free to the high slot..."
                                    skatesound()
                                End If
                                ' Faces 5 and 6 from the point go to hmid, as in the steal chain.
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hlowin.Visible = True Then
                        ' The low point sends faces 1 and 2 to hlocircle rather than hhicircle;
                        ' faces 3 to 6 use the same targets as hhiwin.
                        hlowin.Visible = False
                        Select Case openingdice
                            Case 1 To 2
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " chips a pass to " + passreceiver + "..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " sends it in to " + passreceiver + " in the slot..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes to " + passreceiver + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " gets loose to the high slot..."
                                    skatesound()
                                End If
                                ' Faces 5 and 6 from hlowin reach hmid, the same high-slot label
                                ' as from hhiwin.
                                hmid.Text = vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                        End Select
                    ElseIf hmid.Visible = True Then
                        ' hmid is the last label tested here too; the left-side pass goes to
                        ' hhicircle and the right-side pass to hlocircle.
                        hmid.Visible = False
                        Select Case openingdice
                            Case 1 To 2
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes left side to " + passreceiver + "..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " sends it in to " + passreceiver + " in the slot..."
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
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes right side to " + passreceiver + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates right side with the puck..."
                                    skatesound()
                                End If
                                ' Faces 5 and 6 from hmid put the receiver at hlocircle in visitor
                                ' colours.
                                hlocircle.Text = vraw(1)
                                hlocircle.BackColor = visitorname.BackColor
                                hlocircle.ForeColor = visitorname.ForeColor
                                hlocircle.Visible = True
                        End Select
                    End If

                    ' A pass inside zone 4 keeps the puck in zone 4 and sets shotchance again for
                    ' the new carrier.
                    zone = 4
                    ' SwitchTab1 keeps the visitor tab for the receiver, who is now in the
                    ' attacking end.
                    SwitchTab1()
                    shotchance = True
                    ' A pass inside the attacking end still shifts the assists, so a chain of
                    ' passes in zone 4 keeps the two most recent passers in assist1 and assist2.
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    ' The receiver becomes the carrier only after the assist shift has read the
                    ' passer.
                    puckcarrier = passreceiver
                End If
            Else
                ' This is the long pass. It is reached from zone 1 or 2 while VPOWERPLAY,
                ' VPOWERPLAY2 or overtime4 holds, and it sends the puck straight to zone 4 without
                ' passing through zone 3. A listed defender against an unlisted receiver completes
                ' the pass, and the reverse is an interception. Neither listed falls to the last
                ' Else, which also completes it, since both listed went to DumpthePuck.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (passreceiver <> vpen1check And passreceiver <> vpen2check And passreceiver <> vpen3check And passreceiver <> vpen4check) Then
                    ' The marker keeps its side of the rink. Any high-side marker in zones 1 and 2
                    ' lands at hhiwin, any middle marker at hmid, and everything else at hlowin.
                    ' The Else hides the whole low-side group without checking which one was
                    ' visible.
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                        ' Besides zones 1 and 2 under a power play or overtime4, any zone value
                        ' other than 1 to 4 also falls into this long-pass branch. The five
                        ' high-side labels of zones 1 and 2 are hidden together, so the one that
                        ' was showing is cleared whichever it was.
                        v2hibb.Visible = False
                        v2circlehi.Visible = False
                        vhibb.Visible = False
                        vhicircle.Visible = False
                        vhiwin.Visible = False

                        ' hhiwin is the high-side point of zone 4, so the puck keeps its side of
                        ' the rink while skipping zone 3.
                        hhiwin.Text = vraw(1)
                        hhiwin.BackColor = visitorname.BackColor
                        hhiwin.ForeColor = visitorname.ForeColor
                        hhiwin.Visible = True
                        If puckcarrier <> passreceiver Then
                            ' The high side is told as the left wing for the visitor; the home
                            ' long pass calls its high-side target the right wing.
                            pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who attacks down the left wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " find an opening and skates free up the left wing, into the attacking end..."
                            skatesound()
                        End If
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                        ' center counts as a middle label here, as do vcrease and vmid, so a puck
                        ' at center ice or in front of the visitor net lands at hmid.
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        center.Visible = False
                        vcrease.Visible = False
                        vmid.Visible = False

                        ' hmid in visitor colours marks a completed long pass down the middle.
                        hmid.Text = vraw(1)
                        hmid.BackColor = visitorname.BackColor
                        hmid.ForeColor = visitorname.ForeColor
                        hmid.Visible = True
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who cuts across the blue line on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " finds a nice hole and races up the ice, all the way in!..."
                            skatesound()
                        End If
                    Else
                        ' This Else also runs when no label in zones 1 and 2 is visible, and the
                        ' puck then appears at hlowin.
                        v2lobb.Visible = False
                        v2circlelo.Visible = False
                        vlocircle.Visible = False
                        vlobb.Visible = False
                        vlowin.Visible = False

                        ' hlowin is the low-side point of zone 4, the mirror of hhiwin above.
                        hlowin.Text = vraw(1)
                        hlowin.BackColor = visitorname.BackColor
                        hlowin.ForeColor = visitorname.ForeColor
                        hlowin.Visible = True
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who attacks down the right wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates around the defender right side and races up ice, all the way in!..."
                            skatesound()
                        End If
                    End If
                    ' The long pass ends in zone 4 with shotchance set, as every visitor arrival
                    ' in the attacking end does.
                    zone = 4
                    ' SwitchTab1 follows because the visitor keeps the puck.
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If

                    ' The receiver takes the puck in zone 4 after the assists have recorded the
                    ' passer.
                    puckcarrier = passreceiver
                ElseIf passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    ' This arm is the long pass's interception: an unlisted home defender against
                    ' a listed visitor receiver.
                    passsound()
                    aftershot = False
                    delpengo = True
                    ' The side test is the same as in the completed arm, so a stolen long pass
                    ' ends on the same zone-4 label, only in home colours.
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                        v2hibb.Visible = False
                        v2circlehi.Visible = False
                        vhibb.Visible = False
                        vhicircle.Visible = False
                        vhiwin.Visible = False

                        ' The home side takes the puck at hhiwin in hraw(1) and home colours.
                        hhiwin.Text = hraw(1)
                        hhiwin.BackColor = homename.BackColor
                        hhiwin.ForeColor = homename.ForeColor
                        hhiwin.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " comes away with it in his own end..."
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        center.Visible = False
                        vcrease.Visible = False
                        vmid.Visible = False

                        ' A stolen pass down the middle leaves the home side at hmid, where its
                        ' zone-4 pass can start from on the next call.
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

                        ' Whatever low-side or unmatched label was showing, the stolen pass ends
                        ' at hlowin in home colours.
                        hlowin.Text = hraw(1)
                        hlowin.BackColor = homename.BackColor
                        hlowin.ForeColor = homename.ForeColor
                        hlowin.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " steals the pass in his own end..."
                    End If
                    ' The home side takes the puck in zone 4, its own end, straight from a throw
                    ' made in the visitor's half.
                    zone = 4
                    actiondice = True
                    vpossession = False
                    SwitchTab2()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The defender starts a new chain with both assists empty.
                    puckcarrier = passdefender
                Else
                    ' Nothing on this path sets vpossession to False, so this test always holds
                    ' here.
                    If vpossession = True Then
                        ' This arm differs from the first only in its text, which names
                        ' passdefender as the player beaten; labels, zone and assists move the
                        ' same way.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhibb.Visible = False
                            vhicircle.Visible = False
                            vhiwin.Visible = False

                            ' hhiwin in visitor colours again marks the high-side landing spot.
                            hhiwin.Text = vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who races by " + passdefender + " and attacks down the left wing..."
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

                            ' The middle landing spot is hmid, as in the first arm.
                            hmid.Text = vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who gets around " + passdefender + " across the blue line on the attack..."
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

                            ' The low-side landing spot is hlowin, as in the first arm.
                            hlowin.Text = vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who gets by " + passdefender + " and attacks down the right wing..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " accelerates up the right wing, through the neutral zone and into the attacking end!..."
                                skatesound()
                            End If
                        End If
                        ' The long pass puts the visitor in zone 4 whichever side the puck
                        ' travelled on.
                        zone = 4
                        SwitchTab1()
                        ' shotchance is set but aftershot is not touched, so whether the closing
                        ' checks run depends on aftershot's value from before this call.
                        shotchance = True
                        If puckcarrier <> passreceiver Then
                            If assist1 <> "" Then
                                assist2 = assist1
                            End If
                            assist1 = puckcarrier
                        End If

                        ' The receiver becomes the carrier once the assists have read the passer.
                        puckcarrier = passreceiver
                    End If
                End If

            End If


        Else

            ' A home pass from zone 4, its own end, without HPOWERPLAY, HPOWERPLAY2 or overtime4
            ' is defended by a visitor forward and aimed at a home defenseman. Every other home
            ' pass uses visitordefense against Homeoffense. yellowdice still picks the home player
            ' and whitedice the visitor.
            If zone = 4 And HPOWERPLAY = False And HPOWERPLAY2 = False And overtime4 = False Then
                ' whitedice now picks the visitor defender and yellowdice the home receiver; each
                ' dice still indexes its own side's lists.
                passdefender = visitoroffense(0, whitedice).Value
                ' A home defenseman is the receiver of this clearing pass, mirroring the visitor
                ' zone-1 pairing.
                passreceiver = Homedefense(0, yellowdice).Value
                ' This uses the same forward search with wrap as the visitor side, with the same
                ' need for at least one playable slot in each list.
                If vostatus(whitedice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                    While vostatus(whitedice) = "OUT" Or passdefender.Substring(0, 1) = " "
                        whitedice += 1
                        ' Worked case: whitedice 9 with vostatus(9) = "OUT" becomes 10, is reset
                        ' to 0, and visitoroffense(0, 0) is read for the next test.
                        If whitedice = 10 Then
                            whitedice = 0
                        End If
                        passdefender = visitoroffense(0, whitedice).Value
                    End While
                End If
                ' The receiver search runs on yellowdice with hdstatus, the status list that pairs
                ' with Homedefense.
                If hdstatus(yellowdice) = "OUT" Or passreceiver.Substring(0, 1) = " " Then
                    While hdstatus(yellowdice) = "OUT" Or passreceiver.Substring(0, 1) = " "
                        yellowdice += 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        ' The new Homedefense name is read so the While test checks it together
                        ' with hdstatus of the same slot.
                        passreceiver = Homedefense(0, yellowdice).Value

                    End While
                End If
            Else
                ' This pairing serves zones 1 to 3 and the long pass from zone 4, so the defender
                ' always comes from visitordefense.
                passdefender = visitordefense(0, whitedice).Value
                passreceiver = Homeoffense(0, yellowdice).Value
                ' vdstatus pairs with visitordefense here; the receiver check below uses hostatus
                ' for Homeoffense.
                If vdstatus(whitedice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                    While vdstatus(whitedice) = "OUT" Or passdefender.Substring(0, 1) = " "
                        whitedice += 1
                        If whitedice = 10 Then
                            whitedice = 0
                        End If
                        passdefender = visitordefense(0, whitedice).Value

                    End While
                End If
                ' The receiver search advances yellowdice on its own and stops at the first home
                ' forward slot that is neither "OUT" nor led by a space.
                If hostatus(yellowdice) = "OUT" Or passreceiver.Substring(0, 1) = " " Then
                    While hostatus(yellowdice) = "OUT" Or passreceiver.Substring(0, 1) = " "
                        yellowdice += 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        ' The name is reread after each step, so a wrap from 9 to 0 tests
                        ' Homeoffense(0, 0) next.
                        passreceiver = Homeoffense(0, yellowdice).Value
                    End While
                End If
            End If

            'first set both player ratings to zero then assign the appropriate values
            vpasserrating = 0
            ' After a home pass, vpasserrating and hdefendrating stay at 0.
            hpasserrating = 0
            vdefendrating = 0
            ' The home passer lookup and the visitor defender lookup below each end in an Else, so
            ' both values are assigned on every home pass.
            hdefendrating = 0

            ' The home passer's rating comes from the first matching slot, Homedefense before
            ' Homeoffense. An unmatched carrier gets Homeoffense(3, 9). It must be read before
            ' puckcarrier changes below.
            If puckcarrier = Homedefense(0, 0).Value Then
                ' A carrier who is a home defenseman is matched by one of these first ten tests,
                ' before any forward slot is tried.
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
                ' Homeoffense slots are tried only after every Homedefense name has failed.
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
                ' Homeoffense(0, 9) is never compared, so slot 9 also takes any carrier matched
                ' nowhere, empty string included.
                hpasserrating = Homeoffense(3, 9).Value
            End If

            ' Only visitordefense is searched. Any passdefender not equal to slots 0 to 8 gets the
            ' rating in slot 9.
            If passdefender = visitordefense(0, 0).Value Then
                ' passdefender is compared only with visitordefense names, even in the zone-4
                ' pairing where it came from visitoroffense.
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
                ' Worked case: in the zone-4 pairing a visitor forward drawn from visitoroffense
                ' matches none of visitordefense slots 0 to 8 unless the same name is also there,
                ' so vdefendrating becomes visitordefense(3, 9).
                vdefendrating = visitordefense(3, 9).Value
            End If

            ' Both the defender and the receiver match the listed names, so DumpthePuck takes the
            ' play with no change to zone, possession or carrier here.
            If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                ' This routine sets neither aftershot nor delpengo on this path, so the closing
                ' checks see them as they stand after DumpthePuck returns.
                DumpthePuck()

            ElseIf zone = 4 And HPOWERPLAY = False And HPOWERPLAY2 = False And overtime4 = False Then
                ' All eight zone-4 markers are hidden on both outcomes before the puck leaves zone
                ' 4.
                hhibb.Visible = False
                hhiwin.Visible = False
                hhicircle.Visible = False
                hcrease.Visible = False
                hmid.Visible = False
                hlocircle.Visible = False
                hlowin.Visible = False
                hlobb.Visible = False
                ' The same rule as the visitor side, with the lists swapped. Only an unlisted
                ' visitor defender against a receiver in hpen1check to hpen4check produces a
                ' steal.
                If passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    ' passsound, aftershot and delpengo are set first, so this steal reaches the
                    ' closing checks with delpengo True.
                    passsound()
                    aftershot = False
                    delpengo = True
                    ' h3cwinhi in visitor colours marks the stolen puck just beyond the home end.
                    h3cwinhi.Text = vraw(1)
                    h3cwinhi.BackColor = visitorname.BackColor
                    h3cwinhi.ForeColor = visitorname.ForeColor
                    h3cwinhi.Visible = True
                    ' The visitor steals the clearing pass and holds the puck in zone 3, with the
                    ' marker at h3cwinhi in visitor colours.
                    pxp.Text = puckcarrier + " clears the zone, but it's taken right back by " + passdefender + "..."
                    zone = 3
                    ' vpossession True with zone 3 fails the zone < 3 test of the first closing
                    ' case, so this steal ends in the delayed-penalty whistle or in checkclock.
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The visitor defender becomes the carrier with both assists cleared.
                    puckcarrier = passdefender
                Else

                    ' The home side keeps the puck, so h3cwinhi shows hraw(1) with home colours,
                    ' the same label the steal would have used.
                    h3cwinhi.Text = hraw(1)
                    h3cwinhi.BackColor = homename.BackColor
                    h3cwinhi.ForeColor = homename.ForeColor
                    h3cwinhi.Visible = True
                    ' A receiver equal to the carrier is told as a skate out of the zone, with no
                    ' assist change.
                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier + " gets it out of the zone up to " + passreceiver + "..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier + " skates it out of the zone with room to work..."
                        skatesound()
                    End If
                    ' This completion does not clear aftershot, so when aftershot was True on
                    ' entry the closing checks are skipped.
                    zone = 3

                    ' Reaching zone 3 is not an entry into the home attacking end, so actiondice
                    ' is set rather than shotchance.
                    SwitchTab2()
                    actiondice = True

                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If


                    ' The receiver becomes the carrier once the assists have recorded the passer.
                    puckcarrier = passreceiver
                End If


            ElseIf zone = 3 And HPOWERPLAY = False And HPOWERPLAY2 = False And overtime4 = False Then
                ' Zone 3 markers and center are hidden before either outcome is drawn.
                h3hibb.Visible = False
                h3circlehi.Visible = False
                h3cwinhi.Visible = False
                center.Visible = False
                h3cwinlo.Visible = False
                h3circlelo.Visible = False
                h3lobb.Visible = False

                ' This branch requires HPOWERPLAY and HPOWERPLAY2 both False, so a steal here
                ' cannot reach the first closing case even though it leaves the visitor in zone 2.
                If passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    passsound()
                    aftershot = False
                    delpengo = True
                    ' v2cwinlo, on the visitor's side of center, marks the stolen puck in visitor
                    ' colours.
                    v2cwinlo.Text = vraw(1)
                    v2cwinlo.BackColor = visitorname.BackColor
                    v2cwinlo.ForeColor = visitorname.ForeColor
                    v2cwinlo.Visible = True
                    pxp.Text = puckcarrier + " zips it across center ice, but it's picked off by " + passdefender + "..."
                    ' The visitor recovers in zone 2 with the marker at v2cwinlo.
                    zone = 2
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The visitor defender takes over as carrier with a fresh assist chain.
                    puckcarrier = passdefender
                Else
                    ' The completed pass lands on v2cwinlo too, in home colours, so both outcomes
                    ' mark the same spot.
                    v2cwinlo.Text = hraw(1)
                    v2cwinlo.BackColor = homename.BackColor
                    v2cwinlo.ForeColor = homename.ForeColor
                    v2cwinlo.Visible = True
                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier + " zips it across center ice to a wide open " + passreceiver + "..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier + " bursts free across center ice with the puck..."
                        skatesound()
                    End If
                    ' zone 2 is not the home attacking end, so actiondice, not shotchance, is
                    ' raised below.
                    zone = 2

                    ' SwitchTab2 keeps the home tab for the receiver.
                    SwitchTab2()
                    actiondice = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If


                    ' The receiver becomes the carrier after the assist shift.
                    puckcarrier = passreceiver

                End If


            ElseIf zone = 2 Then

                ' Zone 2 is not gated by HPOWERPLAY or overtime4, so every home pass from zone 2
                ' ends in zone 1.
                If passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    ' This branch is not gated by HPOWERPLAY, so during a home power play a home
                    ' pass from zone 2 still comes here rather than going long.
                    passsound()
                    aftershot = False
                    delpengo = True
                    ' Side is kept from the zone-2 marker. v2hibb or v2circlehi leads to vhiwin,
                    ' the three middle markers lead to vmid, and anything else leads to vlowin.
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                        ' Only v2hibb and v2circlehi count as high side in zone 2; both are hidden
                        ' together.
                        v2hibb.Visible = False
                        v2circlehi.Visible = False
                        vhiwin.Text = vraw(1)
                        vhiwin.BackColor = visitorname.BackColor
                        vhiwin.ForeColor = visitorname.ForeColor
                        vhiwin.Visible = True
                        ' The stolen puck sits at vhiwin in visitor colours, the high-side point
                        ' of the visitor's own end.
                        pxp.Text = puckcarrier + " passes it up, but " + passdefender + " takes the puck away in his own end..."
                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then

                        ' center is grouped with the two zone-2 middle labels, so a puck shown at
                        ' center ice lands at vmid.
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        center.Visible = False
                        vmid.Text = vraw(1)
                        vmid.BackColor = visitorname.BackColor
                        vmid.ForeColor = visitorname.ForeColor
                        vmid.Visible = True
                        pxp.Text = puckcarrier + " sends a pass into the attacking zone, but " + passdefender + " comes away with it..."
                    Else
                        ' This Else also runs when no zone-2 label is visible, and the puck then
                        ' appears at vlowin.
                        v2lobb.Visible = False
                        v2circlelo.Visible = False
                        ' Every path in this routine that shows vlowin also hides hmid.
                        hmid.Visible = False
                        vlowin.Text = vraw(1)
                        vlowin.BackColor = visitorname.BackColor
                        vlowin.ForeColor = visitorname.ForeColor
                        vlowin.Visible = True
                        pxp.Text = puckcarrier + " passes into the attacking zone, but " + passdefender + " takes control..."
                    End If
                    ' The visitor recovers in zone 1, its own end.
                    zone = 1
                    actiondice = True
                    ' Worked case: during HPOWERPLAY with DELAYEDPENALTY False and time not
                    ' "00:00", this steal leaves vpossession True, zone 1 and delpengo True, so
                    ' the first closing case clears play.
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The visitor defender becomes the carrier with both assists cleared.
                    puckcarrier = passdefender
                Else
                    ' Nothing on the home path sets vpossession to True before this point, so the
                    ' test always holds here.
                    If vpossession = False Then
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            ' The completed pass keeps the side: v2hibb or v2circlehi leads to
                            ' vhiwin in home colours.
                            vhiwin.Text = hraw(1)
                            vhiwin.BackColor = homename.BackColor
                            vhiwin.ForeColor = homename.ForeColor
                            vhiwin.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " wings it to " + passreceiver + ", who's on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck into the attacking zone..."
                                skatesound()
                            End If
                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            ' A pass from the middle of zone 2 or from center puts the home
                            ' receiver at vmid.
                            vmid.Text = hraw(1)
                            vmid.BackColor = homename.BackColor
                            vmid.ForeColor = homename.ForeColor
                            vmid.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " chips a pass to " + passreceiver + " who's across the blue line on the attack..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free into the attacking zone..."
                                skatesound()
                            End If
                        Else
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            hmid.Visible = False
                            ' The low-side or unmatched start puts the home receiver at vlowin,
                            ' with hmid hidden first.
                            vlowin.Text = hraw(1)
                            vlowin.BackColor = homename.BackColor
                            vlowin.ForeColor = homename.ForeColor
                            vlowin.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " passes to " + passreceiver + " who's loose in the attacking zone..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck on the attack..."
                                skatesound()
                            End If
                        End If
                        ' Arriving in zone 1 with the puck gives the home side shotchance, the
                        ' mirror of the visitor reaching zone 4.
                        zone = 1

                        ' SwitchTab2 keeps the home tab; possession has not changed.
                        SwitchTab2()
                        shotchance = True

                        ' The assist shift uses the same rule as every other completion: assist2
                        ' is overwritten only while assist1 holds a name.
                        If puckcarrier <> passreceiver Then
                            If assist1 <> "" Then
                                assist2 = assist1
                            End If
                            assist1 = puckcarrier
                        End If

                        ' The receiver becomes the carrier in the home attacking end.
                        puckcarrier = passreceiver
                    End If

                End If


            ElseIf zone = 1 Then
                ' This is rolled once, 1 to 6, before the outcome test, so both the steal and the
                ' completed pass read the same value.
                Dim openingdice As Integer = Dice.Next(1, 7)
                ' Zone 1 is not gated by HPOWERPLAY or overtime4, so every home pass inside its
                ' attacking end stays in zone 1.
                If passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    passsound()
                    aftershot = False
                    delpengo = True
                    ' The zone-1 chains follow the zone-4 mapping face for face on the v markers,
                    ' with the first visible marker deciding the move. They assume a single zone-1
                    ' marker is visible.
                    If vhibb.Visible = True Then
                        ' This routine hides vhibb but never shows it, so this arm runs only when
                        ' vhibb was visible on entry.
                        vhibb.Visible = False
                        If openingdice = 1 Then
                            pxp.Text = puckcarrier + " feeds the puck back to the near point, stolen by " + passdefender + "..."
                            ' The steal chain shows vraw(1) in visitor colours, since the visitor
                            ' wins the puck in its own end.
                            vhiwin.Text = vraw(1)
                            vhiwin.BackColor = visitorname.BackColor
                            vhiwin.ForeColor = visitorname.ForeColor
                            vhiwin.Visible = True
                        ElseIf openingdice = 2 Then
                            pxp.Text = puckcarrier + " chips the puck over to the near circle, taken away by " + passdefender + "..."
                            vhicircle.Text = vraw(1)
                            vhicircle.BackColor = visitorname.BackColor
                            vhicircle.ForeColor = visitorname.ForeColor
                            vhicircle.Visible = True
                        ElseIf openingdice = 3 Then
                            pxp.Text = puckcarrier + " passes into the high slot, but it's taken away by " + passdefender + "..."
                            vmid.Text = vraw(1)
                            vmid.BackColor = visitorname.BackColor
                            vmid.ForeColor = visitorname.ForeColor
                            vmid.Visible = True
                        ElseIf openingdice = 4 Then
                            pxp.Text = puckcarrier + " passes into the slot, but it's stolen by " + passdefender + "..."
                            vcrease.Text = vraw(1)
                            vcrease.BackColor = visitorname.BackColor
                            vcrease.ForeColor = visitorname.ForeColor
                            vcrease.Visible = True
                        ElseIf openingdice = 5 Then
                            ' Faces 5 and 6 share this sentence and differ only in the label,
                            ' vlowin or vlocircle.
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                            vlowin.Text = vraw(1)
                            vlowin.BackColor = visitorname.BackColor
                            vlowin.ForeColor = visitorname.ForeColor
                            hmid.Visible = False
                            vlowin.Visible = True
                        ElseIf openingdice = 6 Then
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but it's intercepted by " + passdefender + "..."
                            vlocircle.Text = vraw(1)
                            vlocircle.BackColor = visitorname.BackColor
                            vlocircle.ForeColor = visitorname.ForeColor
                            vlocircle.Visible = True
                        End If
                    ElseIf vlobb.Visible = True Then
                        ' vhibb and vlobb mirror each other: face 1 keeps the puck on its own
                        ' side's point and faces 5 and 6 cross the zone.
                        vlobb.Visible = False
                        If openingdice = 1 Then
                            pxp.Text = puckcarrier + " feeds the puck back to the near point, but it's taken by " + passdefender + "..."
                            vlowin.Text = vraw(1)
                            vlowin.BackColor = visitorname.BackColor
                            vlowin.ForeColor = visitorname.ForeColor
                            hmid.Visible = False
                            vlowin.Visible = True
                        ElseIf openingdice = 2 Then
                            pxp.Text = puckcarrier + " chips the puck over to the near circle, intercepted by " + passdefender + "..."
                            vlocircle.Text = vraw(1)
                            vlocircle.BackColor = visitorname.BackColor
                            vlocircle.ForeColor = visitorname.ForeColor
                            vlocircle.Visible = True
                        ElseIf openingdice = 3 Then
                            pxp.Text = puckcarrier + " fires to the high slot, but it's well defended by " + passdefender + " who controls..."
                            vmid.Text = vraw(1)
                            vmid.BackColor = visitorname.BackColor
                            vmid.ForeColor = visitorname.ForeColor
                            vmid.Visible = True
                        ElseIf openingdice = 4 Then
                            pxp.Text = puckcarrier + " passes into the slot, but " + passdefender + " is there with the intercept!..."
                            vcrease.Text = vraw(1)
                            vcrease.BackColor = visitorname.BackColor
                            vcrease.ForeColor = visitorname.ForeColor
                            vcrease.Visible = True
                        ElseIf openingdice = 5 Then
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " is there with the intercept..."
                            vhiwin.Text = vraw(1)
                            vhiwin.BackColor = visitorname.BackColor
                            vhiwin.ForeColor = visitorname.ForeColor
                            vhiwin.Visible = True
                        ElseIf openingdice = 6 Then
                            pxp.Text = puckcarrier + " sends a cross-ice pass, but " + passdefender + " takes it away..."
                            vhicircle.Text = vraw(1)
                            vhicircle.BackColor = visitorname.BackColor
                            vhicircle.ForeColor = visitorname.ForeColor
                            vhicircle.Visible = True
                        End If
                    ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                        ' Both circle labels are hidden, since either one being visible selects
                        ' this arm.
                        vhicircle.Visible = False
                        vlocircle.Visible = False
                        Select Case openingdice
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
                        ' From vcrease the three targets each get two faces: vhicircle, vlocircle,
                        ' then vmid.
                        vcrease.Visible = False
                        Select Case openingdice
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
                        ' From vhiwin, faces 1 and 2 go to vhicircle, 3 and 4 to vcrease, and 5
                        ' and 6 to vmid.
                        vhiwin.Visible = False
                        Select Case openingdice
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
                        ' The low point vlowin sends faces 1 and 2 to vlocircle instead; the slot
                        ' and high-slot targets match vhiwin.
                        vlowin.Visible = False
                        Select Case openingdice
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
                        ' From vmid, faces 1 and 2 go to vhicircle but are told as "right side",
                        ' and faces 5 and 6 go to vlocircle as "left side". These are the reverse
                        ' words of the zone-4 chain for the same positions.
                        vmid.Visible = False
                        Select Case openingdice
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
                    ' The visitor recovers in zone 1. zone is assigned again only to match the
                    ' other interception paths.
                    zone = 1
                    ' actiondice is set on both sides of SwitchTab1, so it is True after that call
                    ' whatever the call does with it.
                    actiondice = True
                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' vpossession True with zone 1 meets the zone < 3 test, so during HPOWERPLAY
                    ' or HPOWERPLAY2 this steal can reach the first closing case.
                    puckcarrier = passdefender
                Else
                    ' The completed chain mirrors the steal chain above in home colours. Keep both
                    ' in step when editing.
                    If vpossession = False Then
                        ' vpossession still holds False here, since only the steal paths flip it,
                        ' so this chain runs on every completed home pass in zone 1.
                        If vhibb.Visible = True Then
                            vhibb.Visible = False
                            If openingdice = 1 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " feeds the puck back to " + passreceiver + " at the near point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " turns and skates to the near point..."
                                    skatesound()
                                End If
                                ' hraw(1) with home colours marks the home side keeping the puck.
                                vhiwin.Text = hraw(1)
                                vhiwin.BackColor = homename.BackColor
                                vhiwin.ForeColor = homename.ForeColor
                                vhiwin.Visible = True
                            ElseIf openingdice = 2 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " chips the puck over to " + passreceiver + " in the near circle..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates to the near circle..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                            ElseIf openingdice = 3 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " zips the puck to " + passreceiver + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " makes a cut and skates over to the high slot..."
                                    skatesound()
                                End If

                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                            ElseIf openingdice = 4 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes into the slot for " + passreceiver + "!..."
                                    passsound()
                                Else

                                    pxp.Text = puckcarrier + " works his way free into the slot..."
                                    skatesound()

                                End If
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            ElseIf openingdice = 5 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " sends a cross-ice pass for " + passreceiver + " at the far point..."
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
                            ElseIf openingdice = 6 Then
                                If puckcarrier <> passreceiver Then
                                    ' Face 6 puts the receiver at vlocircle, the same label as the
                                    ' steal chain's face 6 from vhibb.
                                    pxp.Text = puckcarrier + " saucers a cross-ice pass to " + passreceiver + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free, looking for space on the far side..."
                                    skatesound()
                                End If
                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                            End If
                        ElseIf vlobb.Visible = True Then
                            ' Worked case: with vlobb visible and openingdice 5 the pass crosses
                            ' to vhiwin, while the same face from vhibb would land at vlowin.
                            vlobb.Visible = False
                            If openingdice = 1 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " feeds the puck to " + passreceiver + " at the near point..."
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
                            ElseIf openingdice = 2 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " chips the puck over to " + passreceiver + " in the near circle..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates free with the puck to the near circle..."
                                    skatesound()
                                End If

                                vlocircle.Text = hraw(1)
                                vlocircle.BackColor = homename.BackColor
                                vlocircle.ForeColor = homename.ForeColor
                                vlocircle.Visible = True
                            ElseIf openingdice = 3 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " sends it in to " + passreceiver + " in the high slot..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates over to the high slot..."
                                    skatesound()
                                End If
                                vmid.Text = hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                            ElseIf openingdice = 4 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " passes into the slot for " + passreceiver + "!..."
                                    passsound()
                                Else

                                    pxp.Text = puckcarrier + " skates to the slot..."
                                    skatesound()

                                End If
                                ' Face 4 from either bottom label goes to vcrease, the spot in
                                ' front of the visitor net.
                                vcrease.Text = hraw(1)
                                vcrease.BackColor = homename.BackColor
                                vcrease.ForeColor = homename.ForeColor
                                vcrease.Visible = True
                            ElseIf openingdice = 5 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " zings a cross-ice pass to " + passreceiver + " at the far point..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates through traffic, around the perimeter to the far side..."
                                    skatesound()
                                End If
                                vhiwin.Text = hraw(1)
                                vhiwin.BackColor = homename.BackColor
                                vhiwin.ForeColor = homename.ForeColor
                                vhiwin.Visible = True
                            ElseIf openingdice = 6 Then
                                If puckcarrier <> passreceiver Then
                                    pxp.Text = puckcarrier + " whips a cross-ice pass over to " + passreceiver + "..."
                                    passsound()
                                Else
                                    pxp.Text = puckcarrier + " skates around a check, looking for space all the way on the far side..."
                                    skatesound()
                                End If
                                vhicircle.Text = hraw(1)
                                vhicircle.BackColor = homename.BackColor
                                vhicircle.ForeColor = homename.ForeColor
                                vhicircle.Visible = True
                            End If
                        ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                            ' Both circles are cleared because either one selects this arm.
                            vhicircle.Visible = False
                            vlocircle.Visible = False
                            Select Case openingdice
                                Case 1 To 3
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes to " + passreceiver + " in the high slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates to the high slot with the puck..."
                                        skatesound()
                                    End If
                                    ' Faces 1 to 3 from a circle reach vmid in home colours.
                                    vmid.Text = hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4 To 6
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " chips a pass into the slot for " + passreceiver + "..."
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
                            ' From vcrease the completed pass uses the same two-face split as the
                            ' steal chain.
                            vcrease.Visible = False
                            Select Case openingdice
                                Case 1 To 2
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes it out to " + passreceiver + "..."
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
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes the puck out to " + passreceiver + "..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck..."
                                        skatesound()
                                    End If
                                    ' Faces 3 and 4 from vcrease move the puck to vlocircle.
                                    vlocircle.Text = hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " sends it to " + passreceiver + "..."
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
                            ' The high point sends faces 1 and 2 to vhicircle, 3 and 4 to vcrease
                            ' and 5 and 6 to vmid.
                            vhiwin.Visible = False
                            Select Case openingdice
                                Case 1 To 2
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes it over to " + passreceiver + "..."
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
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " sends it to " + passreceiver + " in the slot..."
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
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes over to " + passreceiver + " in the high slot..."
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
                            ' The low point sends faces 1 and 2 to vlocircle; the rest match
                            ' vhiwin.
                            vlowin.Visible = False
                            Select Case openingdice
                                Case 1 To 2
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " chips a pass to " + passreceiver + "..."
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
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " sends it to " + passreceiver + " in the slot..."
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
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes to " + passreceiver + " in the high slot..."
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
                            ' As in the steal chain, "right side" leads to vhicircle and "left
                            ' side" to vlocircle.
                            vmid.Visible = False
                            Select Case openingdice
                                Case 1 To 2
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes right side to " + passreceiver + "..."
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
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " sends it to " + passreceiver + " in the slot..."
                                        passsound()
                                    Else
                                        pxp.Text = puckcarrier + " skates free with the puck to the slot..."
                                        skatesound()
                                    End If

                                    ' Faces 3 and 4 from vmid put the receiver in front of the net
                                    ' at vcrease.
                                    vcrease.Text = hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If puckcarrier <> passreceiver Then
                                        pxp.Text = puckcarrier + " passes left side to " + passreceiver + "..."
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

                        ' A pass inside zone 1 keeps the puck there and sets shotchance again for
                        ' the new carrier.
                        zone = 1
                        ' SwitchTab2 keeps the home tab for the receiver.
                        SwitchTab2()
                        shotchance = True
                        ' Self-passes inside zone 1 leave both assists as they were.
                        If puckcarrier <> passreceiver Then
                            If assist1 <> "" Then
                                assist2 = assist1
                            End If
                            assist1 = puckcarrier
                        End If
                        puckcarrier = passreceiver
                    End If

                End If
            Else
                ' This is the home long pass, reached from zone 4 or 3 during HPOWERPLAY,
                ' HPOWERPLAY2 or overtime4. It goes straight to zone 1 without passing through
                ' zone 2. Any high-side marker leads to vhiwin ("right wing"), middle markers lead
                ' to vmid, and everything else leads to vlowin ("left wing").
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (passreceiver <> hpen1check And passreceiver <> hpen2check And passreceiver <> hpen3check And passreceiver <> hpen4check) Then
                    ' Any zone value other than 1 to 4 in the home half also falls into this
                    ' long-pass branch. High-side labels from zones 3 and 4 are grouped, since the
                    ' pass may start in either zone.
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhibb.Visible = False
                        hhicircle.Visible = False
                        hhiwin.Visible = False

                        ' vhiwin is the high-side point of zone 1, so the home puck keeps its side
                        ' of the rink while skipping zone 2.
                        vhiwin.Text = hraw(1)
                        vhiwin.BackColor = homename.BackColor
                        vhiwin.ForeColor = homename.ForeColor
                        vhiwin.Visible = True
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who attacks down the right wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck, through an opening up the right wing, all the way in!..."
                            skatesound()
                        End If
                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                        ' The middle group draws from both zones: the zone-3 middle labels and
                        ' center plus hcrease and hmid from zone 4.
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False
                        hcrease.Visible = False

                        hhicircle.Visible = False
                        hmid.Visible = False
                        ' vmid in home colours marks a completed long pass down the middle.
                        vmid.Text = hraw(1)
                        vmid.BackColor = homename.BackColor
                        vmid.ForeColor = homename.ForeColor
                        vmid.Visible = True
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who cuts across the blue line on the attack..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates free with the puck, gaining space, all the way up and acrosss the blue line on the attack..."
                            skatesound()
                        End If
                    Else
                        ' This Else also runs when no zone-3 or zone-4 label is visible, and the
                        ' puck then appears at vlowin.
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
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who attacks down the left wing..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier + " skates hard up the left wing, he has a big opening into the attacking end..."
                            skatesound()
                        End If
                    End If
                    ' The long pass lands in zone 1 with shotchance set for the home side.
                    zone = 1
                    ' SwitchTab2 follows because the home side keeps the puck.
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If

                    ' The receiver becomes the carrier after the assists have read the passer.
                    puckcarrier = passreceiver
                ElseIf passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    ' A steal on the home long pass gives the visitor the puck in zone 1, its own
                    ' end.
                    passsound()
                    ' aftershot and delpengo are set before the labels change, so this steal
                    ' reaches the closing checks with delpengo True.
                    aftershot = False
                    delpengo = True
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhibb.Visible = False
                        hhicircle.Visible = False
                        hhiwin.Visible = False
                        ' The stolen long pass lands on the same zone-1 label as a completed one
                        ' would, in visitor colours.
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
                        ' The middle landing spot for the stolen pass is vmid in visitor colours.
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

                        ' Whatever low-side or unmatched label was showing, the stolen pass ends
                        ' at vlowin in visitor colours.
                        vlowin.Text = vraw(1)
                        vlowin.BackColor = visitorname.BackColor
                        vlowin.ForeColor = visitorname.ForeColor
                        vlowin.Visible = True
                        pxp.Text = puckcarrier + " fires a long pass deep, but " + passdefender + " steals the pass in his own end..."
                    End If
                    ' Worked case: this branch is entered with HPOWERPLAY, HPOWERPLAY2 or
                    ' overtime4 holding, or with a zone outside 1 to 4; during HPOWERPLAY with
                    ' DELAYEDPENALTY False and the clock not reading "00:00", vpossession True and
                    ' zone 1 send the closing checks into the first case.
                    zone = 1
                    actiondice = True
                    vpossession = True
                    ' SwitchTab1 follows the change to visitor possession.
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The visitor defender becomes the carrier with a fresh assist chain.
                    puckcarrier = passdefender
                Else
                    ' The home branch never sets vpossession to True on this path, so this test
                    ' always holds.
                    If vpossession = False Then
                        ' This third arm, reached when neither name is listed, uses the same side
                        ' mapping as the first arm.
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            hhibb.Visible = False
                            hhicircle.Visible = False
                            hhiwin.Visible = False

                            vhiwin.Text = hraw(1)
                            vhiwin.BackColor = homename.BackColor
                            vhiwin.ForeColor = homename.ForeColor
                            vhiwin.Visible = True
                            If puckcarrier <> passreceiver Then
                                ' Unlike the first arm, the text names passdefender as the player
                                ' beaten.
                                pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who races by " + passdefender + " and attacks down the right wing..."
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
                            ' The middle landing spot is vmid in home colours, as in the first
                            ' arm.
                            vmid.Text = hraw(1)
                            vmid.BackColor = homename.BackColor
                            vmid.ForeColor = homename.ForeColor
                            vmid.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who gets around " + passdefender + " across the blue line on the attack..."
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

                            ' The low-side landing spot is vlowin in home colours, as in the first
                            ' arm.
                            vlowin.Text = hraw(1)
                            vlowin.BackColor = homename.BackColor
                            vlowin.ForeColor = homename.ForeColor
                            vlowin.Visible = True
                            If puckcarrier <> passreceiver Then
                                pxp.Text = puckcarrier + " fires a long pass deep to " + passreceiver + ", who gets by " + passdefender + " and attacks down the left wing..."
                                passsound()
                            Else
                                pxp.Text = puckcarrier + " skates free with the puck up the left wing, all the way in..."
                                skatesound()
                            End If


                        End If
                        ' The long pass ends in zone 1, the home side's attacking end.
                        zone = 1
                        SwitchTab2()
                        ' shotchance is set but aftershot is left as it was, as in the visitor
                        ' long pass.
                        shotchance = True
                        If puckcarrier <> passreceiver Then
                            If assist1 <> "" Then
                                assist2 = assist1
                            End If
                            assist1 = puckcarrier
                        End If
                        ' The receiver becomes the carrier in zone 1.
                        puckcarrier = passreceiver
                    End If


                End If
            End If
        End If



        '*****************************************
        'END PASS ONE
        '*****************************************




        If aftershot = True Then
            ' While aftershot is still True, none of the clear, whistle or clock handling below
            ' runs. The interception paths set aftershot to False, but several completed-pass
            ' paths leave it as it was.
            GoTo skippass
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
            ' This runs once after the visitor steals (vpossession now True) while a home power
            ' play is on and the puck is in zone 1 or 2. The time test compares text, so it only
            ' recognises the clock when it reads exactly "00:00". Every state flag, including
            ' delpengo, is cleared so the same steal does not trigger this again.
            vinjurytwo = False
            ' Worked case: during HPOWERPLAY a home long pass stolen by the visitor leaves zone 1,
            ' vpossession True and delpengo True, so with DELAYEDPENALTY False and the clock not
            ' reading "00:00" this branch runs and clears the flags below.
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
            ' When vpulltime is False, vclear is set and the routine ends at once. Otherwise
            ' actiondice is set. Neither way calls checkclock.
            If vpulltime = False Then
                ' vclear is the only flag set on this exit; everything cleared above stays False
                ' when the GoTo jumps to the end.
                vclear = True
                GoTo skippass
            End If
            ' With vpulltime True, actiondice is raised again and the If chain ends, so checkclock
            ' is not called for this steal.
            actiondice = True

        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
            ' This is the mirror case for a home steal during a visitor power play with the puck
            ' in zone 3 or 4.
            vinjurytwo = False
            ' Worked case: during VPOWERPLAY a visitor long pass from zone 2 stolen by the home
            ' side leaves zone 4, vpossession False and delpengo True, which is what this branch
            ' tests.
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
            ' When hpulltime is False, hclear is set and the routine ends. Otherwise actiondice is
            ' set, again without checkclock.
            If hpulltime = False Then
                ' hclear mirrors vclear for the home steal and is set only when hpulltime is
                ' False.
                hclear = True
                GoTo skippass
            End If
            ' actiondice is the only cleared flag that is set again here.
            actiondice = True
        ElseIf DELAYEDPENALTY = True And delpengo = True Then


            ' A steal during a delayed penalty stops play. The clock is rolled before the whistle
            ' text is added, and that text is appended to pxp, so it follows the play-by-play
            ' written above.
            clockrollspecial()


            pxp.Text = pxp.Text + " There's the whistle..."
            ' touchwhistle is called after the whistle text is appended to pxp.
            touchwhistle()


            ' Both pulled flags are cleared and both vpull and hpull are hidden on this stoppage.
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False

            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            ' actiondice and shotchance are both cleared, so neither flag raised by the pass above
            ' survives the whistle.
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            ' delpengo keeps its True value on this path; in this routine only the two power-play
            ' cases and the final Else assign it False.
            crunchtime = False
        Else
            ' This is the only path that calls checkclock. It is reached on a completed pass, or
            ' on a steal that none of the cases above matched, and it always clears delpengo
            ' first.
            delpengo = False
            ' checkclock is called after delpengo is cleared, so the flag reads False during that
            ' call.
            checkclock()
        End If
' Every GoTo in the closing checks lands here, at the end of the method, skipping the remaining
' branches.
skippass:
    End Sub
End Class
