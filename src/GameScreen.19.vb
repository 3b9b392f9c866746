' Records a minor penalty on the GameScreen form for whichever player the current penalty name
' matches, with one routine for the visiting team and a mirrored one for the home team. Each
' routine looks the name up in column 0 of its team's defense grid, rows 0 to 9, and then in its
' offense grid. On a match it adds 2 to that player's form-level counter, writes the new value
' into column 5 of the matching scoresheet row and tints that row's text light yellow. After the
' lookup, both routines rebuild the two team totals from all forty counters and copy the current
' period's shot counts into the team stat grid. That refresh runs even when no name matches, so
' either routine also works as a plain refresh of the team stat grid.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads vpenname, which must be set before the call, and compares it in a fixed order:
    ''' visitordefense rows 0 to 9 first, then visitoroffense rows 0 to 9. Because the chain is
    ''' ElseIf, only the first matching row is charged. If the same name appears twice, the later
    ''' row is never updated. If nothing matches, no counter changes, but the totals and shot cells
    ''' below are still rewritten.
    ''' </summary>
    Public Sub vassignminorpen()

       
        ' Defense rows map to the counters v11PIM to v20PIM. Row 0 pairs with v11PIM and row 9
        ' with v20PIM, and each counter is written back to the same row index of vdscoresheet. The
        ' lookup grid and the scoresheet must therefore list players in the same row order, or the
        ' minutes land on the wrong player.
        If vpenname = visitordefense.Item(0, 0).Value Then
            ' Each match adds exactly 2. For example, a player in defense row 0 who already had 2
            ' moves to 4, and column 5 of vdscoresheet row 0 then shows 4.
            v11PIM = v11PIM + 2
            vdscoresheet.Item(5, 0).Value = v11PIM
            ' Both the normal and the selected text colours are set, so the tint stays visible
            ' when the row is selected. Nothing in this routine resets the colour, so the row
            ' stays tinted after the call.
            vdscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf vpenname = visitordefense.Item(0, 1).Value Then
            v12PIM = v12PIM + 2
            vdscoresheet.Item(5, 1).Value = v12PIM
            vdscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 2).Value Then
            v13PIM = v13PIM + 2
            vdscoresheet.Item(5, 2).Value = v13PIM
            vdscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 3).Value Then
            v14PIM = v14PIM + 2
            vdscoresheet.Item(5, 3).Value = v14PIM
            vdscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 4).Value Then
            v15PIM = v15PIM + 2
            vdscoresheet.Item(5, 4).Value = v15PIM
            vdscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 5).Value Then
            v16PIM = v16PIM + 2
            vdscoresheet.Item(5, 5).Value = v16PIM
            vdscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 6).Value Then
            v17PIM = v17PIM + 2
            vdscoresheet.Item(5, 6).Value = v17PIM
            vdscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 7).Value Then
            v18PIM = v18PIM + 2
            vdscoresheet.Item(5, 7).Value = v18PIM
            vdscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 8).Value Then
            v19PIM = v19PIM + 2
            vdscoresheet.Item(5, 8).Value = v19PIM
            vdscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitordefense.Item(0, 9).Value Then
            v20PIM = v20PIM + 2
            vdscoresheet.Item(5, 9).Value = v20PIM
            vdscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 0).Value Then
            v1PIM = v1PIM + 2
            voscoresheet.Item(5, 0).Value = v1PIM
            voscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 1).Value Then
            v2PIM = v2PIM + 2
            voscoresheet.Item(5, 1).Value = v2PIM
            voscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 2).Value Then
            v3PIM = v3PIM + 2
            voscoresheet.Item(5, 2).Value = v3PIM
            voscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 3).Value Then
            v4PIM = v4PIM + 2
            voscoresheet.Item(5, 3).Value = v4PIM
            voscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 4).Value Then
            v5PIM = v5PIM + 2
            voscoresheet.Item(5, 4).Value = v5PIM
            voscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 5).Value Then
            v6PIM = v6PIM + 2
            voscoresheet.Item(5, 5).Value = v6PIM
            voscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 6).Value Then
            v7PIM = v7PIM + 2
            voscoresheet.Item(5, 6).Value = v7PIM
            voscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 7).Value Then
            v8PIM = v8PIM + 2
            voscoresheet.Item(5, 7).Value = v8PIM
            voscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 8).Value Then
            v9PIM = v9PIM + 2
            voscoresheet.Item(5, 8).Value = v9PIM
            voscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf vpenname = visitoroffense.Item(0, 9).Value Then
            v10PIM = v10PIM + 2
            voscoresheet.Item(5, 9).Value = v10PIM
            voscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        End If
        ' The visitor total is recomputed from all twenty counters rather than incremented. It
        ' stays correct no matter which counter changed, and a counter changed elsewhere is picked
        ' up too. The home total is also rebuilt here, so TeamStatBox rows 10 and 11 always
        ' reflect the counters at the moment of the call.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM
        ' This copies only the current period's shot counts, with visitor in row 6 and home in row
        ' 7. Period 1 goes to column 2, period 2 to column 3 and period 3 to column 4. For
        ' example, with period = 2 the cells (3,6) and (3,7) receive vtwoshots and htwoshots,
        ' while the other periods' cells keep their earlier values.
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
            TeamStatBox.Item(5, 6).Value = vfourshots
            TeamStatBox.Item(5, 7).Value = hfourshots

        End If

    End Sub
    ''' <summary>
    ''' Mirrors vassignminorpen for the home side, reading hpenname instead of vpenname. It writes
    ''' to hdscoresheet and hoscoresheet using the h-prefixed counters, and it uses the same
    ''' first-match order and the same increment of 2.
    ''' </summary>
    Public Sub hassignminorpen()
        ' Homedefense rows 0 to 9 are checked first and pair with h11PIM to h20PIM. The same row
        ' index in hdscoresheet receives the new value, so both grids must share row order.
        If hpenname = Homedefense.Item(0, 0).Value Then
            ' For example, if h11PIM was 0, the first minor to the player in Homedefense row 0
            ' makes it 2, and column 5 of hdscoresheet row 0 shows 2.
            h11PIM = h11PIM + 2
            hdscoresheet.Item(5, 0).Value = h11PIM
            ' Both colours are tinted so the marking shows whether or not the row is selected,
            ' matching the visitor routine.
            hdscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 1).Value Then
            h12PIM = h12PIM + 2
            hdscoresheet.Item(5, 1).Value = h12PIM
            hdscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 2).Value Then
            h13PIM = h13PIM + 2
            hdscoresheet.Item(5, 2).Value = h13PIM
            hdscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 3).Value Then
            h14PIM = h14PIM + 2
            hdscoresheet.Item(5, 3).Value = h14PIM
            hdscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 4).Value Then
            h15PIM = h15PIM + 2
            hdscoresheet.Item(5, 4).Value = h15PIM
            hdscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 5).Value Then
            h16PIM = h16PIM + 2
            hdscoresheet.Item(5, 5).Value = h16PIM
            hdscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf hpenname = Homedefense.Item(0, 6).Value Then
            h17PIM = h17PIM + 2
            hdscoresheet.Item(5, 6).Value = h17PIM
            hdscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 7).Value Then
            h18PIM = h18PIM + 2
            hdscoresheet.Item(5, 7).Value = h18PIM
            hdscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 8).Value Then
            h19PIM = h19PIM + 2
            hdscoresheet.Item(5, 8).Value = h19PIM
            hdscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homedefense.Item(0, 9).Value Then
            h20PIM = h20PIM + 2
            hdscoresheet.Item(5, 9).Value = h20PIM
            hdscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 0).Value Then
            h1PIM = h1PIM + 2
            hoscoresheet.Item(5, 0).Value = h1PIM
            hoscoresheet.Rows.Item(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 1).Value Then
            h2PIM = h2PIM + 2
            hoscoresheet.Item(5, 1).Value = h2PIM
            hoscoresheet.Rows.Item(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 2).Value Then
            h3PIM = h3PIM + 2
            hoscoresheet.Item(5, 2).Value = h3PIM
            hoscoresheet.Rows.Item(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 3).Value Then
            h4PIM = h4PIM + 2
            hoscoresheet.Item(5, 3).Value = h4PIM
            hoscoresheet.Rows.Item(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf hpenname = Homeoffense.Item(0, 4).Value Then
            h5PIM = h5PIM + 2
            hoscoresheet.Item(5, 4).Value = h5PIM
            hoscoresheet.Rows.Item(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 5).Value Then
            h6PIM = h6PIM + 2
            hoscoresheet.Item(5, 5).Value = h6PIM
            hoscoresheet.Rows.Item(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf hpenname = Homeoffense.Item(0, 6).Value Then
            h7PIM = h7PIM + 2
            hoscoresheet.Item(5, 6).Value = h7PIM
            hoscoresheet.Rows.Item(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 7).Value Then
            h8PIM = h8PIM + 2
            hoscoresheet.Item(5, 7).Value = h8PIM
            hoscoresheet.Rows.Item(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf hpenname = Homeoffense.Item(0, 8).Value Then
            h9PIM = h9PIM + 2
            hoscoresheet.Item(5, 8).Value = h9PIM
            hoscoresheet.Rows.Item(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf hpenname = Homeoffense.Item(0, 9).Value Then
            h10PIM = h10PIM + 2
            hoscoresheet.Item(5, 9).Value = h10PIM
            hoscoresheet.Rows.Item(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows.Item(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        End If
        ' Both team totals are rebuilt here as well, even though only a home counter can have
        ' changed. Either routine therefore leaves TeamStatBox rows 10 and 11 consistent with all
        ' forty counters.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM

        ' This uses the same period-to-column mapping as the visitor routine: period 1 to column
        ' 2, period 2 to column 3, period 3 to column 4, and any other value to column 5. For
        ' example, with period = 3 the cells (4,6) and (4,7) receive vthreeshots and hthreeshots.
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
            TeamStatBox.Item(5, 6).Value = vfourshots
            TeamStatBox.Item(5, 7).Value = hfourshots

        End If


    End Sub

End Class
