' Resolves an offensive rebound in a dice-driven hockey game: the white die picks a rebounder from
' row 0 of the possessing team's offense grid, and all three dice are rerolled while that player's
' status is OUT. A rebounder who matches one of that team's four penalty-check values sends play
' to drebound instead. Otherwise a shot or jam line is appended to pxp, and shotrating is taken
' from row 2 of the rosters plus bonuses. A four-flag chain then advances so that repeated
' rebounds change their wording and finally reset. The red die places the attacking team's name on
' a high-circle, low-circle or crease label, and the assist chain shifts so that the rebounder
' becomes puckcarrier.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The only early exit is the drebound hand-off, which runs after aftershot and the dice are
    ''' set but before any flag, rating, label or assist change, so callers see those untouched in
    ''' that case.
    ''' </summary>
    Sub orebound()
        aftershot = True
        ' Shifts the die to a zero-based column with wrap-around. For a die of 0-9, a roll of 3
        ' gives column 2 and a roll of 0 gives column 9, so all ten columns stay reachable.
        whitedice = whitedice - 1
        If whitedice = -1 Then whitedice = 9
        Dim xplayer As String
        ' A vpossession of False means the home side has the puck, so the home offense grid is
        ' read. Row 0 holds the names that the later lookups match against.
        If vpossession = False Then
            xplayer = Homeoffense(0, whitedice).Value
        Else
            xplayer = visitoroffense(0, whitedice).Value
        End If

        ' VB's And binds tighter than Or, so this reads as (visitor has the puck and its player is
        ' OUT) or (home has the puck and its player is OUT). The status arrays are indexed by the
        ' same shifted value as the grid column.
        If vpossession = True And vostatus(whitedice) = "OUT" Or vpossession = False And hostatus(whitedice) = "OUT" Then
            ' Repeats until the column just drawn has a status other than OUT for the side in
            ' possession.
            Do Until vpossession = True And Not vostatus(whitedice) = "OUT" Or vpossession = False And Not hostatus(whitedice) = "OUT"
                ' All three dice are redrawn and shown, not just the white one. The red die used
                ' later for zone placement therefore comes from the last pass of this loop.
                reddice = Dice.Next(0, 10)
                reddiceshow.Text = reddice
                whitedice = Dice.Next(0, 10)
                whitediceshow.Text = whitedice
                yellowdice = Dice.Next(0, 10)
                yellowdiceshow.Text = yellowdice
                ' This is the same wrap as at entry. Next(0, 10) yields 0-9, so a roll of 0
                ' becomes column 9 and a roll of 5 becomes column 4.
                whitedice = whitedice - 1
                If whitedice = -1 Then whitedice = 9
                If vpossession = True Then
                    xplayer = visitoroffense(0, whitedice).Value
                Else
                    xplayer = Homeoffense(0, whitedice).Value
                End If
            Loop
        End If

        ' The visitor and home branches mirror each other, and each reads its own penalty checks,
        ' grids, bonus source and labels.
        If vpossession = True Then

            ' A rebounder matching any of the four visitor penalty-check values is not used.
            ' Instead drebound takes over, and nothing below runs, leaving the flags, shotrating
            ' and assist chain as they were.
            If xplayer = vpen1check Or xplayer = vpen2check Or xplayer = vpen3check Or xplayer = vpen4check Then
                drebound() : Exit Sub
            End If

            ' From the third rebound of a chain on, forcing the red die to 7 fails both the < 3
            ' and < 6 tests below, so the puck always lands on the crease label.
            If postfifthshot = True Or postfourthshot = True Or postthirdshot = True Then reddice = 7

            ' The wording follows the flag left by the previous call. multirebound and the no-flag
            ' case both shoot through savewait then shotshot, while postthirdshot and
            ' postfourthshot only play the jam sound. postfifthshot is tested by no branch, so it
            ' falls to the final Else and shoots.
            If multirebound = True Then
                pxp.Text = pxp.Text & xplayer & ", who SHOOTS!"
                savewait() : shotshot()
            ElseIf postthirdshot = True Then
                pxp.Text = pxp.Text & xplayer & " hacks away at it!"
                jamitsound()
            ElseIf postfourthshot = True Then
                pxp.Text = pxp.Text & xplayer & " is there, trying to jam it in!"
                jamitsound()
            Else
                pxp.Text = pxp.Text & xplayer & ", who SHOOTS!"
                savewait() : shotshot()
            End If

            aftershot = True
            ' The rating comes from matching xplayer against row 0 of the offense grid, then
            ' the defense grid, columns 0-9. Row 2 of the first matching column is used. If
            ' nothing matches, shotrating keeps its previous value. puckcarrier is still the
            ' carrier from before this rebound, because xplayer takes over only at zone placement
            ' below.
            If vpossession = True Then
                If xplayer = visitoroffense(0, 0).Value Then
                    shotrating = visitoroffense(2, 0).Value
                ElseIf xplayer = visitoroffense(0, 1).Value Then
                    shotrating = visitoroffense(2, 1).Value
                ElseIf xplayer = visitoroffense(0, 2).Value Then
                    shotrating = visitoroffense(2, 2).Value
                ElseIf xplayer = visitoroffense(0, 3).Value Then
                    shotrating = visitoroffense(2, 3).Value
                ElseIf xplayer = visitoroffense(0, 4).Value Then
                    shotrating = visitoroffense(2, 4).Value
                ElseIf xplayer = visitoroffense(0, 5).Value Then
                    shotrating = visitoroffense(2, 5).Value
                ElseIf xplayer = visitoroffense(0, 6).Value Then
                    shotrating = visitoroffense(2, 6).Value
                ElseIf xplayer = visitoroffense(0, 7).Value Then
                    shotrating = visitoroffense(2, 7).Value
                ElseIf xplayer = visitoroffense(0, 8).Value Then
                    shotrating = visitoroffense(2, 8).Value
                ElseIf xplayer = visitoroffense(0, 9).Value Then
                    shotrating = visitoroffense(2, 9).Value
                ElseIf xplayer = visitordefense(0, 0).Value Then
                    shotrating = visitordefense(2, 0).Value
                ElseIf xplayer = visitordefense(0, 1).Value Then
                    shotrating = visitordefense(2, 1).Value
                ElseIf xplayer = visitordefense(0, 2).Value Then
                    shotrating = visitordefense(2, 2).Value
                ElseIf xplayer = visitordefense(0, 3).Value Then
                    shotrating = visitordefense(2, 3).Value
                ElseIf xplayer = visitordefense(0, 4).Value Then
                    shotrating = visitordefense(2, 4).Value
                ElseIf xplayer = visitordefense(0, 5).Value Then
                    shotrating = visitordefense(2, 5).Value
                ElseIf xplayer = visitordefense(0, 6).Value Then
                    shotrating = visitordefense(2, 6).Value
                ElseIf xplayer = visitordefense(0, 7).Value Then
                    shotrating = visitordefense(2, 7).Value
                ElseIf xplayer = visitordefense(0, 8).Value Then
                    shotrating = visitordefense(2, 8).Value
                ElseIf xplayer = visitordefense(0, 9).Value Then
                    shotrating = visitordefense(2, 9).Value
                End If
                ' Every bonus adds the same vraw(130) value: once when vgk is hidden, once for
                ' VPOWERPLAY alone and twice for VPOWERPLAY2 alone. For example, a base rating of
                ' 10 with vraw(130) = 2, a hidden vgk and VPOWERPLAY2 alone becomes 10 + 2 + 2 + 2
                ' = 16.
                If vgk.Visible = False Then shotrating = shotrating + CInt(vraw(130))
                ' When VPOWERPLAY and VPOWERPLAY2 are both True, neither this line nor the next
                ' adds anything, because each requires the other flag to be False.
                If VPOWERPLAY = True And VPOWERPLAY2 = False Then shotrating = shotrating + CInt(vraw(130))
                If VPOWERPLAY2 = True And VPOWERPLAY = False Then shotrating = shotrating + CInt(vraw(130)) + CInt(vraw(130))
            Else
                If puckcarrier = Homeoffense(0, 0).Value Then
                    shotrating = Homeoffense(2, 0).Value
                ElseIf puckcarrier = Homeoffense(0, 1).Value Then
                    shotrating = Homeoffense(2, 1).Value
                ElseIf puckcarrier = Homeoffense(0, 2).Value Then
                    shotrating = Homeoffense(2, 2).Value
                ElseIf puckcarrier = Homeoffense(0, 3).Value Then
                    shotrating = Homeoffense(2, 3).Value
                ElseIf puckcarrier = Homeoffense(0, 4).Value Then
                    shotrating = Homeoffense(2, 4).Value
                ElseIf puckcarrier = Homeoffense(0, 5).Value Then
                    shotrating = Homeoffense(2, 5).Value
                ElseIf puckcarrier = Homeoffense(0, 6).Value Then
                    shotrating = Homeoffense(2, 6).Value
                ElseIf puckcarrier = Homeoffense(0, 7).Value Then
                    shotrating = Homeoffense(2, 7).Value
                ElseIf puckcarrier = Homeoffense(0, 8).Value Then
                    shotrating = Homeoffense(2, 8).Value
                ElseIf puckcarrier = Homeoffense(0, 9).Value Then
                    shotrating = Homeoffense(2, 9).Value
                ElseIf puckcarrier = Homedefense(0, 0).Value Then
                    shotrating = Homedefense(2, 0).Value
                ElseIf puckcarrier = Homedefense(0, 1).Value Then
                    shotrating = Homedefense(2, 1).Value
                ElseIf puckcarrier = Homedefense(0, 2).Value Then
                    shotrating = Homedefense(2, 2).Value
                ElseIf puckcarrier = Homedefense(0, 3).Value Then
                    shotrating = Homedefense(2, 3).Value
                ElseIf puckcarrier = Homedefense(0, 4).Value Then
                    shotrating = Homedefense(2, 4).Value
                ElseIf puckcarrier = Homedefense(0, 5).Value Then
                    shotrating = Homedefense(2, 5).Value
                ElseIf puckcarrier = Homedefense(0, 6).Value Then
                    shotrating = Homedefense(2, 6).Value
                ElseIf puckcarrier = Homedefense(0, 7).Value Then
                    shotrating = Homedefense(2, 7).Value
                ElseIf puckcarrier = Homedefense(0, 8).Value Then
                    shotrating = Homedefense(2, 8).Value
                ElseIf puckcarrier = Homedefense(0, 9).Value Then
                    shotrating = Homedefense(2, 9).Value
                End If
                ' This is the same bonus rule as the visitor side, driven by hgk, HPOWERPLAY,
                ' HPOWERPLAY2 and hraw(130).
                If hgk.Visible = False Then shotrating = shotrating + CInt(hraw(130))
                If HPOWERPLAY = True And HPOWERPLAY2 = False Then shotrating = shotrating + CInt(hraw(130))
                If HPOWERPLAY2 = True And HPOWERPLAY = False Then shotrating = shotrating + CInt(hraw(130)) + CInt(hraw(130))
            End If

            shotaction = True
            ' Advances the rebound chain one step per call: none, then multirebound,
            ' postthirdshot, postfourthshot, postfifthshot, then none again. The final Else also
            ' clears any other mix of flags, which restarts the chain. For example, a first
            ' rebound finds all four False, shoots, and sets multirebound. The next rebound shoots
            ' again and moves to postthirdshot, so the rebound after that is a crease jam attempt.
            If multirebound = False And postthirdshot = False And postfourthshot = False And postfifthshot = False Then
                multirebound = True
            ElseIf multirebound = True And postthirdshot = False And postfourthshot = False And postfifthshot = False Then
                multirebound = False
                postthirdshot = True
            ElseIf multirebound = False And postthirdshot = True And postfourthshot = False And postfifthshot = False Then
                postthirdshot = False
                postfourthshot = True
            ElseIf multirebound = False And postthirdshot = False And postfourthshot = True And postfifthshot = False Then
                postfourthshot = False
                postfifthshot = True
            Else
                multirebound = False
                postthirdshot = False
                postfourthshot = False
                postfifthshot = False
            End If

            ' A red die of 0-2 lights the high circle, 3-5 the low circle and 6-9 the crease. A
            ' red die of 4, for instance, shows vraw(1) on hlocircle in the visitor name label's
            ' colors.
            If reddice < 3 Then
                hhicircle.Text = vraw(1)
                hhicircle.BackColor = visitorname.BackColor
                hhicircle.ForeColor = visitorname.ForeColor
                hhicircle.Visible = True
                vpossession = True
                ' The chain shifts before the carrier changes. With carrier A, assist1 B and
                ' rebounder C, the result is carrier C, assist1 A and assist2 B, while the old
                ' assist2 is dropped.
                assist2 = assist1
                assist1 = puckcarrier
                puckcarrier = xplayer
            ElseIf reddice < 6 Then
                hlocircle.Text = vraw(1)
                hlocircle.BackColor = visitorname.BackColor
                hlocircle.ForeColor = visitorname.ForeColor
                hlocircle.Visible = True
                vpossession = True
                assist2 = assist1
                assist1 = puckcarrier
                puckcarrier = xplayer
            Else
                ' This is also the path taken for every rebound whose red die was forced to 7
                ' above.
                hcrease.Text = vraw(1)
                hcrease.BackColor = visitorname.BackColor
                hcrease.ForeColor = visitorname.ForeColor
                hcrease.Visible = True
                vpossession = True
                assist2 = assist1
                assist1 = puckcarrier
                puckcarrier = xplayer
            End If
        Else

            ' This is the home-side mirror of the visitor block: it uses the home penalty checks
            ' and home grids, and the v-prefixed labels filled with hraw(1) and the home name
            ' label's colors.
            If xplayer = hpen1check Or xplayer = hpen2check Or xplayer = hpen3check Or xplayer = hpen4check Then
                drebound() : Exit Sub
            End If

            ' Third and later rebounds of a chain are sent to the crease here as well.
            If postfifthshot = True Or postfourthshot = True Or postthirdshot = True Then reddice = 7

            ' The branch wording and calls match the visitor side, including postfifthshot falling
            ' through to the shooting Else.
            If multirebound = True Then
                pxp.Text = pxp.Text & xplayer & ", who SHOOTS!"
                savewait() : shotshot()
            ElseIf postthirdshot = True Then
                pxp.Text = pxp.Text & xplayer & " hacks away at it!"
                jamitsound()
            ElseIf postfourthshot = True Then
                pxp.Text = pxp.Text & xplayer & " is there, trying to jam it in!"
                jamitsound()
            Else
                pxp.Text = pxp.Text & xplayer & ", who SHOOTS!"
                savewait() : shotshot()
            End If

            aftershot = True
            ' In this branch the visitor side of the lookup matches puckcarrier, while the home
            ' side below matches the rebounder xplayer against row 0 and takes row 2 of the first
            ' matching column.
            If vpossession = True Then
                If puckcarrier = visitoroffense(0, 0).Value Then
                    shotrating = visitoroffense(2, 0).Value
                ElseIf puckcarrier = visitoroffense(0, 1).Value Then
                    shotrating = visitoroffense(2, 1).Value
                ElseIf puckcarrier = visitoroffense(0, 2).Value Then
                    shotrating = visitoroffense(2, 2).Value
                ElseIf puckcarrier = visitoroffense(0, 3).Value Then
                    shotrating = visitoroffense(2, 3).Value
                ElseIf puckcarrier = visitoroffense(0, 4).Value Then
                    shotrating = visitoroffense(2, 4).Value
                ElseIf puckcarrier = visitoroffense(0, 5).Value Then
                    shotrating = visitoroffense(2, 5).Value
                ElseIf puckcarrier = visitoroffense(0, 6).Value Then
                    shotrating = visitoroffense(2, 6).Value
                ElseIf puckcarrier = visitoroffense(0, 7).Value Then
                    shotrating = visitoroffense(2, 7).Value
                ElseIf puckcarrier = visitoroffense(0, 8).Value Then
                    shotrating = visitoroffense(2, 8).Value
                ElseIf puckcarrier = visitoroffense(0, 9).Value Then
                    shotrating = visitoroffense(2, 9).Value
                ElseIf puckcarrier = visitordefense(0, 0).Value Then
                    shotrating = visitordefense(2, 0).Value
                ElseIf puckcarrier = visitordefense(0, 1).Value Then
                    shotrating = visitordefense(2, 1).Value
                ElseIf puckcarrier = visitordefense(0, 2).Value Then
                    shotrating = visitordefense(2, 2).Value
                ElseIf puckcarrier = visitordefense(0, 3).Value Then
                    shotrating = visitordefense(2, 3).Value
                ElseIf puckcarrier = visitordefense(0, 4).Value Then
                    shotrating = visitordefense(2, 4).Value
                ElseIf puckcarrier = visitordefense(0, 5).Value Then
                    shotrating = visitordefense(2, 5).Value
                ElseIf puckcarrier = visitordefense(0, 6).Value Then
                    shotrating = visitordefense(2, 6).Value
                ElseIf puckcarrier = visitordefense(0, 7).Value Then
                    shotrating = visitordefense(2, 7).Value
                ElseIf puckcarrier = visitordefense(0, 8).Value Then
                    shotrating = visitordefense(2, 8).Value
                ElseIf puckcarrier = visitordefense(0, 9).Value Then
                    shotrating = visitordefense(2, 9).Value
                End If
                If vgk.Visible = False Then shotrating = shotrating + CInt(vraw(130))
                If VPOWERPLAY = True And VPOWERPLAY2 = False Then shotrating = shotrating + CInt(vraw(130))
                If VPOWERPLAY2 = True And VPOWERPLAY = False Then shotrating = shotrating + CInt(vraw(130)) + CInt(vraw(130))
            Else
                ' Offense columns are checked before defense columns, so a name present in both
                ' grids takes its offense rating. If no column matches, shotrating keeps its
                ' previous value.
                If xplayer = Homeoffense(0, 0).Value Then
                    shotrating = Homeoffense(2, 0).Value
                ElseIf xplayer = Homeoffense(0, 1).Value Then
                    shotrating = Homeoffense(2, 1).Value
                ElseIf xplayer = Homeoffense(0, 2).Value Then
                    shotrating = Homeoffense(2, 2).Value
                ElseIf xplayer = Homeoffense(0, 3).Value Then
                    shotrating = Homeoffense(2, 3).Value
                ElseIf xplayer = Homeoffense(0, 4).Value Then
                    shotrating = Homeoffense(2, 4).Value
                ElseIf xplayer = Homeoffense(0, 5).Value Then
                    shotrating = Homeoffense(2, 5).Value
                ElseIf xplayer = Homeoffense(0, 6).Value Then
                    shotrating = Homeoffense(2, 6).Value
                ElseIf xplayer = Homeoffense(0, 7).Value Then
                    shotrating = Homeoffense(2, 7).Value
                ElseIf xplayer = Homeoffense(0, 8).Value Then
                    shotrating = Homeoffense(2, 8).Value
                ElseIf xplayer = Homeoffense(0, 9).Value Then
                    shotrating = Homeoffense(2, 9).Value
                ElseIf xplayer = Homedefense(0, 0).Value Then
                    shotrating = Homedefense(2, 0).Value
                ElseIf xplayer = Homedefense(0, 1).Value Then
                    shotrating = Homedefense(2, 1).Value
                ElseIf xplayer = Homedefense(0, 2).Value Then
                    shotrating = Homedefense(2, 2).Value
                ElseIf xplayer = Homedefense(0, 3).Value Then
                    shotrating = Homedefense(2, 3).Value
                ElseIf xplayer = Homedefense(0, 4).Value Then
                    shotrating = Homedefense(2, 4).Value
                ElseIf xplayer = Homedefense(0, 5).Value Then
                    shotrating = Homedefense(2, 5).Value
                ElseIf xplayer = Homedefense(0, 6).Value Then
                    shotrating = Homedefense(2, 6).Value
                ElseIf xplayer = Homedefense(0, 7).Value Then
                    shotrating = Homedefense(2, 7).Value
                ElseIf xplayer = Homedefense(0, 8).Value Then
                    shotrating = Homedefense(2, 8).Value
                ElseIf xplayer = Homedefense(0, 9).Value Then
                    shotrating = Homedefense(2, 9).Value
                End If
                ' Home bonuses mirror the visitor rule. hraw(130) is added once for a hidden hgk,
                ' once for HPOWERPLAY alone and twice for HPOWERPLAY2 alone.
                If hgk.Visible = False Then shotrating = shotrating + CInt(hraw(130))
                If HPOWERPLAY = True And HPOWERPLAY2 = False Then shotrating = shotrating + CInt(hraw(130))
                If HPOWERPLAY2 = True And HPOWERPLAY = False Then shotrating = shotrating + CInt(hraw(130)) + CInt(hraw(130))
            End If

            shotaction = True
            ' This is the same five-step chain as the visitor side. The four flags are shared by
            ' both teams, and nothing here resets them when possession differs from the previous
            ' call.
            If multirebound = False And postthirdshot = False And postfourthshot = False And postfifthshot = False Then
                multirebound = True
            ElseIf multirebound = True And postthirdshot = False And postfourthshot = False And postfifthshot = False Then
                multirebound = False
                postthirdshot = True
            ElseIf multirebound = False And postthirdshot = True And postfourthshot = False And postfifthshot = False Then
                postthirdshot = False
                postfourthshot = True
            ElseIf multirebound = False And postthirdshot = False And postfourthshot = True And postfifthshot = False Then
                postfourthshot = False
                postfifthshot = True
            Else
                multirebound = False
                postthirdshot = False
                postfourthshot = False
                postfifthshot = False
            End If

            ' The ranges match the visitor side, with 0-2 high circle, 3-5 low circle and 6-9
            ' crease, but on the v-prefixed labels.
            If reddice < 3 Then
                vhicircle.Text = hraw(1)
                vhicircle.BackColor = homename.BackColor
                vhicircle.ForeColor = homename.ForeColor
                vhicircle.Visible = True
                vpossession = False
                ' The same assist shift applies: the old carrier becomes assist1, the old assist1
                ' becomes assist2, and the rebounder becomes puckcarrier.
                assist2 = assist1
                assist1 = puckcarrier
                puckcarrier = xplayer
            ElseIf reddice < 6 Then
                vlocircle.Text = hraw(1)
                vlocircle.BackColor = homename.BackColor
                vlocircle.ForeColor = homename.ForeColor
                vlocircle.Visible = True
                vpossession = False
                assist2 = assist1
                assist1 = puckcarrier
                puckcarrier = xplayer
            Else
                ' Forced red dice of 7 from the third rebound onward always end on this crease
                ' label.
                vcrease.Text = hraw(1)
                vcrease.BackColor = homename.BackColor
                vcrease.ForeColor = homename.ForeColor
                vcrease.Visible = True
                vpossession = False
                assist2 = assist1
                assist1 = puckcarrier
                puckcarrier = xplayer
            End If
        End If

    End Sub

End Class
