' Resolves one long pass for whichever side vpossession says holds the puck. The dice pick an
' opposing defender and a receiver from row 0 of the roster grids, stepping past slots marked OUT
' or whose name starts with a space, and the passer's and defender's row 3 ratings are stored in
' the rating fields. Matching both names against the penalty check values then chooses among
' DumpthePuck, a completed breakaway pass and a steal by the defender, and zone decides where the
' puck marker lands. Each outcome edits the rink labels, sets zone, calls SwitchTab1 or SwitchTab2
' for the side now holding the puck, and updates assist1, assist2 and puckcarrier in that order. A
' closing block then reads aftershot, delpengo, DELAYEDPENALTY, the power-play flags and the clock
' text to exit early, stop play, or go on to checkclock.
Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; it reads and writes form fields only. Its inputs are
    ''' vpossession, zone, yellowdice, whitedice, puckcarrier, the four status arrays, the four
    ''' roster grids, the eight penalty check names and the flags tested at the end. Callers see its
    ''' effect through puckcarrier, assist1, assist2, zone, vpossession, the rating fields, the
    ''' visible rink label and the play-by-play text in pxp.
    ''' </summary>
    Sub breakawaypass()
        ' Only the receiver is local. Both halves assign it from row 0 of an offense grid before
        ' any read, so it is never read unset. After the method returns, the receiver survives
        ' only as puckcarrier, and only on a completed pass.
        Dim passreceiver As String
        ' vpossession picks the half: True means the visitors carry the puck and a home defender
        ' contests the pass. yellowdice always indexes the home grids and whitedice the visitor
        ' grids, so the two dice swap between defender and receiver from one half to the other.
        If vpossession = True Then

            ' passdefender is not declared in this method, so the defender drawn here stays set
            ' after it returns; passreceiver is local. Row 0 of a roster grid holds the names, and
            ' the dice value is the column, so it must lie in 0 to 9.
            passdefender = Homedefense(0, yellowdice).Value

            ' whitedice picks the column directly, so a roll of 4 reads visitoroffense(0, 4). The
            ' receiver can turn out to be the carrier himself when that slot holds the carrier's
            ' name. Every completed-pass branch tests for this case before it writes the text or
            ' touches the assists.
            passreceiver = visitoroffense(0, whitedice).Value

            ' A slot is passed over when its status is "OUT" or its row 0 name starts with a
            ' space. Substring(0, 1) throws on an empty string, so every name in row 0 must have
            ' at least one character.
            If hdstatus(yellowdice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                ' Walks forward through the ten home defense slots until it finds one that is not
                ' "OUT" and whose name does not begin with a space. The index wraps from 9 back to
                ' 0. It stops only at a usable slot, so at least one of the ten must qualify.
                ' yellowdice keeps the moved value after the call. For example, a roll of 8 with
                ' slots 8 and 9 both OUT ends on 0.
                Do Until hdstatus(yellowdice) <> "OUT" And passdefender.Substring(0, 1) <> " "
                    ' The index moves one slot per pass, and passdefender is read again at the
                    ' bottom of the body, so the loop test always sees the status and the name of
                    ' the same slot. For example, a roll of 3 where slot 3 is OUT, slot 4's name
                    ' begins with a space and slot 5 is usable makes two passes and leaves
                    ' yellowdice at 5.
                    yellowdice += 1
                    ' The slots run 0 to 9, so reaching 10 wraps back to the first slot.
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    ' Reading the name after the index moves keeps passdefender and yellowdice in
                    ' step. If the read came first, the test would pair the new slot's status with
                    ' the old slot's name. Only row 0 is read here; the row 3 rating is looked up
                    ' by name further down.
                    passdefender = Homedefense(0, yellowdice).Value
                Loop
            End If

            ' The same skip rule applies to the visitor offense slot chosen by whitedice.
            ' whitedice also keeps its advanced value after the call.
            If vostatus(whitedice) = "OUT" Or passreceiver.Substring(0, 1) = " " Then
                ' This stops at the first usable visitor offense slot, so at least one of the ten
                ' must be usable.
                Do Until vostatus(whitedice) <> "OUT" And passreceiver.Substring(0, 1) <> " "
                    ' This is the same walk as for the defender: one slot per pass, wrapping from
                    ' 9 to 0. A roll of 9 with slot 9 OUT and slot 0 usable ends with whitedice at
                    ' 0 after a single pass.
                    whitedice += 1
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    ' The receiver's name is refreshed at the bottom of each pass, so the next
                    ' test checks the slot just reached.
                    passreceiver = visitoroffense(0, whitedice).Value
                Loop
            End If

            ' All four ratings are zeroed before every pass. The two this half never sets, the
            ' home passer and the visitor defender, then read 0 instead of a value left from an
            ' earlier call.
            vpasserrating = 0
            hpasserrating = 0
            vdefendrating = 0
            ' In this half only vpasserrating and hdefendrating get a lookup below. hpasserrating
            ' and vdefendrating keep the 0 set here when the method returns.
            hdefendrating = 0

            'find pass value
            If puckcarrier = visitordefense(0, 0).Value Then
                ' Row 3 holds the rating of the player named in row 0 of the same column. The
                ' carrier is searched among the ten visitor defense slots and then the ten offense
                ' slots, and the first match wins. A name matching none of the first nineteen
                ' falls to the Else and takes offense slot 9's rating.
                vpasserrating = visitordefense(3, 0).Value
            ElseIf puckcarrier = visitordefense(0, 1).Value Then
                ' Each arm reads the same column it matched, so the row 0 name and the row 3
                ' rating always come from one player's column. For example, a carrier named in
                ' visitordefense(0, 1) gets visitordefense(3, 1).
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
                ' The offense grid is reached only after all ten defense names fail. A carrier
                ' listed in both grids is therefore rated from defense.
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
                ' A carrier who really is in offense slot 9 is matched by this arm, since the
                ' chain has no explicit test for that slot.
                vpasserrating = visitoroffense(3, 9).Value
            End If

            'find def value
            If passdefender = Homedefense(0, 0).Value Then
                ' passdefender was drawn from Homedefense, so it matches one of its columns unless
                ' another column carries the same name earlier. The Else gives column 9's rating
                ' to anything not matched in columns 0 to 8.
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
                hdefendrating = Homedefense(3, 9).Value
            End If

            ' Both players are compared by name against the four penalty check values of their own
            ' side. When the defender matches a home check and the receiver matches a visitor
            ' check, DumpthePuck takes the play in every zone, and none of the zone outcomes below
            ' run.
            If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                ' This arm sets neither aftershot nor delpengo. The closing block below therefore
                ' judges the play with whatever values those flags hold after DumpthePuck returns.
                DumpthePuck()
            ElseIf zone = 1 Or zone = 2 Then

                ' In zone 1 or 2, a defender on a home check with a receiver on none of the
                ' visitor checks means the pass gets through. It jumps straight to zone 4, with
                ' the marker on hmid.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (passreceiver <> vpen1check And passreceiver <> vpen2check And passreceiver <> vpen3check And passreceiver <> vpen4check) Then

                    ' Every rink label is hidden first, so only the one shown afterwards carries
                    ' the puck marker. The list must name all 29 labels, or an old marker can stay
                    ' on screen beside the new one.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    ' center is hidden along with both halves' labels, so after a completed pass
                    ' no marker stays at center ice.
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    ' The carrier equals the receiver when the dice drew the carrier himself. The
                    ' text and sound then describe a solo rush, and no assist is credited below.
                    If puckcarrier <> passreceiver Then
                        ' The text is written before puckcarrier changes, so puckcarrier here
                        ' still names the passer. The line continuation only splits the expression
                        ' across lines.
                        pxp.Text = puckcarrier & " passes deep to " & passreceiver & _
                        " who gets free! " & passreceiver & " is all alone on the breakaway!..."
                        ' passsound goes with a real pass and skatesound with a solo rush. Every
                        ' completed-pass branch in this method keeps this pairing.
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " has an opening and races through space, coast to coast!  It's a breakaway!..."
                        skatesound()
                    End If

                    ' The marker shows vraw(1) in the visitor name label's colors, so the label
                    ' tells which side owns the puck.
                    hmid.Text = vraw(1)

                    ' Color is a structure, so BackColor and ForeColor take copies of the current
                    ' values. Changing visitorname's colors later does not recolor this marker.
                    hmid.BackColor = visitorname.BackColor
                    hmid.ForeColor = visitorname.ForeColor


                    ' Of the 29 labels hidden above, hmid is the only one shown again. After this
                    ' branch exactly one rink label is visible.
                    hmid.Visible = True
                    ' Every completed pass sets shotchance to True. The steal branches leave it as
                    ' it came in.
                    zone = 4
                    ' zone already holds 4 when SwitchTab1 runs. This branch leaves vpossession as
                    ' it came in, True, which matches the rule that SwitchTab1 follows a visitor
                    ' possession.
                    SwitchTab1()
                    shotchance = True
                    ' Only a real pass changes the assists. assist1 moves down to assist2 only
                    ' when it is not empty, and then the passer becomes assist1. For example,
                    ' starting from two empty assists, A to B gives assist1 = A. A later B to C
                    ' gives assist1 = B and assist2 = A. A solo rush leaves both assists as they
                    ' were.
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            ' assist2 is overwritten, so an older second assist is dropped. For
                            ' example, with assist1 = B and assist2 = A, C passing to D leaves
                            ' assist1 = C and assist2 = B, and A is gone.
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    ' puckcarrier is replaced last because the play-by-play text and the assist
                    ' shift above still need the passer's name.
                    puckcarrier = passreceiver


                ElseIf (passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check) And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then

                    '*************PASS TO PENALTY BOX*************

                    delpengo = True

                    ' A steal happens when the receiver matches a visitor check and the defender
                    ' does not. delpengo is raised here so the closing block can weigh a delayed
                    ' penalty or power play, and aftershot is cleared so the first exit there is
                    ' skipped.
                    passsound()
                    aftershot = False
                    ' The marker position for the steal comes from whichever visitor label shows
                    ' the carrier, so these tests must run before any visitor label is hidden.
                    ' Each pair of v labels maps across center ice to one h3 label and zone 3. A
                    ' carrier on none of the eight v labels has the steal land on hmid in zone 4.
                    If vhibb.Visible = True Or vhiwin.Visible = True Then
                        ' Only the two labels of the matched pair are hidden, not all 29. The
                        ' steal relies on the carrier's marker being one of that pair, and any
                        ' other visible label stays on screen.
                        vhibb.Visible = False
                        vhiwin.Visible = False

                        ' The new marker belongs to the home side, so it takes hraw(1) and
                        ' homename's colors rather than the visitor ones.
                        h3circlehi.Text = hraw(1)

                        h3circlehi.BackColor = homename.BackColor
                        h3circlehi.ForeColor = homename.ForeColor

                        h3circlehi.Visible = True
                        pxp.Text = puckcarrier & " sends a long pass up across center ice, " & _
                        "but it's taken by " & passdefender & "..."
                        ' Each of the four v label pairs maps to zone 3. Only the fallback arm
                        ' below goes to zone 4.
                        zone = 3

                    ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                        ' vcrease is grouped with the upper circle here, so a carrier at the
                        ' crease is stolen toward h3cwinhi.
                        vhicircle.Visible = False
                        vcrease.Visible = False
                        h3cwinhi.Text = hraw(1)

                        h3cwinhi.BackColor = homename.BackColor
                        h3cwinhi.ForeColor = homename.ForeColor

                        h3cwinhi.Visible = True
                        pxp.Text = puckcarrier & " passes it deep across center ice, " & _
                        "but it's taken away by " & passdefender & "..."
                        zone = 3

                    ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                        ' The pair vmid and vlocircle maps to the lower of the two middle h3
                        ' labels, h3cwinlo.
                        vmid.Visible = False
                        vlocircle.Visible = False

                        h3cwinlo.Text = hraw(1)

                        h3cwinlo.BackColor = homename.BackColor
                        h3cwinlo.ForeColor = homename.ForeColor

                        h3cwinlo.Visible = True
                        pxp.Text = puckcarrier & " zips a long pass past center ice, " & _
                        "but " & passdefender & " steals the puck..."
                        zone = 3

                    ElseIf vlowin.Visible = True Or vlobb.Visible = True Then
                        ' The low pair maps to h3circlelo, the counterpart of the high pair's
                        ' h3circlehi.
                        vlowin.Visible = False
                        vlobb.Visible = False
                        h3circlelo.Text = hraw(1)

                        h3circlelo.BackColor = homename.BackColor
                        h3circlelo.ForeColor = homename.ForeColor

                        h3circlelo.Visible = True
                        pxp.Text = puckcarrier & " sends a long saucer pass, " & _
                        "but " & passdefender & " intercepts it across center ice..."
                        zone = 3

                    Else
                        ' This arm hides only the six v2 labels and center. The eight v labels
                        ' tested above are already known to have Visible False when this arm runs.
                        v2hibb.Visible = False
                        v2circlehi.Visible = False
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        v2circlelo.Visible = False
                        v2lobb.Visible = False
                        center.Visible = False

                        ' The fallback lands on hmid, and it is the only steal target in this
                        ' branch that sets zone 4.
                        hmid.Text = hraw(1)

                        hmid.BackColor = homename.BackColor
                        hmid.ForeColor = homename.ForeColor

                        hmid.Visible = True
                        pxp.Text = puckcarrier & " zips a long pass into the attacking zone, " & _
                        "but " & passdefender & " intercepts it..."
                        zone = 4
                    End If


                    ' vpossession is flipped before SwitchTab2. On every path, SwitchTab1 follows
                    ' a visitor possession and SwitchTab2 a home possession. Both assists are
                    ' cleared because the new side has not passed yet, and the defender becomes
                    ' the carrier.
                    vpossession = False
                    SwitchTab2()
                    ' actiondice is raised after the switch. The closing power-play branches can
                    ' clear it again or set it back, and the delayed-penalty branch always clears
                    ' it.
                    actiondice = True

                    assist1 = ""
                    assist2 = ""
                    ' The defender takes the puck only after the play-by-play text is written, and
                    ' that text still names the old carrier as the passer.
                    puckcarrier = passdefender


                ElseIf vpossession = True Then
                    ' This half is entered only when vpossession is True, so this branch runs
                    ' whenever neither player matched a check. It plays as a completed pass that
                    ' beats the named defender. Together with the two tests above it, it covers
                    ' all four match combinations for zones 1 and 2.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False

                    '************BREAKAWAY PASS**************
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    ' Unlike the branch for a defender on a check, this text names passdefender as
                    ' the player who was beaten.
                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier & " passes deep to " & passreceiver & _
                        ", who gets past " & passdefender & "! " & passreceiver & " is all alone on the breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " has an opening and zips past " & _
                        passdefender & "! Going coast-to-coast!  It's a breakaway!..."
                        skatesound()
                    End If

                    hmid.Text = vraw(1)

                    hmid.BackColor = visitorname.BackColor
                    hmid.ForeColor = visitorname.ForeColor

                    hmid.Visible = True

                    zone = 4
                    ' As in every completed visitor pass, zone is set to 4 before SwitchTab1, and
                    ' vpossession is left True.
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If

                    puckcarrier = passreceiver


                End If


            ElseIf zone = 3 Then

                ' In zone 3, the three-way test matches the one for zones 1 and 2, but a completed
                ' pass puts the marker on hcrease in zone 4 instead of hmid.
                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (passreceiver <> vpen1check And passreceiver <> vpen2check And passreceiver <> vpen3check And passreceiver <> vpen4check) Then

                    '*************BREAKAWAY PASS*************

                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    If puckcarrier <> passreceiver Then
                        ' In zone 3 the completed-pass text leaves the defender out, just as in
                        ' zones 1 and 2 for the same match case.
                        pxp.Text = puckcarrier & " passes to " & passreceiver & " who's in on the breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " has an opening and races in on the breakaway!..."
                        skatesound()
                    End If

                    ' A completed pass from zone 3 is marked on hcrease rather than hmid, again
                    ' with vraw(1) and the visitor name colors.
                    hcrease.Text = vraw(1)

                    hcrease.BackColor = visitorname.BackColor
                    hcrease.ForeColor = visitorname.ForeColor

                    hcrease.Visible = True
                    ' zone goes from 3 to 4, the same target zone as a completed pass from zones 1
                    ' and 2.
                    zone = 4
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If

                    puckcarrier = passreceiver


                ElseIf (passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check) And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    '*************SPLIT UP DEFENSE*************
                    passsound()
                    ' On a steal in zone 3, the old h3 or center marker decides the new spot. The
                    ' high pair goes to hhiwin, the two middle labels and center go to hmid, and
                    ' anything else goes to hlowin. zone becomes 4 on every arm.
                    delpengo = True
                    aftershot = False
                    ' A marker that is on neither high h3 label, neither middle h3 label nor
                    ' center falls to the Else arm. The tests run in a fixed order, and only the
                    ' first one that matches is acted on.
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                        h3hibb.Visible = False
                        h3circlehi.Visible = False

                        ' hhiwin takes the home name and colors, since the defender's side now
                        ' owns the puck.
                        hhiwin.Text = hraw(1)

                        hhiwin.BackColor = homename.BackColor
                        hhiwin.ForeColor = homename.ForeColor

                        hhiwin.Visible = True
                        pxp.Text = puckcarrier & " passes it up, but " & passdefender & _
                        " takes the puck away in his own end..."

                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                        ' center is grouped with the middle h3 pair, so a marker left at center
                        ' ice goes to hmid.
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False

                        hmid.Text = hraw(1)

                        hmid.BackColor = homename.BackColor
                        hmid.ForeColor = homename.ForeColor

                        hmid.Visible = True
                        pxp.Text = puckcarrier & " sends a pass into the attacking zone, but " & _
                        passdefender & " comes away with it..."
                    Else
                        ' Only h3lobb and h3circlelo are hidden here, which covers a marker on
                        ' either low h3 label.
                        h3lobb.Visible = False
                        h3circlelo.Visible = False

                        hlowin.Text = hraw(1)

                        hlowin.BackColor = homename.BackColor
                        hlowin.ForeColor = homename.ForeColor

                        hlowin.Visible = True
                        pxp.Text = puckcarrier & " passes into the attacking zone, but " & _
                        passdefender & " takes control..."
                    End If

                    ' Every zone 3 steal ends in zone 4. The zone 1 and 2 steals, by contrast,
                    ' mostly go to zone 3.
                    zone = 4
                    actiondice = True

                    vpossession = False
                    SwitchTab2()
                    ' actiondice is set both before and after SwitchTab2, so it is True when
                    ' SwitchTab2 runs and is still True after it returns.
                    actiondice = True

                    assist1 = ""
                    assist2 = ""
                    puckcarrier = passdefender

                ElseIf vpossession = True Then
                    ' Neither player matched a check, and vpossession is always True in this half.
                    ' The pass completes to the crease past the named defender.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False

                    'BREAKAWAY PASS
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    If puckcarrier <> passreceiver Then
                        ' This text names the defender who was beaten. When the carrier equals the
                        ' receiver, the solo-rush text is used instead.
                        pxp.Text = puckcarrier & " passes to " & passreceiver & _
                        " who gets past " & passdefender & "! " & passreceiver & " is all alone on the breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " has an opening and dangles past " & _
                        passdefender & "! It's a breakaway!..."
                        skatesound()
                    End If

                    hcrease.Text = vraw(1)

                    hcrease.BackColor = visitorname.BackColor
                    hcrease.ForeColor = visitorname.ForeColor

                    hcrease.Visible = True

                    ' Every completed visitor pass in this method ends in zone 4, with the marker
                    ' on hmid or hcrease.
                    zone = 4
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If

                    puckcarrier = passreceiver


                End If
            ElseIf zone = 4 Then
                ' defendhere is rolled on every zone 4 pass, but only the steal branch reads it.
                ' Dice.Next(1, 7) returns 1 through 6 because the upper bound is exclusive, which
                ' matches the six Case arms below.
                Dim defendhere As Integer
                ' The roll is drawn before the outcome is known, so each zone 4 pass takes one
                ' value from Dice whether or not a steal follows.
                defendhere = Dice.Next(1, 7)

                If (passdefender = hpen1check Or passdefender = hpen2check Or passdefender = hpen3check Or passdefender = hpen4check) And (passreceiver <> vpen1check And passreceiver <> vpen2check And passreceiver <> vpen3check And passreceiver <> vpen4check) Then
                    ' hcrease is tested before the labels are hidden, so the text can tell a
                    ' receiver already at the crease from one breaking in.
                    If hcrease.Visible = True Then
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes to " & passreceiver & _
                            ", who's all alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " is all alone with the puck!..."
                            skatesound()
                        End If
                    Else
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes to " & passreceiver & _
                            ", who breaks in alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " breaks in on net, all alone!..."
                            skatesound()
                        End If
                    End If

                    ' The labels are hidden only after the crease test above, because that test
                    ' reads hcrease.Visible and this list sets it to False.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    ' Whatever label the carrier was on, this completed pass always ends at
                    ' hcrease.
                    hcrease.Text = vraw(1)

                    hcrease.BackColor = visitorname.BackColor
                    hcrease.ForeColor = visitorname.ForeColor

                    hcrease.Visible = True
                    zone = 4
                    SwitchTab1()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver

                ElseIf (passdefender <> hpen1check And passdefender <> hpen2check And passdefender <> hpen3check And passdefender <> hpen4check) And (passreceiver = vpen1check Or passreceiver = vpen2check Or passreceiver = vpen3check Or passreceiver = vpen4check) Then
                    '*************PASS TO PENALTY BOX*************
                    passsound()
                    ' delpengo and aftershot are set before the table, so they hold whichever arm
                    ' runs, even when no tested label is visible.
                    delpengo = True
                    aftershot = False
                    ' The carrier's current h label and the 1 to 6 roll choose where the defender
                    ' picks up the puck. From hhibb or hlobb, each roll has its own spot. From
                    ' either circle, 1 to 3 goes to hmid and 4 to 6 to hcrease. From hcrease,
                    ' hhiwin, hlowin or hmid, pairs of rolls split three ways. If none of the
                    ' tested labels is visible, no label is changed here.
                    If hhibb.Visible = True Then
                        hhibb.Visible = False
                        ' defendhere lies in 1 to 6 and each value has its own Case, so exactly
                        ' one arm always runs in this table.
                        Select Case defendhere

                            Case 1
                                pxp.Text = puckcarrier & " feeds the puck back to the near point, " & _
                                "stolen by " & passdefender & "..."
                                ' From hhibb, a roll of 1 sends the marker to hhiwin. Rolls 2 to 6
                                ' go to hhicircle, hmid, hcrease, hlowin and hlocircle, in that
                                ' order.
                                hhiwin.Text = hraw(1)

                                hhiwin.BackColor = homename.BackColor
                                hhiwin.ForeColor = homename.ForeColor

                                hhiwin.Visible = True


                            Case 2
                                pxp.Text = puckcarrier & " chips the puck over to the near circle, " & _
                                "taken away by " & passdefender & "..."
                                hhicircle.Text = hraw(1)

                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor

                                hhicircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier & " passes into the high slot, but it's taken away by " & passdefender & "..."

                                hmid.Text = hraw(1)

                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor

                                hmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier & " passes into the slot, but it's stolen by " & _
                                passdefender & "..."

                                hcrease.Text = hraw(1)

                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor

                                hcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but it's " & _
                                "intercepted by " & passdefender & "..."


                                hlowin.Text = hraw(1)

                                hlowin.BackColor = homename.BackColor
                                hlowin.ForeColor = homename.ForeColor


                                hlowin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but it's " & _
                                "intercepted by " & passdefender & "..."
                                hlocircle.Text = hraw(1)

                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor

                                hlocircle.Visible = True
                        End Select
                    ElseIf hlobb.Visible = True Then
                        ' From hlobb, the high-side table is mirrored. Roll 1 goes to hlowin, 2 to
                        ' hlocircle, 5 to hhiwin and 6 to hhicircle, while 3 and 4 still go to
                        ' hmid and hcrease.
                        hlobb.Visible = False
                        Select Case defendhere
                            Case 1
                                pxp.Text = puckcarrier & " feeds the puck back to the near point, " & _
                                "but it's taken by " & passdefender & "..."

                                hlowin.Text = hraw(1)

                                hlowin.BackColor = homename.BackColor
                                hlowin.ForeColor = homename.ForeColor

                                hlowin.Visible = True
                            Case 2
                                pxp.Text = puckcarrier & " chips the puck over to the near circle, " & _
                                "intercepted by " & passdefender & "..."
                                hlocircle.Text = hraw(1)

                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor

                                hlocircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier & " fires to the high slot, but it's well defended by " & passdefender & " who controls..."

                                hmid.Text = hraw(1)

                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor

                                hmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier & " passes into the slot, but " & _
                                passdefender & " is there with the intercept!..."
                                hcrease.Text = hraw(1)

                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor

                                hcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but " & _
                                passdefender & " is there with the intercept..."
                                hhiwin.Text = hraw(1)

                                hhiwin.BackColor = homename.BackColor
                                hhiwin.ForeColor = homename.ForeColor

                                hhiwin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but " & _
                                passdefender & " takes it away..."
                                hhicircle.Text = hraw(1)

                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor


                                hhicircle.Visible = True
                        End Select
                    ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                        ' Both circles are hidden because the test above accepted either one.
                        hhicircle.Visible = False
                        hlocircle.Visible = False

                        Select Case defendhere
                            ' For example, a roll of 2 from hlocircle lands on hmid, and a roll of
                            ' 5 lands on hcrease.
                            Case 1, 2, 3
                                pxp.Text = puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."


                                hmid.Text = hraw(1)

                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor

                                hmid.Visible = True
                            Case 4, 5, 6
                                pxp.Text = puckcarrier & " chips a pass into the slot, but " & passdefender & " takes it away..."


                                hcrease.Text = hraw(1)

                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor

                                hcrease.Visible = True
                        End Select

                    ElseIf hcrease.Visible = True Then
                        ' From hcrease, rolls 1 and 2 go to hhicircle, 3 and 4 to hlocircle, and 5
                        ' and 6 to hmid. The steal never stays at the crease.
                        hcrease.Visible = False

                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " has his pass stolen by " & _
                                passdefender & "..."
                                hhicircle.Text = hraw(1)

                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor

                                hhicircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " has his pass stolen by " & passdefender & "..."
                                hlocircle.Text = hraw(1)

                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor

                                hlocircle.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " has his pass stolen by " & passdefender & "..."

                                hmid.Text = hraw(1)

                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor

                                hmid.Visible = True
                        End Select
                    ElseIf hhiwin.Visible = True Then
                        ' From hhiwin, pairs of rolls go to hhicircle, hcrease and hmid, in that
                        ' order.
                        hhiwin.Visible = False
                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " has his pass taken away by " & passdefender & "..."
                                hhicircle.Text = hraw(1)

                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor

                                hhicircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " sends it into the slot, but " & _
                                passdefender & " comes away with the steal..."
                                hcrease.Text = hraw(1)

                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor


                                hcrease.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " passes into the high slot, stolen by " & passdefender & "..."
                                hmid.Text = hraw(1)

                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor

                                hmid.Visible = True
                        End Select
                    ElseIf hlowin.Visible = True Then
                        ' From hlowin, the low-side counterpart of hhiwin, pairs of rolls go to
                        ' hlocircle, hcrease and hmid.
                        hlowin.Visible = False
                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " has his pass stolen away by " & passdefender & "..."
                                hlocircle.Text = hraw(1)

                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor

                                hlocircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " sends it into the slot, but it's stolen by " & passdefender & "..."

                                hcrease.Text = hraw(1)

                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor

                                hcrease.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                hmid.Text = hraw(1)

                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor


                                hmid.Visible = True
                        End Select
                    ElseIf hmid.Visible = True Then
                        ' From hmid, rolls 1 and 2 go to hhicircle, 3 and 4 to hcrease, and 5 and
                        ' 6 to hlocircle. The text calls the hhicircle side left and the hlocircle
                        ' side right.
                        hmid.Visible = False

                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " passes left side, but " & passdefender & " is there with the steal..."

                                hhicircle.Text = hraw(1)

                                hhicircle.BackColor = homename.BackColor
                                hhicircle.ForeColor = homename.ForeColor


                                hhicircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " sends it into the slot, but " & passdefender & " knocks the puck away..."
                                hcrease.Text = hraw(1)

                                hcrease.BackColor = homename.BackColor
                                hcrease.ForeColor = homename.ForeColor

                                hcrease.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " passes right side, intercepted by " & passdefender & "..."
                                hlocircle.Text = hraw(1)

                                hlocircle.BackColor = homename.BackColor
                                hlocircle.ForeColor = homename.ForeColor

                                hlocircle.Visible = True
                        End Select
                    End If

                    ' A steal in zone 4 leaves zone at 4. The home side now carries the puck in
                    ' that zone.
                    zone = 4
                    ' actiondice is set both before and after SwitchTab2, so it ends this branch
                    ' True.
                    actiondice = True

                    vpossession = False
                    SwitchTab2()
                    actiondice = True

                    assist1 = ""
                    assist2 = ""
                    ' Both assists are cleared before the defender becomes the carrier, so a later
                    ' home pass starts a fresh assist chain.
                    puckcarrier = passdefender


                ElseIf vpossession = True Then

                    ' Neither player matched a check. The crease test comes before the labels are
                    ' hidden, for the same reason as in the branch above.
                    If hcrease.Visible = True Then
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes around " & passdefender & " to " & passreceiver & _
                            ", who's all alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " is all alone with the puck!..."
                            skatesound()
                        End If
                    Else
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes around " & passdefender & " to " & passreceiver & _
                            ", who breaks in alone!..."
                            passsound()
                        Else
                            ' When the carrier keeps the puck himself, this text still names the
                            ' defender he beat.
                            pxp.Text = puckcarrier & " puts a move on " & passdefender & " and breaks in on net, all alone!..."
                            skatesound()
                        End If
                    End If

                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    ' As in the branch for a defender on a check, this completed pass ends on
                    ' hcrease whatever label the carrier held.
                    hcrease.Text = vraw(1)

                    hcrease.BackColor = visitorname.BackColor
                    hcrease.ForeColor = visitorname.ForeColor

                    hcrease.Visible = True
                    zone = 4
                    SwitchTab1()
                    shotchance = True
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
            ' In the home half, whitedice draws the visitor defender and yellowdice the home
            ' receiver, the reverse of the visitor half.
            passdefender = visitordefense(0, whitedice).Value
            ' yellowdice picks the home offense column. For example, yellowdice 6 and whitedice 2
            ' give the receiver Homeoffense(0, 6) and the defender visitordefense(0, 2).
            passreceiver = Homeoffense(0, yellowdice).Value

            ' The same skip-and-wrap rule applies to the visitor defense slots. At least one must
            ' be usable, and whitedice keeps the moved value.
            If vdstatus(whitedice) = "OUT" Or passdefender.Substring(0, 1) = " " Then
                Do Until vdstatus(whitedice) <> "OUT" And passdefender.Substring(0, 1) <> " "
                    ' This is the same walk as in the visitor half: one slot per pass, wrapping
                    ' from 9 to 0. For example, a roll of 7 with slots 7, 8 and 9 all OUT ends at
                    ' 0 after three passes, provided slot 0 is usable.
                    whitedice += 1
                    If whitedice = 10 Then
                        whitedice = 0
                    End If
                    passdefender = visitordefense(0, whitedice).Value
                Loop
            End If

            ' The home offense slot is advanced by the same rule. yellowdice keeps the moved
            ' value.
            If hostatus(yellowdice) = "OUT" Or passreceiver.Substring(0, 1) = " " Then
                Do Until hostatus(yellowdice) <> "OUT" And passreceiver.Substring(0, 1) <> " "
                    ' yellowdice steps through the home offense slots with the same wrap, and
                    ' passreceiver is read again at the bottom so the test checks the new slot.
                    yellowdice += 1
                    If yellowdice = 10 Then
                        yellowdice = 0
                    End If
                    passreceiver = Homeoffense(0, yellowdice).Value
                Loop
            End If

            vpasserrating = 0
            hpasserrating = 0
            vdefendrating = 0
            ' In this half only hpasserrating and vdefendrating get lookups below. vpasserrating
            ' and hdefendrating keep the 0 set here.
            hdefendrating = 0

            'find pass rating
            If puckcarrier = Homedefense(0, 0).Value Then
                ' This is the same lookup as the visitor half on the home grids. Defense is
                ' searched first, then offense, and an unmatched name gets Homeoffense slot 9's
                ' rating.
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
                ' Home offense is reached only after all ten home defense names fail. A name
                ' listed in both grids is therefore rated from defense.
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
                ' A carrier who really is in Homeoffense slot 9 is matched by this arm, since the
                ' chain has no explicit test for that slot.
                hpasserrating = Homeoffense(3, 9).Value
            End If

            'find defend rating
            If passdefender = visitordefense(0, 0).Value Then
                ' An unmatched defender name gets visitordefense column 9's rating.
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
                ' passdefender came from visitordefense at index whitedice. This chain normally
                ' stops at that column, unless an earlier column repeats the name.
                vdefendrating = visitordefense(3, 9).Value
            End If

            ' This mirrors the visitor half. A defender on a visitor check and a receiver on a
            ' home check sends the play to DumpthePuck in every zone.
            If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then

                ' As in the visitor half, this arm leaves aftershot and delpengo untouched. The
                ' closing block sees their values as DumpthePuck leaves them.
                DumpthePuck()
            ElseIf zone = 4 Or zone = 3 Then
                ' For the home side, zones 4 and 3 take the place of zones 1 and 2. A completed
                ' pass jumps to zone 1, with the marker on vmid.
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (passreceiver <> hpen1check And passreceiver <> hpen2check And passreceiver <> hpen3check And passreceiver <> hpen4check) Then

                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    ' center is hidden with the rest, so only vmid carries a marker afterwards.
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier & " passes deep to " & passreceiver & _
                        ", who gets free! " & passreceiver & " is all alone on the breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " has an opening " & _
                        "and races through space, coast to coast!  It's a breakaway!..."
                        skatesound()
                    End If

                    ' On a home possession the marker shows hraw(1) in the home name label's
                    ' colors, even on a label from the visitor side of the rink.
                    vmid.Text = hraw(1)

                    ' The colors are copied from homename at this moment, so a later change to
                    ' homename does not recolor vmid.
                    vmid.BackColor = homename.BackColor
                    vmid.ForeColor = homename.ForeColor
                    vmid.Visible = True

                    ' zone jumps from 4 or 3 straight to 1. This is the home counterpart of the
                    ' visitor jump to zone 4.
                    zone = 1
                    ' This branch does not change vpossession, which stays False, so SwitchTab2
                    ' follows a home possession as on every other path.
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver


                ElseIf (passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check) And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then

                    '*************SPLIT UP DEFENSE*************

                    passsound()
                    ' This is a visitor steal. delpengo and aftershot are set for the closing
                    ' block, the same as in the visitor half.
                    aftershot = False
                    delpengo = True
                    ' The visible h label maps to a v2 label and zone 2, tested before anything is
                    ' hidden. A carrier on none of the eight h labels has the steal land on vmid
                    ' in zone 1.
                    If hhibb.Visible = True Or hhiwin.Visible = True Then
                        hhibb.Visible = False
                        hhiwin.Visible = False
                        ' The visitor side owns the puck after the steal, so the marker takes
                        ' vraw(1) and visitorname's colors.
                        v2circlehi.Text = vraw(1)

                        v2circlehi.BackColor = visitorname.BackColor
                        v2circlehi.ForeColor = visitorname.ForeColor


                        v2circlehi.Visible = True


                        pxp.Text = puckcarrier & " passes deep across center ice, " & _
                        "but it's taken by " & passdefender & "..."
                        ' Each of the four h label pairs maps to zone 2. Only the fallback arm
                        ' goes to zone 1.
                        zone = 2

                    ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                        ' hcrease is grouped with the upper circle, so a home carrier at the
                        ' crease is stolen toward v2cwinhi.
                        hhicircle.Visible = False
                        hcrease.Visible = False
                        v2cwinhi.Text = vraw(1)

                        v2cwinhi.BackColor = visitorname.BackColor
                        v2cwinhi.ForeColor = visitorname.ForeColor


                        v2cwinhi.Visible = True

                        pxp.Text = puckcarrier & " passes it deep, but it's taken away by " & _
                        passdefender & " across center ice..."
                        zone = 2

                    ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                        ' The pair hmid and hlocircle maps to v2cwinlo.
                        hmid.Visible = False
                        hlocircle.Visible = False


                        v2cwinlo.Text = vraw(1)

                        v2cwinlo.BackColor = visitorname.BackColor
                        v2cwinlo.ForeColor = visitorname.ForeColor


                        v2cwinlo.Visible = True

                        pxp.Text = puckcarrier & " fires it deep up across center ice, " & _
                        "but " & passdefender & " steals the pass..."
                        zone = 2

                    ElseIf hlowin.Visible = True Or hlobb.Visible = True Then
                        ' The low pair maps to v2circlelo, matching the high pair's v2circlehi.
                        hlowin.Visible = False
                        hlobb.Visible = False

                        v2circlelo.Text = vraw(1)

                        v2circlelo.BackColor = visitorname.BackColor
                        v2circlelo.ForeColor = visitorname.ForeColor


                        v2circlelo.Visible = True
                        pxp.Text = puckcarrier & " sends a long pass up across center ice, " & _
                        "but " & passdefender & " intercepts it..."
                        zone = 2

                    Else
                        ' This fallback hides the six h3 labels and center. The eight h labels
                        ' tested above already have Visible False when this arm runs.
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        h3circlelo.Visible = False
                        h3lobb.Visible = False
                        center.Visible = False

                        vmid.Text = vraw(1)

                        vmid.BackColor = visitorname.BackColor
                        vmid.ForeColor = visitorname.ForeColor

                        vmid.Visible = True

                        pxp.Text = puckcarrier & " sends a long pass into the attacking zone, " & _
                        "but " & passdefender & " intercepts it..."
                        ' Landing on vmid sets zone 1, and it is the only steal target in this
                        ' branch that does so.
                        zone = 1

                    End If


                    ' vpossession becomes True before SwitchTab1, the assists are cleared, and the
                    ' defender takes the puck.
                    vpossession = True
                    SwitchTab1()

                    ' actiondice is raised after SwitchTab1. The closing block can change it
                    ' again.
                    actiondice = True

                    assist1 = ""
                    assist2 = ""

                    puckcarrier = passdefender


                ElseIf vpossession = False Then
                    ' This half is entered only when vpossession is False, so this branch runs
                    ' whenever neither player matched a check. The pass completes past the named
                    ' defender.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False


                    '************BREAKAWAY PASS*************

                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    If puckcarrier <> passreceiver Then
                        ' This text names passdefender as the player who was beaten, unlike the
                        ' branch for a defender on a check above.
                        pxp.Text = puckcarrier & " passes deep to " & passreceiver & _
                        ", who gets past " & passdefender & "! " & passreceiver & " is all alone on the breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " has an opening and races through space, " & _
                        "past " & passdefender & "! Coast to coast!  It's a breakaway!..."
                        skatesound()
                    End If

                    vmid.Text = hraw(1)

                    vmid.BackColor = homename.BackColor
                    vmid.ForeColor = homename.ForeColor

                    vmid.Visible = True
                    ' zone becomes 1 and the marker is vmid, the same result as the branch for a
                    ' defender on a check above.
                    zone = 1
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver

                End If
            ElseIf zone = 2 Then

                ' In zone 2, a completed home pass puts the marker on vcrease in zone 1.
                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (passreceiver <> hpen1check And passreceiver <> hpen2check And passreceiver <> hpen3check And passreceiver <> hpen4check) Then

                    '*************BREAKAWAY PASS*************

                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False


                    If puckcarrier <> passreceiver Then
                        pxp.Text = puckcarrier & " passes in to " & _
                        passreceiver & ", who gets free! " & _
                        passreceiver & " is all alone on the breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " races in alone!  It's a breakaway!..."
                        skatesound()
                    End If

                    ' In zone 2, a completed home pass ends on vcrease rather than vmid, with
                    ' hraw(1) and the home name colors.
                    vcrease.Text = hraw(1)

                    vcrease.BackColor = homename.BackColor
                    vcrease.ForeColor = homename.ForeColor
                    vcrease.Visible = True

                    ' zone moves from 2 to 1, and vpossession stays False for SwitchTab2.
                    zone = 1
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver

                ElseIf (passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check) And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    '*************SPLIT UP DEFENSE*************

                    passsound()
                    ' On a steal in zone 2, the v2 or center marker decides the new spot. The high
                    ' pair goes to vhiwin, the two middle labels and center go to vmid, and
                    ' anything else goes to vlowin. zone becomes 1 on every arm.
                    aftershot = False
                    delpengo = True

                    ' A marker that is on neither high v2 label, neither middle v2 label nor
                    ' center falls to the Else arm. Only the first test that matches is acted on.
                    If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                        v2hibb.Visible = False
                        v2circlehi.Visible = False

                        ' vhiwin takes the visitor name and colors because the defender's side now
                        ' owns the puck.
                        vhiwin.Text = vraw(1)

                        vhiwin.BackColor = visitorname.BackColor
                        vhiwin.ForeColor = visitorname.ForeColor

                        vhiwin.Visible = True
                        pxp.Text = puckcarrier & " passes it up, but " & passdefender & _
                        " takes the puck away in his own end..."

                    ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                        ' center is grouped with the middle v2 pair, so a marker at center ice
                        ' goes to vmid.
                        v2cwinhi.Visible = False
                        v2cwinlo.Visible = False
                        center.Visible = False

                        vmid.Text = vraw(1)

                        vmid.BackColor = visitorname.BackColor
                        vmid.ForeColor = visitorname.ForeColor


                        vmid.Visible = True
                        pxp.Text = puckcarrier & " sends a pass into the attacking zone, but " & _
                        passdefender & " comes away with it..."
                    Else
                        v2lobb.Visible = False
                        v2circlelo.Visible = False
                        hmid.Visible = False
                        vlowin.Text = vraw(1)

                        vlowin.BackColor = visitorname.BackColor
                        vlowin.ForeColor = visitorname.ForeColor

                        vlowin.Visible = True
                        pxp.Text = puckcarrier & " passes into the attacking zone, but " & _
                        passdefender & " takes control..."
                    End If

                    ' Every zone 2 steal ends in zone 1.
                    zone = 1
                    actiondice = True
                    ' vpossession flips to True before SwitchTab1, which keeps the pairing used on
                    ' every path.
                    vpossession = True
                    SwitchTab1()
                    ' actiondice is set both before and after SwitchTab1, so it ends this branch
                    ' True.
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    puckcarrier = passdefender

                ElseIf vpossession = False Then
                    ' Neither player matched a check, and vpossession is always False in this
                    ' half. The pass completes to vcrease past the named defender.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    '*************BREAKAWAY PASS*************

                    If puckcarrier <> passreceiver Then
                        ' This text names the defender the pass went through. When the carrier
                        ' keeps the puck himself, the next text names the defender he raced past.
                        pxp.Text = puckcarrier & " passes through " & passdefender & " to " & passreceiver & _
                        ", who races in alone! It's a breakaway!..."
                        passsound()
                    Else
                        pxp.Text = puckcarrier & " races past " & passdefender & "--in all alone!  It's a breakaway!..."
                        skatesound()
                    End If

                    ' The completed pass is marked on vcrease with the home name and colors, and
                    ' every label was hidden first.
                    vcrease.Text = hraw(1)

                    vcrease.BackColor = homename.BackColor
                    vcrease.ForeColor = homename.ForeColor

                    vcrease.Visible = True
                    zone = 1
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver

                End If
            ElseIf zone = 1 Then
                ' The roll gives 1 through 6, and only the steal branch below reads it.
                Dim defendhere As Integer
                ' The roll is drawn before the outcome is known, so each zone 1 home pass takes
                ' one value from Dice.
                defendhere = Dice.Next(1, 7)

                If (passdefender = vpen1check Or passdefender = vpen2check Or passdefender = vpen3check Or passdefender = vpen4check) And (passreceiver <> hpen1check And passreceiver <> hpen2check And passreceiver <> hpen3check And passreceiver <> hpen4check) Then
                    ' vcrease is tested before the labels are hidden, so the text can tell a
                    ' receiver already at the crease from one breaking in.
                    If vcrease.Visible = True Then
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes to " & passreceiver & _
                            ", who's all alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " is all alone with the puck!..."
                            skatesound()
                        End If
                    Else
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes to " & passreceiver & _
                            ", who breaks in alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " breaks in on net, all alone!..."
                            skatesound()
                        End If
                    End If
                    ' The labels are hidden only after the crease test above has read
                    ' vcrease.Visible.
                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    ' This completed pass always ends at vcrease, whichever v label the carrier
                    ' held.
                    vcrease.Text = hraw(1)

                    vcrease.BackColor = homename.BackColor
                    vcrease.ForeColor = homename.ForeColor

                    vcrease.Visible = True
                    zone = 1
                    SwitchTab2()
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver

                ElseIf (passdefender <> vpen1check And passdefender <> vpen2check And passdefender <> vpen3check And passdefender <> vpen4check) And (passreceiver = hpen1check Or passreceiver = hpen2check Or passreceiver = hpen3check Or passreceiver = hpen4check) Then
                    '*************PASS TO PENALTY BOX*************
                    passsound()
                    ' A visitor steal in zone 1 uses the carrier's v label and the roll to place
                    ' the marker, following the same table as the home steal in zone 4. If none of
                    ' the tested labels is visible, no label is changed here.
                    aftershot = False
                    ' Both flags are set before the table, so they hold even if no tested label is
                    ' visible.
                    delpengo = True
                    If vhibb.Visible = True Then
                        vhibb.Visible = False
                        ' Every value from 1 to 6 has its own Case, so one arm always runs from
                        ' vhibb.
                        Select Case defendhere
                            Case 1
                                pxp.Text = puckcarrier & " feeds the puck back to the near point, " & _
                                "stolen by " & passdefender & "..."

                                ' From vhibb, a roll of 1 goes to vhiwin. Rolls 2 to 6 go to
                                ' vhicircle, vmid, vcrease, vlowin and vlocircle in that order,
                                ' the same order as the home table from hhibb.
                                vhiwin.Text = vraw(1)

                                vhiwin.BackColor = visitorname.BackColor
                                vhiwin.ForeColor = visitorname.ForeColor


                                vhiwin.Visible = True
                            Case 2
                                pxp.Text = puckcarrier & " chips the puck over to the near circle, " & _
                                "taken away by " & passdefender & "..."

                                vhicircle.Text = vraw(1)

                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor

                                vhicircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier & " passes into the high slot, but it's taken away by " & passdefender & "..."
                                vmid.Text = vraw(1)

                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor

                                vmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier & " passes into the slot, but it's stolen by " & _
                                passdefender & "..."
                                vcrease.Text = vraw(1)

                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor

                                vcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but it's " & _
                                "intercepted by " & passdefender & "..."

                                vlowin.Text = vraw(1)

                                vlowin.BackColor = visitorname.BackColor
                                vlowin.ForeColor = visitorname.ForeColor
                                hmid.Visible = False
                                vlowin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but it's " & _
                                "intercepted by " & passdefender & "..."
                                vlocircle.Text = vraw(1)

                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor

                                vlocircle.Visible = True
                        End Select
                    ElseIf vlobb.Visible = True Then
                        vlobb.Visible = False
                        ' From vlobb, roll 1 goes to vlowin, 2 to vlocircle, 3 to vmid, 4 to
                        ' vcrease, 5 to vhiwin and 6 to vhicircle.
                        Select Case defendhere
                            Case 1
                                pxp.Text = puckcarrier & " feeds the puck back to the near point, " & _
                                "but it's taken by " & passdefender & "..."

                                vlowin.Text = vraw(1)

                                vlowin.BackColor = visitorname.BackColor
                                vlowin.ForeColor = visitorname.ForeColor
                                hmid.Visible = False
                                vlowin.Visible = True
                            Case 2
                                pxp.Text = puckcarrier & " chips the puck over to the near circle, " & _
                                "intercepted by " & passdefender & "..."
                                vlocircle.Text = vraw(1)

                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor

                                vlocircle.Visible = True
                            Case 3
                                pxp.Text = puckcarrier & " fires to the high slot, but it's well defended by " & passdefender & " who controls..."

                                vmid.Text = vraw(1)

                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor

                                vmid.Visible = True
                            Case 4
                                pxp.Text = puckcarrier & " passes into the slot, but " & _
                                passdefender & " is there with the intercept!..."

                                vcrease.Text = vraw(1)

                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor


                                vcrease.Visible = True
                            Case 5
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but " & _
                                passdefender & " is there with the intercept..."

                                vhiwin.Text = vraw(1)

                                vhiwin.BackColor = visitorname.BackColor
                                vhiwin.ForeColor = visitorname.ForeColor

                                vhiwin.Visible = True
                            Case 6
                                pxp.Text = puckcarrier & " sends a cross-ice pass, but " & _
                                passdefender & " takes it away..."
                                vhicircle.Text = vraw(1)

                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor


                                vhicircle.Visible = True
                        End Select
                    ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                        vhicircle.Visible = False
                        vlocircle.Visible = False

                        ' For example, a roll of 3 from vhicircle lands on vmid, and a roll of 4
                        ' lands on vcrease.
                        Select Case defendhere
                            Case 1, 2, 3
                                pxp.Text = puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                vmid.Text = vraw(1)

                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor

                                vmid.Visible = True
                            Case 4, 5, 6
                                pxp.Text = puckcarrier & " chips a pass into the slot, but " & passdefender & " takes it away..."
                                vcrease.Text = vraw(1)

                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor


                                vcrease.Visible = True
                        End Select
                    ElseIf vcrease.Visible = True Then
                        vcrease.Visible = False

                        ' From vcrease, pairs of rolls go to vhicircle, vlocircle and vmid, so the
                        ' steal never stays at the crease.
                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " has his pass stolen by " & _
                                passdefender & "..."
                                vhicircle.Text = vraw(1)

                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor

                                vhicircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " has his pass stolen by " & passdefender & "..."
                                vlocircle.Text = vraw(1)

                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor

                                vlocircle.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " has his pass stolen by " & passdefender & "..."
                                vmid.Text = vraw(1)

                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor

                                vmid.Visible = True
                        End Select
                    ElseIf vhiwin.Visible = True Then
                        vhiwin.Visible = False

                        ' From vhiwin, pairs of rolls go to vhicircle, vcrease and vmid, in that
                        ' order.
                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " has his pass taken away by " & _
                                passdefender & "..."
                                vhicircle.Text = vraw(1)

                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor

                                vhicircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " sends it into the slot, but " & _
                                passdefender & " comes away with the steal..."
                                vcrease.Text = vraw(1)

                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor


                                vcrease.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " passes into the high slot, stolen by " & passdefender & "..."
                                vmid.Text = vraw(1)

                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor


                                vmid.Visible = True
                        End Select
                    ElseIf vlowin.Visible = True Then
                        vlowin.Visible = False

                        ' From vlowin, pairs of rolls go to vlocircle, vcrease and vmid.
                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " has his pass stolen away by " & _
                                passdefender & "..."
                                vlocircle.Text = vraw(1)

                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor

                                vlocircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " sends it into the slot, but it's stolen by " & passdefender & "..."
                                vcrease.Text = vraw(1)

                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor


                                vcrease.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                vmid.Text = vraw(1)

                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor


                                vmid.Visible = True
                        End Select
                    ElseIf vmid.Visible = True Then
                        vmid.Visible = False


                        ' From vmid, pairs of rolls go to vhicircle, vcrease and vlocircle. The
                        ' text calls the vhicircle side right and the vlocircle side left, the
                        ' reverse of the home table from hmid.
                        Select Case defendhere
                            Case 1, 2
                                pxp.Text = puckcarrier & " passes right side, but " & passdefender & " is there with the steal..."

                                vhicircle.Text = vraw(1)

                                vhicircle.BackColor = visitorname.BackColor
                                vhicircle.ForeColor = visitorname.ForeColor

                                vhicircle.Visible = True
                            Case 3, 4
                                pxp.Text = puckcarrier & " sends it into the slot, but " & passdefender & " knocks the puck away..."

                                vcrease.Text = vraw(1)

                                vcrease.BackColor = visitorname.BackColor
                                vcrease.ForeColor = visitorname.ForeColor

                                vcrease.Visible = True
                            Case 5, 6
                                pxp.Text = puckcarrier & " passes left side, intercepted by " & passdefender & "..."
                                vlocircle.Text = vraw(1)

                                vlocircle.BackColor = visitorname.BackColor
                                vlocircle.ForeColor = visitorname.ForeColor

                                vlocircle.Visible = True
                        End Select
                    End If

                    ' A steal in zone 1 leaves zone at 1. The visitors now carry the puck there.
                    zone = 1
                    ' actiondice is set both before and after SwitchTab1, so it ends this branch
                    ' True.
                    actiondice = True

                    vpossession = True
                    SwitchTab1()
                    actiondice = True
                    assist1 = ""
                    assist2 = ""
                    ' The assists are cleared before the defender takes the puck, so the visitors
                    ' start a fresh assist chain.
                    puckcarrier = passdefender


                ElseIf vpossession = False Then

                    ' Neither player matched a check. The crease text is chosen before the labels
                    ' are hidden.
                    If vcrease.Visible = True Then
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes through " & passdefender & " to " & passreceiver & _
                            ", who's all alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " is all alone with the puck!..."
                            skatesound()
                        End If
                    Else
                        If puckcarrier <> passreceiver Then
                            pxp.Text = puckcarrier & " passes through " & passdefender & " to " & passreceiver & _
                            ", who breaks in alone!..."
                            passsound()
                        Else
                            pxp.Text = puckcarrier & " breaks in on net, all alone!..."
                            skatesound()
                        End If
                    End If

                    vhibb.Visible = False
                    vhiwin.Visible = False
                    vhicircle.Visible = False
                    vcrease.Visible = False
                    vmid.Visible = False
                    vlocircle.Visible = False
                    vlowin.Visible = False
                    vlobb.Visible = False
                    v2hibb.Visible = False
                    v2circlehi.Visible = False
                    v2cwinhi.Visible = False
                    v2cwinlo.Visible = False
                    v2circlelo.Visible = False
                    v2lobb.Visible = False
                    center.Visible = False
                    hhibb.Visible = False
                    hhiwin.Visible = False
                    hhicircle.Visible = False
                    hcrease.Visible = False
                    hmid.Visible = False
                    hlocircle.Visible = False
                    hlowin.Visible = False
                    hlobb.Visible = False
                    h3hibb.Visible = False
                    h3circlehi.Visible = False
                    h3cwinhi.Visible = False
                    h3cwinlo.Visible = False
                    h3circlelo.Visible = False
                    h3lobb.Visible = False

                    ' The completed pass ends on vcrease with the home name and colors, whatever
                    ' label the carrier held.
                    vcrease.Text = hraw(1)

                    vcrease.BackColor = homename.BackColor
                    vcrease.ForeColor = homename.ForeColor


                    vcrease.Visible = True
                    zone = 1
                    SwitchTab2()
                    ' The closing block clears shotchance only on its two power-play branches and
                    ' its delayed-penalty branch.
                    shotchance = True
                    If puckcarrier <> passreceiver Then
                        If assist1 <> "" Then
                            assist2 = assist1
                        End If
                        assist1 = puckcarrier
                    End If
                    puckcarrier = passreceiver
                End If
            End If
        End If
        ' Completed passes never touch aftershot, so a True value carried in from before this call
        ' ends the method here without checkclock. Every steal sets aftershot to False, which
        ' keeps it away from this exit so the penalty tests below can run.
        If aftershot = True Then
            ' Leaving here skips checkclock and every flag reset below.
            Exit Sub
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
            ' This branch runs when there is no delayed penalty, a steal happened in this call,
            ' the visitors now hold the puck in zone 1 or 2, the home side has either power play
            ' flag set, and the clock text is not "00:00". It clears the play flags and delpengo.
            ' It then sets vclear or grants another action roll, depending on vpulltime, and
            ' leaves without checkclock.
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
            ' With vpulltime False, vclear is set and actiondice stays False from the reset above.
            ' With vpulltime True, actiondice is turned back on instead.
            If vpulltime = False Then
                vclear = True
            Else
                actiondice = True
            End If
            ' Exiting here skips checkclock.
            Exit Sub
        ElseIf DELAYEDPENALTY = False And delpengo = True And vpossession = False And (VPOWERPLAY = True Or VPOWERPLAY2 = True) And zone > 2 And time <> "00:00" Then
            ' This mirrors the branch above for a home steal in zone 3 or 4 while the visitors
            ' have either power play flag. hpulltime chooses between hclear and another action
            ' roll.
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

            ' With hpulltime False, hclear is set and actiondice stays False. With hpulltime True,
            ' actiondice is turned back on.
            If hpulltime = False Then
                hclear = True
            Else
                actiondice = True
            End If
            Exit Sub
        ElseIf DELAYEDPENALTY = True And delpengo = True Then
            ' This branch covers a steal during a delayed penalty. clockrollspecial runs before
            ' the whistle text is appended to the play-by-play. Both goalie pull flags and their
            ' labels are reset, and the play flags are cleared. delpengo stays True on this path.
            clockrollspecial()
            ' Appending with & keeps the current pxp text in front of the whistle message.
            pxp.Text = pxp.Text & " There's the whistle..."
            touchwhistle()
            ' Both pull flags are cleared along with the vpull and hpull labels, so neither side's
            ' pull state lasts past the stoppage.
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
            ' This exit also skips checkclock.
            Exit Sub
        Else
            ' Any other outcome clears delpengo, so a steal that met none of the branches above
            ' does not reach the next call. Play then goes on through checkclock.
            delpengo = False
            ' checkclock is reached only from this arm, after delpengo has already been cleared.
            checkclock()
        End If

    End Sub


End Class
