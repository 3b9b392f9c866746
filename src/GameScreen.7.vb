' Moves the puck carrier one step up the ice for whichever side has the puck. It hides the label
' marking the carrier's current position, shows another label in the carrier's colours and writes
' a play-by-play line to pxp. The shared field zone (1 to 4) picks the branch and is updated when
' the carrier crosses into a new area, and shotchance or actiondice is set to flag what the new
' position allows. Visitor possession advances toward zone 4 and home possession toward zone 1;
' the two branches mirror each other, with whitedice, vraw and visitorname swapped for yellowdice,
' hraw and homename. After the move, checkclock runs unless aftershot is set.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each position check below is a single-line If whose Exit Select sits inside its Then part.
    ''' The first visible marker in the listed order therefore decides the move, and later checks in
    ''' the same Case are skipped, so the order of the checks sets priority when more than one
    ''' marker is visible.
    ''' </summary>
    Sub carrytwo()
        skatesound()
        Dim powerplaycheck As Boolean = False


        ' powerplaycheck is true only when period is above 3 and index 3 of TeamSelect.ComboBox4
        ' is selected. It is recomputed on every call, and like the team flags it turns the
        ' own-end carry into a straight run to the attacking zone.
        If period > 3 And TeamSelect.ComboBox4.SelectedIndex = 3 Then powerplaycheck = True Else powerplaycheck = False

        ' When vpossession is true, the visitor branch runs, using vraw(1) as the marker text and
        ' visitorname's colours; otherwise the home branch below runs.
        If vpossession Then

            SwitchTab1()

            Select Case zone


                ' Zone 4 is where the visitor attacks. shotchance is set before any check, so it
                ' stays true even if none of the listed markers is visible and nothing moves.
                Case 4

                    shotchance = True

                    ' The Else belongs to the inner If. Once hhibb is hidden, a whitedice below 5
                    ' moves the marker in to hhicircle and any other value sends it out to hhiwin;
                    ' for example, 4 gives the circle and 5 gives the point. Both paths leave the
                    ' Select.
                    If hhibb.Visible Then hhibb.Visible = False : If whitedice < 5 Then hhicircle.Text = vraw(1) : hhicircle.BackColor = visitorname.BackColor : hhicircle.ForeColor = visitorname.ForeColor : hhicircle.Visible = True : pxp.Text = puckcarrier & " skates in with the puck..." : Exit Select Else hhiwin.Text = vraw(1) : hhiwin.BackColor = visitorname.BackColor : hhiwin.ForeColor = visitorname.ForeColor : hhiwin.Visible = True : pxp.Text = puckcarrier & " skates out of traffic towards the point..." : Exit Select
                    ' The low side uses the same split: hlobb goes to hlocircle on a whitedice
                    ' below 5, and otherwise to hlowin.
                    If hlobb.Visible Then hlobb.Visible = False : If whitedice < 5 Then hlocircle.Text = vraw(1) : hlocircle.BackColor = visitorname.BackColor : hlocircle.ForeColor = visitorname.ForeColor : hlocircle.Visible = True : pxp.Text = puckcarrier & " skates in with the puck..." : Exit Select Else hlowin.Text = vraw(1) : hlowin.BackColor = visitorname.BackColor : hlowin.ForeColor = visitorname.ForeColor : hlowin.Visible = True : pxp.Text = puckcarrier & " skates out of traffic towards the point..." : Exit Select
                    ' From either circle the next step is the crease. Both circle labels are
                    ' hidden so that only one marker remains on screen.
                    If hhicircle.Visible Or hlocircle.Visible Then hhicircle.Visible = False : hlocircle.Visible = False : hcrease.Text = vraw(1) : hcrease.BackColor = visitorname.BackColor : hcrease.ForeColor = visitorname.ForeColor : hcrease.Visible = True : pxp.Text = puckcarrier & " races in on net!..." : Exit Select
                    ' A carrier already at hcrease stays there, and only the commentary changes.
                    If hcrease.Visible Then pxp.Text = puckcarrier & " to the crease!..." : Exit Select
                    If hmid.Visible Then hmid.Visible = False : hcrease.Text = vraw(1) : hcrease.BackColor = visitorname.BackColor : hcrease.ForeColor = visitorname.ForeColor : hcrease.Visible = True : pxp.Text = puckcarrier & " takes it straight through the slot!..." : Exit Select
                    ' The slot and both wings also lead to hcrease, so every listed marker reaches
                    ' the crease within two calls.
                    If hhiwin.Visible Or hlowin.Visible Then hhiwin.Visible = False : hlowin.Visible = False : hcrease.Text = vraw(1) : hcrease.BackColor = visitorname.BackColor : hcrease.ForeColor = visitorname.ForeColor : hcrease.Visible = True : pxp.Text = puckcarrier & " cuts in through the middle, to the net!..." : Exit Select

                ' From the middle zone, the marker's lane is kept: high labels enter at hhiwin and
                ' centre labels at hmid. The unconditional last line sends anything else,
                ' including no visible marker, to hlowin. Every path sets zone to 4 and
                ' shotchance.
                Case 3 ' middle

                    If h3hibb.Visible Or h3circlehi.Visible Then h3hibb.Visible = False : h3circlehi.Visible = False : hhiwin.Text = vraw(1) : hhiwin.BackColor = visitorname.BackColor : hhiwin.ForeColor = visitorname.ForeColor : hhiwin.Visible = True : pxp.Text = puckcarrier & " carries into the attacking zone..." : zone = 4 : shotchance = True : Exit Select
                    If h3cwinhi.Visible Or h3cwinlo.Visible Or center.Visible Then h3cwinhi.Visible = False : h3cwinlo.Visible = False : center.Visible = False : hmid.Text = vraw(1) : hmid.BackColor = visitorname.BackColor : hmid.ForeColor = visitorname.ForeColor : hmid.Visible = True : pxp.Text = puckcarrier & " makes a nice move and skates into the attacking zone..." : zone = 4 : shotchance = True : Exit Select
                    h3lobb.Visible = False : h3circlelo.Visible = False : hlowin.Text = vraw(1) : hlowin.BackColor = visitorname.BackColor : hlowin.ForeColor = visitorname.ForeColor : hlowin.Visible = True : pxp.Text = puckcarrier & " skates the puck into the attacking zone..." : zone = 4 : shotchance = True : Exit Select

                ' Zone 2 uses the same high/centre/low mapping from the v2 labels and also jumps
                ' straight to zone 4 without stopping in zone 3.
                Case 2 ' zone from my end

                    If v2hibb.Visible Or v2circlehi.Visible Then v2hibb.Visible = False : v2circlehi.Visible = False : hhiwin.Text = vraw(1) : hhiwin.BackColor = visitorname.BackColor : hhiwin.ForeColor = visitorname.ForeColor : hhiwin.Visible = True : pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone and into the attacking zone..." : zone = 4 : shotchance = True : Exit Select
                    If v2cwinhi.Visible Or v2cwinlo.Visible Or center.Visible Then v2cwinhi.Visible = False : v2cwinlo.Visible = False : center.Visible = False : hmid.Text = vraw(1) : hmid.BackColor = visitorname.BackColor : hmid.ForeColor = visitorname.ForeColor : hmid.Visible = True : pxp.Text = puckcarrier & " bursts through the neutral zone and leads the charge into the attacking end..." : zone = 4 : shotchance = True : Exit Select
                    v2lobb.Visible = False : v2circlelo.Visible = False : hlowin.Text = vraw(1) : hlowin.BackColor = visitorname.BackColor : hlowin.ForeColor = visitorname.ForeColor : hlowin.Visible = True : pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone and into the attacking zone..." : zone = 4 : shotchance = True : Exit Select

                Case 1

                    ' With VPOWERPLAY, VPOWERPLAY2 and powerplaycheck all false, the carrier only
                    ' reaches zone 3 and actiondice is set instead of shotchance. If any of them
                    ' is true, the Else branch carries the puck coast-to-coast into zone 4.
                    If Not VPOWERPLAY And Not VPOWERPLAY2 And Not powerplaycheck Then

                        ' In the short carry, vhibb or vhiwin go to h3circlehi, vhicircle or
                        ' vcrease to h3cwinhi, and vmid or vlocircle to h3cwinlo. The final line
                        ' sends everything else to h3circlelo.
                        If vhibb.Visible Or vhiwin.Visible Then vhibb.Visible = False : vhiwin.Visible = False : h3circlehi.Text = vraw(1) : h3circlehi.BackColor = visitorname.BackColor : h3circlehi.ForeColor = visitorname.ForeColor : h3circlehi.Visible = True : pxp.Text = puckcarrier & " skates the puck out of his zone and up across center ice..." : zone = 3 : actiondice = True : Exit Select
                        If vhicircle.Visible Or vcrease.Visible Then vhicircle.Visible = False : vcrease.Visible = False : h3cwinhi.Text = vraw(1) : h3cwinhi.BackColor = visitorname.BackColor : h3cwinhi.ForeColor = visitorname.ForeColor : h3cwinhi.Visible = True : pxp.Text = puckcarrier & " skates the puck up and out of danger, then crosses center ice..." : zone = 3 : actiondice = True : Exit Select
                        If vmid.Visible Or vlocircle.Visible Then vmid.Visible = False : vlocircle.Visible = False : h3cwinlo.Text = vraw(1) : h3cwinlo.BackColor = visitorname.BackColor : h3cwinlo.ForeColor = visitorname.ForeColor : h3cwinlo.Visible = True : pxp.Text = puckcarrier & " carries the puck out of his zone and across center ice..." : zone = 3 : actiondice = True : Exit Select
                        vlowin.Visible = False : vlobb.Visible = False : h3circlelo.Text = vraw(1) : h3circlelo.BackColor = visitorname.BackColor : h3circlelo.ForeColor = visitorname.ForeColor : h3circlelo.Visible = True : pxp.Text = puckcarrier & " carries the puck up and out of his zone, now over center ice..." : zone = 3 : actiondice = True : Exit Select

                    Else

                        ' The long carry groups the high labels into hhiwin, the crease and slot
                        ' into hmid, and the rest into hlowin. These are the same entry points
                        ' used from zones 2 and 3.
                        If vhibb.Visible Or vhicircle.Visible Or vhiwin.Visible Then vhibb.Visible = False : vhicircle.Visible = False : vhiwin.Visible = False : hhiwin.Text = vraw(1) : hhiwin.BackColor = visitorname.BackColor : hhiwin.ForeColor = visitorname.ForeColor : hhiwin.Visible = True : pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone, going coast-to-coast into the attacking zone!..." : zone = 4 : shotchance = True : Exit Select
                        If vcrease.Visible Or vmid.Visible Then vcrease.Visible = False : vmid.Visible = False : hmid.Text = vraw(1) : hmid.BackColor = visitorname.BackColor : hmid.ForeColor = visitorname.ForeColor : hmid.Visible = True : pxp.Text = puckcarrier & " bursts through the middle, across center ice, skating HARD into the attacking end!..." : zone = 4 : shotchance = True : Exit Select
                        vlobb.Visible = False : vlocircle.Visible = False : vlowin.Visible = False : hlowin.Text = vraw(1) : hlowin.BackColor = visitorname.BackColor : hlowin.ForeColor = visitorname.ForeColor : hlowin.Visible = True : pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone, going coast-to-coast into the attacking zone!..." : zone = 4 : shotchance = True : Exit Select

                    End If

            End Select

        Else ' top of VPOSSESSION

            ' In the home branch, the labels, dice and colours come from the home side and zone 1
            ' is the attacking zone, so the Case numbers are mirrored.
            SwitchTab2()
            Select Case zone

                Case 1

                    shotchance = True

                    ' As in the visitor's zone 4, the Else binds to the yellowdice test. A value
                    ' below 5 moves vhibb in to vhicircle, and any other value moves it out to
                    ' vhiwin; vlobb splits the same way on the next line.
                    If vhibb.Visible Then vhibb.Visible = False : If yellowdice < 5 Then vhicircle.Text = hraw(1) : vhicircle.BackColor = homename.BackColor : vhicircle.ForeColor = homename.ForeColor : vhicircle.Visible = True : pxp.Text = puckcarrier & " skates in with the puck..." : Exit Select Else vhiwin.Text = hraw(1) : vhiwin.BackColor = homename.BackColor : vhiwin.ForeColor = homename.ForeColor : vhiwin.Visible = True : pxp.Text = puckcarrier & " skates out of traffic towards the point..." : Exit Select
                    If vlobb.Visible Then vlobb.Visible = False : If yellowdice < 5 Then vlocircle.Text = hraw(1) : vlocircle.BackColor = homename.BackColor : vlocircle.ForeColor = homename.ForeColor : vlocircle.Visible = True : pxp.Text = puckcarrier & " skates in with the puck..." : Exit Select Else vlowin.Text = hraw(1) : vlowin.BackColor = homename.BackColor : vlowin.ForeColor = homename.ForeColor : hmid.Visible = False : vlowin.Visible = True : pxp.Text = puckcarrier & " skates out of traffic towards the point..." : Exit Select
                    ' The remaining checks keep the visitor's order: circles first, then the
                    ' crease (which stays put), then the slot, then the wings, each ending at
                    ' vcrease.
                    If vhicircle.Visible Or vlocircle.Visible Then vhicircle.Visible = False : vlocircle.Visible = False : vcrease.Text = hraw(1) : vcrease.BackColor = homename.BackColor : vcrease.ForeColor = homename.ForeColor : vcrease.Visible = True : pxp.Text = puckcarrier & " races in on net!..." : Exit Select
                    If vcrease.Visible Then pxp.Text = puckcarrier & " to the crease!..." : Exit Select
                    If vmid.Visible Then vmid.Visible = False : vcrease.Text = hraw(1) : vcrease.BackColor = homename.BackColor : vcrease.ForeColor = homename.ForeColor : vcrease.Visible = True : pxp.Text = puckcarrier & " takes it straight through the slot!..." : Exit Select
                    If vhiwin.Visible Or vlowin.Visible Then vhiwin.Visible = False : vlowin.Visible = False : vcrease.Text = hraw(1) : vcrease.BackColor = homename.BackColor : vcrease.ForeColor = homename.ForeColor : vcrease.Visible = True : pxp.Text = puckcarrier & " cuts in through the middle, to the net!..." : Exit Select

                ' From zone 2, the home carrier enters zone 1 with shotchance set, using the same
                ' high/centre/low lane mapping.
                Case 2 ' zone from my end

                    If v2hibb.Visible Or v2circlehi.Visible Then v2hibb.Visible = False : v2circlehi.Visible = False : vhiwin.Text = hraw(1) : vhiwin.BackColor = homename.BackColor : vhiwin.ForeColor = homename.ForeColor : vhiwin.Visible = True : pxp.Text = puckcarrier & " carries into the attacking zone..." : zone = 1 : shotchance = True : Exit Select
                    If v2cwinhi.Visible Or v2cwinlo.Visible Or center.Visible Then v2cwinhi.Visible = False : v2cwinlo.Visible = False : center.Visible = False : vmid.Text = hraw(1) : vmid.BackColor = homename.BackColor : vmid.ForeColor = homename.ForeColor : vmid.Visible = True : pxp.Text = puckcarrier & " makes a nice move and skates into the attacking zone..." : zone = 1 : shotchance = True : Exit Select
                    v2lobb.Visible = False : v2circlelo.Visible = False : vlowin.Text = hraw(1) : vlowin.BackColor = homename.BackColor : vlowin.ForeColor = homename.ForeColor : hmid.Visible = False : vlowin.Visible = True : pxp.Text = puckcarrier & " skates the puck into the attacking zone..." : zone = 1 : shotchance = True : Exit Select


                Case 4

                    ' Zone 4 is the home side's own end. With HPOWERPLAY, HPOWERPLAY2 and
                    ' powerplaycheck all false, the carrier advances only to zone 2 and sets
                    ' actiondice; otherwise the Else branch goes coast-to-coast into zone 1.
                    If Not HPOWERPLAY And Not HPOWERPLAY2 And Not powerplaycheck Then

                        ' In the short carry, hhibb or hhiwin go to v2circlehi, hhicircle or
                        ' hcrease to v2cwinhi, and hmid or hlocircle to v2cwinlo. The final line
                        ' sends every other state to v2circlelo.
                        If hhibb.Visible Or hhiwin.Visible Then hhibb.Visible = False : hhiwin.Visible = False : v2circlehi.Text = hraw(1) : v2circlehi.BackColor = homename.BackColor : v2circlehi.ForeColor = homename.ForeColor : v2circlehi.Visible = True : pxp.Text = puckcarrier & " skates the puck out of his zone and across center ice..." : zone = 2 : actiondice = True : Exit Select
                        If hhicircle.Visible Or hcrease.Visible Then hhicircle.Visible = False : hcrease.Visible = False : v2cwinhi.Text = hraw(1) : v2cwinhi.BackColor = homename.BackColor : v2cwinhi.ForeColor = homename.ForeColor : v2cwinhi.Visible = True : pxp.Text = puckcarrier & " skates the puck up and out of danger, then across center ice..." : zone = 2 : actiondice = True : Exit Select
                        If hmid.Visible Or hlocircle.Visible Then hmid.Visible = False : hlocircle.Visible = False : v2cwinlo.Text = hraw(1) : v2cwinlo.BackColor = homename.BackColor : v2cwinlo.ForeColor = homename.ForeColor : v2cwinlo.Visible = True : pxp.Text = puckcarrier & " carries the puck out of his zone and across center ice..." : zone = 2 : actiondice = True : Exit Select
                        hlowin.Visible = False : hlobb.Visible = False : v2circlelo.Text = hraw(1) : v2circlelo.BackColor = homename.BackColor : v2circlelo.ForeColor = homename.ForeColor : v2circlelo.Visible = True : pxp.Text = puckcarrier & " skates the puck up and out of his zone, then crosses center ice..." : zone = 2 : actiondice = True : Exit Select

                    Else

                        ' The long carry uses the entry labels of zones 2 and 3: vhiwin for high,
                        ' vmid for crease or slot, and vlowin for the rest.
                        If hhibb.Visible Or hhicircle.Visible Or hhiwin.Visible Then hhibb.Visible = False : hhicircle.Visible = False : hhiwin.Visible = False : vhiwin.Text = hraw(1) : vhiwin.BackColor = homename.BackColor : vhiwin.ForeColor = homename.ForeColor : vhiwin.Visible = True : pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone, going coast-to-coast into the attacking zone!..." : zone = 1 : shotchance = True : Exit Select
                        If hcrease.Visible Or hmid.Visible Then hcrease.Visible = False : hmid.Visible = False : vmid.Text = hraw(1) : vmid.BackColor = homename.BackColor : vmid.ForeColor = homename.ForeColor : vmid.Visible = True : pxp.Text = puckcarrier & " bursts through the middle, across center ice, skating HARD into the attacking end!..." : zone = 1 : shotchance = True : Exit Select
                        hlobb.Visible = False : hlocircle.Visible = False : hlowin.Visible = False : vlowin.Text = hraw(1) : vlowin.BackColor = homename.BackColor : vlowin.ForeColor = homename.ForeColor : hmid.Visible = False : vlowin.Visible = True : pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone, going coast-to-coast into the attacking zone!..." : zone = 1 : shotchance = True : Exit Select

                    End If

                ' From zone 3, the home carrier goes straight into zone 1 and skips zone 2,
                ' mirroring the visitor's jump from zone 2 to zone 4.
                Case 3 ' middle

                    If h3hibb.Visible Or h3circlehi.Visible Then h3hibb.Visible = False : h3circlehi.Visible = False : vhiwin.Text = hraw(1) : vhiwin.BackColor = homename.BackColor : vhiwin.ForeColor = homename.ForeColor : vhiwin.Visible = True : pxp.Text = puckcarrier & " skates hard up the right wing, through the neutral zone and into the attacking zone..." : zone = 1 : shotchance = True : Exit Select
                    If h3cwinhi.Visible Or h3cwinlo.Visible Or center.Visible Then h3cwinhi.Visible = False : h3cwinlo.Visible = False : center.Visible = False : vmid.Text = hraw(1) : vmid.BackColor = homename.BackColor : vmid.ForeColor = homename.ForeColor : vmid.Visible = True : pxp.Text = puckcarrier & " bursts through the neutral zone and leads the charge into the attacking end..." : zone = 1 : shotchance = True : Exit Select
                    h3lobb.Visible = False : h3circlelo.Visible = False : vlowin.Text = hraw(1) : vlowin.BackColor = homename.BackColor : vlowin.ForeColor = homename.ForeColor : hmid.Visible = False : vlowin.Visible = True : pxp.Text = puckcarrier & " skates hard up the left wing, through the neutral zone and into the attacking zone..." : zone = 1 : shotchance = True : Exit Select

            End Select

        End If

        ' Every Exit Select above lands here, so this step follows any move; checkclock is skipped
        ' while aftershot is true.
        If aftershot Then Exit Sub Else checkclock()

    End Sub

End Class
