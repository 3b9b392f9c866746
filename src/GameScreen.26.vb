' Keeps the visiting team's shot counts and the shared team summary grid current when a shot is
' credited to the puck carrier or taken back. Each of the two routines matches puckcarrier against
' the first cell of each of the ten rows of visitordefense and then visitoroffense, changes that
' player's counter, writes it into the same row of vdscoresheet or voscoresheet and colours the
' row. Both then change the shot bucket for the current period and redraw TeamStatBox from
' form-level counters. vshotANTIcredit mirrors vshotcredit step for step with a minus one, so the
' two stay paired.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds one shot for the visitor in possession. It reads puckcarrier and period and changes
    ''' only form fields and grid cells, so puckcarrier must already name the shooter before it is
    ''' called.
    ''' </summary>
    Sub vshotcredit()


        ' The defense grid is checked first and the chain stops at the first match, so a value
        ' that appears in both grids is credited to the defense row only. If puckcarrier matches
        ' no row, no player total changes, but the period count below is still raised.
        If puckcarrier = visitordefense.Item(0, 0).Value Then

            ' Each of the twenty rows has its own counter: defense rows 0 to 9 use v11sh to v20sh,
            ' and offense rows 0 to 9 use v1sh to v10sh. The grid cell is overwritten from the
            ' counter, so the counter is the real total and the cell is only its display.
            v11sh = v11sh + 1
            vdscoresheet.Item(0, 0).Value = v11sh
            ' Setting SelectionForeColor as well as ForeColor keeps the row's text in the same
            ' light yellow while the row is selected.
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 1).Value Then

            v12sh = v12sh + 1
            vdscoresheet.Item(0, 1).Value = v12sh
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 2).Value Then

            v13sh = v13sh + 1
            vdscoresheet.Item(0, 2).Value = v13sh
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 3).Value Then

            v14sh = v14sh + 1
            vdscoresheet.Item(0, 3).Value = v14sh
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 4).Value Then

            v15sh = v15sh + 1
            vdscoresheet.Item(0, 4).Value = v15sh
            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 5).Value Then

            v16sh = v16sh + 1
            vdscoresheet.Item(0, 5).Value = v16sh
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 6).Value Then

            v17sh = v17sh + 1
            vdscoresheet.Item(0, 6).Value = v17sh
            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 7).Value Then

            v18sh = v18sh + 1
            vdscoresheet.Item(0, 7).Value = v18sh
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 8).Value Then

            v19sh = v19sh + 1
            vdscoresheet.Item(0, 8).Value = v19sh
            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 9).Value Then

            v20sh = v20sh + 1
            vdscoresheet.Item(0, 9).Value = v20sh
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 0).Value Then

            ' Offense rows map to v1sh to v10sh and voscoresheet. The mapping is positional: row
            ' index n in visitoroffense pairs with row n in voscoresheet.
            v1sh = v1sh + 1
            voscoresheet.Item(0, 0).Value = v1sh
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 1).Value Then

            v2sh = v2sh + 1
            voscoresheet.Item(0, 1).Value = v2sh
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 2).Value Then

            v3sh = v3sh + 1
            voscoresheet.Item(0, 2).Value = v3sh
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 3).Value Then

            v4sh = v4sh + 1
            voscoresheet.Item(0, 3).Value = v4sh
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 4).Value Then

            v5sh = v5sh + 1
            voscoresheet.Item(0, 4).Value = v5sh
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 5).Value Then

            v6sh = v6sh + 1
            voscoresheet.Item(0, 5).Value = v6sh
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 6).Value Then

            v7sh = v7sh + 1
            voscoresheet.Item(0, 6).Value = v7sh
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 7).Value Then

            v8sh = v8sh + 1
            voscoresheet.Item(0, 7).Value = v8sh
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 8).Value Then

            v9sh = v9sh + 1
            voscoresheet.Item(0, 8).Value = v9sh
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 9).Value Then

            v10sh = v10sh + 1
            voscoresheet.Item(0, 9).Value = v10sh
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If

        ' Periods 1 to 3 have their own buckets. Any other value of period, whether 4, 5 or 0,
        ' falls into the fourth bucket.
        If period = 1 Then

            voneshots = voneshots + 1

        ElseIf period = 2 Then

            vtwoshots = vtwoshots + 1

        ElseIf period = 3 Then

            vthreeshots = vthreeshots + 1

        Else

            ' The fourth bucket gathers every period beyond the third, so extra periods share one
            ' total.
            vfourshots = vfourshots + 1

        End If

        ' Penalty minute totals are recomputed from all twenty visitor fields into column 3, row
        ' 10 on every shot. A penalty recorded elsewhere therefore shows up here at the next shot
        ' even if nothing else redrew it.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM

        ' The home total goes into row 11 of the same column, so the visitor and home penalty
        ' totals sit one above the other.
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM

        ' The column for the period's shot totals is period plus one: 1 goes to column 2, 2 to 3
        ' and 3 to 4. Any other period uses column 5, which matches the bucket choice above.
        If period = 1 Then

            ' Row 6 holds visitor shots and row 7 holds home shots. Example: in period 2, when
            ' vtwoshots goes from 7 to 8, column 3 row 6 becomes 8, and column 3 row 7 is
            ' rewritten with the unchanged htwoshots.
            TeamStatBox.Item(2, 6).Value = voneshots

            ' The home value is written even though only a visitor count changed, so both rows of
            ' the column always show the current fields.
            TeamStatBox.Item(2, 7).Value = honeshots

        ElseIf period = 2 Then

            TeamStatBox.Item(3, 6).Value = vtwoshots

            TeamStatBox.Item(3, 7).Value = htwoshots


        ElseIf period = 3 Then

            TeamStatBox.Item(4, 6).Value = vthreeshots

            TeamStatBox.Item(4, 7).Value = hthreeshots

        Else

            ' Only the current period's column is written. Columns for earlier periods keep
            ' whatever was last written to them.
            TeamStatBox.Item(5, 6).Value = vfourshots

            TeamStatBox.Item(5, 7).Value = hfourshots
        End If

    End Sub

    ''' <summary>
    ''' Takes back one shot from the visitor in possession. It undoes exactly one vshotcredit only
    ''' if puckcarrier and period hold the same values as when that shot was credited. Otherwise it
    ''' lowers a different player's or period's count.
    ''' </summary>
    Sub vshotANTIcredit()
        ' The lookup order is the same as in vshotcredit, defense first and then offense. This
        ' keeps a value listed in both grids reversing the same counter it was credited to.
        If puckcarrier = visitordefense.Item(0, 0).Value Then

            ' The decrement is written straight back to the cell. The row is still set to light
            ' yellow, so a row changed by a reversal looks the same as one changed by a credit.
            v11sh = v11sh - 1
            vdscoresheet.Item(0, 0).Value = v11sh
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 1).Value Then

            v12sh = v12sh - 1
            vdscoresheet.Item(0, 1).Value = v12sh
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 2).Value Then

            v13sh = v13sh - 1
            vdscoresheet.Item(0, 2).Value = v13sh
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 3).Value Then

            v14sh = v14sh - 1
            vdscoresheet.Item(0, 3).Value = v14sh
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 4).Value Then

            v15sh = v15sh - 1
            vdscoresheet.Item(0, 4).Value = v15sh
            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 5).Value Then

            v16sh = v16sh - 1
            vdscoresheet.Item(0, 5).Value = v16sh
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 6).Value Then

            v17sh = v17sh - 1
            vdscoresheet.Item(0, 6).Value = v17sh
            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 7).Value Then

            v18sh = v18sh - 1
            vdscoresheet.Item(0, 7).Value = v18sh
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 8).Value Then

            v19sh = v19sh - 1
            vdscoresheet.Item(0, 8).Value = v19sh
            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense.Item(0, 9).Value Then

            v20sh = v20sh - 1
            vdscoresheet.Item(0, 9).Value = v20sh
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 0).Value Then

            ' Offense reversals use v1sh to v10sh and voscoresheet, with the same row-by-row
            ' pairing as the credit path.
            v1sh = v1sh - 1
            voscoresheet.Item(0, 0).Value = v1sh
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 1).Value Then

            v2sh = v2sh - 1
            voscoresheet.Item(0, 1).Value = v2sh
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 2).Value Then

            v3sh = v3sh - 1
            voscoresheet.Item(0, 2).Value = v3sh
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 3).Value Then

            v4sh = v4sh - 1
            voscoresheet.Item(0, 3).Value = v4sh
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 4).Value Then

            v5sh = v5sh - 1
            voscoresheet.Item(0, 4).Value = v5sh
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 5).Value Then

            v6sh = v6sh - 1
            voscoresheet.Item(0, 5).Value = v6sh
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 6).Value Then

            v7sh = v7sh - 1
            voscoresheet.Item(0, 6).Value = v7sh
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 7).Value Then

            v8sh = v8sh - 1
            voscoresheet.Item(0, 7).Value = v8sh
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 8).Value Then

            v9sh = v9sh - 1
            voscoresheet.Item(0, 8).Value = v9sh
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense.Item(0, 9).Value Then

            v10sh = v10sh - 1
            voscoresheet.Item(0, 9).Value = v10sh
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If

        ' The period bucket is lowered even when no player row matched. Together with vshotcredit,
        ' which also always raises it, this keeps the period totals balanced across a credit and
        ' its reversal.
        If period = 1 Then

            voneshots = voneshots - 1

        ElseIf period = 2 Then

            vtwoshots = vtwoshots - 1

        ElseIf period = 3 Then

            vthreeshots = vthreeshots - 1

        Else

            ' Any period other than 1 to 3 takes the shot off the fourth bucket, matching where
            ' vshotcredit would have added it.
            vfourshots = vfourshots - 1

        End If

        ' Penalty totals are recomputed here as well, so a reversal also refreshes column 3, rows
        ' 10 and 11.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM

        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM

        ' The same period-to-column rule is used as in vshotcredit, so the reduced total lands in
        ' the cell the credit wrote to.
        If period = 1 Then

            TeamStatBox.Item(2, 6).Value = voneshots

            TeamStatBox.Item(2, 7).Value = honeshots

        ElseIf period = 2 Then

            TeamStatBox.Item(3, 6).Value = vtwoshots

            TeamStatBox.Item(3, 7).Value = htwoshots


        ElseIf period = 3 Then

            TeamStatBox.Item(4, 6).Value = vthreeshots

            TeamStatBox.Item(4, 7).Value = hthreeshots

        Else

            ' Any period past the third shows its lowered visitor total in column 5, row 6, with
            ' the home total rewritten in row 7.
            TeamStatBox.Item(5, 6).Value = vfourshots

            TeamStatBox.Item(5, 7).Value = hfourshots

        End If
    End Sub

End Class
