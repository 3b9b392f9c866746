' Handles the puck leaving play in a hockey game. It shows one of ten random play-by-play lines
' with a matching sound. It then picks the next faceoff spot and zone from whichever rink marker
' group is visible, hides that group, and clears the puck carrier and assists. Last, it either
' calls clockrollspecial with most play flags cleared when DELAYEDPENALTY is set, or arms a
' faceoff and calls checkclock.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    Sub PoP()
        ' delpengo is set True here and is not changed before the check near the end, so that
        ' check depends only on DELAYEDPENALTY.
        delpengo = True
        aftershot = False
        ' Next excludes its upper bound, so the roll runs from 1 to 10 and Case Else is reached
        ' only on a roll of 10.
        Select Case Dice.Next(1, 11)
            Case 1
                pxp.Text = puckcarrier & " sends a cross-ice pass, but it's deflected up and out of play."
                outsticksound()
            Case 2
                pxp.Text = puckcarrier & " tries to chip the puck through traffic, but it's deflected up and out of play."
                outsticksound()
            Case 3
                pxp.Text = puckcarrier & " blasts the puck up the boards, but it kicks up and out of play."
                outboardsound()
            Case 4
                pxp.Text = puckcarrier & " fires a hard pass, but it's off a stick and out of play."
                outboardsound()
            Case 5
                pxp.Text = puckcarrier & " fires a pass, but it's off a skate and out of play."
                outsticksound()
            Case 6
                pxp.Text = puckcarrier & " looks to dump the puck, but it's off a stick and into the stands."
                outboardsound()
            Case 7
                pxp.Text = puckcarrier & " stickhandles and fires a pass, deflected off a stick and out of play."
                outsticksound()
            Case 8
                pxp.Text = puckcarrier & " stickhandles and blasts the puck up the boards, but it deflects up and out of play."
                outboardsound()
            Case 9
                pxp.Text = puckcarrier & " backhands the puck, but it's off a stick and out of play."
                outsticksound()
            Case Else
                pxp.Text = puckcarrier & " chips the puck forward, but it's off a stick and out of play."
                outsticksound()
        End Select
        ' Refresh repaints the label at once instead of waiting for the message loop, so the line
        ' is on screen while the rest of the method runs.
        pxp.Refresh()

        changevgoalie.Visible = True
        Changehgoalie.Visible = True
        ' The ElseIf chain stops at the first group with any visible member, so only that group is
        ' hidden. If no group is visible, faceofflocation and zone keep their earlier values.
        If vhibb.Visible Or vhicircle.Visible Or vhiwin.Visible Or vcrease.Visible = True Then
            vhibb.Visible = False
            vhicircle.Visible = False
            vhiwin.Visible = False
            vcrease.Visible = False
            ' Groups on the v side send the faceoff to spot 3 or 4 in zone 2. The matching h
            ' groups send it to spot 6 or 7 in zone 3.
            faceofflocation = 3
            zone = 2
        ElseIf vlobb.Visible Or vlocircle.Visible Or vlowin.Visible Or vmid.Visible = True Then
            vlobb.Visible = False
            vlocircle.Visible = False
            vlowin.Visible = False
            vmid.Visible = False
            faceofflocation = 4
            zone = 2
        ElseIf v2circlehi.Visible Or v2cwinhi.Visible Or v2hibb.Visible = True Then
            v2circlehi.Visible = False
            v2cwinhi.Visible = False
            v2hibb.Visible = False
            ' For these middle groups the spot follows possession. For example, vpossession True
            ' gives spot 6 and zone 3, and False gives spot 3 and zone 2.
            If vpossession = True Then
                faceofflocation = 6
                zone = 3
            Else
                faceofflocation = 3
                zone = 2
            End If
        ElseIf v2circlelo.Visible Or v2cwinlo.Visible Or v2lobb.Visible = True Then
            v2circlelo.Visible = False
            v2cwinlo.Visible = False
            v2lobb.Visible = False
            If vpossession = True Then
                faceofflocation = 7
                zone = 3
            Else
                faceofflocation = 4
                zone = 2
            End If
        ElseIf h3circlehi.Visible Or h3cwinhi.Visible Or h3hibb.Visible = True Then
            h3circlehi.Visible = False
            h3cwinhi.Visible = False
            h3hibb.Visible = False
            If vpossession = True Then
                faceofflocation = 6
                zone = 3
            Else
                faceofflocation = 3
                zone = 2
            End If
        ElseIf h3circlelo.Visible Or h3cwinlo.Visible Or h3lobb.Visible = True Then
            h3circlelo.Visible = False
            h3cwinlo.Visible = False
            h3lobb.Visible = False
            If vpossession = True Then
                faceofflocation = 7
                zone = 3
            Else
                faceofflocation = 4
                zone = 2
            End If
        ElseIf hhibb.Visible Or hhicircle.Visible Or hhiwin.Visible Or hcrease.Visible = True Then
            hhibb.Visible = False
            hhicircle.Visible = False
            hhiwin.Visible = False
            hcrease.Visible = False
            faceofflocation = 6
            zone = 3
        ElseIf hlobb.Visible Or hlocircle.Visible Or hlowin.Visible Or hmid.Visible = True Then
            hlobb.Visible = False
            hlocircle.Visible = False
            hlowin.Visible = False
            hmid.Visible = False
            faceofflocation = 7
            zone = 3
        ElseIf center.Visible = True Then
            center.Visible = False
            ' Here the possession split is not symmetric. True gives spot 7 and zone 3, and False
            ' gives spot 3 and zone 2.
            If vpossession = True Then
                faceofflocation = 7
                zone = 3
            Else
                faceofflocation = 3
                zone = 2
            End If
        End If
        ' These are cleared before either branch, so no carrier or assist names carry into the
        ' next sequence.
        assist1 = ""
        assist2 = ""
        puckcarrier = ""
        aftershot = False

        ' When a penalty is pending, the faceoff is not armed. Instead, clockrollspecial runs and
        ' the flags below are cleared, which leaves faceoff, actiondice and shotchance all False.
        If DELAYEDPENALTY = True And delpengo = True Then
            clockrollspecial()
            ' The text is appended to the play-by-play line chosen above rather than replacing it,
            ' so both parts stay in pxp.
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
            ' Without a pending penalty, delpengo is reset and faceoff is set True before
            ' checkclock runs.
            delpengo = False
            faceoff = True
            checkclock()
        End If

    End Sub

End Class
