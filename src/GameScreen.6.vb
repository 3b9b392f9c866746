' Works out one pass for the side holding the puck, recording the result in Module1 fields and
' rink labels. The mirrored visitor and home halves each pick a defender and a receiver by die,
' look up two ratings by name, and let Module1.zone choose a block where penalty-box names or a
' rating contest decide the outcome. Outcomes move the marker label, rewrite pxp.Text, play a
' sound and call SwitchTab1 or SwitchTab2 before changing assists and puckcarrier. A shared tail
' reads delpengo and the penalty flags to start a clear, blow a whistle or call checkclock.
Imports System.Media

Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves one pass for the side in possession. It picks the receiver (x) and the defender
    ''' from the dice, skips ineligible slots, and looks up both ratings. It then completes the pass
    ''' (new zone, new carrier, assists shifted), hands the puck to the defender, or calls
    ''' DumpthePuck. Finally it settles delayed-penalty, power-play clear and clock handling. All
    ''' game state lives in Module1 fields and the rink labels.
    ''' </summary>
    Sub passtwo()
        ' True only when period is above 3 and ComboBox4 index 3 is selected. It is read only by
        ' the two long-pass guards, where it has the same effect as a power play for that side.
        Dim cando2 As Boolean = False
        ' VB's And does not short-circuit, so ComboBox4's SelectedIndex is read on every call,
        ' whatever the period. Example: period 4 with index 3 gives True; period 4 with index 2,
        ' or period 3 with index 3, gives False. cando2 is a local rebuilt at the start of each
        ' call, so a setting that held during an earlier pass never carries into this one.
        If Module1.period > 3 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
            cando2 = True
        Else
            cando2 = False
        End If
        ' Receiver name, compared by value with the carrier and with the pen*check names.
        Dim x As String
        ' True runs the visitor code and False the mirrored home code. Visitors attack from zone 1
        ' through 3 to 4, and the home side from zone 4 through 2 to 1.
        If Module1.vpossession = True Then
            ' Each side's player is chosen by its own die. whitedice always indexes the visitor
            ' grids and yellowdice always indexes the home grids. The loops below move the index
            ' until the slot is eligible, and the moved value is the one later code sees.
            Module1.passdefender = Homedefense(0, yellowdice).Value
            ' The search loops below reset only the value 10 back to 0, so they stay inside slots
            ' 0 to 9 only when each die enters this method within that range. Both names are read
            ' here before any eligibility test, so a starting slot that turns out to be OUT or
            ' blank is still read once. The defender and receiver searches are independent, and
            ' either may move its die.
            x = visitoroffense(0, whitedice).Value
            ' A slot is skipped when its status is OUT or its name starts with a space.
            ' Substring(0, 1) throws on an empty name, so every slot must hold at least one
            ' character. If all ten home defense slots are OUT or blank, this loop never ends.
            If Module1.hdstatus(Module1.yellowdice) = "OUT" Or Module1.passdefender.Substring(0, 1) = " " Then
                ' The Or in the test above does not short-circuit, so Substring also runs on a
                ' slot that is already OUT; the rule that no name may be empty therefore covers
                ' OUT slots as well. The body advances the index before reading it, so the
                ' starting slot is never tested again, and the loop keeps the first eligible slot
                ' after it in wrap order, for example 9, then 0, then 1 when starting from 8.
                Do
                    Module1.yellowdice = Module1.yellowdice + 1
                    ' Wraps from 9 back to 0. Example: starting at 8 with slots 8 and 9 OUT, the
                    ' search stops at slot 0 if that slot is eligible. yellowdice is a Module1
                    ' field, so the advanced value stays in place after this call.
                    If Module1.yellowdice = 10 Then : Module1.yellowdice = 0 : End If
                    Module1.passdefender = Homedefense(0, yellowdice).Value

                Loop Until Module1.hdstatus(Module1.yellowdice) <> "OUT" And Module1.passdefender.Substring(0, 1) <> " "
            End If
            ' Same skip rule for the receiver, using vostatus and visitoroffense. The search can
            ' land on the current puck carrier. The text and assist code below treat that case as
            ' the carrier skating with the puck, not as a pass.
            If Module1.vostatus(whitedice) = "OUT" Or x.Substring(0, 1) = " " Then
                ' Example of the receiver search: whitedice 8, slot 8 OUT, slot 9 named with a
                ' leading space, slot 0 eligible. The body steps to 9 and rejects it, steps to 10,
                ' wraps to 0 and stops, leaving whitedice at 0 and x holding slot 0's name. That
                ' final whitedice is what the visitor tie-break compares against 5, so the search
                ' itself can change whether a tied pass completes.
                Do
                    Module1.whitedice = Module1.whitedice + 1
                    If Module1.whitedice = 10 Then : Module1.whitedice = 0 : End If
                    x = visitoroffense(0, whitedice).Value
                Loop Until Module1.vostatus(whitedice) <> "OUT" And x.Substring(0, 1) <> " "

            End If
            ' All four ratings are zeroed on every call. Only vpasserrating and hdefendrating are
            ' filled in this branch, and the other two stay 0.
            Module1.vpasserrating = 0
            ' Zeroing all four before the lookups means no rating left over from an earlier call
            ' can reach this call's comparison. Each lookup chain below ends in an Else, so the
            ' passer and defender ratings are always assigned again, and both compared values come
            ' from this call's carrier and defender.
            Module1.hpasserrating = 0
            Module1.vdefendrating = 0
            Module1.hdefendrating = 0
            ' Row 0 of each grid holds the name and row 3 the rating used here. The carrier is
            ' matched by name, defense columns first and then offense, so a name present in both
            ' grids takes the defense rating. With duplicate names, the lowest column wins.
            If (Module1.puckcarrier = visitordefense(0, 0).Value) Then
                ' CInt throws InvalidCastException when the rating cell is not numeric text.
                Module1.vpasserrating = CInt(visitordefense(3, 0).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 1).Value) Then
                ' The chain stops at the first matching name, so only one rating cell is converted
                ' per call. A non-numeric rating in a slot that does not match is never read and
                ' cannot throw; only the matched slot's cell, or offense slot 9 in the closing
                ' Else, goes through CInt. Ten defense arms and nine offense arms are tested by
                ' name.
                Module1.vpasserrating = CInt(visitordefense(3, 1).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 2).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 2).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 3).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 3).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 4).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 4).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 5).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 5).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 6).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 6).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 7).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 7).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 8).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 8).Value)
            ElseIf (Module1.puckcarrier = visitordefense(0, 9).Value) Then
                Module1.vpasserrating = CInt(visitordefense(3, 9).Value)

            ElseIf (Module1.puckcarrier = visitoroffense(0, 0).Value) Then
                ' Reached only after none of the ten defense names matched. An offense carrier is
                ' rated from the same (3, n) position in visitoroffense that a defender uses in
                ' visitordefense, so the contest below treats a number from either grid the same
                ' way.
                Module1.vpasserrating = CInt(visitoroffense(3, 0).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 1).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 1).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 2).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 2).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 3).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 3).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 4).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 4).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 5).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 5).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 6).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 6).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 7).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 7).Value)
            ElseIf (Module1.puckcarrier = visitoroffense(0, 8).Value) Then
                Module1.vpasserrating = CInt(visitoroffense(3, 8).Value)
            Else
                ' A carrier whose name matches none of the nineteen names tested above gets
                ' offense slot 9's rating, not 0.
                Module1.vpasserrating = CInt(visitoroffense(3, 9).Value)
            End If

            ' passdefender came from Homedefense(0, yellowdice), so this search normally finds
            ' that same column. It returns a different column's rating only when an earlier column
            ' has the same name.
            If Module1.passdefender = Homedefense(0, 0).Value Then
                ' Example: yellowdice ended at 6 and no Homedefense name in slots 0 to 5 equals
                ' slot 6's name; the chain skips six arms, matches the slot-6 arm, and
                ' hdefendrating becomes CInt of Homedefense(3, 6). Only this value and
                ' vpasserrating are compared in the visitor contests below.
                Module1.hdefendrating = CInt(Homedefense(3, 0).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 1).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 1).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 2).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 2).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 3).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 3).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 4).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 4).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 5).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 5).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 6).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 6).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 7).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 7).Value)
            ElseIf (Module1.passdefender = Homedefense(0, 8).Value) Then
                Module1.hdefendrating = CInt(Homedefense(3, 8).Value)
            Else
                ' Fallback: a defender name matching none of columns 0 to 8 takes column 9's
                ' rating.
                Module1.hdefendrating = CInt(Homedefense(3, 9).Value)
            End If

            ' passISstolen is a one-shot flag and is cleared on every pass that reaches here.
            ' -10000 fails the strict comparison against any defender rating above -10000, and the
            ' tie test only if the defender is also at -10000, so on the rating path the pass is
            ' intercepted. The two penalty-box branches below ignore ratings, so the flag has no
            ' effect when one of them decides the pass, yet it is still consumed.
            If Module1.passISstolen = True Then
                Module1.passISstolen = False
                Module1.vpasserrating = -10000
            End If



            ' The four pen*check fields hold names, compared by plain string equality with the
            ' defender and the receiver. When both the defender and the receiver are listed,
            ' neither side plays the pass and DumpthePuck takes over. Zone, possession, carrier,
            ' assists and delpengo are not touched on this path, but the end-of-step block below
            ' still runs.
            If (passdefender = Module1.hpen1check Or passdefender = Module1.hpen2check Or passdefender = Module1.hpen3check Or passdefender = Module1.hpen4check) And (x = Module1.vpen1check Or x = Module1.vpen2check Or x = Module1.vpen3check Or x = Module1.vpen4check) Then
                ' The two name lists split every pass four ways: defender and receiver both listed
                ' hands off to DumpthePuck; only the defender listed completes the pass; only the
                ' receiver listed is a turnover; neither listed leaves it to the ratings. Each
                ' inner test is the exact complement of the one it pairs with (<> joined by And
                ' against = joined by Or), so exactly one path runs in every zone. This test comes
                ' before the zone dispatch, so the hand-off path draws no roles value.
                DumpthePuck()
            Else
                ' Long-pass branch: from zone 1 the visitors reach only zone 3. When VPOWERPLAY,
                ' VPOWERPLAY2 or cando2 is set, zone 1 skips this branch and falls through to the
                ' final Else, where the same pass goes straight to zone 4.
                If Module1.zone = 1 And Module1.VPOWERPLAY = False And Module1.VPOWERPLAY2 = False And cando2 = False Then


                    ' The defender is listed in the box and the receiver is not, so the pass
                    ' completes without a rating test. This holds even when passISstolen forced
                    ' the passer's rating down.
                    If (passdefender = Module1.hpen1check Or passdefender = Module1.hpen2check Or passdefender = Module1.hpen3check Or passdefender = Module1.hpen4check) And (x <> Module1.vpen1check And x <> Module1.vpen2check And x <> Module1.vpen3check And x <> Module1.vpen4check) Then


                        ' The puck position is whichever rink label is visible. Labels starting
                        ' with v mark zone 1, v2 zone 2, h3 zone 3 and h zone 4, with center
                        ' shared. The ElseIf order decides the destination, so if two markers are
                        ' visible the earlier test wins.
                        If vhibb.Visible = True Or vhiwin.Visible = True Then
                            ' Only the first visible pair is hidden and replaced. Example: with
                            ' vmid visible the first two tests fail, vmid and vlocircle are
                            ' hidden, h3cwinlo shows vraw(1), and pxp gets the long-pass text. If
                            ' none of the listed labels is visible, this chain has no closing
                            ' Else, so no marker moves and no sound plays from it, yet zone, tab,
                            ' assists and carrier below still change.
                            vhibb.Visible = False
                            vhiwin.Visible = False
                            ' The marker shows vraw(1) in the visitor name colors. In this code
                            ' the marker colors always match the side left holding the puck.
                            h3circlehi.Text = Module1.vraw(1)
                            ' BackColor and ForeColor are copied from visitorname at this moment,
                            ' so the marker takes the visitor name label's current colors; a later
                            ' color change on visitorname reaches only markers placed after it.
                            h3circlehi.BackColor = visitorname.BackColor
                            h3circlehi.ForeColor = visitorname.ForeColor
                            h3circlehi.Visible = True
                            ' pxp.Text is assigned, so the text of the previous step is replaced.
                            ' The one place in this method that appends instead is the
                            ' delayed-penalty whistle at the end, which therefore follows whatever
                            ' line this outcome wrote.
                            pxp.Text = Module1.puckcarrier & " passes long up to " & x & " across center ice..."
                            passsound()
                        ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                            ' Mapping used by all three outcomes of this long pass: vhibb or
                            ' vhiwin to h3circlehi, vhicircle or vcrease to h3cwinhi, vmid or
                            ' vlocircle to h3cwinlo, vlowin or vlobb to h3circlelo. No zone-2
                            ' label and not center is tested, so a marker sitting there matches
                            ' nothing here; the turnover and loss chains send such a marker to
                            ' h3circlelo through their closing Else.
                            vhicircle.Visible = False
                            vcrease.Visible = False
                            h3cwinhi.Text = Module1.vraw(1)
                            h3cwinhi.BackColor = visitorname.BackColor
                            h3cwinhi.ForeColor = visitorname.ForeColor
                            h3cwinhi.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes deep to " & x & " across center ice..."
                            passsound()
                        ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                            vmid.Visible = False
                            vlocircle.Visible = False
                            h3cwinlo.Text = Module1.vraw(1)
                            h3cwinlo.BackColor = visitorname.BackColor
                            h3cwinlo.ForeColor = visitorname.ForeColor
                            h3cwinlo.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a long pass up to " & x & " across center ice..."
                            passsound()
                        ElseIf vlowin.Visible = True Or vlobb.Visible = True Then
                            vlowin.Visible = False
                            vlobb.Visible = False
                            h3circlelo.Text = Module1.vraw(1)
                            h3circlelo.BackColor = visitorname.BackColor
                            h3circlelo.ForeColor = visitorname.ForeColor
                            h3circlelo.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass down the wing for " & x & " across center ice..."
                            passsound()
                        End If
                        ' When the carrier was drawn as his own receiver, the pass text is
                        ' replaced by a skate and skatesound plays after passsound has already
                        ' played.
                        If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates free with the puck, up over center ice..." : skatesound() : End If
                        ' Every outcome that leaves the visitors with the puck calls SwitchTab1.
                        ' Every outcome that hands it to the home side calls SwitchTab2.
                        Module1.zone = 3
                        ' zone is set before SwitchTab1 runs, while actiondice, the assists and
                        ' puckcarrier change only after it returns, so anything SwitchTab1 reads
                        ' from Module1 sees the new zone together with the old carrier and the
                        ' assists from before this pass.
                        SwitchTab1()
                        ' Arrival in zone 3 sets actiondice. Only arrival in the shooting zone, 4
                        ' for visitors, sets shotchance.
                        Module1.actiondice = True
                        ' The assist shift must run before puckcarrier is overwritten. The passer
                        ' becomes assist1 and the old assist1 moves to assist2. Example: A passes
                        ' to B, then B passes to C, leaving assist1 = B and assist2 = A. When
                        ' assist1 is empty, assist2 is left as it was. When the carrier skates
                        ' with the puck (x is the carrier), neither assist changes.
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        ' Set last because the play text and the assist shift above both read the
                        ' old carrier.
                        Module1.puckcarrier = x


                    ElseIf (passdefender <> Module1.hpen1check And passdefender <> Module1.hpen2check And passdefender <> Module1.hpen3check And passdefender <> Module1.hpen4check) And (x = Module1.vpen1check Or x = Module1.vpen2check Or x = Module1.vpen3check Or x = Module1.vpen4check) Then
                        ' The receiver is listed in the box and the defender is not, so this is
                        ' always a turnover, whatever the ratings.
                        passsound()
                        ' delpengo records that a turnover happened in this call. The end-of-step
                        ' block reads it to blow a delayed-penalty whistle or to start a clear.
                        Module1.delpengo = True
                        ' Unlike the completion chain above, this chain ends in a bare Else, so a
                        ' turnover always places a marker: any origin not caught by the first
                        ' three tests is treated as the low wing, and vlowin and vlobb are hidden
                        ' whether or not either was visible.
                        If vhibb.Visible = True Or vhiwin.Visible = True Then
                            vhibb.Visible = False
                            vhiwin.Visible = False
                            ' Home colors and hraw(1): the marker now shows the home side in
                            ' possession.
                            h3circlehi.Text = Module1.hraw(1)
                            ' The home side's marker goes to the same zone-3 label a completion
                            ' from this origin would have used, so the destination depends only on
                            ' the origin marker; only the text, the colors and the side shown on
                            ' the label reveal who won.
                            h3circlehi.BackColor = homename.BackColor
                            h3circlehi.ForeColor = homename.ForeColor
                            h3circlehi.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a long pass up across center ice, but it's taken by " & passdefender & "..."

                        ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                            vhicircle.Visible = False
                            vcrease.Visible = False
                            h3cwinhi.Text = Module1.hraw(1)
                            h3cwinhi.BackColor = homename.BackColor
                            h3cwinhi.ForeColor = homename.ForeColor
                            h3cwinhi.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes it deep across center ice, but it's taken away by " & passdefender & "..."
                        ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                            vmid.Visible = False
                            vlocircle.Visible = False
                            h3cwinlo.Text = Module1.hraw(1)
                            h3cwinlo.BackColor = homename.BackColor
                            h3cwinlo.ForeColor = homename.ForeColor
                            h3cwinlo.Visible = True
                            pxp.Text = Module1.puckcarrier & " zips a long pass past center ice, but " & passdefender & " steals the puck..."
                        Else
                            ' Fallback: any marker not matched above is treated as a low-wing or
                            ' low-board spot.
                            vlowin.Visible = False
                            vlobb.Visible = False
                            h3circlelo.Text = Module1.hraw(1)
                            h3circlelo.BackColor = homename.BackColor
                            h3circlelo.ForeColor = homename.ForeColor
                            h3circlelo.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a long saucer pass, but " & passdefender & " intercepts it across center ice..."

                        End If
                        ' With zone 3 and vpossession False, a later home pass matches none of the
                        ' home tests for zone 4, 2 or 1, so it goes to the home branch's final
                        ' Else and, if it completes, lands straight in zone 1.
                        Module1.zone = 3
                        ' Possession flips before SwitchTab2 is called.
                        Module1.vpossession = False
                        ' SwitchTab2 runs after possession flips but before the assists are
                        ' cleared and the carrier changes, so during that call Module1 shows the
                        ' home side in possession while puckcarrier still names the visitor
                        ' passer.
                        SwitchTab2()
                        Module1.actiondice = True
                        ' A turnover wipes both assists, so the defender's side starts a fresh
                        ' chain.
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        ' The defender takes over at the destination zone of the failed pass, zone
                        ' 3 here.
                        Module1.puckcarrier = passdefender
                    Else

                        '==================================== long-range DIFFICULTY               NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                        If Module1.vpasserrating > Module1.hdefendrating Or Module1.vpasserrating = Module1.hdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then

                            ' Reached when the visitor passer wins. And binds tighter than Or, so
                            ' the test reads: strictly higher, or tied with ComboBox5 index 1 and
                            ' whitedice 0 to 4. Example: passer 7 against defender 7 completes at
                            ' index 1 with whitedice 3, fails at index 1 with whitedice 6, and
                            ' always fails at index 0. A tie at any other index also fails.
                            ' whitedice here is the receiver's slot after the skip loop above, not
                            ' the raw roll.
                            If vhibb.Visible = True Or vhiwin.Visible = True Then
                                ' Example with unequal ratings: passer 9 against defender 6 wins
                                ' under any ComboBox5 setting and any dice; passer 5 against
                                ' defender 6 always loses here, because both parts of the tie
                                ' clause need equal ratings. Only exact ties depend on ComboBox5
                                ' and whitedice.
                                vhibb.Visible = False
                                vhiwin.Visible = False
                                h3circlehi.Text = Module1.vraw(1)
                                h3circlehi.BackColor = visitorname.BackColor
                                h3circlehi.ForeColor = visitorname.ForeColor
                                h3circlehi.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends it deep through " & passdefender & " and hits " & x & " across center ice..."
                                passsound()
                            ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                                vhicircle.Visible = False
                                vcrease.Visible = False
                                h3cwinhi.Text = Module1.vraw(1)
                                h3cwinhi.BackColor = visitorname.BackColor
                                h3cwinhi.ForeColor = visitorname.ForeColor
                                h3cwinhi.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends a long pass wide of " & passdefender & " to " & x & " across center ice..."
                                passsound()
                            ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                                vmid.Visible = False
                                vlocircle.Visible = False
                                h3cwinlo.Text = Module1.vraw(1)
                                h3cwinlo.BackColor = visitorname.BackColor
                                h3cwinlo.ForeColor = visitorname.ForeColor
                                h3cwinlo.Visible = True
                                pxp.Text = Module1.puckcarrier & " fires a long pass around " & passdefender & " up to " & x & " across center ice..."
                                passsound()
                            ElseIf vlowin.Visible = True Or vlobb.Visible = True Then
                                vlowin.Visible = False
                                vlobb.Visible = False
                                h3circlelo.Text = Module1.vraw(1)
                                h3circlelo.BackColor = visitorname.BackColor
                                h3circlelo.ForeColor = visitorname.ForeColor
                                h3circlelo.Visible = True
                                pxp.Text = Module1.puckcarrier & " zips the puck past " & passdefender & " deep to " & x & ", who collects it across center ice..."
                                passsound()
                            End If
                            ' On a carrier-skates result, the skate text names the defender he
                            ' beat.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates the puck up, past " & passdefender & " and across center ice..." : skatesound() : End If
                            ' No completion path sets delpengo, so it keeps the value it had on
                            ' entry. An earlier call that ended through the plain checkclock path
                            ' cleared it, so after such a call a completed pass reaches the
                            ' end-of-step block with delpengo False.
                            Module1.zone = 3
                            SwitchTab1()
                            Module1.actiondice = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x
                        Else
                            ' Rating loss, including every pass forced down by passISstolen: the
                            ' home defender intercepts across center.
                            passsound()
                            Module1.delpengo = True
                            ' In this branch passsound plays before any marker moves, and the
                            ' carrier-is-receiver rewrite below adds no skate sound, so a lost
                            ' long pass plays only passsound even when the carrier was his own
                            ' receiver.
                            If vhibb.Visible = True Or vhiwin.Visible = True Then
                                vhibb.Visible = False
                                vhiwin.Visible = False
                                h3circlehi.Text = Module1.hraw(1)
                                h3circlehi.BackColor = homename.BackColor
                                h3circlehi.ForeColor = homename.ForeColor
                                h3circlehi.Visible = True
                                pxp.Text = Module1.puckcarrier & " tries to send the long pass to " & x & " across center ice, but it's taken by " & passdefender & "..."
                            ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                                vhicircle.Visible = False
                                vcrease.Visible = False
                                h3cwinhi.Text = Module1.hraw(1)
                                h3cwinhi.BackColor = homename.BackColor
                                h3cwinhi.ForeColor = homename.ForeColor
                                h3cwinhi.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes deep for " & x & ", but it's taken away by " & passdefender & " across center ice..."
                            ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                                vmid.Visible = False
                                vlocircle.Visible = False
                                h3cwinlo.Text = Module1.hraw(1)
                                h3cwinlo.BackColor = homename.BackColor
                                h3cwinlo.ForeColor = homename.ForeColor
                                h3cwinlo.Visible = True
                                pxp.Text = Module1.puckcarrier & " wings a long pass for " & x & " across center ice, but " & passdefender & " steals the puck..."
                            Else
                                vlowin.Visible = False
                                vlobb.Visible = False
                                h3circlelo.Text = Module1.hraw(1)
                                h3circlelo.BackColor = homename.BackColor
                                h3circlelo.ForeColor = homename.ForeColor
                                h3circlelo.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends a long pass up-ice, but " & passdefender & " takes it away from " & x & " across center ice..."
                            End If
                            ' When the carrier was his own receiver there is no teammate to name,
                            ' so the text is rewritten as a plain interception.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a long pass up past center ice, but " & passdefender & " is there with the intercept..." : End If

                            ' This leaves exactly the state the penalty-box turnover above leaves:
                            ' zone 3, home possession, actiondice set, delpengo set, both assists
                            ' empty and the defender as carrier. Only pxp.Text differs between the
                            ' two paths.
                            Module1.zone = 3
                            Module1.vpossession = False
                            SwitchTab2()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If
                ElseIf Module1.zone = 3 Then
                    ' From zone 3 the visitors move into zone 4, their shooting zone. Both
                    ' penalty-box branches and the rating test below follow the same rules as in
                    ' zone 1.
                    If (passdefender = Module1.hpen1check Or passdefender = Module1.hpen2check Or passdefender = Module1.hpen3check Or passdefender = Module1.hpen4check) And (x <> Module1.vpen1check And x <> Module1.vpen2check And x <> Module1.vpen3check And x <> Module1.vpen4check) Then


                        ' High-side markers lead to hhiwin, middle markers and center to hmid, and
                        ' anything else falls to hlowin.
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                            ' Zone-3 markers map into the visitors' attacking zone. Example: after
                            ' a long pass that landed on h3cwinhi, the first test fails, the
                            ' middle test matches, h3cwinhi, h3cwinlo and center are hidden, and
                            ' hmid shows vraw(1). A marker on h3cwinlo or center takes the same
                            ' route.
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            hhiwin.Text = Module1.vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                            ' The penalty-box completion texts name no defender, since no contest
                            ' took place; the rating-win texts further down name passdefender as
                            ' the player beaten.
                            pxp.Text = Module1.puckcarrier & " passes cleanly to " & x & " on the attack..."
                            passsound()
                        ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                            h3cwinhi.Visible = False
                            h3cwinlo.Visible = False
                            center.Visible = False
                            hmid.Text = Module1.vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a pass to " & x & " who's across the blue line on the attack..."
                            passsound()
                        Else
                            h3lobb.Visible = False
                            h3circlelo.Visible = False
                            hlowin.Text = Module1.vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes to " & x & " into the attacking zone..."
                            passsound()
                        End If
                        If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates the puck up quickly on the attack..." : skatesound() : End If
                        ' With the visitors now in zone 4, their next pass reaches the zone-4
                        ' block, which keeps zone at 4 on a completion, so a run of completed
                        ' passes there sets shotchance on each one.
                        Module1.zone = 4
                        SwitchTab1()
                        ' Entering zone 4 offers a shot through shotchance rather than another
                        ' action roll.
                        Module1.shotchance = True
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x

                    ElseIf (passdefender <> Module1.hpen1check And passdefender <> Module1.hpen2check And passdefender <> Module1.hpen3check And passdefender <> Module1.hpen4check) And (x = Module1.vpen1check Or x = Module1.vpen2check Or x = Module1.vpen3check Or x = Module1.vpen4check) Then
                        passsound()
                        Module1.delpengo = True
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            ' A turnover here shows hraw(1) on the same label the completion would
                            ' use: h3hibb or h3circlehi to hhiwin, the middle group to hmid,
                            ' anything else to hlowin. The home side thus gains the puck in zone
                            ' 4, and no marker is left in zone 3.
                            hhiwin.Text = Module1.hraw(1)
                            hhiwin.BackColor = homename.BackColor
                            hhiwin.ForeColor = homename.ForeColor
                            hhiwin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes it up, but " & passdefender & " takes the puck away in his own end..."

                        ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                            h3cwinhi.Visible = False
                            h3cwinlo.Visible = False
                            center.Visible = False
                            hmid.Text = Module1.hraw(1)
                            hmid.BackColor = homename.BackColor
                            hmid.ForeColor = homename.ForeColor
                            hmid.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a pass into the attacking zone, but " & passdefender & " comes away with it..."
                        Else
                            h3lobb.Visible = False
                            h3circlelo.Visible = False
                            hlowin.Text = Module1.hraw(1)
                            hlowin.BackColor = homename.BackColor
                            hlowin.ForeColor = homename.ForeColor
                            hlowin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes into the attacking zone, but " & passdefender & " takes control..."

                        End If
                        ' The home side now holds the puck in zone 4. If HPOWERPLAY, HPOWERPLAY2
                        ' and cando2 are all False, its next pass takes the home long-pass branch
                        ' and lands in zone 2; if any of them is set, that pass goes through the
                        ' home final Else to zone 1.
                        Module1.zone = 4
                        ' actiondice is set both before and after SwitchTab2. The end-of-step
                        ' block may still clear it.
                        Module1.actiondice = True
                        Module1.vpossession = False
                        SwitchTab2()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                    Else
                        If Module1.vpasserrating > Module1.hdefendrating Or Module1.vpasserrating = Module1.hdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then
                            ' Same destinations as the penalty-box completion above. Only the text
                            ' names the beaten defender.
                            If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                                ' Both zone-3 completion chains, this one and the penalty-box one
                                ' above, close with a bare Else, so every zone-3 completion shows
                                ' a marker in zone 4. The zone-1 long-pass completions have no
                                ' such Else and can leave the markers unchanged.
                                h3hibb.Visible = False
                                h3circlehi.Visible = False
                                hhiwin.Text = Module1.vraw(1)
                                hhiwin.BackColor = visitorname.BackColor
                                hhiwin.ForeColor = visitorname.ForeColor
                                hhiwin.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes through " & passdefender & ", " & x & " goes on the attack..."
                                passsound()
                            ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                                h3cwinhi.Visible = False
                                h3cwinlo.Visible = False
                                center.Visible = False
                                hmid.Text = Module1.vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                                pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " to " & x & " who's across the blue line on the attack..."
                                passsound()
                            Else
                                h3lobb.Visible = False
                                h3circlelo.Visible = False
                                hlowin.Text = Module1.vraw(1)
                                hlowin.BackColor = visitorname.BackColor
                                hlowin.ForeColor = visitorname.ForeColor
                                hlowin.Visible = True
                                pxp.Text = Module1.puckcarrier & " skates by " & passdefender & " and passes to " & x & " into the attacking zone..."
                                passsound()
                            End If
                            ' When the carrier skates it in himself, skatesound plays after
                            ' passsound.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates the puck up, past " & passdefender & " into the attacking zone..." : skatesound() : End If
                            Module1.zone = 4
                            SwitchTab1()
                            Module1.shotchance = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x
                        Else
                            ' Unlike the other turnover branches, this one plays skatesound
                            ' instead of passsound.
                            skatesound()
                            Module1.delpengo = True
                            ' Example: from h3cwinlo the middle test matches, h3cwinhi, h3cwinlo
                            ' and center are hidden, and hmid shows hraw(1) in homename colors.
                            ' These loss texts add x as the intended receiver to the wording of
                            ' the penalty-box turnover texts above.
                            If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                                h3hibb.Visible = False
                                h3circlehi.Visible = False
                                hhiwin.Text = Module1.hraw(1)
                                hhiwin.BackColor = homename.BackColor
                                hhiwin.ForeColor = homename.ForeColor
                                hhiwin.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes it up towards " & x & ", but " & passdefender & " takes the puck away in his own end..."

                            ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                                h3cwinhi.Visible = False
                                h3cwinlo.Visible = False
                                center.Visible = False
                                hmid.Text = Module1.hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends a pass for " & x & " into the attacking zone, but " & passdefender & " comes away with it..."
                            Else
                                h3lobb.Visible = False
                                h3circlelo.Visible = False
                                hlowin.Text = Module1.hraw(1)
                                hlowin.BackColor = homename.BackColor
                                hlowin.ForeColor = homename.ForeColor
                                hlowin.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes into the attacking zone, looking for " & x & ", but " & passdefender & " takes control..."
                            End If
                            ' When the carrier was his own receiver, the turnover is described as
                            ' a poke-check.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates the puck up, but " & passdefender & " poke-checks it free in his own defensive end..." : End If
                            ' Zone 4 with vpossession False and delpengo True is what the second
                            ' end-of-step clear test looks for; when VPOWERPLAY or VPOWERPLAY2 is
                            ' set, no delayed penalty is pending and time is not "00:00", this
                            ' loss ends in a home clear or an action roll.
                            Module1.zone = 4
                            Module1.actiondice = True
                            Module1.vpossession = False
                            SwitchTab2()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If
                ElseIf Module1.zone = 4 Then
                    ' Rolled once for the whole zone-4 pass, before the outcome is known, and read
                    ' by whichever branch runs. The Select blocks handle only 1 to 6, and any
                    ' other value moves no marker.
                    Dim roles As Integer = Module1.Dice.Next(1, 7)
                    If (passdefender = Module1.hpen1check Or passdefender = Module1.hpen2check Or passdefender = Module1.hpen3check Or passdefender = Module1.hpen4check) And (x <> Module1.vpen1check And x <> Module1.vpen2check And x <> Module1.vpen3check And x <> Module1.vpen4check) Then


                        ' From hhibb each face sends the puck to a different spot, 1/6 each. hlobb
                        ' below uses the mirror image, swapping hhiwin with hlowin and hhicircle
                        ' with hlocircle.
                        If hhibb.Visible = True Then
                            hhibb.Visible = False
                            Select Case roles
                                Case 1
                                    ' Each face chooses text and sound in one inline If: a real
                                    ' pass plays passsound, and a carrier who drew himself plays
                                    ' only skatesound. This differs from the zone-1 and zone-3
                                    ' blocks, where passsound plays first and skatesound is added
                                    ' afterwards.
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck back to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the near point..." : skatesound() : End If
                                    hhiwin.Text = Module1.vraw(1)
                                    hhiwin.BackColor = visitorname.BackColor
                                    hhiwin.ForeColor = visitorname.ForeColor
                                    hhiwin.Visible = True
                                Case 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the near circle..." : skatesound() : End If
                                    hhicircle.Text = Module1.vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the high slot..." : skatesound() : End If
                                    hmid.Text = Module1.vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                                Case 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free into the slot..." : skatesound() : End If
                                    ' Example: from hhibb with roles 4, hhibb is hidden, hcrease
                                    ' shows vraw(1) in visitorname colors, and pxp reads the
                                    ' pass-into-the-slot line. After the Select, zone stays 4,
                                    ' shotchance is set and the receiver becomes carrier.
                                    hcrease.Text = Module1.vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free across the ice, dangling through traffic to the far point..." : skatesound() : End If
                                    hlowin.Text = Module1.vraw(1)
                                    hlowin.BackColor = visitorname.BackColor
                                    hlowin.ForeColor = visitorname.ForeColor
                                    hlowin.Visible = True
                                Case 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, looking for space at the far side..." : skatesound() : End If
                                    hlocircle.Text = Module1.vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True

                            End Select
                        ElseIf hlobb.Visible = True Then
                            ' Mirror of the hhibb mapping for the low board: faces 1 and 5 swap
                            ' wings, and 2 and 6 swap circles.
                            hlobb.Visible = False
                            Select Case roles
                                Case 1
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck back to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free back to the near point..." : skatesound() : End If
                                    hlowin.Text = Module1.vraw(1)
                                    hlowin.BackColor = visitorname.BackColor
                                    hlowin.ForeColor = visitorname.ForeColor
                                    hlowin.Visible = True
                                Case 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                    hlocircle.Text = Module1.vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                                Case 3
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                    hmid.Text = Module1.vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                                Case 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                    hcrease.Text = Module1.vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates back around the perimeter, looking for space..." : skatesound() : End If
                                    hhiwin.Text = Module1.vraw(1)
                                    hhiwin.BackColor = visitorname.BackColor
                                    hhiwin.ForeColor = visitorname.ForeColor
                                    hhiwin.Visible = True
                                Case 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck across the ice into space..." : skatesound() : End If
                                    hhicircle.Text = Module1.vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True

                            End Select
                        ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                            ' From either circle the split is even: faces 1 to 3 go to the high
                            ' slot (hmid), 4 to 6 to the slot (hcrease).
                            hhicircle.Visible = False
                            ' Both circle labels are hidden whichever one was visible, so the
                            ' marker always leaves the circles on this pass.
                            hlocircle.Visible = False
                            Select Case roles
                                Case 1 To 3
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                    hmid.Text = Module1.vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                                Case 4 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                    hcrease.Text = Module1.vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                            End Select
                        ElseIf hcrease.Visible = True Then
                            ' From the slot the puck goes back out, 1/3 each: faces 1-2 to
                            ' hhicircle, 3-4 to hlocircle, 5-6 to hmid.
                            hcrease.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    ' Example sequence: hhibb with roles 2 goes to hhicircle; the
                                    ' next pass from there with roles 5 goes to hcrease; a
                                    ' following pass with roles 1 returns to hhicircle. Each step
                                    ' replaces pxp.Text and moves the visible marker.
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    hhicircle.Text = Module1.vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    hlocircle.Text = Module1.vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    hmid.Text = Module1.vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hhiwin.Visible = True Then
                            ' From hhiwin, 1/3 each: faces 1-2 to the same-side circle, 3-4 to the
                            ' slot, 5-6 to the high slot.
                            hhiwin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    hhicircle.Text = Module1.vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the slot..." : skatesound() : End If
                                    hcrease.Text = Module1.vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                    hmid.Text = Module1.vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hlowin.Visible = True Then
                            ' The low-wing mirror of hhiwin sends faces 1-2 to hlocircle instead
                            ' of hhicircle.
                            hlowin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    hlocircle.Text = Module1.vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the slot..." : skatesound() : End If
                                    hcrease.Text = Module1.vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the high slot..." : skatesound() : End If
                                    hmid.Text = Module1.vraw(1)
                                    hmid.BackColor = visitorname.BackColor
                                    hmid.ForeColor = visitorname.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hmid.Visible = True Then
                            ' From the high slot, faces 1-2 go left, 3-4 into the slot and 5-6
                            ' right.
                            hmid.Visible = False
                            ' hmid can be reached from every other zone-4 origin: from hhibb or
                            ' hlobb on face 3, from either circle on faces 1 to 3, and from
                            ' hcrease, hhiwin or hlowin on faces 5 or 6. From hmid itself the puck
                            ' always moves on to a circle or hcrease.
                            Select Case roles
                                Case 1 To 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes left side to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates up the left wing with the puck..." : skatesound() : End If
                                    hhicircle.Text = Module1.vraw(1)
                                    hhicircle.BackColor = visitorname.BackColor
                                    hhicircle.ForeColor = visitorname.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the slot with the puck..." : skatesound() : End If
                                    hcrease.Text = Module1.vraw(1)
                                    hcrease.BackColor = visitorname.BackColor
                                    hcrease.ForeColor = visitorname.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes right side to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free right side with the puck..." : skatesound() : End If
                                    hlocircle.Text = Module1.vraw(1)
                                    hlocircle.BackColor = visitorname.BackColor
                                    hlocircle.ForeColor = visitorname.ForeColor
                                    hlocircle.Visible = True
                            End Select
                        End If
                        ' The puck stays in zone 4, and a completed pass here sets shotchance
                        ' again.
                        Module1.zone = 4
                        SwitchTab1()
                        Module1.shotchance = True
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x
                        '============================================================================================

                    ElseIf (passdefender <> Module1.hpen1check And passdefender <> Module1.hpen2check And passdefender <> Module1.hpen3check And passdefender <> Module1.hpen4check) And (x = Module1.vpen1check Or x = Module1.vpen2check Or x = Module1.vpen3check Or x = Module1.vpen4check) Then
                        ' Receiver in the box inside zone 4: always a turnover. The same roll
                        ' still decides where the home defender gains the puck.
                        passsound()
                        Module1.delpengo = True
                        ' A penalty-box turnover from hhibb uses the completion's face table, so
                        ' roles 4 still puts the marker on hcrease, now showing hraw(1). None of
                        ' these texts names x, so this branch needs no carrier-is-receiver
                        ' rewrite, unlike the rating loss further down.
                        If hhibb.Visible = True Then
                            hhibb.Visible = False
                            Select Case roles
                                Case 1
                                    pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point, stolen by " & passdefender & "..."
                                    hhiwin.Text = Module1.hraw(1)
                                    hhiwin.BackColor = homename.BackColor
                                    hhiwin.ForeColor = homename.ForeColor
                                    hhiwin.Visible = True
                                Case 2
                                    pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle, taken away by " & passdefender & "..."
                                    hhicircle.Text = Module1.hraw(1)
                                    hhicircle.BackColor = homename.BackColor
                                    hhicircle.ForeColor = homename.ForeColor
                                    hhicircle.Visible = True
                                Case 3
                                    pxp.Text = Module1.puckcarrier & " passes into the high slot, but it's taken away by " & passdefender & "..."
                                    hmid.Text = Module1.hraw(1)
                                    hmid.BackColor = homename.BackColor
                                    hmid.ForeColor = homename.ForeColor
                                    hmid.Visible = True
                                Case 4
                                    pxp.Text = Module1.puckcarrier & " passes into the slot, but it's stolen by " & passdefender & "..."
                                    hcrease.Text = Module1.hraw(1)
                                    hcrease.BackColor = homename.BackColor
                                    hcrease.ForeColor = homename.ForeColor
                                    hcrease.Visible = True
                                Case 5
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but it's intercepted by " & passdefender & "..."
                                    hlowin.Text = Module1.hraw(1)
                                    hlowin.BackColor = homename.BackColor
                                    hlowin.ForeColor = homename.ForeColor
                                    hlowin.Visible = True
                                Case 6
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but it's intercepted by " & passdefender & "..."
                                    hlocircle.Text = Module1.hraw(1)
                                    hlocircle.BackColor = homename.BackColor
                                    hlocircle.ForeColor = homename.ForeColor
                                    hlocircle.Visible = True
                            End Select
                        ElseIf hlobb.Visible = True Then
                            hlobb.Visible = False
                            Select Case roles
                                Case 1
                                    pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point, but it's taken by " & passdefender & "..."
                                    hlowin.Text = Module1.hraw(1)
                                    hlowin.BackColor = homename.BackColor
                                    hlowin.ForeColor = homename.ForeColor
                                    hlowin.Visible = True
                                Case 2
                                    pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle, intercepted by " & passdefender & "..."
                                    hlocircle.Text = Module1.hraw(1)
                                    hlocircle.BackColor = homename.BackColor
                                    hlocircle.ForeColor = homename.ForeColor
                                    hlocircle.Visible = True
                                Case 3
                                    pxp.Text = Module1.puckcarrier & " fires to the high slot, but it's well defended by " & passdefender & " who controls..."
                                    hmid.Text = Module1.hraw(1)
                                    hmid.BackColor = homename.BackColor
                                    hmid.ForeColor = homename.ForeColor
                                    hmid.Visible = True
                                Case 4
                                    pxp.Text = Module1.puckcarrier & " passes into the slot, but " & passdefender & " is there with the intercept!..."
                                    hcrease.Text = Module1.hraw(1)
                                    hcrease.BackColor = homename.BackColor
                                    hcrease.ForeColor = homename.ForeColor
                                    hcrease.Visible = True
                                Case 5
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but " & passdefender & " is there with the intercept..."
                                    hhiwin.Text = Module1.hraw(1)
                                    hhiwin.BackColor = homename.BackColor
                                    hhiwin.ForeColor = homename.ForeColor
                                    hhiwin.Visible = True
                                Case 6
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but " & passdefender & " takes it away..."
                                    hhicircle.Text = Module1.hraw(1)
                                    hhicircle.BackColor = homename.BackColor
                                    hhicircle.ForeColor = homename.ForeColor
                                    hhicircle.Visible = True
                            End Select
                        ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                            hhicircle.Visible = False
                            hlocircle.Visible = False
                            Select Case roles
                                Case 1 To 3
                                    pxp.Text = Module1.puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                    hmid.Text = Module1.hraw(1)
                                    hmid.BackColor = homename.BackColor
                                    hmid.ForeColor = homename.ForeColor
                                    hmid.Visible = True
                                Case 4 To 6
                                    pxp.Text = Module1.puckcarrier & " chips a pass into the slot, but " & passdefender & " takes it away..."
                                    hcrease.Text = Module1.hraw(1)
                                    hcrease.BackColor = homename.BackColor
                                    hcrease.ForeColor = homename.ForeColor
                                    hcrease.Visible = True
                            End Select
                        ElseIf hcrease.Visible = True Then
                            hcrease.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen by " & passdefender & "..."
                                    hhicircle.Text = Module1.hraw(1)
                                    hhicircle.BackColor = homename.BackColor
                                    hhicircle.ForeColor = homename.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen by " & passdefender & "..."
                                    hlocircle.Text = Module1.hraw(1)
                                    hlocircle.BackColor = homename.BackColor
                                    hlocircle.ForeColor = homename.ForeColor
                                    hlocircle.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen by " & passdefender & "..."
                                    hmid.Text = Module1.hraw(1)
                                    hmid.BackColor = homename.BackColor
                                    hmid.ForeColor = homename.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hhiwin.Visible = True Then
                            hhiwin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " has his pass taken away by " & passdefender & "..."
                                    hhicircle.Text = Module1.hraw(1)
                                    hhicircle.BackColor = homename.BackColor
                                    hhicircle.ForeColor = homename.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " sends it into the slot, but " & passdefender & " comes away with the steal..."
                                    hcrease.Text = Module1.hraw(1)
                                    hcrease.BackColor = homename.BackColor
                                    hcrease.ForeColor = homename.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " passes into the high slot, stolen by " & passdefender & "..."
                                    hmid.Text = Module1.hraw(1)
                                    hmid.BackColor = homename.BackColor
                                    hmid.ForeColor = homename.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hlowin.Visible = True Then
                            hlowin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen away by " & passdefender & "..."
                                    hlocircle.Text = Module1.hraw(1)
                                    hlocircle.BackColor = homename.BackColor
                                    hlocircle.ForeColor = homename.ForeColor
                                    hlocircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " sends it into the slot, but it's stolen by " & passdefender & "..."
                                    hcrease.Text = Module1.hraw(1)
                                    hcrease.BackColor = homename.BackColor
                                    hcrease.ForeColor = homename.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                    hmid.Text = Module1.hraw(1)
                                    hmid.BackColor = homename.BackColor
                                    hmid.ForeColor = homename.ForeColor
                                    hmid.Visible = True
                            End Select
                        ElseIf hmid.Visible = True Then
                            hmid.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " passes left side, but " & passdefender & " is there with the steal..."
                                    hhicircle.Text = Module1.hraw(1)
                                    hhicircle.BackColor = homename.BackColor
                                    hhicircle.ForeColor = homename.ForeColor
                                    hhicircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " sends it into the slot, but " & passdefender & " knocks the puck away..."
                                    hcrease.Text = Module1.hraw(1)
                                    hcrease.BackColor = homename.BackColor
                                    hcrease.ForeColor = homename.ForeColor
                                    hcrease.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " passes right side, intercepted by " & passdefender & "..."
                                    hlocircle.Text = Module1.hraw(1)
                                    hlocircle.BackColor = homename.BackColor
                                    hlocircle.ForeColor = homename.ForeColor
                                    hlocircle.Visible = True
                            End Select
                        End If
                        ' The home defender gains the puck in zone 4, the home side's own end in
                        ' this numbering.
                        Module1.zone = 4
                        Module1.actiondice = True
                        Module1.vpossession = False
                        SwitchTab2()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                        '============================================================================================================
                    Else



                        '==================================== long-range DIFFICULTY               NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                        If Module1.vpasserrating > Module1.hdefendrating Or Module1.vpasserrating = Module1.hdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then

                            ' Rating win in zone 4: the destinations match the penalty-box
                            ' completion for the same roll, and only the text changes.
                            If hhibb.Visible = True Then
                                hhibb.Visible = False
                                ' roles was drawn before the penalty-box tests, and the contest
                                ' above draws nothing new. The win or loss depends only on the two
                                ' ratings, ComboBox5 and whitedice, while the destination face
                                ' depends only on roles, so the two are decided separately.
                                Select Case roles
                                    Case 1
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck past " & passdefender & ", back to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck back to the near point..." : skatesound() : End If
                                        hhiwin.Text = Module1.vraw(1)
                                        hhiwin.BackColor = visitorname.BackColor
                                        hhiwin.ForeColor = visitorname.ForeColor
                                        hhiwin.Visible = True
                                    Case 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck past " & passdefender & " over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                        hhicircle.Text = Module1.vraw(1)
                                        hhicircle.BackColor = visitorname.BackColor
                                        hhicircle.ForeColor = visitorname.ForeColor
                                        hhicircle.Visible = True
                                    Case 3
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires through " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the high slot with the puck..." : skatesound() : End If
                                        hmid.Text = Module1.vraw(1)
                                        hmid.BackColor = visitorname.BackColor
                                        hmid.ForeColor = visitorname.ForeColor
                                        hmid.Visible = True
                                    Case 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes around " & passdefender & " into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        hcrease.Text = Module1.vraw(1)
                                        hcrease.BackColor = visitorname.BackColor
                                        hcrease.ForeColor = visitorname.ForeColor
                                        hcrease.Visible = True
                                    Case 5
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass through " & passdefender & " for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, up and over to the far point..." : skatesound() : End If
                                        hlowin.Text = Module1.vraw(1)
                                        hlowin.BackColor = visitorname.BackColor
                                        hlowin.ForeColor = visitorname.ForeColor
                                        hlowin.Visible = True
                                    Case 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass wide of " & passdefender & ", over for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free over the far side, protecting the puck..." : skatesound() : End If
                                        hlocircle.Text = Module1.vraw(1)
                                        hlocircle.BackColor = visitorname.BackColor
                                        hlocircle.ForeColor = visitorname.ForeColor
                                        hlocircle.Visible = True

                                End Select
                            ElseIf hlobb.Visible = True Then
                                hlobb.Visible = False
                                Select Case roles
                                    Case 1
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck past " & passdefender & ", over to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the near point..." : skatesound() : End If
                                        hlowin.Text = Module1.vraw(1)
                                        hlowin.BackColor = visitorname.BackColor
                                        hlowin.ForeColor = visitorname.ForeColor
                                        hlowin.Visible = True
                                    Case 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck beyond the reach of " & passdefender & ", over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                        hlocircle.Text = Module1.vraw(1)
                                        hlocircle.BackColor = visitorname.BackColor
                                        hlocircle.ForeColor = visitorname.ForeColor
                                        hlocircle.Visible = True
                                    Case 3
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires through " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        hmid.Text = Module1.vraw(1)
                                        hmid.BackColor = visitorname.BackColor
                                        hmid.ForeColor = visitorname.ForeColor
                                        hmid.Visible = True
                                    Case 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes into the slot past " & passdefender & " for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        hcrease.Text = Module1.vraw(1)
                                        hcrease.BackColor = visitorname.BackColor
                                        hcrease.ForeColor = visitorname.ForeColor
                                        hcrease.Visible = True
                                    Case 5
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass around " & passdefender & " for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free through traffic, looking for space at the far point..." : skatesound() : End If
                                        hhiwin.Text = Module1.vraw(1)
                                        hhiwin.BackColor = visitorname.BackColor
                                        hhiwin.ForeColor = visitorname.ForeColor
                                        hhiwin.Visible = True
                                    Case 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass through " & passdefender & " for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " dangles past " & passdefender & " and skates all the way to the far side..." : skatesound() : End If
                                        hhicircle.Text = Module1.vraw(1)
                                        hhicircle.BackColor = visitorname.BackColor
                                        hhicircle.ForeColor = visitorname.ForeColor
                                        hhicircle.Visible = True

                                End Select
                            ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                                hhicircle.Visible = False
                                hlocircle.Visible = False
                                Select Case roles
                                    Case 1 To 3
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes around " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free to the high slot..." : skatesound() : End If
                                        hmid.Text = Module1.vraw(1)
                                        hmid.BackColor = visitorname.BackColor
                                        hmid.ForeColor = visitorname.ForeColor
                                        hmid.Visible = True
                                    Case 4 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free into the slot..." : skatesound() : End If
                                        hcrease.Text = Module1.vraw(1)
                                        hcrease.BackColor = visitorname.BackColor
                                        hcrease.ForeColor = visitorname.ForeColor
                                        hcrease.Visible = True
                                End Select
                            ElseIf hcrease.Visible = True Then
                                hcrease.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hhicircle.Text = Module1.vraw(1)
                                        hhicircle.BackColor = visitorname.BackColor
                                        hhicircle.ForeColor = visitorname.ForeColor
                                        hhicircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hlocircle.Text = Module1.vraw(1)
                                        hlocircle.BackColor = visitorname.BackColor
                                        hlocircle.ForeColor = visitorname.ForeColor
                                        hlocircle.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hmid.Text = Module1.vraw(1)
                                        hmid.BackColor = visitorname.BackColor
                                        hmid.ForeColor = visitorname.ForeColor
                                        hmid.Visible = True
                                End Select
                            ElseIf hhiwin.Visible = True Then
                                hhiwin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hhicircle.Text = Module1.vraw(1)
                                        hhicircle.BackColor = visitorname.BackColor
                                        hhicircle.ForeColor = visitorname.ForeColor
                                        hhicircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in around " & passdefender & " to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the slot..." : skatesound() : End If
                                        hcrease.Text = Module1.vraw(1)
                                        hcrease.BackColor = visitorname.BackColor
                                        hcrease.ForeColor = visitorname.ForeColor
                                        hcrease.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hmid.Text = Module1.vraw(1)
                                        hmid.BackColor = visitorname.BackColor
                                        hmid.ForeColor = visitorname.ForeColor
                                        hmid.Visible = True
                                End Select
                            ElseIf hlowin.Visible = True Then
                                hlowin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hlocircle.Text = Module1.vraw(1)
                                        hlocircle.BackColor = visitorname.BackColor
                                        hlocircle.ForeColor = visitorname.ForeColor
                                        hlocircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it past " & passdefender & " in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        hcrease.Text = Module1.vraw(1)
                                        hcrease.BackColor = visitorname.BackColor
                                        hcrease.ForeColor = visitorname.ForeColor
                                        hcrease.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes around " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        hmid.Text = Module1.vraw(1)
                                        hmid.BackColor = visitorname.BackColor
                                        hmid.ForeColor = visitorname.ForeColor
                                        hmid.Visible = True
                                End Select
                            ElseIf hmid.Visible = True Then
                                ' Example: vpasserrating 8 against hdefendrating 7 wins. From hmid
                                ' with roles 5, hmid is hidden, hlocircle shows vraw(1), pxp names
                                ' the beaten defender, zone stays 4, shotchance is set, and the
                                ' passer becomes assist1.
                                hmid.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes left side, past " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        hhicircle.Text = Module1.vraw(1)
                                        hhicircle.BackColor = visitorname.BackColor
                                        hhicircle.ForeColor = visitorname.ForeColor
                                        hhicircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it past " & passdefender & " in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        hcrease.Text = Module1.vraw(1)
                                        hcrease.BackColor = visitorname.BackColor
                                        hcrease.ForeColor = visitorname.ForeColor
                                        hcrease.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes right side, through " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free right side with the puck..." : skatesound() : End If
                                        hlocircle.Text = Module1.vraw(1)
                                        hlocircle.BackColor = visitorname.BackColor
                                        hlocircle.ForeColor = visitorname.ForeColor
                                        hlocircle.Visible = True
                                End Select
                            End If
                            Module1.zone = 4
                            SwitchTab1()
                            Module1.shotchance = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x
                        Else
                            ' Rating loss in zone 4. The same roll places the marker in home
                            ' colors.
                            passsound()
                            Module1.delpengo = True
                            ' Example: vpasserrating 6 against hdefendrating 9 loses. From hhibb
                            ' with roles 3, hmid shows hraw(1) in homename colors, the home
                            ' defender becomes carrier in zone 4, and a later home pass from there
                            ' is dispatched by the home zone-4 test.
                            If hhibb.Visible = True Then
                                hhibb.Visible = False
                                Select Case roles
                                    Case 1
                                        pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point for " & x & ", stolen by " & passdefender & "..."
                                        hhiwin.Text = Module1.hraw(1)
                                        hhiwin.BackColor = homename.BackColor
                                        hhiwin.ForeColor = homename.ForeColor
                                        hhiwin.Visible = True
                                    Case 2
                                        pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle for " & x & ", taken away by " & passdefender & "..."
                                        hhicircle.Text = Module1.hraw(1)
                                        hhicircle.BackColor = homename.BackColor
                                        hhicircle.ForeColor = homename.ForeColor
                                        hhicircle.Visible = True
                                    Case 3
                                        pxp.Text = Module1.puckcarrier & " passes into the high slot for " & x & ", but it's taken away by " & passdefender & "..."
                                        hmid.Text = Module1.hraw(1)
                                        hmid.BackColor = homename.BackColor
                                        hmid.ForeColor = homename.ForeColor
                                        hmid.Visible = True
                                    Case 4
                                        pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & ", but it's stolen by " & passdefender & "..."
                                        hcrease.Text = Module1.hraw(1)
                                        hcrease.BackColor = homename.BackColor
                                        hcrease.ForeColor = homename.ForeColor
                                        hcrease.Visible = True
                                    Case 5
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but it's intercepted by " & passdefender & "..."
                                        hlowin.Text = Module1.hraw(1)
                                        hlowin.BackColor = homename.BackColor
                                        hlowin.ForeColor = homename.ForeColor
                                        hlowin.Visible = True
                                    Case 6
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but it's intercepted by " & passdefender & "..."
                                        hlocircle.Text = Module1.hraw(1)
                                        hlocircle.BackColor = homename.BackColor
                                        hlocircle.ForeColor = homename.ForeColor
                                        hlocircle.Visible = True
                                End Select

                                ' When the carrier was his own receiver, the roll-specific text is
                                ' replaced by a generic intercepted pass. The same replacement
                                ' follows each origin case below.
                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            ElseIf hlobb.Visible = True Then
                                hlobb.Visible = False
                                Select Case roles
                                    Case 1
                                        pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point for " & x & ", but it's taken by " & passdefender & "..."
                                        hlowin.Text = Module1.hraw(1)
                                        hlowin.BackColor = homename.BackColor
                                        hlowin.ForeColor = homename.ForeColor
                                        hlowin.Visible = True
                                    Case 2
                                        pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle for " & x & ", intercepted by " & passdefender & "..."
                                        hlocircle.Text = Module1.hraw(1)
                                        hlocircle.BackColor = homename.BackColor
                                        hlocircle.ForeColor = homename.ForeColor
                                        hlocircle.Visible = True
                                    Case 3
                                        pxp.Text = Module1.puckcarrier & " fires to the high slot for " & x & ", but it's well defended by " & passdefender & " who controls..."
                                        hmid.Text = Module1.hraw(1)
                                        hmid.BackColor = homename.BackColor
                                        hmid.ForeColor = homename.ForeColor
                                        hmid.Visible = True
                                    Case 4
                                        pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & ", but " & passdefender & " is there with the intercept!..."
                                        hcrease.Text = Module1.hraw(1)
                                        hcrease.BackColor = homename.BackColor
                                        hcrease.ForeColor = homename.ForeColor
                                        hcrease.Visible = True
                                    Case 5
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but " & passdefender & " is there with the intercept..."
                                        hhiwin.Text = Module1.hraw(1)
                                        hhiwin.BackColor = homename.BackColor
                                        hhiwin.ForeColor = homename.ForeColor
                                        hhiwin.Visible = True
                                    Case 6
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but " & passdefender & " takes it away..."
                                        hhicircle.Text = Module1.hraw(1)
                                        hhicircle.BackColor = homename.BackColor
                                        hhicircle.ForeColor = homename.ForeColor
                                        hhicircle.Visible = True
                                End Select

                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                                hhicircle.Visible = False
                                hlocircle.Visible = False
                                Select Case roles
                                    Case 1 To 3
                                        pxp.Text = Module1.puckcarrier & " passes to the high slot for " & x & ", but " & passdefender & " is there with the steal..."
                                        hmid.Text = Module1.hraw(1)
                                        hmid.BackColor = homename.BackColor
                                        hmid.ForeColor = homename.ForeColor
                                        hmid.Visible = True
                                    Case 4 To 6
                                        pxp.Text = Module1.puckcarrier & " chips a pass into the slot for " & x & ", but " & passdefender & " takes it away..."
                                        hcrease.Text = Module1.hraw(1)
                                        hcrease.BackColor = homename.BackColor
                                        hcrease.ForeColor = homename.ForeColor
                                        hcrease.Visible = True
                                End Select

                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            ElseIf hcrease.Visible = True Then
                                hcrease.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass stolen by " & passdefender & "..."
                                        hhicircle.Text = Module1.hraw(1)
                                        hhicircle.BackColor = homename.BackColor
                                        hhicircle.ForeColor = homename.ForeColor
                                        hhicircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass stolen by " & passdefender & "..."
                                        hlocircle.Text = Module1.hraw(1)
                                        hlocircle.BackColor = homename.BackColor
                                        hlocircle.ForeColor = homename.ForeColor
                                        hlocircle.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass stolen by " & passdefender & "..."
                                        hmid.Text = Module1.hraw(1)
                                        hmid.BackColor = homename.BackColor
                                        hmid.ForeColor = homename.ForeColor
                                        hmid.Visible = True
                                End Select
                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            ElseIf hhiwin.Visible = True Then
                                hhiwin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass taken away by " & passdefender & "..."
                                        hhicircle.Text = Module1.hraw(1)
                                        hhicircle.BackColor = homename.BackColor
                                        hhicircle.ForeColor = homename.ForeColor
                                        hhicircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " sends it into the slot for " & x & ", but " & passdefender & " comes away with the steal..."
                                        hcrease.Text = Module1.hraw(1)
                                        hcrease.BackColor = homename.BackColor
                                        hcrease.ForeColor = homename.ForeColor
                                        hcrease.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " passes into the high slot for " & x & ", stolen by " & passdefender & "..."
                                        hmid.Text = Module1.hraw(1)
                                        hmid.BackColor = homename.BackColor
                                        hmid.ForeColor = homename.ForeColor
                                        hmid.Visible = True
                                End Select
                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            ElseIf hlowin.Visible = True Then
                                hlowin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " feeds for " & x & ", but has his pass stolen away by " & passdefender & "..."
                                        hlocircle.Text = Module1.hraw(1)
                                        hlocircle.BackColor = homename.BackColor
                                        hlocircle.ForeColor = homename.ForeColor
                                        hlocircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " sends it into the slot for " & x & ", but it's stolen by " & passdefender & "..."
                                        hcrease.Text = Module1.hraw(1)
                                        hcrease.BackColor = homename.BackColor
                                        hcrease.ForeColor = homename.ForeColor
                                        hcrease.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " passes to the high slot for " & x & ", but " & passdefender & " is there with the steal..."
                                        hmid.Text = Module1.hraw(1)
                                        hmid.BackColor = homename.BackColor
                                        hmid.ForeColor = homename.ForeColor
                                        hmid.Visible = True
                                End Select

                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            ElseIf hmid.Visible = True Then
                                hmid.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " passes left side for " & x & ", but " & passdefender & " is there with the steal..."
                                        hhicircle.Text = Module1.hraw(1)
                                        hhicircle.BackColor = homename.BackColor
                                        hhicircle.ForeColor = homename.ForeColor
                                        hhicircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " sends it into the slot for " & x & ", but " & passdefender & " knocks the puck away..."
                                        hcrease.Text = Module1.hraw(1)
                                        hcrease.BackColor = homename.BackColor
                                        hcrease.ForeColor = homename.ForeColor
                                        hcrease.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " passes right side for " & x & ", intercepted by " & passdefender & "..."
                                        hlocircle.Text = Module1.hraw(1)
                                        hlocircle.BackColor = homename.BackColor
                                        hlocircle.ForeColor = homename.ForeColor
                                        hlocircle.Visible = True
                                End Select
                                If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a pass, but it's intercepted by " & passdefender & "..." : End If
                            End If
                            ' Zone stays 4, possession goes home, and both assists are cleared.
                            Module1.zone = 4
                            Module1.actiondice = True
                            Module1.vpossession = False
                            SwitchTab2()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If

                Else
                    ' Reached for zone 1 when the long-pass branch is bypassed. It is also reached
                    ' for zone 2, where a home turnover in zone 4 leaves the visitors with the
                    ' puck. Every outcome here lands in zone 4, skipping zone 3.
                    If (passdefender = Module1.hpen1check Or passdefender = Module1.hpen2check Or passdefender = Module1.hpen3check Or passdefender = Module1.hpen4check) And (x <> Module1.vpen1check And x <> Module1.vpen2check And x <> Module1.vpen3check And x <> Module1.vpen4check) Then


                        ' Markers in zones 1 and 2 are grouped into high, middle and low. Each
                        ' group goes to the matching spot in zone 4: hhiwin, hmid or hlowin.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                            ' Labels from both zone 2 (v2hibb, v2circlehi) and zone 1 (vhibb,
                            ' vhicircle, vhiwin) form the high group, and all five are hidden even
                            ' if only one was visible. vhicircle belongs to the high group here,
                            ' whereas the zone-1 long pass sends it to h3cwinhi.
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhibb.Visible = False
                            vhicircle.Visible = False
                            vhiwin.Visible = False
                            hhiwin.Text = Module1.vraw(1)
                            hhiwin.BackColor = visitorname.BackColor
                            hhiwin.ForeColor = visitorname.ForeColor
                            hhiwin.Visible = True
                            ' In this penalty-box completion each group picks text and sound
                            ' inline, so a carrier who drew himself hears only skatesound, and the
                            ' text describes a skate rather than a pass.
                            If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who attacks down the left wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " cuts up ice, racing with speed up the left wing, into the attacking zone..." : skatesound() : End If

                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                            ' The middle group joins v2cwinhi, v2cwinlo, center, vcrease and vmid;
                            ' all five are hidden and hmid shows the visitor marker. A marker on
                            ' center is therefore sent to hmid on this pass.
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            vcrease.Visible = False
                            vmid.Visible = False

                            hmid.Text = Module1.vraw(1)
                            hmid.BackColor = visitorname.BackColor
                            hmid.ForeColor = visitorname.ForeColor
                            hmid.Visible = True

                            If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who cuts across the blue line on the attack..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " races up the middle of the ice with space... all the way in..." : skatesound() : End If
                        Else
                            ' Everything not caught by the first two groups lands here; six labels
                            ' are hidden unconditionally before hlowin is shown, so the marker
                            ' ends on hlowin whichever of them was visible.
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            vlocircle.Visible = False
                            vlobb.Visible = False
                            vmid.Visible = False
                            vlowin.Visible = False

                            hlowin.Text = Module1.vraw(1)
                            hlowin.BackColor = visitorname.BackColor
                            hlowin.ForeColor = visitorname.ForeColor
                            hlowin.Visible = True
                            If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who attacks down the right wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, racing up the right wing, leading the attack..." : skatesound() : End If

                        End If

                        ' Skipping zone 3 brings the visitors straight into the shooting zone, so
                        ' this sets shotchance rather than actiondice.
                        Module1.zone = 4
                        SwitchTab1()
                        Module1.shotchance = True
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x

                    ElseIf (passdefender <> Module1.hpen1check And passdefender <> Module1.hpen2check And passdefender <> Module1.hpen3check And passdefender <> Module1.hpen4check) And (x = Module1.vpen1check Or x = Module1.vpen2check Or x = Module1.vpen3check Or x = Module1.vpen4check) Then
                        ' Receiver in the box on the long pass: always a turnover, and the home
                        ' side gains the puck in zone 4.
                        passsound()
                        Module1.delpengo = True
                        ' The turnover uses the same three groups as the completion, so for
                        ' example vhiwin in zone 1 becomes hhiwin in homename colors, deep in the
                        ' home end. The texts here name no receiver, so no carrier-is-receiver
                        ' rewrite follows.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhibb.Visible = False
                            vhicircle.Visible = False
                            vhiwin.Visible = False
                            hhiwin.Text = Module1.hraw(1)
                            hhiwin.BackColor = homename.BackColor
                            hhiwin.ForeColor = homename.ForeColor
                            hhiwin.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass deep, but " & passdefender & " comes away with it in his own end..."

                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            vcrease.Visible = False
                            vmid.Visible = False
                            hmid.Text = Module1.hraw(1)
                            hmid.BackColor = homename.BackColor
                            hmid.ForeColor = homename.ForeColor
                            hmid.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass deep, but " & passdefender & " gains the puck in his own end..."
                        Else
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            vlocircle.Visible = False
                            vlobb.Visible = False
                            vlowin.Visible = False
                            hlowin.Text = Module1.hraw(1)
                            hlowin.BackColor = homename.BackColor
                            hlowin.ForeColor = homename.ForeColor
                            hlowin.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass deep, but " & passdefender & " steals the pass in his own end..."

                        End If
                        ' A failed long pass leaves the home side with the puck in its own zone 4.
                        Module1.zone = 4
                        Module1.actiondice = True
                        Module1.vpossession = False
                        SwitchTab2()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                    Else

                        '==================================== long-range DIFFICULTY               NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                        If Module1.vpasserrating > Module1.hdefendrating Or Module1.vpasserrating = Module1.hdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then

                            ' Rating win on the long pass. It uses the same high, middle and low
                            ' grouping as the penalty-box completion above.
                            If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                                ' Example: passer 7 against defender 7 with ComboBox5 index 1 and
                                ' whitedice 2 wins. From v2circlehi the high group matches, hhiwin
                                ' shows vraw(1), zone becomes 4 and shotchance is set, so the pass
                                ' skips zone 3 entirely.
                                v2hibb.Visible = False
                                v2circlehi.Visible = False
                                vhibb.Visible = False
                                vhicircle.Visible = False
                                vhiwin.Visible = False
                                hhiwin.Text = Module1.vraw(1)
                                hhiwin.BackColor = visitorname.BackColor
                                hhiwin.ForeColor = visitorname.ForeColor
                                hhiwin.Visible = True
                                If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who races by " & passdefender & " and attacks down the left wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " bursts in with speed down the left wing..." : skatesound() : End If

                            ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                                v2cwinhi.Visible = False
                                v2cwinlo.Visible = False
                                center.Visible = False
                                vcrease.Visible = False
                                vmid.Visible = False
                                hmid.Text = Module1.vraw(1)
                                hmid.BackColor = visitorname.BackColor
                                hmid.ForeColor = visitorname.ForeColor
                                hmid.Visible = True
                                If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who cuts around " & passdefender & ", across the blue line on the attack..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " stickhandles past " & passdefender & " and bursts in with speed..." : skatesound() : End If
                                passsound()
                            Else
                                v2lobb.Visible = False
                                v2circlelo.Visible = False
                                vlocircle.Visible = False
                                vlobb.Visible = False
                                vlowin.Visible = False
                                hlowin.Text = Module1.vraw(1)
                                hlowin.BackColor = visitorname.BackColor
                                hlowin.ForeColor = visitorname.ForeColor
                                hlowin.Visible = True
                                If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who gets by " & passdefender & " and attacks down the right wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " bursts in with speed down the right wing..." : skatesound() : End If
                                passsound()
                            End If
                            ' A visitor side holding the puck in zone 2 always routes through this
                            ' final Else, so one completed pass takes it from there to zone 4.
                            Module1.zone = 4
                            SwitchTab1()
                            Module1.shotchance = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x

                        Else
                            ' Rating loss on the long pass, including passes flagged by
                            ' passISstolen.
                            passsound()
                            Module1.delpengo = True
                            ' Example: center visible, passer 5 against defender 8. The middle
                            ' group matches, center, vcrease, vmid and both zone-2 center labels
                            ' are hidden, hmid shows hraw(1), and the home side starts in zone 4
                            ' with actiondice set and delpengo True.
                            If v2hibb.Visible = True Or v2circlehi.Visible = True Or vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                                v2hibb.Visible = False
                                v2circlehi.Visible = False
                                vhibb.Visible = False
                                vhicircle.Visible = False
                                vhiwin.Visible = False
                                hhiwin.Text = Module1.hraw(1)
                                hhiwin.BackColor = homename.BackColor
                                hhiwin.ForeColor = homename.ForeColor
                                hhiwin.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends one deep, but " & passdefender & " comes away with it in his own end..."

                            ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Or vcrease.Visible = True Or vmid.Visible = True Then
                                v2cwinhi.Visible = False
                                v2cwinlo.Visible = False
                                center.Visible = False
                                vcrease.Visible = False
                                vmid.Visible = False
                                hmid.Text = Module1.hraw(1)
                                hmid.BackColor = homename.BackColor
                                hmid.ForeColor = homename.ForeColor
                                hmid.Visible = True
                                pxp.Text = Module1.puckcarrier & " fires a long pass for a linemate, but " & passdefender & " gains the puck in his own end instead..."
                            Else
                                v2lobb.Visible = False
                                v2circlelo.Visible = False
                                vlocircle.Visible = False
                                vlobb.Visible = False
                                vlowin.Visible = False
                                hlowin.Text = Module1.hraw(1)
                                hlowin.BackColor = homename.BackColor
                                hlowin.ForeColor = homename.ForeColor
                                hlowin.Visible = True
                                pxp.Text = Module1.puckcarrier & " fires a long pass off the mark, and " & passdefender & " steals it in his own end..."
                            End If
                            ' When the carrier was his own receiver, the text is replaced by a
                            ' single long-pass interception line.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " goes for the home run pass, but it's taken away deep down ice by " & passdefender & "..." : End If
                            ' Same resulting state as the penalty-box turnover above: zone 4, home
                            ' possession, actiondice set, delpengo True, both assists empty and
                            ' the home defender as carrier.
                            Module1.zone = 4
                            Module1.actiondice = True
                            Module1.vpossession = False
                            SwitchTab2()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If
                End If
            End If
            '=========================================================================================================================================================== HOME
        Else
            ' Here whitedice picks the visiting defender and yellowdice the home receiver, the
            ' reverse of their roles above. Because of that, the home tie-break on whitedice
            ' depends on the defender's slot.
            Module1.passdefender = visitordefense(0, whitedice).Value
            ' As on the visitor side, the defender comes from a defense grid and the receiver from
            ' an offense grid, while the rating lookup below lets the carrier be in either home
            ' grid.
            x = Homeoffense(0, yellowdice).Value
            ' Mirror of the visitor setup. The same rule holds: a name must not be empty, and at
            ' least one slot must be eligible or the loop never ends.
            If Module1.vdstatus(whitedice) = "OUT" Or Module1.passdefender.Substring(0, 1) = " " Then
                ' Example: whitedice 9 with slot 9 OUT steps to 10 and wraps to 0; if slot 0 is
                ' eligible the visiting defender is slot 0, and because whitedice now reads 0 the
                ' home tie-break whitedice < 5 is met for a tied pass at ComboBox5 index 1.
                Do
                    Module1.whitedice = Module1.whitedice + 1
                    If Module1.whitedice = 10 Then : Module1.whitedice = 0 : End If
                    ' passdefender is a Module1 field, so the defender settled here stays recorded
                    ' after this method returns, and on a turnover it becomes puckcarrier. The
                    ' name is re-read on every step, so the Until test checks the new slot's own
                    ' name.
                    Module1.passdefender = visitordefense(0, whitedice).Value
                Loop Until Module1.vdstatus(whitedice) <> "OUT" And Module1.passdefender.Substring(0, 1) <> " "

            End If
            ' The home receiver search may also land on the puck carrier himself. That case is
            ' handled below as a skate.
            If Module1.hostatus(yellowdice) = "OUT" Or x.Substring(0, 1) = " " Then
                ' yellowdice indexes Homeoffense here but Homedefense in the visitor branch; only
                ' one of the two searches runs in a call, so after each call yellowdice holds a
                ' slot in whichever home grid that call searched.
                Do
                    Module1.yellowdice = Module1.yellowdice + 1
                    If Module1.yellowdice = 10 Then : Module1.yellowdice = 0 : End If
                    x = Homeoffense(0, yellowdice).Value
                Loop Until Module1.hostatus(yellowdice) <> "OUT" And x.Substring(0, 1) <> " "
            End If
            ' Only hpasserrating and vdefendrating are filled in the home branch. The visitor pair
            ' stays 0.
            Module1.vpasserrating = 0
            Module1.hpasserrating = 0
            Module1.vdefendrating = 0
            Module1.hdefendrating = 0
            ' Same lookup as the visitor side, against the home grids: defense first, then
            ' offense, and the first name match wins.
            If (Module1.puckcarrier = Homedefense(0, 0).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 0).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 1).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 1).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 2).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 2).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 3).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 3).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 4).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 4).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 5).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 5).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 6).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 6).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 7).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 7).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 8).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 8).Value)
            ElseIf (Module1.puckcarrier = Homedefense(0, 9).Value) Then
                Module1.hpasserrating = CInt(Homedefense(3, 9).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 0).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 0).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 1).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 1).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 2).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 2).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 3).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 3).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 4).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 4).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 5).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 5).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 6).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 6).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 7).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 7).Value)
            ElseIf (Module1.puckcarrier = Homeoffense(0, 8).Value) Then
                Module1.hpasserrating = CInt(Homeoffense(3, 8).Value)
            Else
                ' An unmatched home carrier falls back to offense slot 9's rating.
                Module1.hpasserrating = CInt(Homeoffense(3, 9).Value)
            End If


            If (Module1.passdefender = visitordefense(0, 0).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 0).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 1).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 1).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 2).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 2).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 3).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 3).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 4).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 4).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 5).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 5).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 6).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 6).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 7).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 7).Value)
            ElseIf (Module1.passdefender = visitordefense(0, 8).Value) Then
                Module1.vdefendrating = CInt(visitordefense(3, 8).Value)
            Else
                ' An unmatched defender name falls back to visitordefense column 9.
                Module1.vdefendrating = CInt(visitordefense(3, 9).Value)
            End If

            ' Same one-shot flag on the home side. It is cleared here even when a penalty-box
            ' branch decides the pass without looking at hpasserrating.
            If Module1.passISstolen = True Then
                Module1.passISstolen = False
                Module1.hpasserrating = -10000
            End If


            ' Both the visiting defender and the home receiver are listed in the box, so
            ' DumpthePuck takes over and nothing else in this branch runs.
            If (passdefender = Module1.vpen1check Or passdefender = Module1.vpen2check Or passdefender = Module1.vpen3check Or passdefender = Module1.vpen4check) And (x = Module1.hpen1check Or x = Module1.hpen2check Or x = Module1.hpen3check Or x = Module1.hpen4check) Then
                DumpthePuck()
            Else
                ' Home long-pass branch: from zone 4 the home side reaches only zone 2. With
                ' HPOWERPLAY, HPOWERPLAY2 or cando2 set, zone 4 falls through to the final Else
                ' and the pass goes straight to zone 1.
                If Module1.zone = 4 And Module1.HPOWERPLAY = False And Module1.HPOWERPLAY2 = False And cando2 = False Then


                    ' The visiting defender is in the box and the receiver is not, so the home
                    ' pass completes without a rating test.
                    If (passdefender = Module1.vpen1check Or passdefender = Module1.vpen2check Or passdefender = Module1.vpen3check Or passdefender = Module1.vpen4check) And (x <> Module1.hpen1check And x <> Module1.hpen2check And x <> Module1.hpen3check And x <> Module1.hpen4check) Then


                        ' Zone-4 markers map to zone-2 spots: high board and wing to v2circlehi,
                        ' high circle and crease to v2cwinhi, middle and low circle to v2cwinlo,
                        ' low wing and board to v2circlelo.
                        If hhibb.Visible = True Or hhiwin.Visible = True Then
                            hhibb.Visible = False
                            hhiwin.Visible = False
                            ' The home completion writes hraw(1) and homename colors, the
                            ' counterparts of vraw(1) and visitorname used when the visitors
                            ' complete a pass.
                            v2circlehi.Text = Module1.hraw(1)
                            v2circlehi.BackColor = homename.BackColor
                            v2circlehi.ForeColor = homename.ForeColor
                            v2circlehi.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes deep up to " & x & " across center ice..."
                            passsound()
                        ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                            hhicircle.Visible = False
                            hcrease.Visible = False
                            v2cwinhi.Text = Module1.hraw(1)
                            v2cwinhi.BackColor = homename.BackColor
                            v2cwinhi.ForeColor = homename.ForeColor
                            v2cwinhi.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass to " & x & " across center ice..."
                            passsound()
                        ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                            hmid.Visible = False
                            hlocircle.Visible = False
                            v2cwinlo.Text = Module1.hraw(1)
                            v2cwinlo.BackColor = homename.BackColor
                            v2cwinlo.ForeColor = homename.ForeColor
                            v2cwinlo.Visible = True
                            pxp.Text = Module1.puckcarrier & " wires a long pass up to " & x & " across center ice..."
                            passsound()
                        ElseIf hlowin.Visible = True Or hlobb.Visible = True Then
                            hlowin.Visible = False
                            hlobb.Visible = False
                            v2circlelo.Text = Module1.hraw(1)
                            v2circlelo.BackColor = homename.BackColor
                            v2circlelo.ForeColor = homename.ForeColor
                            v2circlelo.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes deep down the wing to " & x & " across center ice..."
                            passsound()
                        End If
                        ' A carrier who is his own receiver skates across center instead. The
                        ' assists below then stay unchanged.
                        If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sees an opening and cuts up ice with space, across the center stripe..." : skatesound() : End If
                        ' Arrival in zone 2 sets actiondice. Zone 1 is the home shooting zone.
                        Module1.zone = 2
                        SwitchTab2()
                        Module1.actiondice = True
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x

                    ElseIf (passdefender <> Module1.vpen1check And passdefender <> Module1.vpen2check And passdefender <> Module1.vpen3check And passdefender <> Module1.vpen4check) And (x = Module1.hpen1check Or x = Module1.hpen2check Or x = Module1.hpen3check Or x = Module1.hpen4check) Then
                        ' Home receiver in the box: always a turnover, whatever the ratings.
                        passsound()
                        Module1.delpengo = True
                        ' A home box turnover hands the visitors the puck on the same zone-2 label
                        ' the home completion would use, now showing vraw(1) in visitorname
                        ' colors; the closing Else treats any unmatched origin as the low group
                        ' and shows v2circlelo.
                        If hhibb.Visible = True Or hhiwin.Visible = True Then
                            hhibb.Visible = False
                            hhiwin.Visible = False
                            v2circlehi.Text = Module1.vraw(1)
                            v2circlehi.BackColor = visitorname.BackColor
                            v2circlehi.ForeColor = visitorname.ForeColor
                            v2circlehi.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes deep across center ice, but it's taken by " & passdefender & "..."

                        ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                            hhicircle.Visible = False
                            hcrease.Visible = False
                            v2cwinhi.Text = Module1.vraw(1)
                            v2cwinhi.BackColor = visitorname.BackColor
                            v2cwinhi.ForeColor = visitorname.ForeColor
                            v2cwinhi.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes it deep, but it's taken away by " & passdefender & " across center ice..."
                        ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                            hmid.Visible = False
                            hlocircle.Visible = False
                            v2cwinlo.Text = Module1.vraw(1)
                            v2cwinlo.BackColor = visitorname.BackColor
                            v2cwinlo.ForeColor = visitorname.ForeColor
                            v2cwinlo.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires it deep up across center ice, but " & passdefender & " steals the pass..."
                        Else
                            hlowin.Visible = False
                            hlobb.Visible = False
                            v2circlelo.Text = Module1.vraw(1)
                            v2circlelo.BackColor = visitorname.BackColor
                            v2circlelo.ForeColor = visitorname.ForeColor
                            v2circlelo.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a long pass up across center ice, but " & passdefender & " intercepts it..."

                        End If
                        ' With the visitors in zone 2, their next pass matches none of the visitor
                        ' tests for zone 1, 3 or 4, so it runs the visitor final Else and, if it
                        ' completes, lands straight in zone 4.
                        Module1.zone = 2
                        ' The visitors regain the puck in zone 2, with vpossession set before
                        ' SwitchTab1.
                        Module1.vpossession = True
                        SwitchTab1()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                    Else

                        '==================================== long-range DIFFICULTY               NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                        If Module1.hpasserrating > Module1.vdefendrating Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 0 Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then

                            ' Reached when the home passer wins. The test reads: strictly higher;
                            ' or tied with ComboBox5 index 0; or tied with index 1 and whitedice 0
                            ' to 4. Example: home passer 7 against visiting defender 7 completes
                            ' every time at index 0, but at index 1 only when the defender's slot
                            ' is 0 to 4. The visitor test never completes a tie at index 0. On the
                            ' home side whitedice is the visiting defender's slot, so the
                            ' tie-break follows the defender.
                            If hhibb.Visible = True Or hhiwin.Visible = True Then
                                ' Example: a 9-9 tie at ComboBox5 index 2 loses, because neither
                                ' tie clause names that index; at indexes other than 0 and 1 only
                                ' a strictly higher home rating completes.
                                hhibb.Visible = False
                                hhiwin.Visible = False
                                v2circlehi.Text = Module1.hraw(1)
                                v2circlehi.BackColor = homename.BackColor
                                v2circlehi.ForeColor = homename.ForeColor
                                v2circlehi.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " and hits " & x & " deep across center ice..."
                                passsound()
                            ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                                hhicircle.Visible = False
                                hcrease.Visible = False
                                v2cwinhi.Text = Module1.hraw(1)
                                v2cwinhi.BackColor = homename.BackColor
                                v2cwinhi.ForeColor = homename.ForeColor
                                v2cwinhi.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends a long pass wide of " & passdefender & " to " & x & " across center ice..."
                                passsound()
                            ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                                hmid.Visible = False
                                hlocircle.Visible = False
                                v2cwinlo.Text = Module1.hraw(1)
                                v2cwinlo.BackColor = homename.BackColor
                                v2cwinlo.ForeColor = homename.ForeColor
                                v2cwinlo.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes deep down-ice around " & passdefender & "... " & x & " takes it across center ice..."
                                passsound()
                            ElseIf hlowin.Visible = True Or hlobb.Visible = True Then
                                hlowin.Visible = False
                                hlobb.Visible = False
                                v2circlelo.Text = Module1.hraw(1)
                                v2circlelo.BackColor = homename.BackColor
                                v2circlelo.ForeColor = homename.ForeColor
                                v2circlelo.Visible = True
                                pxp.Text = Module1.puckcarrier & " fires the puck past " & passdefender & " deep to " & x & " across center ice..."
                                passsound()
                            End If
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates hard up ice..." : skatesound() : End If
                            ' A home long pass from zone 4 never reaches zone 1 through this
                            ' branch; getting to the shooting zone takes a second completed pass
                            ' from zone 2, unlike the route through the home final Else.
                            Module1.zone = 2
                            SwitchTab2()
                            Module1.actiondice = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x
                        Else
                            ' Rating loss for the home long pass, including passes flagged by
                            ' passISstolen.
                            passsound()
                            Module1.delpengo = True
                            ' Each origin pair maps to the same zone-2 label as on a completion,
                            ' now showing vraw(1); the closing Else treats any unmatched origin,
                            ' center included, as the low wing and low board and shows v2circlelo.
                            If hhibb.Visible = True Or hhiwin.Visible = True Then
                                hhibb.Visible = False
                                hhiwin.Visible = False
                                v2circlehi.Text = Module1.vraw(1)
                                v2circlehi.BackColor = visitorname.BackColor
                                v2circlehi.ForeColor = visitorname.ForeColor
                                v2circlehi.Visible = True
                                pxp.Text = Module1.puckcarrier & " tries to pass it deep to " & x & " across center ice, but it's taken by " & passdefender & "..."
                            ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                                hhicircle.Visible = False
                                hcrease.Visible = False
                                v2cwinhi.Text = Module1.vraw(1)
                                v2cwinhi.BackColor = visitorname.BackColor
                                v2cwinhi.ForeColor = visitorname.ForeColor
                                v2cwinhi.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes it deep for " & x & ", but " & passdefender & " steals it across center ice..."
                            ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                                hmid.Visible = False
                                hlocircle.Visible = False
                                v2cwinlo.Text = Module1.vraw(1)
                                v2cwinlo.BackColor = visitorname.BackColor
                                v2cwinlo.ForeColor = visitorname.ForeColor
                                v2cwinlo.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes it long across center ice for " & x & ", but " & passdefender & " steals the pass..."
                            Else
                                hlowin.Visible = False
                                hlobb.Visible = False
                                v2circlelo.Text = Module1.vraw(1)
                                v2circlelo.BackColor = visitorname.BackColor
                                v2circlelo.ForeColor = visitorname.ForeColor
                                v2circlelo.Visible = True
                                pxp.Text = Module1.puckcarrier & " fires a long pass across center ice, but " & passdefender & " takes it away from " & x & "..."

                            End If
                            ' When the carrier was his own receiver, the interception text drops
                            ' the receiver.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a long pass across center ice, but " & passdefender & " easily intercepts the puck..." : End If

                            ' Same resulting state as the penalty-box turnover above: zone 2,
                            ' visitor possession, actiondice set, delpengo True, assists empty,
                            ' and the visiting defender as carrier.
                            Module1.zone = 2
                            Module1.vpossession = True
                            SwitchTab1()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If
                ElseIf Module1.zone = 2 Then
                    ' From zone 2 the home side moves into zone 1, where shotchance is set.
                    If (passdefender = Module1.vpen1check Or passdefender = Module1.vpen2check Or passdefender = Module1.vpen3check Or passdefender = Module1.vpen4check) And (x <> Module1.hpen1check And x <> Module1.hpen2check And x <> Module1.hpen3check And x <> Module1.hpen4check) Then


                        ' Zone-2 markers map into zone 1, the home attacking zone. Example: after
                        ' a home long pass that ended on v2circlelo, the first two tests fail and
                        ' the Else hides v2lobb and v2circlelo and shows vlowin in homename
                        ' colors; v2cwinhi, v2cwinlo or center would go to vmid instead.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhiwin.Text = Module1.hraw(1)
                            vhiwin.BackColor = homename.BackColor
                            vhiwin.ForeColor = homename.ForeColor
                            vhiwin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes cleanly to " & x & " on the attack..."
                            passsound()
                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            vmid.Text = Module1.hraw(1)
                            vmid.BackColor = homename.BackColor
                            vmid.ForeColor = homename.ForeColor
                            vmid.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a pass to " & x & " who's across the blue line on the attack..."
                            passsound()
                        Else
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            hmid.Visible = False
                            vlowin.Text = Module1.hraw(1)
                            vlowin.BackColor = homename.BackColor
                            vlowin.ForeColor = homename.ForeColor
                            vlowin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes to " & x & " into the attacking zone..."
                            passsound()
                        End If
                        ' passsound has already played inside the chain, so a carrier who drew
                        ' himself hears passsound followed by skatesound, as in the visitor zone-3
                        ' completion.
                        If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " makes a nice move and carries into the attacking zone..." : skatesound() : End If
                        ' A completed pass into zone 1 offers the home side a shot.
                        Module1.zone = 1
                        ' Every home completion sets zone, then calls SwitchTab2, then sets its
                        ' flag, so SwitchTab2 sees the new zone but the actiondice or shotchance
                        ' value from before this pass.
                        SwitchTab2()
                        Module1.shotchance = True
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x

                    ElseIf (passdefender <> Module1.vpen1check And passdefender <> Module1.vpen2check And passdefender <> Module1.vpen3check And passdefender <> Module1.vpen4check) And (x = Module1.hpen1check Or x = Module1.hpen2check Or x = Module1.hpen3check Or x = Module1.hpen4check) Then
                        ' Home receiver in the box: turnover, and the visitors gain the puck in
                        ' zone 1.
                        passsound()
                        Module1.delpengo = True
                        ' The visitors gain the puck in zone 1 on the same label a home completion
                        ' would use, vhiwin, vmid or vlowin, in visitorname colors, with texts
                        ' that name no receiver.
                        If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                            v2hibb.Visible = False
                            v2circlehi.Visible = False
                            vhiwin.Text = Module1.vraw(1)
                            vhiwin.BackColor = visitorname.BackColor
                            vhiwin.ForeColor = visitorname.ForeColor
                            vhiwin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes it up, but " & passdefender & " takes the puck away in his own end..."

                        ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                            v2cwinhi.Visible = False
                            v2cwinlo.Visible = False
                            center.Visible = False
                            vmid.Text = Module1.vraw(1)
                            vmid.BackColor = visitorname.BackColor
                            vmid.ForeColor = visitorname.ForeColor
                            vmid.Visible = True
                            pxp.Text = Module1.puckcarrier & " sends a pass into the attacking zone, but " & passdefender & " comes away with it..."
                        Else
                            v2lobb.Visible = False
                            v2circlelo.Visible = False
                            hmid.Visible = False
                            vlowin.Text = Module1.vraw(1)
                            vlowin.BackColor = visitorname.BackColor
                            vlowin.ForeColor = visitorname.ForeColor
                            vlowin.Visible = True
                            pxp.Text = Module1.puckcarrier & " passes into the attacking zone, but " & passdefender & " takes control..."

                        End If
                        ' The visitors take over in zone 1, their own end in this numbering.
                        Module1.zone = 1
                        Module1.actiondice = True
                        Module1.vpossession = True
                        SwitchTab1()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                    Else
                        '==================================== long-range DIFFICULTY               NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                        If Module1.hpasserrating > Module1.vdefendrating Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 0 Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then
                            ' Rating win into zone 1. The destinations match the penalty-box
                            ' completion just above.
                            If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                                ' Example: hpasserrating 8 against vdefendrating 6 wins. From
                                ' v2cwinhi the middle test matches, vmid shows hraw(1), zone
                                ' becomes 1 and shotchance is set, with the passer moved into
                                ' assist1.
                                v2hibb.Visible = False
                                v2circlehi.Visible = False
                                vhiwin.Text = Module1.hraw(1)
                                vhiwin.BackColor = homename.BackColor
                                vhiwin.ForeColor = homename.ForeColor
                                vhiwin.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes through " & passdefender & ", " & x & " goes on the attack..."
                                passsound()
                            ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                                v2cwinhi.Visible = False
                                v2cwinlo.Visible = False
                                center.Visible = False
                                vmid.Text = Module1.hraw(1)
                                vmid.BackColor = homename.BackColor
                                vmid.ForeColor = homename.ForeColor
                                vmid.Visible = True
                                pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " to " & x & " who's across the blue line on the attack..."
                                passsound()
                            Else
                                v2lobb.Visible = False
                                v2circlelo.Visible = False
                                hmid.Visible = False
                                vlowin.Text = Module1.hraw(1)
                                vlowin.BackColor = homename.BackColor
                                vlowin.ForeColor = homename.ForeColor
                                vlowin.Visible = True
                                pxp.Text = Module1.puckcarrier & " skates by " & passdefender & " and passes to " & x & " into the attacking zone..."
                                passsound()
                            End If
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " skates into the attacking zone with the puck..." : skatesound() : End If
                            Module1.zone = 1
                            SwitchTab2()
                            Module1.shotchance = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x

                        Else
                            ' Rating loss into zone 1, including passes flagged by passISstolen.
                            passsound()
                            Module1.delpengo = True
                            ' Example: hpasserrating 4 against vdefendrating 7 loses. From v2hibb,
                            ' vhiwin shows vraw(1) in visitorname colors, and the visiting
                            ' defender becomes carrier in zone 1 with delpengo True.
                            If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                                v2hibb.Visible = False
                                v2circlehi.Visible = False
                                vhiwin.Text = Module1.vraw(1)
                                vhiwin.BackColor = visitorname.BackColor
                                vhiwin.ForeColor = visitorname.ForeColor
                                vhiwin.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes it up towards " & x & ", but " & passdefender & " takes the puck away in his own end..."

                            ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                                v2cwinhi.Visible = False
                                v2cwinlo.Visible = False
                                center.Visible = False
                                vmid.Text = Module1.vraw(1)
                                vmid.BackColor = visitorname.BackColor
                                vmid.ForeColor = visitorname.ForeColor
                                vmid.Visible = True
                                pxp.Text = Module1.puckcarrier & " sends a pass for " & x & " into the attacking zone, but " & passdefender & " comes away with it..."
                            Else
                                v2lobb.Visible = False
                                v2circlelo.Visible = False
                                hmid.Visible = False
                                vlowin.Text = Module1.vraw(1)
                                vlowin.BackColor = visitorname.BackColor
                                vlowin.ForeColor = visitorname.ForeColor
                                vlowin.Visible = True
                                pxp.Text = Module1.puckcarrier & " passes into the attacking zone, looking for " & x & ", but " & passdefender & " takes control..."
                            End If
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a pass into the attacking zone, but " & passdefender & " takes the puck away..." : End If
                            ' Zone 1 with vpossession True and delpengo True is what the first
                            ' end-of-step clear test looks for, so when HPOWERPLAY or HPOWERPLAY2
                            ' is set, no delayed penalty is pending and time is not "00:00", this
                            ' loss ends in a visitor clear or an action roll.
                            Module1.zone = 1
                            Module1.actiondice = True
                            Module1.vpossession = True
                            SwitchTab1()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If
                ElseIf Module1.zone = 1 Then
                    ' Rolled once for the whole zone-1 home pass and read by whichever branch
                    ' runs. Only faces 1 to 6 move a marker.
                    Dim roles As Integer = Module1.Dice.Next(1, 7)
                    If (passdefender = Module1.vpen1check Or passdefender = Module1.vpen2check Or passdefender = Module1.vpen3check Or passdefender = Module1.vpen4check) And (x <> Module1.hpen1check And x <> Module1.hpen2check And x <> Module1.hpen3check And x <> Module1.hpen4check) Then


                        ' From vhibb each face goes to its own spot, 1/6 each. vlobb below uses
                        ' the mirrored wings and circles.
                        If vhibb.Visible = True Then
                            ' The face table matches the visitor zone-4 block with zone-1 labels:
                            ' face 1 vhiwin, 2 vhicircle, 3 vmid, 4 vcrease, 5 vlowin, 6
                            ' vlocircle, all in homename colors. The vlobb table below swaps the
                            ' wings and circles in the same way hlobb does.
                            vhibb.Visible = False
                            Select Case roles
                                Case 1
                                    ' As in the visitor zone-4 block, text and sound are chosen
                                    ' inline per face, so a home carrier who drew himself plays
                                    ' skatesound and never passsound here.
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck back to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near point..." : skatesound() : End If
                                    vhiwin.Text = Module1.hraw(1)
                                    vhiwin.BackColor = homename.BackColor
                                    vhiwin.ForeColor = homename.ForeColor
                                    vhiwin.Visible = True
                                Case 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                    vhicircle.Text = Module1.hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " cuts into the high slot..." : skatesound() : End If
                                    vmid.Text = Module1.hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                    vcrease.Text = Module1.hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the far point..." : skatesound() : End If
                                    vlowin.Text = Module1.hraw(1)
                                    vlowin.BackColor = homename.BackColor
                                    vlowin.ForeColor = homename.ForeColor
                                    hmid.Visible = False
                                    vlowin.Visible = True
                                Case 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck around the perimeter..." : skatesound() : End If
                                    vlocircle.Text = Module1.hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                            End Select
                        ElseIf vlobb.Visible = True Then
                            vlobb.Visible = False
                            Select Case roles
                                Case 1
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck back to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near point..." : skatesound() : End If
                                    vlowin.Text = Module1.hraw(1)
                                    vlowin.BackColor = homename.BackColor
                                    vlowin.ForeColor = homename.ForeColor
                                    hmid.Visible = False
                                    vlowin.Visible = True
                                Case 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                    vlocircle.Text = Module1.hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                                Case 3
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck in the high slot..." : skatesound() : End If
                                    vmid.Text = Module1.hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the slot..." : skatesound() : End If
                                    vcrease.Text = Module1.hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " makes space and circles the perimeter with the puck..." : skatesound() : End If
                                    vhiwin.Text = Module1.hraw(1)
                                    vhiwin.BackColor = homename.BackColor
                                    vhiwin.ForeColor = homename.ForeColor
                                    vhiwin.Visible = True
                                Case 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skillfully takes the puck all the way to the other side of the zone..." : skatesound() : End If
                                    vhicircle.Text = Module1.hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                            End Select
                        ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                            ' From either circle: faces 1-3 go to vmid, 4-6 to vcrease.
                            vhicircle.Visible = False
                            vlocircle.Visible = False
                            Select Case roles
                                Case 1 To 3
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                    vmid.Text = Module1.hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                                Case 4 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                    vcrease.Text = Module1.hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                            End Select
                        ElseIf vcrease.Visible = True Then
                            ' From the crease, 1/3 each: to vhicircle, vlocircle or vmid.
                            vcrease.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    ' Example sequence: vcrease with roles 2 sends the marker to
                                    ' vhicircle; a next pass from there with roles 4 returns it to
                                    ' vcrease; with roles 6 from vcrease it goes to vmid.
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    vhicircle.Text = Module1.hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    vlocircle.Text = Module1.hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    vmid.Text = Module1.hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vhiwin.Visible = True Then
                            vhiwin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    vhicircle.Text = Module1.hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                    vcrease.Text = Module1.hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                    vmid.Text = Module1.hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vlowin.Visible = True Then
                            vlowin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                    vlocircle.Text = Module1.hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                    vcrease.Text = Module1.hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                    vmid.Text = Module1.hraw(1)
                                    vmid.BackColor = homename.BackColor
                                    vmid.ForeColor = homename.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vmid.Visible = True Then
                            ' From the high slot, faces 1-2 go right, 3-4 into the slot and 5-6
                            ' left. These are the reverse side names from the zone-4 mapping.
                            vmid.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes right side to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates right side with the puck..." : skatesound() : End If
                                    vhicircle.Text = Module1.hraw(1)
                                    vhicircle.BackColor = homename.BackColor
                                    vhicircle.ForeColor = homename.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free into the slot..." : skatesound() : End If
                                    vcrease.Text = Module1.hraw(1)
                                    vcrease.BackColor = homename.BackColor
                                    vcrease.ForeColor = homename.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes left side to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free left side with the puck..." : skatesound() : End If
                                    vlocircle.Text = Module1.hraw(1)
                                    vlocircle.BackColor = homename.BackColor
                                    vlocircle.ForeColor = homename.ForeColor
                                    vlocircle.Visible = True
                            End Select
                        End If
                        ' The puck stays in zone 1, and a completed pass here sets shotchance
                        ' again.
                        Module1.zone = 1
                        SwitchTab2()
                        Module1.shotchance = True

                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x

                        '============================================================================================

                    ElseIf (passdefender <> Module1.vpen1check And passdefender <> Module1.vpen2check And passdefender <> Module1.vpen3check And passdefender <> Module1.vpen4check) And (x = Module1.hpen1check Or x = Module1.hpen2check Or x = Module1.hpen3check Or x = Module1.hpen4check) Then
                        ' Home receiver in the box inside zone 1: always a turnover, with the roll
                        ' choosing where the visitors gain the puck.
                        passsound()
                        Module1.delpengo = True
                        ' The visitor marker follows the same face table as a home completion;
                        ' none of these texts names x, so no carrier-is-receiver rewrite is
                        ' needed, unlike the rating loss further down.
                        If vhibb.Visible = True Then
                            vhibb.Visible = False
                            Select Case roles
                                Case 1
                                    pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point, stolen by " & passdefender & "..."
                                    vhiwin.Text = Module1.vraw(1)
                                    vhiwin.BackColor = visitorname.BackColor
                                    vhiwin.ForeColor = visitorname.ForeColor
                                    vhiwin.Visible = True
                                Case 2
                                    pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle, taken away by " & passdefender & "..."
                                    vhicircle.Text = Module1.vraw(1)
                                    vhicircle.BackColor = visitorname.BackColor
                                    vhicircle.ForeColor = visitorname.ForeColor
                                    vhicircle.Visible = True
                                Case 3
                                    pxp.Text = Module1.puckcarrier & " passes into the high slot, but it's taken away by " & passdefender & "..."
                                    vmid.Text = Module1.vraw(1)
                                    vmid.BackColor = visitorname.BackColor
                                    vmid.ForeColor = visitorname.ForeColor
                                    vmid.Visible = True
                                Case 4
                                    pxp.Text = Module1.puckcarrier & " passes into the slot, but it's stolen by " & passdefender & "..."
                                    vcrease.Text = Module1.vraw(1)
                                    vcrease.BackColor = visitorname.BackColor
                                    vcrease.ForeColor = visitorname.ForeColor
                                    vcrease.Visible = True
                                Case 5
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but it's intercepted by " & passdefender & "..."
                                    vlowin.Text = Module1.vraw(1)
                                    vlowin.BackColor = visitorname.BackColor
                                    vlowin.ForeColor = visitorname.ForeColor
                                    hmid.Visible = False
                                    vlowin.Visible = True
                                Case 6
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but it's intercepted by " & passdefender & "..."
                                    vlocircle.Text = Module1.vraw(1)
                                    vlocircle.BackColor = visitorname.BackColor
                                    vlocircle.ForeColor = visitorname.ForeColor
                                    vlocircle.Visible = True
                            End Select
                        ElseIf vlobb.Visible = True Then
                            vlobb.Visible = False
                            Select Case roles
                                Case 1
                                    pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point, but it's taken by " & passdefender & "..."
                                    vlowin.Text = Module1.vraw(1)
                                    vlowin.BackColor = visitorname.BackColor
                                    vlowin.ForeColor = visitorname.ForeColor
                                    hmid.Visible = False
                                    vlowin.Visible = True
                                Case 2
                                    pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle, intercepted by " & passdefender & "..."
                                    vlocircle.Text = Module1.vraw(1)
                                    vlocircle.BackColor = visitorname.BackColor
                                    vlocircle.ForeColor = visitorname.ForeColor
                                    vlocircle.Visible = True
                                Case 3
                                    pxp.Text = Module1.puckcarrier & " fires to the high slot, but it's well defended by " & passdefender & " who controls..."
                                    vmid.Text = Module1.vraw(1)
                                    vmid.BackColor = visitorname.BackColor
                                    vmid.ForeColor = visitorname.ForeColor
                                    vmid.Visible = True
                                Case 4
                                    pxp.Text = Module1.puckcarrier & " passes into the slot, but " & passdefender & " is there with the intercept!..."
                                    vcrease.Text = Module1.vraw(1)
                                    vcrease.BackColor = visitorname.BackColor
                                    vcrease.ForeColor = visitorname.ForeColor
                                    vcrease.Visible = True
                                Case 5
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but " & passdefender & " is there with the intercept..."
                                    vhiwin.Text = Module1.vraw(1)
                                    vhiwin.BackColor = visitorname.BackColor
                                    vhiwin.ForeColor = visitorname.ForeColor
                                    vhiwin.Visible = True
                                Case 6
                                    pxp.Text = Module1.puckcarrier & " sends a cross-ice pass, but " & passdefender & " takes it away..."
                                    vhicircle.Text = Module1.vraw(1)
                                    vhicircle.BackColor = visitorname.BackColor
                                    vhicircle.ForeColor = visitorname.ForeColor
                                    vhicircle.Visible = True
                            End Select
                        ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                            vhicircle.Visible = False
                            vlocircle.Visible = False
                            Select Case roles
                                Case 1 To 3
                                    pxp.Text = Module1.puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                    vmid.Text = Module1.vraw(1)
                                    vmid.BackColor = visitorname.BackColor
                                    vmid.ForeColor = visitorname.ForeColor
                                    vmid.Visible = True
                                Case 4 To 6
                                    pxp.Text = Module1.puckcarrier & " chips a pass into the slot, but " & passdefender & " takes it away..."
                                    vcrease.Text = Module1.vraw(1)
                                    vcrease.BackColor = visitorname.BackColor
                                    vcrease.ForeColor = visitorname.ForeColor
                                    vcrease.Visible = True
                            End Select
                        ElseIf vcrease.Visible = True Then
                            vcrease.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen by " & passdefender & "..."
                                    vhicircle.Text = Module1.vraw(1)
                                    vhicircle.BackColor = visitorname.BackColor
                                    vhicircle.ForeColor = visitorname.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen by " & passdefender & "..."
                                    vlocircle.Text = Module1.vraw(1)
                                    vlocircle.BackColor = visitorname.BackColor
                                    vlocircle.ForeColor = visitorname.ForeColor
                                    vlocircle.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen by " & passdefender & "..."
                                    vmid.Text = Module1.vraw(1)
                                    vmid.BackColor = visitorname.BackColor
                                    vmid.ForeColor = visitorname.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vhiwin.Visible = True Then
                            vhiwin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " has his pass taken away by " & passdefender & "..."
                                    vhicircle.Text = Module1.vraw(1)
                                    vhicircle.BackColor = visitorname.BackColor
                                    vhicircle.ForeColor = visitorname.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " sends it into the slot, but " & passdefender & " comes away with the steal..."
                                    vcrease.Text = Module1.vraw(1)
                                    vcrease.BackColor = visitorname.BackColor
                                    vcrease.ForeColor = visitorname.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " passes into the high slot, stolen by " & passdefender & "..."
                                    vmid.Text = Module1.vraw(1)
                                    vmid.BackColor = visitorname.BackColor
                                    vmid.ForeColor = visitorname.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vlowin.Visible = True Then
                            vlowin.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " has his pass stolen away by " & passdefender & "..."
                                    vlocircle.Text = Module1.vraw(1)
                                    vlocircle.BackColor = visitorname.BackColor
                                    vlocircle.ForeColor = visitorname.ForeColor
                                    vlocircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " sends it into the slot, but it's stolen by " & passdefender & "..."
                                    vcrease.Text = Module1.vraw(1)
                                    vcrease.BackColor = visitorname.BackColor
                                    vcrease.ForeColor = visitorname.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " passes to the high slot, but " & passdefender & " is there with the steal..."
                                    vmid.Text = Module1.vraw(1)
                                    vmid.BackColor = visitorname.BackColor
                                    vmid.ForeColor = visitorname.ForeColor
                                    vmid.Visible = True
                            End Select
                        ElseIf vmid.Visible = True Then
                            vmid.Visible = False
                            Select Case roles
                                Case 1 To 2
                                    pxp.Text = Module1.puckcarrier & " passes right side, but " & passdefender & " is there with the steal..."
                                    vhicircle.Text = Module1.vraw(1)
                                    vhicircle.BackColor = visitorname.BackColor
                                    vhicircle.ForeColor = visitorname.ForeColor
                                    vhicircle.Visible = True
                                Case 3 To 4
                                    pxp.Text = Module1.puckcarrier & " sends it into the slot, but " & passdefender & " knocks the puck away..."
                                    vcrease.Text = Module1.vraw(1)
                                    vcrease.BackColor = visitorname.BackColor
                                    vcrease.ForeColor = visitorname.ForeColor
                                    vcrease.Visible = True
                                Case 5 To 6
                                    pxp.Text = Module1.puckcarrier & " passes left side, intercepted by " & passdefender & "..."
                                    vlocircle.Text = Module1.vraw(1)
                                    vlocircle.BackColor = visitorname.BackColor
                                    vlocircle.ForeColor = visitorname.ForeColor
                                    vlocircle.Visible = True
                            End Select
                        End If
                        Module1.zone = 1
                        Module1.actiondice = True
                        Module1.vpossession = True
                        SwitchTab1()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                        '============================================================================================================
                    Else

                        '================================================== long-range DIFFICULTY                           NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                        If Module1.hpasserrating > Module1.vdefendrating Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 0 Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then
                            ' Rating win in zone 1. The same roll gives the same destinations as
                            ' the penalty-box completion.
                            If vhibb.Visible = True Then
                                ' Example: hpasserrating 7 against vdefendrating 7 at ComboBox5
                                ' index 0 wins. From vhibb with roles 6, vlocircle shows hraw(1),
                                ' zone stays 1 and shotchance is set.
                                vhibb.Visible = False
                                Select Case roles
                                    Case 1
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck past " & passdefender & ", back to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck near side..." : skatesound() : End If
                                        vhiwin.Text = Module1.hraw(1)
                                        vhiwin.BackColor = homename.BackColor
                                        vhiwin.ForeColor = homename.ForeColor
                                        vhiwin.Visible = True
                                    Case 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck past " & passdefender & " over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                        vhicircle.Text = Module1.hraw(1)
                                        vhicircle.BackColor = homename.BackColor
                                        vhicircle.ForeColor = homename.ForeColor
                                        vhicircle.Visible = True
                                    Case 3
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires through " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        vmid.Text = Module1.hraw(1)
                                        vmid.BackColor = homename.BackColor
                                        vmid.ForeColor = homename.ForeColor
                                        vmid.Visible = True
                                    Case 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes around " & passdefender & " into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the slot..." : skatesound() : End If
                                        vcrease.Text = Module1.hraw(1)
                                        vcrease.BackColor = homename.BackColor
                                        vcrease.ForeColor = homename.ForeColor
                                        vcrease.Visible = True
                                    Case 5
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass through " & passdefender & " for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck up and around the zone..." : skatesound() : End If
                                        vlowin.Text = Module1.hraw(1)
                                        vlowin.BackColor = homename.BackColor
                                        vlowin.ForeColor = homename.ForeColor
                                        hmid.Visible = False
                                        vlowin.Visible = True
                                    Case 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass wide of " & passdefender & ", over for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, around trouble to the far side of the zone..." : skatesound() : End If
                                        vlocircle.Text = Module1.hraw(1)
                                        vlocircle.BackColor = homename.BackColor
                                        vlocircle.ForeColor = homename.ForeColor
                                        vlocircle.Visible = True
                                End Select
                            ElseIf vlobb.Visible = True Then
                                vlobb.Visible = False
                                Select Case roles
                                    Case 1
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " feeds the puck past " & passdefender & ", over to " & x & " at the near point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near point..." : skatesound() : End If
                                        vlowin.Text = Module1.hraw(1)
                                        vlowin.BackColor = homename.BackColor
                                        vlowin.ForeColor = homename.ForeColor
                                        hmid.Visible = False
                                        vlowin.Visible = True
                                    Case 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips the puck beyond the reach of " & passdefender & ", over to " & x & " in the near circle..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the near circle..." : skatesound() : End If
                                        vlocircle.Text = Module1.hraw(1)
                                        vlocircle.BackColor = homename.BackColor
                                        vlocircle.ForeColor = homename.ForeColor
                                        vlocircle.Visible = True
                                    Case 3
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires through " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        vmid.Text = Module1.hraw(1)
                                        vmid.BackColor = homename.BackColor
                                        vmid.ForeColor = homename.ForeColor
                                        vmid.Visible = True
                                    Case 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes into the slot past " & passdefender & " for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the slot..." : skatesound() : End If
                                        vcrease.Text = Module1.hraw(1)
                                        vcrease.BackColor = homename.BackColor
                                        vcrease.ForeColor = homename.ForeColor
                                        vcrease.Visible = True
                                    Case 5
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass around " & passdefender & " for " & x & " at the far point..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates out of trouble across the zone with the puck..." : skatesound() : End If
                                        vhiwin.Text = Module1.hraw(1)
                                        vhiwin.BackColor = homename.BackColor
                                        vhiwin.ForeColor = homename.ForeColor
                                        vhiwin.Visible = True
                                    Case 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends a cross-ice pass through " & passdefender & " for " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " dangles loose through several defenders over to the far side..." : skatesound() : End If
                                        vhicircle.Text = Module1.hraw(1)
                                        vhicircle.BackColor = homename.BackColor
                                        vhicircle.ForeColor = homename.ForeColor
                                        vhicircle.Visible = True
                                End Select
                            ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                                vhicircle.Visible = False
                                vlocircle.Visible = False
                                Select Case roles
                                    Case 1 To 3
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes around " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        vmid.Text = Module1.hraw(1)
                                        vmid.BackColor = homename.BackColor
                                        vmid.ForeColor = homename.ForeColor
                                        vmid.Visible = True
                                    Case 4 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " into the slot for " & x & "!..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        vcrease.Text = Module1.hraw(1)
                                        vcrease.BackColor = homename.BackColor
                                        vcrease.ForeColor = homename.ForeColor
                                        vcrease.Visible = True
                                End Select
                            ElseIf vcrease.Visible = True Then
                                vcrease.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        vhicircle.Text = Module1.hraw(1)
                                        vhicircle.BackColor = homename.BackColor
                                        vhicircle.ForeColor = homename.ForeColor
                                        vhicircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        vlocircle.Text = Module1.hraw(1)
                                        vlocircle.BackColor = homename.BackColor
                                        vlocircle.ForeColor = homename.ForeColor
                                        vlocircle.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " out to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        vmid.Text = Module1.hraw(1)
                                        vmid.BackColor = homename.BackColor
                                        vmid.ForeColor = homename.ForeColor
                                        vmid.Visible = True
                                End Select
                            ElseIf vhiwin.Visible = True Then
                                vhiwin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        vhicircle.Text = Module1.hraw(1)
                                        vhicircle.BackColor = homename.BackColor
                                        vhicircle.ForeColor = homename.ForeColor
                                        vhicircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it in around " & passdefender & " to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the slot..." : skatesound() : End If
                                        vcrease.Text = Module1.hraw(1)
                                        vcrease.BackColor = homename.BackColor
                                        vcrease.ForeColor = homename.ForeColor
                                        vcrease.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes through " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        vmid.Text = Module1.hraw(1)
                                        vmid.BackColor = homename.BackColor
                                        vmid.ForeColor = homename.ForeColor
                                        vmid.Visible = True
                                End Select
                            ElseIf vlowin.Visible = True Then
                                vlowin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " chips a pass around " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                                        vlocircle.Text = Module1.hraw(1)
                                        vlocircle.BackColor = homename.BackColor
                                        vlocircle.ForeColor = homename.ForeColor
                                        vlocircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it past " & passdefender & " in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        vcrease.Text = Module1.hraw(1)
                                        vcrease.BackColor = homename.BackColor
                                        vcrease.ForeColor = homename.ForeColor
                                        vcrease.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes around " & passdefender & " to " & x & " in the high slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck to the high slot..." : skatesound() : End If
                                        vmid.Text = Module1.hraw(1)
                                        vmid.BackColor = homename.BackColor
                                        vmid.ForeColor = homename.ForeColor
                                        vmid.Visible = True
                                End Select
                            ElseIf vmid.Visible = True Then
                                vmid.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes right side, past " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates right side with the puck..." : skatesound() : End If
                                        vhicircle.Text = Module1.hraw(1)
                                        vhicircle.BackColor = homename.BackColor
                                        vhicircle.ForeColor = homename.ForeColor
                                        vhicircle.Visible = True
                                    Case 3 To 4
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends it past " & passdefender & " in to " & x & " in the slot..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck into the slot..." : skatesound() : End If
                                        vcrease.Text = Module1.hraw(1)
                                        vcrease.BackColor = homename.BackColor
                                        vcrease.ForeColor = homename.ForeColor
                                        vcrease.Visible = True
                                    Case 5 To 6
                                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes left side, through " & passdefender & " to " & x & "..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates left, free with the puck..." : skatesound() : End If
                                        vlocircle.Text = Module1.hraw(1)
                                        vlocircle.BackColor = homename.BackColor
                                        vlocircle.ForeColor = homename.ForeColor
                                        vlocircle.Visible = True
                                End Select
                            End If
                            Module1.zone = 1
                            SwitchTab2()
                            Module1.shotchance = True
                            If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                            Module1.puckcarrier = x
                        Else
                            ' Rating loss in zone 1, including passes flagged by passISstolen.
                            Module1.delpengo = True
                            passsound()
                            ' Example: hpasserrating 3 against vdefendrating 8 loses. From vmid
                            ' with roles 4, vcrease shows vraw(1), and the visitors take over in
                            ' zone 1 with the defender as carrier and delpengo True.
                            If vhibb.Visible = True Then
                                vhibb.Visible = False
                                Select Case roles
                                    Case 1
                                        pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point for " & x & ", stolen by " & passdefender & "..."
                                        vhiwin.Text = Module1.vraw(1)
                                        vhiwin.BackColor = visitorname.BackColor
                                        vhiwin.ForeColor = visitorname.ForeColor
                                        vhiwin.Visible = True
                                    Case 2
                                        pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle for " & x & ", taken away by " & passdefender & "..."
                                        vhicircle.Text = Module1.vraw(1)
                                        vhicircle.BackColor = visitorname.BackColor
                                        vhicircle.ForeColor = visitorname.ForeColor
                                        vhicircle.Visible = True
                                    Case 3
                                        pxp.Text = Module1.puckcarrier & " passes into the high slot for " & x & ", but it's taken away by " & passdefender & "..."
                                        vmid.Text = Module1.vraw(1)
                                        vmid.BackColor = visitorname.BackColor
                                        vmid.ForeColor = visitorname.ForeColor
                                        vmid.Visible = True
                                    Case 4
                                        pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & ", but it's stolen by " & passdefender & "..."
                                        vcrease.Text = Module1.vraw(1)
                                        vcrease.BackColor = visitorname.BackColor
                                        vcrease.ForeColor = visitorname.ForeColor
                                        vcrease.Visible = True
                                    Case 5
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but it's intercepted by " & passdefender & "..."
                                        vlowin.Text = Module1.vraw(1)
                                        vlowin.BackColor = visitorname.BackColor
                                        vlowin.ForeColor = visitorname.ForeColor
                                        hmid.Visible = False
                                        vlowin.Visible = True
                                    Case 6
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but it's intercepted by " & passdefender & "..."
                                        vlocircle.Text = Module1.vraw(1)
                                        vlocircle.BackColor = visitorname.BackColor
                                        vlocircle.ForeColor = visitorname.ForeColor
                                        vlocircle.Visible = True
                                End Select
                            ElseIf vlobb.Visible = True Then
                                vlobb.Visible = False
                                Select Case roles
                                    Case 1
                                        pxp.Text = Module1.puckcarrier & " feeds the puck back to the near point for " & x & ", but it's taken by " & passdefender & "..."
                                        vlowin.Text = Module1.vraw(1)
                                        vlowin.BackColor = visitorname.BackColor
                                        vlowin.ForeColor = visitorname.ForeColor
                                        hmid.Visible = False
                                        vlowin.Visible = True
                                    Case 2
                                        pxp.Text = Module1.puckcarrier & " chips the puck over to the near circle for " & x & ", intercepted by " & passdefender & "..."
                                        vlocircle.Text = Module1.vraw(1)
                                        vlocircle.BackColor = visitorname.BackColor
                                        vlocircle.ForeColor = visitorname.ForeColor
                                        vlocircle.Visible = True
                                    Case 3
                                        pxp.Text = Module1.puckcarrier & " fires to the high slot for " & x & ", but it's well defended by " & passdefender & " who controls..."
                                        vmid.Text = Module1.vraw(1)
                                        vmid.BackColor = visitorname.BackColor
                                        vmid.ForeColor = visitorname.ForeColor
                                        vmid.Visible = True
                                    Case 4
                                        pxp.Text = Module1.puckcarrier & " passes into the slot for " & x & ", but " & passdefender & " is there with the intercept!..."
                                        vcrease.Text = Module1.vraw(1)
                                        vcrease.BackColor = visitorname.BackColor
                                        vcrease.ForeColor = visitorname.ForeColor
                                        vcrease.Visible = True
                                    Case 5
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but " & passdefender & " is there with the intercept..."
                                        vhiwin.Text = Module1.vraw(1)
                                        vhiwin.BackColor = visitorname.BackColor
                                        vhiwin.ForeColor = visitorname.ForeColor
                                        vhiwin.Visible = True
                                    Case 6
                                        pxp.Text = Module1.puckcarrier & " sends a cross-ice pass for " & x & ", but " & passdefender & " takes it away..."
                                        vhicircle.Text = Module1.vraw(1)
                                        vhicircle.BackColor = visitorname.BackColor
                                        vhicircle.ForeColor = visitorname.ForeColor
                                        vhicircle.Visible = True
                                End Select
                            ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                                vhicircle.Visible = False
                                vlocircle.Visible = False
                                Select Case roles
                                    Case 1 To 3
                                        pxp.Text = Module1.puckcarrier & " passes to the high slot for " & x & ", but " & passdefender & " is there with the steal..."
                                        vmid.Text = Module1.vraw(1)
                                        vmid.BackColor = visitorname.BackColor
                                        vmid.ForeColor = visitorname.ForeColor
                                        vmid.Visible = True
                                    Case 4 To 6
                                        pxp.Text = Module1.puckcarrier & " chips a pass into the slot for " & x & ", but " & passdefender & " takes it away..."
                                        vcrease.Text = Module1.vraw(1)
                                        vcrease.BackColor = visitorname.BackColor
                                        vcrease.ForeColor = visitorname.ForeColor
                                        vcrease.Visible = True
                                End Select
                            ElseIf vcrease.Visible = True Then
                                vcrease.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass stolen by " & passdefender & "..."
                                        vhicircle.Text = Module1.vraw(1)
                                        vhicircle.BackColor = visitorname.BackColor
                                        vhicircle.ForeColor = visitorname.ForeColor
                                        vhicircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass stolen by " & passdefender & "..."
                                        vlocircle.Text = Module1.vraw(1)
                                        vlocircle.BackColor = visitorname.BackColor
                                        vlocircle.ForeColor = visitorname.ForeColor
                                        vlocircle.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass stolen by " & passdefender & "..."
                                        vmid.Text = Module1.vraw(1)
                                        vmid.BackColor = visitorname.BackColor
                                        vmid.ForeColor = visitorname.ForeColor
                                        vmid.Visible = True
                                End Select
                            ElseIf vhiwin.Visible = True Then
                                vhiwin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " looks for " & x & ", but has his pass taken away by " & passdefender & "..."
                                        vhicircle.Text = Module1.vraw(1)
                                        vhicircle.BackColor = visitorname.BackColor
                                        vhicircle.ForeColor = visitorname.ForeColor
                                        vhicircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " sends it into the slot for " & x & ", but " & passdefender & " comes away with the steal..."
                                        vcrease.Text = Module1.vraw(1)
                                        vcrease.BackColor = visitorname.BackColor
                                        vcrease.ForeColor = visitorname.ForeColor
                                        vcrease.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " passes into the high slot for " & x & ", stolen by " & passdefender & "..."
                                        vmid.Text = Module1.vraw(1)
                                        vmid.BackColor = visitorname.BackColor
                                        vmid.ForeColor = visitorname.ForeColor
                                        vmid.Visible = True
                                End Select
                            ElseIf vlowin.Visible = True Then
                                vlowin.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " feeds for " & x & ", but has his pass stolen away by " & passdefender & "..."
                                        vlocircle.Text = Module1.vraw(1)
                                        vlocircle.BackColor = visitorname.BackColor
                                        vlocircle.ForeColor = visitorname.ForeColor
                                        vlocircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " sends it into the slot for " & x & ", but it's stolen by " & passdefender & "..."
                                        vcrease.Text = Module1.vraw(1)
                                        vcrease.BackColor = visitorname.BackColor
                                        vcrease.ForeColor = visitorname.ForeColor
                                        vcrease.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " passes to the high slot for " & x & ", but " & passdefender & " is there with the steal..."
                                        vmid.Text = Module1.vraw(1)
                                        vmid.BackColor = visitorname.BackColor
                                        vmid.ForeColor = visitorname.ForeColor
                                        vmid.Visible = True
                                End Select
                            ElseIf vmid.Visible = True Then
                                vmid.Visible = False
                                Select Case roles
                                    Case 1 To 2
                                        pxp.Text = Module1.puckcarrier & " passes right side for " & x & ", but " & passdefender & " is there with the steal..."
                                        vhicircle.Text = Module1.vraw(1)
                                        vhicircle.BackColor = visitorname.BackColor
                                        vhicircle.ForeColor = visitorname.ForeColor
                                        vhicircle.Visible = True
                                    Case 3 To 4
                                        pxp.Text = Module1.puckcarrier & " sends it into the slot for " & x & ", but " & passdefender & " knocks the puck away..."
                                        vcrease.Text = Module1.vraw(1)
                                        vcrease.BackColor = visitorname.BackColor
                                        vcrease.ForeColor = visitorname.ForeColor
                                        vcrease.Visible = True
                                    Case 5 To 6
                                        pxp.Text = Module1.puckcarrier & " passes left side for " & x & ", intercepted by " & passdefender & "..."
                                        vlocircle.Text = Module1.vraw(1)
                                        vlocircle.BackColor = visitorname.BackColor
                                        vlocircle.ForeColor = visitorname.ForeColor
                                        vlocircle.Visible = True
                                End Select
                            End If
                            ' When the carrier was his own receiver, the roll-specific text is
                            ' replaced by a plain turnover line.
                            If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " turns the puck over to " & passdefender & "..." : End If
                            ' Example with a delayed penalty pending: this loss sets delpengo, so
                            ' the end-of-step block skips both clear tests, calls
                            ' clockrollspecial, appends the whistle text to the interception line
                            ' written above, and clears both pull flags.
                            Module1.zone = 1
                            Module1.actiondice = True

                            Module1.vpossession = True
                            SwitchTab1()
                            Module1.actiondice = True
                            Module1.assist1 = ""
                            Module1.assist2 = ""
                            Module1.puckcarrier = passdefender
                        End If
                    End If

            Else
                ' Reached for zone 4 when the home long-pass branch is bypassed. It is also
                ' reached for zone 3, where a visitor turnover in zone 1 leaves the home side with
                ' the puck. Every outcome lands in zone 1, skipping zone 2.
                If (passdefender = Module1.vpen1check Or passdefender = Module1.vpen2check Or passdefender = Module1.vpen3check Or passdefender = Module1.vpen4check) And (x <> Module1.hpen1check And x <> Module1.hpen2check And x <> Module1.hpen3check And x <> Module1.hpen4check) Then


                    ' Origin markers are grouped into high, middle and low. Each group goes to the
                    ' matching spot in zone 1: vhiwin, vmid or vlowin.
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                        ' High group for the home final Else: h3hibb, h3circlehi, hhibb, hhicircle
                        ' and hhiwin all go to vhiwin, and all five are hidden even if only one
                        ' was visible. hhicircle belongs here, whereas the home zone-4 long pass
                        ' sends it to v2cwinhi.
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhibb.Visible = False
                        hhicircle.Visible = False
                        hhiwin.Visible = False
                        vhiwin.Text = Module1.hraw(1)
                        vhiwin.BackColor = homename.BackColor
                        vhiwin.ForeColor = homename.ForeColor
                        vhiwin.Visible = True
                        ' The wing wording is reversed from the visitor final Else: this high
                        ' group is described as the right wing, and the low group below as the
                        ' left wing.
                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who attacks down the right wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, all the way up the right wing, watch out!..." : skatesound() : End If

                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False
                        hhicircle.Visible = False
                        hcrease.Visible = False
                        hmid.Visible = False

                        vmid.Text = Module1.hraw(1)
                        vmid.BackColor = homename.BackColor
                        vmid.ForeColor = homename.ForeColor
                        vmid.Visible = True

                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who cuts across the blue line on the attack..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " races up and all the way through with the puck, on the attack!..." : skatesound() : End If
                    Else
                        h3lobb.Visible = False
                        h3circlelo.Visible = False
                        hlocircle.Visible = False
                        hlobb.Visible = False
                        hhicircle.Visible = False
                        hlowin.Visible = False
                        hmid.Visible = False

                        vlowin.Text = Module1.hraw(1)
                        vlowin.BackColor = homename.BackColor
                        vlowin.ForeColor = homename.ForeColor
                        vlowin.Visible = True
                        If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who attacks down the left wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " races up the left wing, with a TON of space, into the attacking zone..." : skatesound() : End If

                    End If

                    ' Skipping zone 2 brings the home side straight into its shooting zone, so
                    ' this sets shotchance.
                    Module1.zone = 1
                    SwitchTab2()
                    Module1.shotchance = True
                    If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                    Module1.puckcarrier = x

                ElseIf (passdefender <> Module1.vpen1check And passdefender <> Module1.vpen2check And passdefender <> Module1.vpen3check And passdefender <> Module1.vpen4check) And (x = Module1.hpen1check Or x = Module1.hpen2check Or x = Module1.hpen3check Or x = Module1.hpen4check) Then
                    ' Home receiver in the box on the long pass: always a turnover, and the
                    ' visitors gain the puck in zone 1.
                    passsound()
                    Module1.delpengo = True
                    ' A home box turnover on the long pass leaves the visitors with the puck in
                    ' zone 1 on vhiwin, vmid or vlowin, chosen by the same three groups, in
                    ' visitorname colors.
                    If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                        h3hibb.Visible = False
                        h3circlehi.Visible = False
                        hhibb.Visible = False
                        hhicircle.Visible = False
                        hhiwin.Visible = False
                        vhiwin.Text = Module1.vraw(1)
                        vhiwin.BackColor = visitorname.BackColor
                        vhiwin.ForeColor = visitorname.ForeColor
                        vhiwin.Visible = True
                        pxp.Text = Module1.puckcarrier & " fires a long pass deep, but " & passdefender & " comes away with it in his own end..."

                    ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                        h3cwinhi.Visible = False
                        h3cwinlo.Visible = False
                        center.Visible = False
                        hhicircle.Visible = False
                        hcrease.Visible = False
                        hmid.Visible = False
                        vmid.Text = Module1.vraw(1)
                        vmid.BackColor = visitorname.BackColor
                        vmid.ForeColor = visitorname.ForeColor
                        vmid.Visible = True
                        pxp.Text = Module1.puckcarrier & " fires a long pass deep, but " & passdefender & " gains the puck in his own end..."
                    Else
                        h3lobb.Visible = False
                        h3circlelo.Visible = False
                        hlocircle.Visible = False
                        hlobb.Visible = False
                        hhicircle.Visible = False
                        hlowin.Visible = False
                        hhicircle.Visible = False
                        hmid.Visible = False
                        vlowin.Text = Module1.vraw(1)
                        vlowin.BackColor = visitorname.BackColor
                        vlowin.ForeColor = visitorname.ForeColor
                        vlowin.Visible = True
                        pxp.Text = Module1.puckcarrier & " fires a long pass deep, but " & passdefender & " steals the pass in his own end..."

                    End If
                    ' Same resulting state as the home rating loss below: zone 1, visitor
                    ' possession, actiondice set, delpengo True, assists empty and the visiting
                    ' defender as carrier.
                    Module1.zone = 1
                    Module1.actiondice = True
                    Module1.vpossession = True
                    SwitchTab1()
                    Module1.actiondice = True
                    Module1.assist1 = ""
                    Module1.assist2 = ""
                    Module1.puckcarrier = passdefender
                Else

                    '================================================== long-range DIFFICULTY                           NORMAL ABOVE-average                          ABOVE AVERAGE (13 + picks)
                    If Module1.hpasserrating > Module1.vdefendrating Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 0 Or Module1.hpasserrating = Module1.vdefendrating And TeamSelect.ComboBox5.SelectedIndex = 1 And Module1.whitedice < 5 Then

                        ' Rating win on the home long pass, using the same grouping as the
                        ' penalty-box completion above.
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                            ' Example: hpasserrating 8 against vdefendrating 5 wins. From
                            ' h3circlehi the high group matches, vhiwin shows hraw(1), zone
                            ' becomes 1 and shotchance is set, so a home side that gained the puck
                            ' in zone 3 reaches its shooting zone in one pass.
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            hhibb.Visible = False
                            hhicircle.Visible = False
                            hhiwin.Visible = False
                            vhiwin.Text = Module1.hraw(1)
                            vhiwin.BackColor = homename.BackColor
                            vhiwin.ForeColor = homename.ForeColor
                            vhiwin.Visible = True
                            If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " passes deep to " & x & ", who races by " & passdefender & " and attacks down the right wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, around " & passdefender & ", all the way through, into the attacking zone!..." : skatesound() : End If

                        ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                            h3cwinhi.Visible = False
                            h3cwinlo.Visible = False
                            center.Visible = False
                            hhicircle.Visible = False
                            hcrease.Visible = False
                            hmid.Visible = False
                            vmid.Text = Module1.hraw(1)
                            vmid.BackColor = homename.BackColor
                            vmid.ForeColor = homename.ForeColor
                            vmid.Visible = True
                            If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who gets around " & passdefender & ", across the blue line on the attack..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck..." : skatesound() : End If
                        Else
                            h3lobb.Visible = False
                            h3circlelo.Visible = False
                            hlocircle.Visible = False
                            hlobb.Visible = False
                            hhicircle.Visible = False
                            hlowin.Visible = False
                            hmid.Visible = False
                            vlowin.Text = Module1.hraw(1)
                            vlowin.BackColor = homename.BackColor
                            vlowin.ForeColor = homename.ForeColor
                            vlowin.Visible = True

                            If Not Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " fires a long pass deep to " & x & ", who gets by " & passdefender & " and attacks down the left wing..." : passsound() : Else : pxp.Text = Module1.puckcarrier & " skates free with the puck, left wing, through everyone!... All the way in!..." : skatesound() : End If

                        End If
                        Module1.zone = 1
                        SwitchTab2()
                        Module1.shotchance = True
                        If Not Module1.puckcarrier = x Then : If Not Module1.assist1 = "" Then : Module1.assist2 = Module1.assist1 : End If : Module1.assist1 = Module1.puckcarrier : End If
                        Module1.puckcarrier = x

                    Else
                        ' Rating loss on the home long pass, including passes flagged by
                        ' passISstolen.
                        passsound()
                        Module1.delpengo = True
                        ' Example: hpasserrating 5 against vdefendrating 5 at ComboBox5 index 1
                        ' with whitedice 7 loses. From hmid the middle group matches, vmid shows
                        ' vraw(1), and the visitors take over in zone 1 with delpengo True.
                        If h3hibb.Visible = True Or h3circlehi.Visible = True Or hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                            h3hibb.Visible = False
                            h3circlehi.Visible = False
                            hhibb.Visible = False
                            hhicircle.Visible = False
                            hhiwin.Visible = False
                            vhiwin.Text = Module1.vraw(1)
                            vhiwin.BackColor = visitorname.BackColor
                            vhiwin.ForeColor = visitorname.ForeColor
                            vhiwin.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass deep for " & x & ", but " & passdefender & " comes away with it in his own end..."

                        ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Or hcrease.Visible = True Or hmid.Visible = True Then
                            h3cwinhi.Visible = False
                            h3cwinlo.Visible = False
                            center.Visible = False
                            hcrease.Visible = False
                            hhicircle.Visible = False
                            hmid.Visible = False
                            vmid.Text = Module1.vraw(1)
                            vmid.BackColor = visitorname.BackColor
                            vmid.ForeColor = visitorname.ForeColor
                            vmid.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass deep for " & x & ", but " & passdefender & " gains the puck in his own end..."
                        Else
                            h3lobb.Visible = False
                            h3circlelo.Visible = False
                            hlocircle.Visible = False
                            hlobb.Visible = False
                            hhicircle.Visible = False
                            hlowin.Visible = False
                            hmid.Visible = False
                            vlowin.Text = Module1.vraw(1)
                            vlowin.BackColor = visitorname.BackColor
                            vlowin.ForeColor = visitorname.ForeColor
                            vlowin.Visible = True
                            pxp.Text = Module1.puckcarrier & " fires a long pass deep for " & x & ", but " & passdefender & " steals the pass in his own end..."
                        End If
                        If Module1.puckcarrier = x Then : pxp.Text = Module1.puckcarrier & " sends the puck very deep, but " & passdefender & " comes away with it..." : End If
                        ' The visitors gain the puck in zone 1 after the failed long pass.
                        Module1.zone = 1
                        Module1.actiondice = True
                        Module1.vpossession = True
                        SwitchTab1()
                        Module1.actiondice = True
                        Module1.assist1 = ""
                        Module1.assist2 = ""
                        Module1.puckcarrier = passdefender
                    End If
                End If

            End If
            End If
        End If

        ' When aftershot is set, the whole end-of-step block is skipped. No clear, no whistle and
        ' no checkclock run in this call, delpengo keeps whatever value the branch above gave it,
        ' and aftershot itself is not reset here.
        If Module1.aftershot = True Then

            ' GoTo jumps to the label just before End Sub. No statement in this method before this
            ' point assigns aftershot, so the skip depends only on the value it had when the
            ' method began.
            GoTo 1003
        End If
        ' Reached when no delayed penalty is pending, a turnover happened in this call, the
        ' visitors now hold the puck in zone 1 or 2, the home side has HPOWERPLAY or HPOWERPLAY2,
        ' and time does not read "00:00". The flags are cleared first, which also undoes the
        ' actiondice that the turnover branch just set.
        If Module1.DELAYEDPENALTY = False And Module1.delpengo = True And Module1.vpossession = True And (Module1.HPOWERPLAY = True Or Module1.HPOWERPLAY2 = True) And Module1.zone < 3 And Module1.time <> "00:00" Then
            ' Example: HPOWERPLAY set, no delayed penalty, time "12:34", and a home pass from zone
            ' 2 is intercepted. Zone becomes 1, vpossession True and delpengo True, so this branch
            ' runs; with vpulltime False the step ends with vclear True and actiondice False.
            Module1.vinjurytwo = False
            Module1.faceoff = False
            Module1.faceoffaction = False
            Module1.actiondice = False
            Module1.hinjurytwo = False
            Module1.injuryboth = False
            Module1.fightingtwo = False
            Module1.shotchance = False
            Module1.aftershot = False
            Module1.crunchtime = False
            Module1.delpengo = False

            ' checkclock runs after every flag listed above has been cleared and before vclear or
            ' actiondice is set, so whatever it reads sees them all False.
            checkclock()
            ' vclear is set only while vpulltime is False. With vpulltime set, play resumes with
            ' an action roll instead.
            If Module1.vpulltime = False Then : Module1.vclear = True : Else : Module1.actiondice = True : End If

        ElseIf Module1.DELAYEDPENALTY = False And Module1.delpengo = True And Module1.vpossession = False And (Module1.VPOWERPLAY = True Or Module1.VPOWERPLAY2 = True) And Module1.zone > 2 And Module1.time <> "00:00" Then
            ' Mirror for the home side gaining the puck in zone 3 or 4 under VPOWERPLAY or
            ' VPOWERPLAY2. The same flags are cleared before checkclock runs.
            Module1.vinjurytwo = False
            ' Example: VPOWERPLAY set, no delayed penalty, and a visitor pass from zone 3 loses
            ' the rating contest. Zone becomes 4, vpossession False and delpengo True, so this
            ' branch runs; with hpulltime False the step ends with hclear True.
            Module1.faceoff = False
            Module1.faceoffaction = False
            Module1.actiondice = False
            Module1.hinjurytwo = False
            Module1.injuryboth = False
            Module1.fightingtwo = False
            Module1.shotchance = False
            Module1.aftershot = False
            Module1.crunchtime = False
            Module1.delpengo = False
            ' The two clear tests need opposite values of vpossession, so at most one of them runs
            ' per call; hclear is this branch's counterpart of vclear.
            checkclock()
            ' hpulltime decides between starting hclear and going back to an action roll.
            If Module1.hpulltime = False Then : Module1.hclear = True : Else : Module1.actiondice = True : End If

        Else
            ' A delayed penalty is pending and a turnover happened in this call, so play stops.
            ' This test comes after the two clear branches, but both of those require
            ' DELAYEDPENALTY to be False, so a pending delayed penalty always leads here. delpengo
            ' is not cleared on this path.
            If Module1.DELAYEDPENALTY = True And Module1.delpengo = True Then
                ' Example: DELAYEDPENALTY True and a turnover in this call: clockrollspecial runs
                ' instead of checkclock, and pxp ends with the whistle text. If DELAYEDPENALTY is
                ' True but the pass completed, delpengo is False and the Else below runs
                ' checkclock instead.
                clockrollspecial()
                ' The whistle is appended rather than assigned, so the pass or turnover text
                ' written above stays in front of it.
                pxp.Text = pxp.Text & " There's the whistle..."
                ' touchwhistle runs after the text is appended. The flag resets that follow leave
                ' actiondice, shotchance and both faceoff flags False, so none of the roll flags
                ' the turnover branch set survive this path.
                touchwhistle()
                ' Both sides' pull flags and vpull/hpull labels are reset, whichever side had them
                ' set.
                Module1.vpulltime = False
                Module1.hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
                Module1.crunchtime = False
                Module1.vinjurytwo = False
                Module1.faceoff = False
                Module1.faceoffaction = False
                Module1.actiondice = False
                Module1.hinjurytwo = False
                Module1.injuryboth = False
                Module1.fightingtwo = False
                Module1.shotchance = False
                Module1.aftershot = False
                Module1.crunchtime = False
            Else

                ' The success branches never reset delpengo. Clearing it here stops a completed
                ' pass in a later call from being read as a turnover by the tests above.
                Module1.delpengo = False
                ' Also reached after a turnover when neither clear test holds, for example a home
                ' interception in zone 4 with VPOWERPLAY and VPOWERPLAY2 both False, or any
                ' turnover while time reads "00:00" and no delayed penalty is pending; checkclock
                ' then runs as for a completed pass.
                checkclock()
            End If
        End If
1003:
    End Sub

End Class
