' Keeps the home side's shots-on-goal tallies, per player and per period, in step with the
' score-sheet and team-stat grids. hshotcredit adds one shot and hshotANTIcredit takes one away,
' and the two follow the same path. Each finds the grid row whose column-0 cell equals
' puckcarrier, first in Homedefense and then in Homeoffense. It changes that player's counter
' field and writes it into the matching score-sheet row, then adjusts the home tally for the
' current period. Last, it refreshes the team stat grid from those shared fields. Both read
' puckcarrier and period, so these must already be set for the shot being changed.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one shot for the home player in puckcarrier and one to the home tally for the current
    ''' period, then redraws the affected cells. DataGridView.Item takes (column, row), so
    ''' Homedefense.Item(0, n) is column 0 of row n and is compared with the puck carrier.
    ''' </summary>
    Sub hshotcredit()

        ' Defense rows 0 to 9 are checked before offense rows, so a value present in both grids is
        ' credited to the defense player only. If no row matches, no player counter changes, but
        ' the period tally below is still raised.
        If puckcarrier = Homedefense.Item(0, 0).Value Then
            ' Homedefense row n maps to counter h(11+n)sh. Row 0 uses h11sh and row 9 uses h20sh,
            ' and each is shown in hdscoresheet column 0 at the same row index.
            h11sh = h11sh + 1
            hdscoresheet.Item(0, 0).Value = h11sh

            ' Tints the whole changed row light yellow, including its selected state, so the
            ' update shows even while the row is selected. Nothing in this code resets the color.
            hdscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 1).Value Then
            h12sh = h12sh + 1
            hdscoresheet.Item(0, 1).Value = h12sh


            hdscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 2).Value Then
            h13sh = h13sh + 1
            hdscoresheet.Item(0, 2).Value = h13sh

            hdscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 3).Value Then
            h14sh = h14sh + 1
            hdscoresheet.Item(0, 3).Value = h14sh

            hdscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 4).Value Then
            h15sh = h15sh + 1
            hdscoresheet.Item(0, 4).Value = h15sh

            hdscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 5).Value Then
            h16sh = h16sh + 1
            hdscoresheet.Item(0, 5).Value = h16sh


            hdscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 6).Value Then
            h17sh = h17sh + 1
            hdscoresheet.Item(0, 6).Value = h17sh

            hdscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 7).Value Then
            h18sh = h18sh + 1
            hdscoresheet.Item(0, 7).Value = h18sh

            hdscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 8).Value Then
            h19sh = h19sh + 1
            hdscoresheet.Item(0, 8).Value = h19sh

            hdscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense.Item(0, 9).Value Then
            h20sh = h20sh + 1
            hdscoresheet.Item(0, 9).Value = h20sh


            hdscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense.Item(0, 0).Value Then
            h1sh = h1sh + 1
            hoscoresheet.Item(0, 0).Value = h1sh

            hoscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense.Item(0, 1).Value Then
            h2sh = h2sh + 1
            hoscoresheet.Item(0, 1).Value = h2sh

            hoscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 2).Value Then
            h3sh = h3sh + 1
            hoscoresheet.Item(0, 2).Value = h3sh


            hoscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 3).Value Then
            h4sh = h4sh + 1
            hoscoresheet.Item(0, 3).Value = h4sh


            hoscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 4).Value Then
            h5sh = h5sh + 1
            hoscoresheet.Item(0, 4).Value = h5sh

            hoscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 5).Value Then
            h6sh = h6sh + 1
            hoscoresheet.Item(0, 5).Value = h6sh

            hoscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 6).Value Then
            h7sh = h7sh + 1
            hoscoresheet.Item(0, 6).Value = h7sh


            hoscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense.Item(0, 7).Value Then
            h8sh = h8sh + 1
            hoscoresheet.Item(0, 7).Value = h8sh

            hoscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 8).Value Then
            h9sh = h9sh + 1
            hoscoresheet.Item(0, 8).Value = h9sh

            hoscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 9).Value Then
            h10sh = h10sh + 1
            hoscoresheet.Item(0, 9).Value = h10sh

            hoscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        End If

        ' The home tally for the period goes up whether or not a player matched, so team totals
        ' can exceed the sum of the player columns.
        If period = 1 Then
            honeshots = honeshots + 1
        ElseIf period = 2 Then
            htwoshots = htwoshots + 1
        ElseIf period = 3 Then
            hthreeshots = hthreeshots + 1
        Else

            ' Every period value other than 1, 2 or 3, such as 4, 5 or 0, lands in the fourth
            ' tally. Overtime periods therefore share one count.
            hfourshots = hfourshots + 1
        End If
        ' Recomputes penalty-minute totals from the twenty per-player fields of each side. Column
        ' 3 row 10 takes the visitor sum and row 11 the home sum, and both are rewritten on every
        ' shot whether or not penalties changed.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM

        ' Only the current period's column is refreshed; earlier columns keep the values written
        ' while those periods were current. Columns 2 to 5 hold periods 1 to 4, row 6 holds
        ' visitor shots and row 7 home shots. For example, period 3 writes vthreeshots to (4, 6)
        ' and hthreeshots to (4, 7).
        If period = 1 Then
            ' The visitor value is rewritten from its field even though this method never changes
            ' it, so the cell always mirrors voneshots.
            TeamStatBox.Item(2, 6).Value = voneshots
            TeamStatBox.Item(2, 7).Value = honeshots
        ElseIf period = 2 Then
            TeamStatBox.Item(3, 6).Value = vtwoshots
            TeamStatBox.Item(3, 7).Value = htwoshots
        ElseIf period = 3 Then
            TeamStatBox.Item(4, 6).Value = vthreeshots
            TeamStatBox.Item(4, 7).Value = hthreeshots
        Else
            ' Matches the fourth-tally branch above, so any period past 3 shows in column 5.
            TeamStatBox.Item(5, 6).Value = vfourshots
            TeamStatBox.Item(5, 7).Value = hfourshots

        End If


    End Sub

    ''' <summary>
    ''' Undoes one shot that hshotcredit recorded, using the same lookup, mapping and redraw. It
    ''' removes the shot from the intended player and period only if puckcarrier and period still
    ''' hold the values they had at the credit. Otherwise the shot comes off whoever matches now.
    ''' </summary>
    Sub hshotANTIcredit()
        ' Defense rows are again checked first, keeping the lookup identical to hshotcredit so a
        ' credit and its undo hit the same counter.
        If puckcarrier = Homedefense.Item(0, 0).Value Then
            ' There is no floor on the count. Calling this on a player at 0 leaves -1 in the field
            ' and in the score sheet.
            h11sh = h11sh - 1
            hdscoresheet.Item(0, 0).Value = h11sh

            ' The row is tinted the same light yellow as on a credit, so after an undo the row
            ' still shows as changed.
            hdscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 1).Value Then
            h12sh = h12sh - 1
            hdscoresheet.Item(0, 1).Value = h12sh

            hdscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 2).Value Then
            h13sh = h13sh - 1
            hdscoresheet.Item(0, 2).Value = h13sh


            hdscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 3).Value Then
            h14sh = h14sh - 1
            hdscoresheet.Item(0, 3).Value = h14sh


            hdscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 4).Value Then
            h15sh = h15sh - 1
            hdscoresheet.Item(0, 4).Value = h15sh


            hdscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 5).Value Then
            h16sh = h16sh - 1
            hdscoresheet.Item(0, 5).Value = h16sh


            hdscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 6).Value Then
            h17sh = h17sh - 1
            hdscoresheet.Item(0, 6).Value = h17sh


            hdscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 7).Value Then
            h18sh = h18sh - 1
            hdscoresheet.Item(0, 7).Value = h18sh


            hdscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 8).Value Then
            h19sh = h19sh - 1
            hdscoresheet.Item(0, 8).Value = h19sh


            hdscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homedefense.Item(0, 9).Value Then
            h20sh = h20sh - 1
            hdscoresheet.Item(0, 9).Value = h20sh

            hdscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 0).Value Then
            ' Offense rows again map to h(n+1)sh, so Homeoffense row 0 lowers h1sh and writes
            ' hoscoresheet cell (0, 0).
            h1sh = h1sh - 1
            hoscoresheet.Item(0, 0).Value = h1sh

            hoscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 1).Value Then
            h2sh = h2sh - 1
            hoscoresheet.Item(0, 1).Value = h2sh

            hoscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 2).Value Then
            h3sh = h3sh - 1
            hoscoresheet.Item(0, 2).Value = h3sh

            hoscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 3).Value Then
            h4sh = h4sh - 1
            hoscoresheet.Item(0, 3).Value = h4sh

            hoscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 4).Value Then
            h5sh = h5sh - 1
            hoscoresheet.Item(0, 4).Value = h5sh


            hoscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 5).Value Then
            h6sh = h6sh - 1
            hoscoresheet.Item(0, 5).Value = h6sh


            hoscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 6).Value Then
            h7sh = h7sh - 1
            hoscoresheet.Item(0, 6).Value = h7sh


            hoscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 7).Value Then
            h8sh = h8sh - 1
            hoscoresheet.Item(0, 7).Value = h8sh


            hoscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 8).Value Then
            h9sh = h9sh - 1
            hoscoresheet.Item(0, 8).Value = h9sh


            hoscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = Homeoffense.Item(0, 9).Value Then
            h10sh = h10sh - 1
            hoscoresheet.Item(0, 9).Value = h10sh


            hoscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        End If


        ' The period tally drops even when no player row matched, mirroring the unconditional rise
        ' in hshotcredit.
        If period = 1 Then
            honeshots = honeshots - 1
        ElseIf period = 2 Then
            htwoshots = htwoshots - 1
        ElseIf period = 3 Then
            hthreeshots = hthreeshots - 1
        Else

            ' Any period other than 1 to 3 takes the shot off the fourth tally, the same bucket
            ' hshotcredit adds to.
            hfourshots = hfourshots - 1
        End If
        ' The penalty-minute totals are rebuilt from the per-player fields, which this method does
        ' not change, so rows 10 and 11 are simply rewritten with current sums.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM
        ' Refreshes only the current period's column, at rows 6 and 7, using the column mapping of
        ' hshotcredit: period 1 is column 2 and periods past 3 are column 5.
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
            ' Both sides' fourth tallies are written, keeping column 5 consistent after the home
            ' count drops.
            TeamStatBox.Item(5, 6).Value = vfourshots
            TeamStatBox.Item(5, 7).Value = hfourshots

        End If


    End Sub
End Class
