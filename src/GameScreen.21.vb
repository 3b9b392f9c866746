' Records a two-minute minor penalty against the player named in DELPENPLAYER, then refreshes the
' team penalty and shot totals. vassigndelminorpen handles the visiting side and
' hassigndelminorpen the home side. Each routine compares DELPENPLAYER with column 0 of the
' defense roster grid, rows 0 to 9, and then the offense roster grid, rows 0 to 9, acting on the
' first match only. On a match it adds 2 to that player's minute counter, writes the counter into
' column 5 of the same row of the matching scoresheet grid and tints that row light yellow. Both
' routines then rebuild the two team totals in TeamStatBox from all forty counters and copy the
' current period's shot counts, so DELPENPLAYER and period must be set before either is called.
Option Explicit On
Imports BrasaDex.Module1
Imports System.Drawing.Printing
Imports System.Media
Partial Public Class GameScreen

#Region " Windows Form Designer generated code "

    Inherits System.Windows.Forms.Form

#End Region

    ''' <summary>
    ''' Visiting-side entry point. Roster rows map one to one onto scoresheet rows: visitordefense
    ''' row 0 goes to vdscoresheet row 0 and v11PIM, up to row 9 with v20PIM. If no row matches, no
    ''' counter changes, but the totals and shot cells at the end are still rewritten.
    ''' </summary>
    Sub vassigndelminorpen()
        ' Defense rows are tested before offense rows, so a name present in both grids is charged
        ' only to the defense row. The test compares the cell's Value with DELPENPLAYER for
        ' equality, so a name that differs in spacing from the roster cell matches nothing.
        If DELPENPLAYER = visitordefense.Item(0, 0).Value Then
            ' Worked example: with v11PIM at 0, a first minor makes it 2 and cell (5, 0) shows 2.
            ' A second minor for the same player makes it 4. The counter, not the cell, holds the
            ' running total, so a hand edit to the cell is overwritten on that player's next
            ' penalty.
            v11PIM = v11PIM + 2
            vdscoresheet.Item(5, 0).Value = v11PIM
            ' SelectionForeColor is set as well as ForeColor so the yellow text stays visible
            ' while the row is selected. Nothing in these routines restores the earlier colour.
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 1).Value Then
            v12PIM = v12PIM + 2
            vdscoresheet.Item(5, 1).Value = v12PIM
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 2).Value Then
            v13PIM = v13PIM + 2
            vdscoresheet.Item(5, 2).Value = v13PIM
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 3).Value Then
            v14PIM = v14PIM + 2
            vdscoresheet.Item(5, 3).Value = v14PIM
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 4).Value Then
            v15PIM = v15PIM + 2
            vdscoresheet.Item(5, 4).Value = v15PIM
            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 5).Value Then
            v16PIM = v16PIM + 2
            vdscoresheet.Item(5, 5).Value = v16PIM
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 6).Value Then
            v17PIM = v17PIM + 2
            vdscoresheet.Item(5, 6).Value = v17PIM
            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 7).Value Then
            v18PIM = v18PIM + 2
            vdscoresheet.Item(5, 7).Value = v18PIM
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 8).Value Then
            v19PIM = v19PIM + 2
            vdscoresheet.Item(5, 8).Value = v19PIM
            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitordefense.Item(0, 9).Value Then
            v20PIM = v20PIM + 2
            vdscoresheet.Item(5, 9).Value = v20PIM
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 0).Value Then
            v1PIM = v1PIM + 2
            voscoresheet.Item(5, 0).Value = v1PIM
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 1).Value Then
            v2PIM = v2PIM + 2
            voscoresheet.Item(5, 1).Value = v2PIM
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 2).Value Then
            v3PIM = v3PIM + 2
            voscoresheet.Item(5, 2).Value = v3PIM
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 3).Value Then
            v4PIM = v4PIM + 2
            voscoresheet.Item(5, 3).Value = v4PIM
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 4).Value Then
            v5PIM = v5PIM + 2
            voscoresheet.Item(5, 4).Value = v5PIM
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 5).Value Then
            v6PIM = v6PIM + 2
            voscoresheet.Item(5, 5).Value = v6PIM
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 6).Value Then
            v7PIM = v7PIM + 2
            voscoresheet.Item(5, 6).Value = v7PIM
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 7).Value Then
            v8PIM = v8PIM + 2
            voscoresheet.Item(5, 7).Value = v8PIM
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 8).Value Then
            v9PIM = v9PIM + 2
            voscoresheet.Item(5, 8).Value = v9PIM
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = visitoroffense.Item(0, 9).Value Then
            v10PIM = v10PIM + 2
            voscoresheet.Item(5, 9).Value = v10PIM
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            'add to team stats
        End If
        ' On each call both team totals are summed again from every counter instead of being
        ' incremented, so they match the per-player counters even on the no-match path. Column 3
        ' holds the totals, with row 10 for the visitors and row 11 for the home side. Example:
        ' v11PIM 2 and v3PIM 4, with every other v counter 0, give 6 in cell (3, 10). The home
        ' total is rewritten too, even though this routine changes only visitor counters.
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM 'Visitor vtotal pen minutes
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM 'home total pen minutes 
        ' Only the current period's shot column is refreshed. Periods 1, 2 and 3 write columns 2,
        ' 3 and 4. Any other value, such as 4 or 0, falls to the Else branch and writes column 5
        ' with the four-shot counters. Row 6 takes the visitor count and row 7 the home count.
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
    ''' Home-side twin of vassigndelminorpen, with the same search order, increment and ending.
    ''' Homedefense rows 0 to 9 map to hdscoresheet and h11PIM to h20PIM. Homeoffense rows 0 to 9
    ''' map to hoscoresheet and h1PIM to h10PIM. A change to the penalty length, colours or stat
    ''' cells must be made in both routines to keep the teams consistent.
    ''' </summary>
    Sub hassigndelminorpen()
        ' As on the visiting side, a name present in both home grids is charged only to the
        ' defense row, and a name found in neither grid leaves every counter unchanged.
        If DELPENPLAYER = Homedefense.Item(0, 0).Value Then
            ' Example: h11PIM at 2 from an earlier minor becomes 4, and cell (5, 0) of
            ' hdscoresheet is set to 4.
            h11PIM = h11PIM + 2
            hdscoresheet.Item(5, 0).Value = h11PIM
            hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 1).Value Then
            h12PIM = h12PIM + 2
            hdscoresheet.Item(5, 1).Value = h12PIM
            hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 2).Value Then
            h13PIM = h13PIM + 2
            hdscoresheet.Item(5, 2).Value = h13PIM
            hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 3).Value Then
            h14PIM = h14PIM + 2
            hdscoresheet.Item(5, 3).Value = h14PIM
            hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 4).Value Then
            h15PIM = h15PIM + 2
            hdscoresheet.Item(5, 4).Value = h15PIM
            hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 5).Value Then
            h16PIM = h16PIM + 2
            hdscoresheet.Item(5, 5).Value = h16PIM
            hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 6).Value Then
            h17PIM = h17PIM + 2
            hdscoresheet.Item(5, 6).Value = h17PIM
            hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 7).Value Then
            h18PIM = h18PIM + 2
            hdscoresheet.Item(5, 7).Value = h18PIM
            hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 8).Value Then
            h19PIM = h19PIM + 2
            hdscoresheet.Item(5, 8).Value = h19PIM
            hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homedefense.Item(0, 9).Value Then
            h20PIM = h20PIM + 2
            hdscoresheet.Item(5, 9).Value = h20PIM
            hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 0).Value Then
            h1PIM = h1PIM + 2
            hoscoresheet.Item(5, 0).Value = h1PIM
            hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 1).Value Then
            h2PIM = h2PIM + 2
            hoscoresheet.Item(5, 1).Value = h2PIM
            hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 2).Value Then
            h3PIM = h3PIM + 2
            hoscoresheet.Item(5, 2).Value = h3PIM
            hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 3).Value Then
            h4PIM = h4PIM + 2
            hoscoresheet.Item(5, 3).Value = h4PIM
            hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 4).Value Then
            h5PIM = h5PIM + 2
            hoscoresheet.Item(5, 4).Value = h5PIM
            hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 5).Value Then
            h6PIM = h6PIM + 2
            hoscoresheet.Item(5, 5).Value = h6PIM
            hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 6).Value Then
            h7PIM = h7PIM + 2
            hoscoresheet.Item(5, 6).Value = h7PIM
            hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 7).Value Then
            h8PIM = h8PIM + 2
            hoscoresheet.Item(5, 7).Value = h8PIM
            hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 8).Value Then
            h9PIM = h9PIM + 2
            hoscoresheet.Item(5, 8).Value = h9PIM
            hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf DELPENPLAYER = Homeoffense.Item(0, 9).Value Then
            h10PIM = h10PIM + 2
            hoscoresheet.Item(5, 9).Value = h10PIM
            hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            'add to team stats
        End If
        ' This is the same full recount as in the visiting routine, and the visitor total is
        ' rewritten even though only home counters can change here. Example: h1PIM 2 and h15PIM 2,
        ' with every other h counter 0, put 4 into cell (3, 11).
        TeamStatBox.Item(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM 'Visitor vtotal pen minutes
        TeamStatBox.Item(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM 'home total pen minutes 
        ' Copies the current period's shot counts exactly as the visiting routine does, so a
        ' penalty entry also brings the shot cells up to date. A period value outside 1 to 3 uses
        ' column 5.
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
