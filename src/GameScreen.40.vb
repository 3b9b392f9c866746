' Runs the dump-in play for whichever side has the puck, choosing between an icing stoppage, a
' waved-off icing and a retrieval by the other side. It also keeps two sound settings: a checkbox
' stored in user settings and a slider that sets the wave-out volume. The dump routine reads and
' writes many form-wide game fields: zone, possession, power-play and delayed-penalty flags, and
' action flags. It hides the rink position labels and writes the play-by-play. It then either sets
' up a faceoff or fills the player selector for the defending side, and only after that hands over
' possession and switches tabs. The volume routines share one scale: 0 to 100 maps linearly onto a
' wave-out channel's 0 to &HFFFF range.
Imports System.Runtime.InteropServices

Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The zone value runs from 1, where a home icing ends, to 4, where a visitor icing ends, and
    ''' can be 2.5. For the visitor, 2.5 is grouped with 3; for the home side, it is grouped with 2.
    ''' </summary>
    Private Sub TimedDumpthePuck()
        ' Draws a number from 0 to 9. A 0 or 1, one chance in five, waves off the icing; 2 to 9
        ' call it. The same split is tested again below as icing > 1, so the text and the outcome
        ' agree.
        Dim icing As Integer = Dice.Next(0, 10)
        ' Clears every rink position label for both sides before the text is written; only the
        ' retrieval path below turns a label back on.
        center.Visible = False
        vhibb.Visible = False
        vlobb.Visible = False
        vcrease.Visible = False
        vmid.Visible = False
        vhicircle.Visible = False
        vlocircle.Visible = False
        v2hibb.Visible = False
        v2lobb.Visible = False
        v2circlehi.Visible = False
        v2circlelo.Visible = False
        vhiwin.Visible = False
        vlowin.Visible = False
        v2cwinhi.Visible = False
        v2cwinlo.Visible = False
        hhibb.Visible = False
        hlobb.Visible = False
        hcrease.Visible = False
        hmid.Visible = False
        hhicircle.Visible = False
        hlocircle.Visible = False
        h3hibb.Visible = False
        h3lobb.Visible = False
        h3circlehi.Visible = False
        h3circlelo.Visible = False
        hhiwin.Visible = False
        hlowin.Visible = False
        h3cwinhi.Visible = False
        h3cwinlo.Visible = False

        If vpossession = True Then
            ' For the visitor, zone 4 is deep in the attacking end and gets the behind-the-net
            ' text, and 3 or 2.5 get a plain dump-in. Zones 1 and 2 are length-of-ice dumps that
            ' may be icing.
            If zone = 4 Then
                pxp.Text = puckcarrier + " has no options and flips it behind the net... gathered by [SELECT] for " + hraw(129) + "..."
            ElseIf (zone = 3 Or zone = 2.5) Then

                pxp.Text = puckcarrier + " dumps the puck into the zone... gathered by [SELECT] for " + hraw(129) + "..."
            Else
                ' A home power play means the visitor is shorthanded, so this long dump is not
                ' icing and the roll is ignored.
                If (HPOWERPLAY2 = True Or HPOWERPLAY = True) Then
                    pxp.Text = puckcarrier + " dumps the puck the length of the ice... [SELECT] is back to get it for " + hraw(129) + "..."
                Else
                    If icing < 2 Then
                        pxp.Text = puckcarrier + " dumps the puck the length of the ice, they'll wave off the icing... [SELECT] is back to get it for " + hraw(129) + "..."
                    Else
                        ' whistle is raised only in this text case, which matches the icing
                        ' condition tested next.
                        whistle = True
                        pxp.Text = puckcarrier + " dumps the puck the length of the ice, that'll be icing.  The faceoff will be deep in the " + vraw(129) + " end..."
                    End If
                End If
            End If
            ' Icing needs no home power play, a roll of 2 or more and a dump from zone 1 or 2. For
            ' example, zone 2, a roll of 7 and even strength give a faceoff at location 1 with
            ' zone reset to 1. Every other start, including 2.5 and 3, goes to the retrieval
            ' branch.
            If HPOWERPLAY = False And HPOWERPLAY2 = False And icing > 1 And (zone = 1 Or zone = 2) Then
                outboardsound()
                faceofflocation = 1
                zone = 1
                actiondice = False
                ' delpengo is raised here so the delayed-penalty test below can fire.
                delpengo = True
                changevgoalie.Visible = True
                Changehgoalie.Visible = True
                assist1 = ""
                assist2 = ""
                puckcarrier = ""
                aftershot = False
                If DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                    checkclock()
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
                    checkclock()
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
                    clockrollspecial()
                    pxp.Text = pxp.Text + " Time to check the penalty..."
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
                    ' Plain icing: delpengo is dropped and faceoff is raised so play resumes with
                    ' the faceoff at the location set above.
                    delpengo = False
                    faceoff = True
                    checkclock()
                End If
                assist1 = ""
                assist2 = ""
                puckcarrier = ""
                passdefender = ""
            Else
                ' Retrieval by the home side: play moves to zone 4, and hlobb shows hraw(1) in the
                ' home team's colours as the position marker. actiondice is raised so play
                ' continues from the next roll.
                passsound()
                zone = 4

                hlobb.Text = hraw(1)
                hlobb.BackColor = homename.BackColor
                hlobb.ForeColor = homename.ForeColor
                hlobb.Visible = True
                actiondice = True
                delpengo = True
                ' The dumping skater is kept in passdefender before the carrier changes.
                passdefender = puckcarrier
                assist1 = ""
                assist2 = ""
                ' A pending delayed penalty stops play on the home touch. The same reset as in the
                ' icing case runs, so actiondice, raised just above, ends up False.
                If DELAYEDPENALTY = True Then
                    clockrollspecial()
                    pxp.Text = puckcarrier + " dumps the puck in, where it's touched by " + hraw(129) + "... Time to check the penalty..."
                    outboardsound()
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
                    checkclock()
                    ' Pull buttons that currently offer to return the goalie are hidden while a
                    ' retriever is picked.
                    If vpull.Text = "RETURN G" Then vpull.Visible = False
                    If hpull.Text = "RETURN G" Then hpull.Visible = False
                    ' Lists the home defence names from column 0 of the first ten rows. A name is
                    ' listed if its first character is not a space, its row is not marked OUT and
                    ' it matches none of the four penalty names; the comparisons are exact string
                    ' matches.
                    PLAYERSELECTOR.Items.Clear()
                    Dim lloop As Integer = 0
                    For lloop = 0 To 9 Step 1
                        If Homedefense(0, lloop).Value.substring(0, 1) <> " " And hdstatus(lloop) <> "OUT" And Homedefense(0, lloop).Value <> hpen1check And Homedefense(0, lloop).Value <> hpen2check And Homedefense(0, lloop).Value <> hpen3check And Homedefense(0, lloop).Value <> hpen4check Then
                            PLAYERSELECTOR.Items.Add(Homedefense(0, lloop).Value)
                        End If
                    Next
                    ' Preselects the eligible defender with the highest column-3 value, also
                    ' excluding the puck carrier's name. Starting at -1000 with a strict
                    ' greater-than keeps the earliest row on ties; for example, values 6, 9, 9
                    ' pick the second row.
                    Dim highest As Integer = -1000
                    Dim bestplayer As String = ""
                    For lloop = 0 To 9 Step 1
                        If Homedefense(0, lloop).Value.substring(0, 1) <> " " And hdstatus(lloop) <> "OUT" And Homedefense(0, lloop).Value <> hpen1check And Homedefense(0, lloop).Value <> hpen2check And Homedefense(0, lloop).Value <> hpen3check And Homedefense(0, lloop).Value <> hpen4check And Homedefense(0, lloop).Value <> puckcarrier And CInt(Homedefense(3, lloop).Value) > highest Then
                            highest = Homedefense(3, lloop).Value
                            bestplayer = Homedefense(0, lloop).Value
                        End If
                    Next
                    PLAYERSELECTOR.SelectedItem = bestplayer
                    ' When the computer runs the home side, the pick is locked to this
                    ' preselection; a human controller can change it.
                    If hcpucontrol = True Then
                        PLAYERSELECTOR.Enabled = False
                    Else
                        PLAYERSELECTOR.Enabled = True
                    End If
                    PLAYERSELECTOR.Visible = True
                End If
            End If
            ' Possession flips only after the branch above, so every text and test there treats
            ' the visitor as the dumping side.
            vpossession = False
            SwitchTab2()
        Else
            ' Mirror of the visitor branch. Zone 1 is the deep end with the behind-the-net text, 2
            ' and 2.5 are the attacking zone, and a visitor power play makes the long dump legal.
            If zone = 1 Then
                pxp.Text = puckcarrier + " has no options and flips it behind the net... gathered by [SELECT] for " + vraw(129) + "..."

            ElseIf (zone = 2 Or zone = 2.5) Then

                pxp.Text = puckcarrier + " dumps the puck into the zone... gathered by [SELECT] for " + vraw(129) + "..."
            Else
                If (VPOWERPLAY2 = True Or VPOWERPLAY = True) Then
                    pxp.Text = puckcarrier + " dumps the puck the length of the ice... [SELECT] is back to get it for " + vraw(129) + "..."
                Else
                    If icing < 2 Then
                        pxp.Text = puckcarrier + " dumps the puck the length of the ice, they'll wave off the icing... [SELECT] is back to get it for " + vraw(129) + "..."
                    Else
                        whistle = True
                        pxp.Text = puckcarrier + " dumps the puck the length of the ice, that'll be icing.  The faceoff will be deep in the " + hraw(129) + " end..."
                    End If
                End If
            End If


            ' Home icing needs no visitor power play, a roll of 2 or more and a dump from zone 3
            ' or 4. The faceoff then goes to location 9 with zone set to 4.
            If VPOWERPLAY = False And VPOWERPLAY2 = False And icing > 1 And (zone = 3 Or zone = 4) Then
                outboardsound()
                faceofflocation = 9
                zone = 4
                actiondice = False
                delpengo = True
                changevgoalie.Visible = True
                Changehgoalie.Visible = True
                assist1 = ""
                assist2 = ""
                puckcarrier = ""
                aftershot = False
                If DELAYEDPENALTY = False And delpengo = True And vpossession = True And (HPOWERPLAY = True Or HPOWERPLAY2 = True) And zone < 3 And time <> "00:00" Then
                    checkclock()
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
                    checkclock()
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
                    clockrollspecial()
                    pxp.Text = pxp.Text + " Time to check the penalty..."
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
                    faceoff = True
                    checkclock()
                End If
                assist1 = ""
                assist2 = ""
                puckcarrier = ""
                passdefender = ""
            Else
                ' Retrieval by the visitor: play moves to zone 1, vlobb shows vraw(1) in visitor
                ' colours, and the selector below uses visitordefense with the same filters and
                ' rating pick.
                passsound()
                zone = 1

                vlobb.Text = vraw(1)
                vlobb.BackColor = visitorname.BackColor
                vlobb.ForeColor = visitorname.ForeColor
                vlobb.Visible = True
                actiondice = True
                delpengo = True
                passdefender = puckcarrier
                assist1 = ""
                assist2 = ""
                If DELAYEDPENALTY = True Then
                    clockrollspecial()
                    pxp.Text = puckcarrier + " dumps the puck in, where it's touched by " + vraw(129) + "... Time to check the penalty..."
                    outboardsound()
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
                    checkclock()
                    If vpull.Text = "RETURN G" Then vpull.Visible = False
                    If hpull.Text = "RETURN G" Then hpull.Visible = False
                    PLAYERSELECTOR.Items.Clear()
                    Dim lloop As Integer = 0
                    ' The filters match the home case: the name is filled in, the row is not OUT,
                    ' and the name is not one of the four penalty names.
                    For lloop = 0 To 9 Step 1
                        If visitordefense(0, lloop).Value.substring(0, 1) <> " " And vdstatus(lloop) <> "OUT" And visitordefense(0, lloop).Value <> vpen1check And visitordefense(0, lloop).Value <> vpen2check And visitordefense(0, lloop).Value <> vpen3check And visitordefense(0, lloop).Value <> vpen4check Then
                            PLAYERSELECTOR.Items.Add(visitordefense(0, lloop).Value)
                        End If
                    Next
                    Dim highest As Integer = -1000
                    Dim bestplayer As String = ""
                    For lloop = 0 To 9 Step 1
                        If visitordefense(0, lloop).Value.substring(0, 1) <> " " And vdstatus(lloop) <> "OUT" And visitordefense(0, lloop).Value <> vpen1check And visitordefense(0, lloop).Value <> vpen2check And visitordefense(0, lloop).Value <> vpen3check And visitordefense(0, lloop).Value <> vpen4check And visitordefense(0, lloop).Value <> puckcarrier And CInt(visitordefense(3, lloop).Value) > highest Then
                            highest = visitordefense(3, lloop).Value
                            bestplayer = visitordefense(0, lloop).Value
                        End If
                    Next
                    PLAYERSELECTOR.SelectedItem = bestplayer
                    ' Computer control of the visitor locks the selector on the preselected
                    ' defender.
                    If vcpucontrol = True Then
                        PLAYERSELECTOR.Enabled = False
                    Else
                        PLAYERSELECTOR.Enabled = True
                    End If
                    PLAYERSELECTOR.Visible = True
                End If
            End If
            ' Possession passes to the visitor only after the home side's texts and tests have
            ' run.
            vpossession = True
            SwitchTab1()

        End If
    End Sub


    ''' <summary>
    ''' Writes the checkbox state to the StopAutoLoad user setting on every change.
    ''' </summary>
    Private Sub StopAutoPeriod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopAutoPeriod.CheckedChanged
        My.Settings.StopAutoLoad = StopAutoPeriod.Checked
    End Sub

    ''' <summary>
    ''' Reads the wave-out volume with a zero device handle and scales the low word, the left
    ''' channel, from 0 to &amp;HFFFF onto 0 to 100. For example, &amp;H8000 is 32768, and 32768 /
    ''' 655.35 is about 50.0, so 50 is returned. The division is floating point, and CInt rounds to
    ''' the nearest whole number.
    ''' </summary>
    Private Function GetApplicationVolume() As Integer
        Dim b As UInteger = 0
        waveOutGetVolume(IntPtr.Zero, b)
        Return CInt((b And &HFFFF) / (&HFFFF / 100))
    End Function
    ''' <summary>
    ''' Reverses the scale of GetApplicationVolume with the same factor of 655.35. For example, 50
    ''' gives 32767.5, which becomes 32768 when converted to UInteger.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll

        Dim b As UInteger = (&HFFFF / 100 * TrackBar1.Value)
        ' The same level goes into both the low word (left) and the high word (right), so the two
        ' channels stay equal.
        waveOutSetVolume(IntPtr.Zero, (b And &HFFFF) Or (b << 16))

        ' Plays a sample in the background so the new level is heard at once without blocking the
        ' slider.
        My.Computer.Audio.Play( _
My.Resources.shotone, _
AudioPlayMode.Background)

    End Sub


End Class
