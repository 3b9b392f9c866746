' Handles a few presentation controls on GameScreen and narrates what happens when the team with
' the puck dumps it, in the hockey simulation. Button6 resets the non-game settings: sound, timer
' pace, tab switching and two control selectors. The tab-lock checkbox is persisted to
' My.Settings, and SwitchTab1/SwitchTab2 honour it. DumpthePuck clears every rink location label
' and writes the pxp narration from zone, power-play flags and a random roll. It then either sets
' up an icing faceoff or hands the puck to the defending team, so it needs zone, puckcarrier,
' vpossession and the penalty flags set before it is called.
Imports System
Imports System.Media
Imports System.Threading
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Touches only presentation controls and pace, leaving score, zone and possession fields as
    ''' they are.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        'set non game affecting items to normal:  sound to off, timer to high pace

        TabchangerDISABLE.Checked = True
        ' The speed box value and the "800%" reader text are set side by side; nothing here
        ' derives one from the other, so change both together.
        NEWspeedbox.Value = 10
        NEWSpeedreader.Text = "800%"
        Sound = False
        Button3.Text = "SOUND: OFF"
        ' Disabling Button3 keeps sound from being switched back on from that button until other
        ' code enables it again.
        Button3.Enabled = False
        ' speeed is copied into Timer1.Interval, giving 20 milliseconds between ticks.
        speeed = 20
        StopAutoPeriod.Checked = False
        Timer1.Interval = speeed
        CheckBox1.Checked = True
        vcontrol.SelectedIndex = 1
        hcontrol.SelectedIndex = 1

    End Sub

    Private Sub TabchangerDISABLE_CheckedChanged(sender As Object, e As EventArgs) Handles TabchangerDISABLE.CheckedChanged
        ' Only the checked state moves the tab; unchecking leaves the current tab selected.
        If TabchangerDISABLE.Checked = True Then Scoretab.SelectedTab = TabPage3
        ' The value is saved on every change, so the lock survives a restart in either state.
        My.Settings.StopTabLoad = TabchangerDISABLE.Checked
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Called after the visitors take possession; does nothing while the tab lock is checked, so
    ''' the user's chosen tab stays put.
    ''' </summary>
    Private Sub SwitchTab1()
        If TabchangerDISABLE.Checked = True Then Exit Sub
        Scoretab.SelectedTab = TabPage1
    End Sub
    ''' <summary>
    ''' Home-side counterpart of SwitchTab1, used after the home team takes possession.
    ''' </summary>
    Private Sub SwitchTab2()
        If TabchangerDISABLE.Checked = True Then Exit Sub
        Scoretab.SelectedTab = TabPage2
    End Sub

    Private Sub DumpthePuck()


        ' variation decides whether a long dump is icing: 0 or 1 waves it off, 2 and above calls
        ' it.
        Dim variation As Integer
        variation = Dice.Next(0, 10)


        'erase location

        center.Visible = False
        ' Every location marker on both halves of the rink is hidden, so at most the single marker
        ' set later in this method is visible afterwards; the icing path shows none.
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

        'if visiting team has possession
        If vpossession Then
            'result
            If zone = 4 Then
                ' Zone 4 here is the deepest zone for a visiting carrier, so the dump can only go
                ' behind the net.
                pxp.Text = puckcarrier & " has no options and flips it behind the net... gathered by [SELECT] for " & hraw(129) & "..."
            ElseIf zone = 3 Or zone = 2.5 Then
                pxp.Text = puckcarrier & " dumps the puck into the zone... gathered by [SELECT] for " & hraw(129) & "..."
            Else
                ' With either home power-play flag set, no icing is narrated, whatever the roll.
                If HPOWERPLAY2 = True Or HPOWERPLAY = True Then
                    pxp.Text = puckcarrier & " dumps the puck the length of the ice... [SELECT] is back to get it for " & hraw(129) & "..."
                Else
                    ' The "[SELECT]" marker is left in the text where the gathering player's name
                    ' belongs.
                    If variation < 2 Then
                        pxp.Text = puckcarrier & " dumps the puck the length of the ice, they'll wave off the icing... [SELECT] is back to get it for " & hraw(129) & "..."
                    Else
                        ' whistle marks the stoppage for the caller; the faceoff itself is
                        ' arranged below.
                        whistle = True
                        pxp.Text = puckcarrier & " dumps the puck the length of the ice, that'll be icing.  The faceoff will be deep in the " & vraw(129) & " end..."
                    End If
                End If
            End If
            ' Must mirror the narration above. Example: zone 2, no home power play, variation 5
            ' gives "that'll be icing" and this branch; the same zone with variation 1 gives "wave
            ' off the icing" and falls to the gather branch. Zone 2.5 never takes this branch.
            If HPOWERPLAY = False And HPOWERPLAY2 = False And variation > 1 And (zone = 1 Or zone = 2) Then
                outboardsound()
                ' The icing faceoff goes to location 1 and zone 1, deep in the visitors' end.
                faceofflocation = 1
                zone = 1
                ' actiondice off and the assists and carrier cleared so no later play credits the
                ' players from before the stoppage.
                actiondice = False
                delpengo = True
                changevgoalie.Visible = True
                Changehgoalie.Visible = True
                assist1 = ""
                assist2 = ""
                puckcarrier = ""
                aftershot = False
                ' Chain of mutually exclusive checks: the first matching power-play or
                ' delayed-penalty case wins, otherwise the stoppage becomes a plain faceoff.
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

                ElseIf DELAYEDPENALTY = True And delpengo = True Then
                    pxp.Text = pxp.Text & " Time to check the penalty..."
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
                    ' Plain icing: clearing delpengo and setting faceoff hands the next step to
                    ' the faceoff logic.
                    delpengo = False
                    faceoff = True
                End If
                assist1 = ""
                assist2 = ""
                puckcarrier = ""

                ' passdefender is cleared only on the stoppage path; the gather path below sets it
                ' instead.
                passdefender = ""


            Else
                ' No icing: the home team gathers the puck in zone 4 and the marker shows hraw(1)
                ' in the home colours.
                passsound()
                zone = 4
                hlobb.Text = hraw(1)
                hlobb.BackColor = homename.BackColor
                hlobb.ForeColor = homename.ForeColor
                hlobb.Visible = True
                actiondice = True
                delpengo = True
                ' The dumping player is recorded as passdefender before possession flips;
                ' puckcarrier is not cleared on this path.
                passdefender = puckcarrier
                assist1 = ""
                assist2 = ""


                ' Under a delayed penalty, the home touch stops play, so the defender selector is
                ' not shown and the event flags are reset.
                If DELAYEDPENALTY = True Then
                    pxp.Text = puckcarrier & " dumps the puck in, where it's touched by " & hraw(129) & "... Time to check the penalty..."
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

                    ' A "RETURN G" button is hidden while the puck changes hands.
                    If vpull.Text = "RETURN G" Then vpull.Visible = False
                    If hpull.Text = "RETURN G" Then hpull.Visible = False

                    ' The list offers every home defender who can take the puck; each name cell
                    ' must hold at least one character, because Substring(0, 1) is read.
                    PLAYERSELECTOR.Items.Clear()
                    Dim P As Integer = 0


                    For P = 0 To 10 - 1

                        ' A row is skipped when its name starts with a space, its status is "OUT",
                        ' or it matches any of the four penalty-box names.
                        If Homedefense.Item(0, P).Value.substring(0, 1) <> " " And hdstatus(P) <> "OUT" And Homedefense.Item(0, P).Value <> hpen1check And Homedefense.Item(0, P).Value <> hpen2check And Homedefense.Item(0, P).Value <> hpen3check And Homedefense.Item(0, P).Value <> hpen4check Then PLAYERSELECTOR.Items.Add(Homedefense.Item(0, P).Value)

                    Next

                    ' -1000 lets any real rating win on the first eligible row; ties keep the
                    ' earlier row.
                    Dim maxper As Integer = -1000
                    Dim Defenderselected As String = ""

                    For P = 0 To 10 - 1
                        ' Same eligibility as the list, also excluding the current carrier's name,
                        ' and picking the highest value in column 3.
                        If Homedefense.Item(0, P).Value.substring(0, 1) <> " " And hdstatus(P) <> "OUT" And Homedefense.Item(0, P).Value <> hpen1check And Homedefense.Item(0, P).Value <> hpen2check And Homedefense.Item(0, P).Value <> hpen3check And Homedefense.Item(0, P).Value <> hpen4check And Homedefense.Item(0, P).Value <> puckcarrier And CInt(Homedefense.Item(3, P).Value) > maxper Then

                            maxper = CInt(Homedefense.Item(3, P).Value)
                            Defenderselected = Homedefense.Item(0, P).Value
                        End If


                    Next P
                    ' If no row qualifies, Defenderselected stays empty.
                    PLAYERSELECTOR.SelectedItem = Defenderselected
                    ' Under CPU control the pre-selected defender is locked in; otherwise the user
                    ' may pick another.
                    If hcpucontrol = True Then PLAYERSELECTOR.Enabled = False Else PLAYERSELECTOR.Enabled = True


                    PLAYERSELECTOR.Visible = True

                End If

            End If
            ' Possession flips to the home team on both the icing and gather paths.
            vpossession = False
            SwitchTab2()

        Else



            'result
            If zone = 1 Then
                ' Home possession mirrors the visitor logic with zones reversed: zone 1 is the
                ' deepest zone for a home carrier.
                pxp.Text = puckcarrier & " has no options and flips it behind the net... gathered by [SELECT] for " & vraw(129) & "..."
            ElseIf zone = 2 Or zone = 2.5 Then
                pxp.Text = puckcarrier & " dumps the puck into the zone... gathered by [SELECT] for " & vraw(129) & "..."
            Else
                ' Either visitor power-play flag suppresses icing, matching the home check above.
                If VPOWERPLAY2 = True Or VPOWERPLAY = True Then
                    pxp.Text = puckcarrier & " dumps the puck the length of the ice... [SELECT] is back to get it for " & vraw(129) & "..."
                Else
                    If variation < 2 Then
                        pxp.Text = puckcarrier & " dumps the puck the length of the ice, they'll wave off the icing... [SELECT] is back to get it for " & vraw(129) & "..."
                    Else
                        whistle = True
                        pxp.Text = puckcarrier & " dumps the puck the length of the ice, that'll be icing.  The faceoff will be deep in the " & hraw(129) & " end..."
                    End If
                End If

            End If
            ' Mirror of the visitor test: icing only from zones 3 or 4 with no visitor power play
            ' and variation 2 or more.
            If VPOWERPLAY = False And VPOWERPLAY2 = False And variation > 1 And (zone = 3 Or zone = 4) Then
                outboardsound()
                ' The icing faceoff moves to location 9 and zone 4, deep in the home end.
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
                ' Same exclusive chain as on the visitor side, evaluated after the reset above.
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

                ElseIf DELAYEDPENALTY = True And delpengo = True Then
                    pxp.Text = pxp.Text & " Time to check the penalty..."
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
                    ' Plain icing hands off to the faceoff logic.
                    delpengo = False
                    faceoff = True
                End If
                assist1 = ""
                assist2 = ""
                puckcarrier = ""
                passdefender = ""


            Else
                ' No icing: the visitors gather in zone 1 and vlobb shows vraw(1) in the visitor
                ' colours.
                passsound()
                zone = 1
                vlobb.Text = vraw(1)
                vlobb.BackColor = visitorname.BackColor
                vlobb.ForeColor = visitorname.ForeColor
                vlobb.Visible = True
                actiondice = True
                delpengo = True
                ' The home dumper is recorded as passdefender for the next play.
                passdefender = puckcarrier
                assist1 = ""
                assist2 = ""


                ' A visitor touch under a delayed penalty stops play before any defender is
                ' offered.
                If DELAYEDPENALTY = True Then
                    pxp.Text = puckcarrier & " dumps the puck in, where it's touched by " & vraw(129) & "... Time to check the penalty..."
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

                    If vpull.Text = "RETURN G" Then vpull.Visible = False
                    If hpull.Text = "RETURN G" Then hpull.Visible = False

                    ' Builds the visitor defender list by the same rules as the home list.
                    PLAYERSELECTOR.Items.Clear()
                    Dim P As Integer = 0

                    For P = 0 To 10 - 1

                        If visitordefense.Item(0, P).Value.substring(0, 1) <> " " And vdstatus(P) <> "OUT" And visitordefense.Item(0, P).Value <> vpen1check And visitordefense.Item(0, P).Value <> vpen2check And visitordefense.Item(0, P).Value <> vpen3check And visitordefense.Item(0, P).Value <> vpen4check Then PLAYERSELECTOR.Items.Add(visitordefense.Item(0, P).Value)

                    Next

                    Dim maxper As Integer = -1000
                    Dim Defenderselected As String = ""

                    For P = 0 To 10 - 1
                        ' Default pick is the eligible visitor defender with the highest column 3
                        ' value, not the carrier; the first row wins ties.
                        If visitordefense.Item(0, P).Value.substring(0, 1) <> " " And vdstatus(P) <> "OUT" And visitordefense.Item(0, P).Value <> vpen1check And visitordefense.Item(0, P).Value <> vpen2check And visitordefense.Item(0, P).Value <> vpen3check And visitordefense.Item(0, P).Value <> vpen4check And visitordefense.Item(0, P).Value <> puckcarrier And CInt(visitordefense.Item(3, P).Value) > maxper Then

                            maxper = CInt(visitordefense.Item(3, P).Value)
                            Defenderselected = visitordefense.Item(0, P).Value
                        End If


                    Next P
                    PLAYERSELECTOR.SelectedItem = Defenderselected

                    ' Locked when the CPU runs the visitors.
                    If vcpucontrol = True Then PLAYERSELECTOR.Enabled = False Else PLAYERSELECTOR.Enabled = True


                    PLAYERSELECTOR.Visible = True

                End If

            End If
            ' Possession goes to the visitors on both paths, and the visitors' tab is shown unless
            ' the tab lock is on.
            vpossession = True
            SwitchTab1()

        End If


    End Sub

End Class
