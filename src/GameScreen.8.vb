' Moves the puck carrier across a rink drawn as labeled markers. carryone moves him one step at a
' time, and breakawaycarry sends him straight to a scoring spot. Both read shared form state:
' Vpossession picks the team that moves, and Zone (1 to 4, with 2.5 also accepted by
' breakawaycarry) says where the puck is. Each move hides the marker the carrier came from and
' shows a new one holding vraw(1) or hraw(1) in that team's name colors. It also writes a
' play-by-play line to pxp and updates Zone along with the shotchance or actiondice flag. Visitors
' attack toward Zone 4 through the v, v2, h3 and h markers, home players the reverse way, and each
' method starts with skatesound and a SwitchTab call and ends with checkclock unless aftershot is
' set.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''Long / Short ice breakout options...
    Public Sub carryone()

        ' vplatoon3 is True only after the third period when TeamSelect.ComboBox4 has index 3
        ' selected. Both branches below treat it like a power play, so it lets either team skip
        ' the neutral-zone stop.
        Dim vplatoon3 As Boolean
        If Period > 3 And TeamSelect.ComboBox4.SelectedIndex = (3) Then
            vplatoon3 = True
        Else
            vplatoon3 = False
        End If

        ' The sound plays before any state is tested, so it is heard even when no branch below
        ' finds a marker to move.
        skatesound()

        ' True means the visitors carry the puck and move from Zone 1 toward Zone 4. Zone 1 uses
        ' the v markers, Zone 2 the v2 markers, Zone 3 the h3 markers and Zone 4 the h markers,
        ' with center shared by Zones 2 and 3. False runs the home block, which uses the same map
        ' in reverse.
        If Vpossession = True Then

        SwitchTab1()

        ' In the attacking end the carrier stays in Zone 4 and moves one spot nearer the net on
        ' each call: boards to circle or point, then circle, slot or point to the crease, where he
        ' holds. shotchance is raised on every call here, even when no marker matches.
        If Zone = 4 Then
            shotchance = True
            ' The ElseIf chain tests one spot at a time in a fixed order: high boards, low boards,
            ' circles, crease, slot, then points. If two markers were showing, only the first
            ' match moves and the other stays visible.
            If hhibb.Visible = True Then
                hhibb.Visible = False
                ' whitedice below 5 takes the carrier in to the faceoff circle, and 5 or more
                ' sends him out to the point on the same side. For example, whitedice = 3 shows
                ' hhicircle, while whitedice = 6 shows hhiwin.
                If whitedice < 5 Then
                    ' Every destination marker is filled the same way: the visitor's vraw(1) text,
                    ' plus visitorname's back and fore colors, so the rink shows which team has
                    ' the puck. The same four steps repeat for every move in the visitor block.
                    hhicircle.Text = vraw(1)
                    hhicircle.BackColor = visitorname.BackColor
                    hhicircle.ForeColor = visitorname.ForeColor
                    hhicircle.Visible = True
                    pxp.Text = puckcarrier & " skates in with the puck..."
                Else
                    hhiwin.Text = vraw(1)
                    hhiwin.BackColor = visitorname.BackColor
                    hhiwin.ForeColor = visitorname.ForeColor
                    hhiwin.Visible = True
                    pxp.Text = puckcarrier & " skates out of traffic towards the point..."
                End If
            ElseIf hlobb.Visible = True Then
                hlobb.Visible = False
                ' This is the low-side mirror of the high-boards case, with the same dice cut at 5
                ' choosing between hlocircle and hlowin.
                If whitedice < 5 Then
                    hlocircle.Text = vraw(1)
                    hlocircle.BackColor = visitorname.BackColor
                    hlocircle.ForeColor = visitorname.ForeColor
                    hlocircle.Visible = True
                    pxp.Text = puckcarrier & " skates in with the puck..."
                Else
                    hlowin.Text = vraw(1)
                    hlowin.BackColor = visitorname.BackColor
                    hlowin.ForeColor = visitorname.ForeColor
                    hlowin.Visible = True
                    pxp.Text = puckcarrier & " skates out of traffic towards the point..."
                End If
            ElseIf hhicircle.Visible = True Or hlocircle.Visible = True Then
                ' Both circle markers are hidden, whichever one matched, so no leftover marker
                ' stays on the other side once the carrier reaches hcrease.
                hhicircle.Visible = False
                hlocircle.Visible = False
                hcrease.Text = vraw(1)
                hcrease.BackColor = visitorname.BackColor
                hcrease.ForeColor = visitorname.ForeColor
                hcrease.Visible = True
                pxp.Text = puckcarrier & " races in on net!..."
            ElseIf hcrease.Visible = True Then
                pxp.Text = puckcarrier & " to the crease!..."
            ElseIf hmid.Visible = True Then
                ' From the slot the carrier goes straight to the crease in one step.
                hmid.Visible = False
                hcrease.Text = vraw(1)
                hcrease.BackColor = visitorname.BackColor
                hcrease.ForeColor = visitorname.ForeColor
                hcrease.Visible = True
                pxp.Text = puckcarrier & " takes it straight through the slot!..."
            ElseIf hhiwin.Visible = True Or hlowin.Visible = True Then
                ' From either point the carrier cuts directly to the crease, skipping the circles
                ' and the slot.
                hhiwin.Visible = False
                hlowin.Visible = False
                hcrease.Text = vraw(1)
                hcrease.BackColor = visitorname.BackColor
                hcrease.ForeColor = visitorname.ForeColor
                hcrease.Visible = True
                pxp.Text = puckcarrier & " cuts in through the middle, to the net!..."
            End If


            ''If Possession Period was in the Neutral Zone...
        ElseIf Zone = 3 Then
            ' Entry from the far half of the neutral zone keeps the lane. The high boards or high
            ' circle enter at hhiwin, and the middle markers or center enter at hmid.
            If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                h3hibb.Visible = False
                h3circlehi.Visible = False
                hhiwin.Text = vraw(1)
                hhiwin.BackColor = visitorname.BackColor
                hhiwin.ForeColor = visitorname.ForeColor
                hhiwin.Visible = True
                pxp.Text = puckcarrier & " carries into the attacking zone..."
            ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                h3cwinhi.Visible = False
                h3cwinlo.Visible = False
                center.Visible = False
                hmid.Text = vraw(1)
                hmid.BackColor = visitorname.BackColor
                hmid.ForeColor = visitorname.ForeColor
                hmid.Visible = True
                pxp.Text = puckcarrier & " makes a nice move and skates into the attacking zone..."
            Else
                h3lobb.Visible = False
                h3circlelo.Visible = False
                hlowin.Text = vraw(1)
                hlowin.BackColor = visitorname.BackColor
                hlowin.ForeColor = visitorname.ForeColor
                hlowin.Visible = True
                pxp.Text = puckcarrier & " skates the puck into the attacking zone..."
            End If
            ' Zone 3 always advances to Zone 4 in the visitor block, whether or not a power play
            ' is on, so shotchance is raised at once.
            Zone = 4
            shotchance = True

        ElseIf Zone = 2 And VPOWERPLAY = False And VPOWERPLAY2 = False And vplatoon3 = False Then ''0% Chance of losing the puck
            If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                v2hibb.Visible = False
                v2circlehi.Visible = False
                h3circlehi.Text = vraw(1)
                h3circlehi.BackColor = visitorname.BackColor
                h3circlehi.ForeColor = visitorname.ForeColor
                h3circlehi.Visible = True
                pxp.Text = puckcarrier & " skates up the left wing across center ice..."
            ElseIf v2cwinhi.Visible = True Then
                v2cwinhi.Visible = False
                h3cwinhi.Text = vraw(1)
                h3cwinhi.BackColor = visitorname.BackColor
                h3cwinhi.ForeColor = visitorname.ForeColor
                h3cwinhi.Visible = True
                pxp.Text = puckcarrier & " carries the puck across center ice..."
            ElseIf center.Visible = True Then
                center.Visible = False
                ' At center the dice picks the lane. whitedice below 5 gives h3cwinhi, and 5 or
                ' more gives h3cwinlo; for example, whitedice = 5 lands on the low side.
                If whitedice < 5 Then
                    h3cwinhi.Text = vraw(1)
                    h3cwinhi.BackColor = visitorname.BackColor
                    h3cwinhi.ForeColor = visitorname.ForeColor
                    h3cwinhi.Visible = True
                    pxp.Text = puckcarrier & " skates the puck up through the neutral zone..."
                Else
                    h3cwinlo.Text = vraw(1)
                    h3cwinlo.BackColor = visitorname.BackColor
                    h3cwinlo.ForeColor = visitorname.ForeColor
                    h3cwinlo.Visible = True
                    pxp.Text = puckcarrier & " carries the puck up through the neutral zone..."
                End If
            ElseIf v2lobb.Visible = True Or v2circlelo.Visible = True Then
                v2lobb.Visible = False
                v2circlelo.Visible = False
                h3circlelo.Text = vraw(1)
                h3circlelo.BackColor = visitorname.BackColor
                h3circlelo.ForeColor = visitorname.ForeColor
                h3circlelo.Visible = True
                pxp.Text = puckcarrier & " skates up the right wing across center ice..."
            ElseIf v2cwinlo.Visible = True Then
                v2cwinlo.Visible = False
                h3cwinlo.Text = vraw(1)
                h3cwinlo.BackColor = visitorname.BackColor
                h3cwinlo.ForeColor = visitorname.ForeColor
                h3cwinlo.Visible = True
                pxp.Text = puckcarrier & " carries the puck across center ice..."
            End If
            ' Zone becomes 3 even if no v2 marker or center was visible, in which case the screen
            ' is left unchanged.
            Zone = 3
            actiondice = True

            ''If Possession Period moves out of the Defensive Zone, Towards the Neutral Zone...
        ElseIf Zone = 1 And VPOWERPLAY = False And VPOWERPLAY2 = False And vplatoon3 = False Then
            If vhibb.Visible = True Or vhiwin.Visible = True Then
                vhibb.Visible = False
                vhiwin.Visible = False
                v2circlehi.Text = vraw(1)
                v2circlehi.BackColor = visitorname.BackColor
                v2circlehi.ForeColor = visitorname.ForeColor
                v2circlehi.Visible = True
                pxp.Text = puckcarrier & " skates the puck out of his zone..."
            ElseIf vhicircle.Visible = True Or vcrease.Visible = True Then
                vhicircle.Visible = False
                vcrease.Visible = False
                v2cwinhi.Text = vraw(1)
                v2cwinhi.BackColor = visitorname.BackColor
                v2cwinhi.ForeColor = visitorname.ForeColor
                v2cwinhi.Visible = True
                pxp.Text = puckcarrier & " skates the puck up and out of danger..."
            ElseIf vmid.Visible = True Or vlocircle.Visible = True Then
                vmid.Visible = False
                vlocircle.Visible = False
                v2cwinlo.Text = vraw(1)
                v2cwinlo.BackColor = visitorname.BackColor
                v2cwinlo.ForeColor = visitorname.ForeColor
                v2cwinlo.Visible = True
                pxp.Text = puckcarrier & " carries the puck out of his zone..."
            Else
                vlowin.Visible = False
                vlobb.Visible = False
                v2circlelo.Text = vraw(1)
                v2circlelo.BackColor = visitorname.BackColor
                v2circlelo.ForeColor = visitorname.ForeColor
                v2circlelo.Visible = True
                pxp.Text = puckcarrier & " skates the puck up and out of his zone..."
            End If
            Zone = 2
            actiondice = True

        ElseIf Zone = 2 And (VPOWERPLAY = True Or VPOWERPLAY2 = True Or vplatoon3 = True) Then ''0% Chance of losing the puck
            If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                v2hibb.Visible = False
                v2circlehi.Visible = False
                hhiwin.Text = vraw(1)
                hhiwin.BackColor = visitorname.BackColor
                hhiwin.ForeColor = visitorname.ForeColor
                hhiwin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone and into the attacking zone..."
            ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                v2cwinhi.Visible = False
                v2cwinlo.Visible = False
                center.Visible = False
                hmid.Text = vraw(1)
                hmid.BackColor = visitorname.BackColor
                hmid.ForeColor = visitorname.ForeColor
                hmid.Visible = True
                pxp.Text = puckcarrier & " bursts through the neutral zone and leads the charge into the attacking end..."
            Else
                v2lobb.Visible = False
                v2circlelo.Visible = False
                hlowin.Text = vraw(1)
                hlowin.BackColor = visitorname.BackColor
                hlowin.ForeColor = visitorname.ForeColor
                hlowin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone and into the attacking zone..."
            End If
            Zone = 4
            shotchance = True

            ''If Possession Period moves out of the Defensive Zone, Towards the Neutral Zone...
        ElseIf Zone = 1 And (VPOWERPLAY = True Or VPOWERPLAY2 = True Or vplatoon3 = True) Then
            ' The same advantage lets a carrier in his own end go coast to coast from Zone 1 to
            ' Zone 4. High markers map to hhiwin, the crease and slot map to hmid, and the rest
            ' map to hlowin.
            If vhibb.Visible = True Or vhicircle.Visible = True Or vhiwin.Visible = True Then
                vhibb.Visible = False
                vhicircle.Visible = False
                vhiwin.Visible = False
                hhiwin.Text = vraw(1)
                hhiwin.BackColor = visitorname.BackColor
                hhiwin.ForeColor = visitorname.ForeColor
                hhiwin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone, going coast-to-coast into the attacking zone!..."
            ElseIf vcrease.Visible = True Or vmid.Visible = True Then
                vcrease.Visible = False
                vmid.Visible = False
                hmid.Text = vraw(1)
                hmid.BackColor = visitorname.BackColor
                hmid.ForeColor = visitorname.ForeColor
                hmid.Visible = True
                pxp.Text = puckcarrier & " bursts through the middle, across center ice, skating HARD into the attacking end!..."
            Else
                vlobb.Visible = False
                vlocircle.Visible = False
                vlowin.Visible = False
                hlowin.Text = vraw(1)
                hlowin.BackColor = visitorname.BackColor
                hlowin.ForeColor = visitorname.ForeColor
                hlowin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone, going coast-to-coast into the attacking zone!..."
            End If
            ' Both advantage branches end in Zone 4 with shotchance set, matching the state left
            ' by the Zone 3 branch.
            Zone = 4
            shotchance = True

        End If


        Else


            SwitchTab2() ''Swicth C/D/G
        ' Home players attack toward Zone 1 on the v markers. This block mirrors the visitor one
        ' using hraw(1), homename colors and, in the attacking end, yellowdice.
        If Zone = 1 Then
            shotchance = True
            If vhibb.Visible = True Then
                vhibb.Visible = False
                ' yellowdice below 5 takes the home carrier in to vhicircle, and 5 or more sends
                ' him out to vhiwin. For example, yellowdice = 5 lands on the point.
                If yellowdice < 5 Then
                    vhicircle.Text = hraw(1)
                    vhicircle.BackColor = homename.BackColor
                    vhicircle.ForeColor = homename.ForeColor
                    vhicircle.Visible = True
                    pxp.Text = puckcarrier & " skates in with the puck..."
                Else
                    vhiwin.Text = hraw(1)
                    vhiwin.BackColor = homename.BackColor
                    vhiwin.ForeColor = homename.ForeColor
                    vhiwin.Visible = True
                    pxp.Text = puckcarrier & " skates out of traffic towards the point..."
                End If
            ElseIf vlobb.Visible = True Then
                vlobb.Visible = False
                If yellowdice < 5 Then
                    vlocircle.Text = hraw(1)
                    vlocircle.BackColor = homename.BackColor
                    vlocircle.ForeColor = homename.ForeColor
                    vlocircle.Visible = True
                    pxp.Text = puckcarrier & " skates in with the puck..."
                Else
                    vlowin.Text = hraw(1)
                    vlowin.BackColor = homename.BackColor
                    vlowin.ForeColor = homename.ForeColor
                    vlowin.Visible = True
                    pxp.Text = puckcarrier & " skates out of traffic towards the point..."
                End If
            ElseIf vhicircle.Visible = True Or vlocircle.Visible = True Then
                ' Either circle leads to vcrease, and both circle markers are cleared so only one
                ' marker remains.
                vhicircle.Visible = False
                vlocircle.Visible = False
                vcrease.Text = hraw(1)
                vcrease.BackColor = homename.BackColor
                vcrease.ForeColor = homename.ForeColor
                vcrease.Visible = True
                pxp.Text = puckcarrier & " races in on net!..."
            ElseIf vcrease.Visible = True Then
                ' If the carrier is already at vcrease, only the play-by-play changes; Zone and
                ' the markers stay as they are.
                pxp.Text = puckcarrier & " to the crease!..."
            ElseIf vmid.Visible = True Then
                vmid.Visible = False
                vcrease.Text = hraw(1)
                vcrease.BackColor = homename.BackColor
                vcrease.ForeColor = homename.ForeColor
                vcrease.Visible = True
                pxp.Text = puckcarrier & " takes it straight through the slot!..."
            ElseIf vhiwin.Visible = True Or vlowin.Visible = True Then
                vhiwin.Visible = False
                vlowin.Visible = False
                vcrease.Text = hraw(1)
                vcrease.BackColor = homename.BackColor
                vcrease.ForeColor = homename.ForeColor
                vcrease.Visible = True
                pxp.Text = puckcarrier & " cuts in through the middle, to the net!..."
            End If

        ElseIf Zone = 2 Then
            ' Zone 2 always advances the home carrier into Zone 1, whatever the power-play flags
            ' say, like the visitor Zone 3 branch.
            If v2hibb.Visible = True Or v2circlehi.Visible = True Then
                v2hibb.Visible = False
                v2circlehi.Visible = False
                vhiwin.Text = hraw(1)
                vhiwin.BackColor = homename.BackColor
                vhiwin.ForeColor = homename.ForeColor
                vhiwin.Visible = True
                pxp.Text = puckcarrier & " carries into the attacking zone..."
            ElseIf v2cwinhi.Visible = True Or v2cwinlo.Visible = True Or center.Visible = True Then
                v2cwinhi.Visible = False
                v2cwinlo.Visible = False
                center.Visible = False
                vmid.Text = hraw(1)
                vmid.BackColor = homename.BackColor
                vmid.ForeColor = homename.ForeColor
                vmid.Visible = True
                pxp.Text = puckcarrier & " makes a nice move and skates into the attacking zone..."
            Else
                v2lobb.Visible = False
                v2circlelo.Visible = False
                vlowin.Text = hraw(1)
                vlowin.BackColor = homename.BackColor
                vlowin.ForeColor = homename.ForeColor
                vlowin.Visible = True
                pxp.Text = puckcarrier & " skates the puck into the attacking zone..."
            End If
            Zone = 1
            shotchance = True

        ElseIf Zone = 3 And HPOWERPLAY = False And HPOWERPLAY2 = False And vplatoon3 = False Then ''0% Chance of losing the puck
            If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                h3hibb.Visible = False
                h3circlehi.Visible = False
                v2circlehi.Text = hraw(1)
                v2circlehi.BackColor = homename.BackColor
                v2circlehi.ForeColor = homename.ForeColor
                v2circlehi.Visible = True
                pxp.Text = puckcarrier & " skates up the right wing across center ice..."
            ElseIf h3cwinhi.Visible = True Then
                h3cwinhi.Visible = False
                v2cwinhi.Text = hraw(1)
                v2cwinhi.BackColor = homename.BackColor
                v2cwinhi.ForeColor = homename.ForeColor
                v2cwinhi.Visible = True
                pxp.Text = puckcarrier & " carries the puck across center ice..."
            ElseIf center.Visible = True Then
                center.Visible = False
                ' The center lane is chosen by whitedice, not yellowdice, even in the home block:
                ' below 5 gives v2cwinhi, and 5 or more gives v2cwinlo.
                If whitedice < 5 Then
                    v2cwinhi.Text = hraw(1)
                    v2cwinhi.BackColor = homename.BackColor
                    v2cwinhi.ForeColor = homename.ForeColor
                    v2cwinhi.Visible = True
                    pxp.Text = puckcarrier & " skates the puck up through the neutral zone..."
                Else
                    v2cwinlo.Text = hraw(1)
                    v2cwinlo.BackColor = homename.BackColor
                    v2cwinlo.ForeColor = homename.ForeColor
                    v2cwinlo.Visible = True
                    pxp.Text = puckcarrier & " carries the puck up through the neutral zone..."
                End If
            ElseIf h3lobb.Visible = True Or h3circlelo.Visible = True Then
                h3lobb.Visible = False
                h3circlelo.Visible = False
                v2circlelo.Text = hraw(1)
                v2circlelo.BackColor = homename.BackColor
                v2circlelo.ForeColor = homename.ForeColor
                v2circlelo.Visible = True
                pxp.Text = puckcarrier & " skates up the left wing across center ice..."
            ElseIf h3cwinlo.Visible = True Then
                h3cwinlo.Visible = False
                v2cwinlo.Text = hraw(1)
                v2cwinlo.BackColor = homename.BackColor
                v2cwinlo.ForeColor = homename.ForeColor
                v2cwinlo.Visible = True
                pxp.Text = puckcarrier & " carries the puck across center ice..."
            End If
            ' Zone becomes 2 even if no h3 marker or center matched.
            Zone = 2
            actiondice = True

        ''If Possession Period is in the Defensive Zone...
        ElseIf Zone = 4 And HPOWERPLAY = False And HPOWERPLAY2 = False And vplatoon3 = False Then ''0% Chance of losing the puck
            If hhibb.Visible = True Or hhiwin.Visible = True Then
                hhibb.Visible = False
                hhiwin.Visible = False
                h3circlehi.Text = hraw(1)
                h3circlehi.BackColor = homename.BackColor
                h3circlehi.ForeColor = homename.ForeColor
                h3circlehi.Visible = True
                pxp.Text = puckcarrier & " skates the puck out of his zone..."
            ElseIf hhicircle.Visible = True Or hcrease.Visible = True Then
                hhicircle.Visible = False
                hcrease.Visible = False
                h3cwinhi.Text = hraw(1)
                h3cwinhi.BackColor = homename.BackColor
                h3cwinhi.ForeColor = homename.ForeColor
                h3cwinhi.Visible = True
                pxp.Text = puckcarrier & " skates the puck up and out of danger..."
            ElseIf hmid.Visible = True Or hlocircle.Visible = True Then
                hmid.Visible = False
                hlocircle.Visible = False
                h3cwinlo.Text = hraw(1)
                h3cwinlo.BackColor = homename.BackColor
                h3cwinlo.ForeColor = homename.ForeColor
                h3cwinlo.Visible = True
                pxp.Text = puckcarrier & " carries the puck out of his zone..."
            Else
                hlowin.Visible = False
                hlobb.Visible = False
                h3circlelo.Text = hraw(1)
                h3circlelo.BackColor = homename.BackColor
                h3circlelo.ForeColor = homename.ForeColor
                h3circlelo.Visible = True
                pxp.Text = puckcarrier & " skates the puck up and out of his zone..."
            End If
            Zone = 3
            actiondice = True

        ElseIf Zone = 3 And (HPOWERPLAY = True Or HPOWERPLAY2 = True Or vplatoon3 = True) Then ''0% Chance of losing the puck
            If h3hibb.Visible = True Or h3circlehi.Visible = True Then
                h3hibb.Visible = False
                h3circlehi.Visible = False
                vhiwin.Text = hraw(1)
                vhiwin.BackColor = homename.BackColor
                vhiwin.ForeColor = homename.ForeColor
                vhiwin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone and into the attacking zone..."
            ElseIf h3cwinhi.Visible = True Or h3cwinlo.Visible = True Or center.Visible = True Then
                h3cwinhi.Visible = False
                h3cwinlo.Visible = False
                center.Visible = False
                vmid.Text = hraw(1)
                vmid.BackColor = homename.BackColor
                vmid.ForeColor = homename.ForeColor
                vmid.Visible = True
                pxp.Text = puckcarrier & " bursts through the neutral zone and leads the charge into the attacking end..."
            Else
                h3lobb.Visible = False
                h3circlelo.Visible = False
                hmid.Visible = False
                vlowin.Text = hraw(1)
                vlowin.BackColor = homename.BackColor
                vlowin.ForeColor = homename.ForeColor
                vlowin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone and into the attacking zone..."
            End If
            Zone = 1
            shotchance = True

        ElseIf Zone = 4 And (HPOWERPLAY = True Or HPOWERPLAY2 = True Or vplatoon3 = True) Then ''0% Chance of losing the puck
            ' This is the home coast-to-coast move from Zone 4 to Zone 1. High markers go to
            ' vhiwin, the crease or slot goes to vmid, and everything else goes to vlowin.
            If hhibb.Visible = True Or hhicircle.Visible = True Or hhiwin.Visible = True Then
                hhibb.Visible = False
                hhicircle.Visible = False
                hhiwin.Visible = False
                vhiwin.Text = hraw(1)
                vhiwin.BackColor = homename.BackColor
                vhiwin.ForeColor = homename.ForeColor
                vhiwin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone, going coast-to-coast into the attacking zone!..."
            ElseIf hcrease.Visible = True Or hmid.Visible = True Then
                hcrease.Visible = False
                hmid.Visible = False
                vmid.Text = hraw(1)
                vmid.BackColor = homename.BackColor
                vmid.ForeColor = homename.ForeColor
                vmid.Visible = True
                pxp.Text = puckcarrier & " bursts through the middle, across center ice, skating HARD into the attacking end!..."
            Else
                hlobb.Visible = False
                hlocircle.Visible = False
                hlowin.Visible = False
                hmid.Visible = False
                vlowin.Text = hraw(1)
                vlowin.BackColor = homename.BackColor
                vlowin.ForeColor = homename.ForeColor
                vlowin.Visible = True
                pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone, going coast-to-coast into the attacking zone!..."
            End If
            Zone = 1
            shotchance = True
        End If

        End If

        ' Both possession blocks end here. checkclock runs only when aftershot is False; when it
        ' is True, the method returns with the new marker and Zone already set.
        If aftershot = True Then
        Else
            checkclock()
        End If
    End Sub

    ''Carry In Breakaway...
    Public Sub breakawaycarry()
        ' Unlike carryone, there is no power-play or vplatoon3 test and no dice roll. Each handled
        ' Zone sends the carrier to the crease or slot of the attacking end and raises shotchance.
        ' Zone values other than 1, 2, 2.5, 3 and 4 change nothing on screen.
        skatesound()

        If Vpossession = True Then
            SwitchTab1() ''Switch C/D/G
            ' Already in Zone 4: every h marker except hcrease is hidden, then hcrease gets the
            ' carrier's text and colors. Its visibility is read only afterwards, to choose between
            ' the "all alone" and "breaks in alone" lines, so hcrease has to stay out of the
            ' clearing list.
            If Zone = 4 Then
                shotchance = True
                hlobb.Visible = False ''Clear all ice
                hhibb.Visible = False
                hlobb.Visible = False
                hhicircle.Visible = False
                hlocircle.Visible = False
                hmid.Visible = False
                hhiwin.Visible = False
                hlowin.Visible = False
                hcrease.Text = vraw(1)
                hcrease.BackColor = visitorname.BackColor
                hcrease.ForeColor = visitorname.ForeColor
                If hcrease.Visible = True Then
                    pxp.Text = puckcarrier & " is all alone with the puck!..."
                Else
                    hcrease.Visible = True
                    pxp.Text = puckcarrier & " breaks in alone on net!..."
                End If
            ElseIf Zone = 3 Then
                ' From Zone 3 the carrier goes straight to the crease. Only the h3 markers and
                ' center are cleared, because those are where the carrier could have been shown.
                h3hibb.Visible = False ''Clear all ice
                h3circlehi.Visible = False
                h3cwinhi.Visible = False
                h3cwinlo.Visible = False
                center.Visible = False
                h3lobb.Visible = False
                h3circlelo.Visible = False
                hcrease.Text = vraw(1)
                hcrease.BackColor = visitorname.BackColor
                hcrease.ForeColor = visitorname.ForeColor
                hcrease.Visible = True
                pxp.Text = puckcarrier & " bursts ahead and is in on the breakaway!..."
                Zone = 4
                shotchance = True
            ElseIf Zone = 2 Or Zone = 2.5 Then
                ' Zone 2.5 is handled the same as Zone 2 here. From Zone 2 or Zone 1 the carrier
                ' lands on hmid instead of the crease, one spot further from the net than a Zone 3
                ' breakaway.
                v2hibb.Visible = False ''Clear all ice
                v2circlehi.Visible = False
                v2cwinhi.Visible = False
                center.Visible = False
                v2lobb.Visible = False
                v2circlelo.Visible = False
                v2cwinlo.Visible = False
                hmid.Text = vraw(1)
                hmid.BackColor = visitorname.BackColor
                hmid.ForeColor = visitorname.ForeColor
                hmid.Visible = True
                pxp.Text = puckcarrier & " gets free and races in alone on the breakaway!..."
                Zone = 4
                shotchance = True
            ElseIf Zone = 1 Then
                ' For a coast-to-coast breakaway, all eight v markers are cleared before hmid is
                ' shown, and the carrier's name appears twice in the play-by-play.
                vhibb.Visible = False ''Clear all ice
                vhiwin.Visible = False
                vhicircle.Visible = False
                vcrease.Visible = False
                vmid.Visible = False
                vlocircle.Visible = False
                vlowin.Visible = False
                vlobb.Visible = False
                hmid.Text = vraw(1)
                hmid.BackColor = visitorname.BackColor
                hmid.ForeColor = visitorname.ForeColor
                hmid.Visible = True
                pxp.Text = puckcarrier & " has an opening and takes off!  Coast-to-coast! " & puckcarrier & " has a breakaway!..."
                Zone = 4
                shotchance = True
            End If

        Else ''If VPOSSESSION = FALSE

            ' The home block mirrors the visitor one, aiming at vcrease or vmid and setting Zone
            ' to 1. It checks the zones in order 1, 2 or 2.5, 3, then 4.
            SwitchTab2() ''Switch C/D/G
            ' As in the visitor case, vcrease is left out of the clearing so its earlier
            ' visibility decides which line is written.
            If Zone = 1 Then
                shotchance = True
                vlobb.Visible = False ''Clear all ice
                vhibb.Visible = False
                vlobb.Visible = False
                vhicircle.Visible = False
                vlocircle.Visible = False
                vmid.Visible = False
                vhiwin.Visible = False
                vlowin.Visible = False
                vcrease.Text = hraw(1)
                vcrease.BackColor = homename.BackColor
                vcrease.ForeColor = homename.ForeColor
                If vcrease.Visible = True Then
                    pxp.Text = puckcarrier & " is all alone with the puck!..."
                Else
                    vcrease.Visible = True
                    pxp.Text = puckcarrier & " breaks in alone on net!..."
                End If
            ElseIf Zone = 2 Or Zone = 2.5 Then
                ' From the adjoining neutral zone (Zone 2 or 2.5) the home carrier goes straight
                ' to vcrease.
                v2hibb.Visible = False ''Clear all ice
                v2circlehi.Visible = False
                v2cwinhi.Visible = False
                center.Visible = False
                v2lobb.Visible = False
                v2circlelo.Visible = False
                v2cwinlo.Visible = False
                vcrease.Text = hraw(1)
                vcrease.BackColor = homename.BackColor
                vcrease.ForeColor = homename.ForeColor
                vcrease.Visible = True
                pxp.Text = puckcarrier & " bursts ahead and is in on the breakaway!..."
                Zone = 1
                shotchance = True
            ElseIf Zone = 3 Then
                ' From the far neutral zone the home carrier lands on vmid, the slot, not the
                ' crease.
                h3hibb.Visible = False ''Clear all ice
                h3circlehi.Visible = False
                h3cwinhi.Visible = False
                center.Visible = False
                h3cwinlo.Visible = False
                h3lobb.Visible = False
                h3circlelo.Visible = False
                vmid.Text = hraw(1)
                vmid.BackColor = homename.BackColor
                vmid.ForeColor = homename.ForeColor
                vmid.Visible = True
                pxp.Text = puckcarrier & " gets free and races in alone on the breakaway!..."
                Zone = 1
                shotchance = True
            ElseIf Zone = 4 Then
                ' From the home team's own end, all nine h markers, including hcrease, are cleared
                ' before vmid is shown. Zone and shotchance are set before the markers change,
                ' which has no effect because nothing in between reads them.
                hlobb.Visible = False ''Clear all ice
                hhibb.Visible = False
                hlobb.Visible = False
                hhicircle.Visible = False
                hlocircle.Visible = False
                hmid.Visible = False
                hhiwin.Visible = False
                hlowin.Visible = False
                hcrease.Visible = False
                Zone = 1
                shotchance = True
                vmid.Text = hraw(1)
                vmid.BackColor = homename.BackColor
                vmid.ForeColor = homename.ForeColor
                vmid.Visible = True
                pxp.Text = puckcarrier & " has an opening and takes off!  Coast-to-coast! " & puckcarrier & " has a breakaway!..."
            End If

        End If

        ' As in carryone, the clock is checked only when aftershot is False.
        If aftershot = True Then
        Else
            checkclock()
        End If
    End Sub


End Class
