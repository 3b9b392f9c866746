' Adds five penalty minutes for a fight to one visiting and one home player's counters, matching
' each name against the roster grids. It may add ten more as a misconduct, repaint the matched
' scoresheet row and write the new total into that row. It then rebuilds both teams' penalty
' totals and copies the current period's shot counters into the team stats grid. Everything it
' uses lives in class fields: vpenname, hpenname, fightcount, period and time must already hold
' this fight's values when it is called. The method reads the forty PIM counters and the six
' grids, and it writes the counters, the two misconduct flags and grid cells. The counters
' accumulate across calls, so each call builds on the minutes left by earlier fights and
' penalties.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives a five-minute fighting major to one visiting player and one home player, each matched
    ''' by name against column 0 of the roster grids. The visitor and home blocks are separate If
    ''' chains, so both players are handled in one call, and either side may find no match. This
    ''' method only reads fightcount, period and time and never changes them.
    ''' </summary>
    Sub assignfightingpenalties()

        ' The first row whose name matches wins. Defense rows 0–9 (v11PIM–v20PIM) are tried before
        ' offense rows 0–9 (v1PIM–v10PIM), so a name listed twice only charges the first row. If
        ' no row matches, no player total changes, but the team totals below are still rewritten.
        If vpenname = visitordefense(0, 0).Value Then
            ' v11PIM is a class field rather than a local, so the five minutes add to whatever
            ' earlier calls left there. A player's second fight starts from the first fight's
            ' total, not from zero.
            v11PIM = v11PIM + 5
            ' Both ForeColor and SelectionForeColor are set so the highlight still shows while the
            ' row is selected.
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' And binds tighter than Or in Visual Basic, so this reads as PIM > 14, or fightcount
            ' > 3, or (period 3 and one of the four clock strings). The clock test is an exact
            ' string match, so in period 3 a time of "01:59" or "1:30" does not trigger it. The
            ' PIM test runs after the five minutes are added, so it counts this fight: a player at
            ' 10 goes to 15 and gets the misconduct, while a player at 5 goes to 10 and does not.
            ' Or does not short-circuit, so every comparison is evaluated. The same condition is
            ' repeated in every branch, so a rule change has to be made in all forty copies.
            If v11PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                ' This method only sets vgamemisconduct to True and never clears it. Once any
                ' visitor branch sets it, it stays True through later calls to this method.
                vgamemisconduct = True
                ' The ten minutes are added on top of the five, so a misconduct adds 15 in total
                ' for this call. For example, 10 becomes 25.
                v11PIM = v11PIM + 10
            End If
            ' The grid indexer takes the column first, then the row, so this is column 5, row 0.
            ' The cell is written after the misconduct step so it shows the final total.
            vdscoresheet(5, 0).Value = v11PIM
        ElseIf vpenname = visitordefense(0, 1).Value Then
            ' The defense rows follow one pattern: row n of visitordefense maps to v(11+n)PIM and
            ' to row n of vdscoresheet. Row 1 therefore updates v12PIM and vdscoresheet row 1.
            v12PIM = v12PIM + 5
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' The fightcount term does not depend on the player's own total. With fightcount at 4,
            ' a player on 0 goes to 5 and still gets the extra 10, ending at 15.
            If v12PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v12PIM = v12PIM + 10
            End If
            ' Column 5 is the only cell this branch writes, so the other cells in row 1 keep
            ' whatever they held before the fight.
            vdscoresheet(5, 1).Value = v12PIM
        ElseIf vpenname = visitordefense(0, 2).Value Then
            v13PIM = v13PIM + 5
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' The clock test applies only when period is 3. With period at 2 and time "01:00", a
            ' player on 0 with fightcount 0 ends this branch at 5. With period at 3 and the same
            ' clock, the player ends at 15.
            If v13PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v13PIM = v13PIM + 10
            End If
            vdscoresheet(5, 2).Value = v13PIM
        ElseIf vpenname = visitordefense(0, 3).Value Then
            v14PIM = v14PIM + 5
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' The player's total is tested against 14 after the five are added. A player who
            ' entered with 9 therefore reaches 14 and gets no misconduct from this term.
            If v14PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v14PIM = v14PIM + 10
            End If
            vdscoresheet(5, 3).Value = v14PIM
        ElseIf vpenname = visitordefense(0, 4).Value Then
            v15PIM = v15PIM + 5
            ' The colour goes on the row's DefaultCellStyle, so it covers every cell of row 4, not
            ' only the minutes cell, and nothing in this method sets it back.
            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v15PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v15PIM = v15PIM + 10
            End If
            vdscoresheet(5, 4).Value = v15PIM
        ElseIf vpenname = visitordefense(0, 5).Value Then
            v16PIM = v16PIM + 5
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' A misconduct here sets vgamemisconduct to True but does not record which visitor
            ' caused it. Any visitor branch sets the same single flag.
            If v16PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v16PIM = v16PIM + 10
            End If
            vdscoresheet(5, 5).Value = v16PIM
        ElseIf vpenname = visitordefense(0, 6).Value Then
            v17PIM = v17PIM + 5
            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v17PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v17PIM = v17PIM + 10
            End If
            ' v17PIM is written after both additions, so this cell and the visitor total below
            ' show the same final figure for this player.
            vdscoresheet(5, 6).Value = v17PIM
        ElseIf vpenname = visitordefense(0, 7).Value Then
            v18PIM = v18PIM + 5
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v18PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v18PIM = v18PIM + 10
            End If
            vdscoresheet(5, 7).Value = v18PIM
        ElseIf vpenname = visitordefense(0, 8).Value Then
            ' A visitor fight can only raise these counters, by either 5 or 15 per call, because
            ' no branch subtracts.
            v19PIM = v19PIM + 5
            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v19PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v19PIM = v19PIM + 10
            End If
            vdscoresheet(5, 8).Value = v19PIM
        ElseIf vpenname = visitordefense(0, 9).Value Then
            ' Row 9 is the last defense row checked. A visiting name that matches none of rows 0–9
            ' moves on to the offense grid below.
            v20PIM = v20PIM + 5
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v20PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v20PIM = v20PIM + 10
            End If
            vdscoresheet(5, 9).Value = v20PIM
        ElseIf vpenname = visitoroffense(0, 0).Value Then
            v1PIM = v1PIM + 5
            ' The matched row index in visitoroffense is reused for voscoresheet, so the
            ' highlighted and updated row is the one at the same position in that grid.
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' For example, v1PIM at 10 with fightcount 2 in period 1 becomes 15 after the first
            ' addition. That passes the 14 test and ends at 25.
            If v1PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v1PIM = v1PIM + 10
            End If
            voscoresheet(5, 0).Value = v1PIM
        ElseIf vpenname = visitoroffense(0, 1).Value Then
            v2PIM = v2PIM + 5
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v2PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v2PIM = v2PIM + 10
            End If
            voscoresheet(5, 1).Value = v2PIM
        ElseIf vpenname = visitoroffense(0, 2).Value Then
            ' Offense branches use the same five-then-ten steps as defense branches, so the
            ' per-call outcome is still either 5 or 15 minutes.
            v3PIM = v3PIM + 5
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v3PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v3PIM = v3PIM + 10
            End If
            voscoresheet(5, 2).Value = v3PIM
        ElseIf vpenname = visitoroffense(0, 3).Value Then
            v4PIM = v4PIM + 5
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v4PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v4PIM = v4PIM + 10
            End If
            voscoresheet(5, 3).Value = v4PIM
        ElseIf vpenname = visitoroffense(0, 4).Value Then
            ' Only this one counter and this one row change in the branch. Every other visitor
            ' counter keeps its value for the team sum further down.
            v5PIM = v5PIM + 5
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v5PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v5PIM = v5PIM + 10
            End If
            voscoresheet(5, 4).Value = v5PIM
        ElseIf vpenname = visitoroffense(0, 5).Value Then
            v6PIM = v6PIM + 5
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v6PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v6PIM = v6PIM + 10
            End If
            voscoresheet(5, 5).Value = v6PIM
        ElseIf vpenname = visitoroffense(0, 6).Value Then
            ' This branch sets vgamemisconduct under the same three-part condition as every other
            ' visitor branch.
            v7PIM = v7PIM + 5
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v7PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v7PIM = v7PIM + 10
            End If
            voscoresheet(5, 6).Value = v7PIM
        ElseIf vpenname = visitoroffense(0, 7).Value Then
            v8PIM = v8PIM + 5
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v8PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v8PIM = v8PIM + 10
            End If
            ' As in the other branches, the cell takes the counter's value after the optional ten
            ' are added, so a misconduct shows as the larger number.
            voscoresheet(5, 7).Value = v8PIM
        ElseIf vpenname = visitoroffense(0, 8).Value Then
            v9PIM = v9PIM + 5
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v9PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v9PIM = v9PIM + 10
            End If
            voscoresheet(5, 8).Value = v9PIM
        ElseIf vpenname = visitoroffense(0, 9).Value Then
            ' v10PIM is the last counter tried on the visiting side. If vpenname matches nothing,
            ' the visitor chain ends with no counter, colour or cell changed.
            v10PIM = v10PIM + 5
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If v10PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                vgamemisconduct = True
                v10PIM = v10PIM + 10
            End If
            voscoresheet(5, 9).Value = v10PIM
        End If

        ' This is the same chain for the home side, and it sets hgamemisconduct, which this method
        ' also never clears. Home defense rows map to h11PIM–h20PIM and home offense rows to
        ' h1PIM–h10PIM.
        If hpenname = Homedefense(0, 0).Value Then
            ' The home chain is keyed on hpenname alone, separate from vpenname. A call can charge
            ' a home player when no visitor matched, and the reverse.
            h11PIM = h11PIM + 5
            hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' The home test shares fightcount, period and time with the visitor test. When either
            ' of those two terms is true, both matched fighters receive the misconduct in the same
            ' call.
            If h11PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                ' hgamemisconduct is one flag for the whole home side, and like the visitor flag
                ' it does not identify which home player set it.
                hgamemisconduct = True
                h11PIM = h11PIM + 10
            End If
            hdscoresheet(5, 0).Value = h11PIM
        ElseIf hpenname = Homedefense(0, 1).Value Then
            h12PIM = h12PIM + 5
            hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' Home players on 10 or more before this call reach at least 15 after the five, so
            ' they always get the misconduct. For example, h12PIM at 10 ends at 25.
            If h12PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h12PIM = h12PIM + 10
            End If
            hdscoresheet(5, 1).Value = h12PIM
        ElseIf hpenname = Homedefense(0, 2).Value Then
            h13PIM = h13PIM + 5
            hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h13PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h13PIM = h13PIM + 10
            End If
            hdscoresheet(5, 2).Value = h13PIM
        ElseIf hpenname = Homedefense(0, 3).Value Then
            ' Home defense row n maps to h(11+n)PIM and to row n of hdscoresheet. Row 3 therefore
            ' updates h14PIM.
            h14PIM = h14PIM + 5
            hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h14PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h14PIM = h14PIM + 10
            End If
            hdscoresheet(5, 3).Value = h14PIM
        ElseIf hpenname = Homedefense(0, 4).Value Then
            h15PIM = h15PIM + 5
            hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h15PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h15PIM = h15PIM + 10
            End If
            hdscoresheet(5, 4).Value = h15PIM
        ElseIf hpenname = Homedefense(0, 5).Value Then
            ' The row highlight uses the same LightYellow for home and visitor players, so the
            ' colour alone does not show which side a penalty belongs to.
            h16PIM = h16PIM + 5
            hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h16PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h16PIM = h16PIM + 10
            End If
            hdscoresheet(5, 5).Value = h16PIM
        ElseIf hpenname = Homedefense(0, 6).Value Then
            h17PIM = h17PIM + 5
            hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h17PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h17PIM = h17PIM + 10
            End If
            hdscoresheet(5, 6).Value = h17PIM
        ElseIf hpenname = Homedefense(0, 7).Value Then
            h18PIM = h18PIM + 5
            hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h18PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h18PIM = h18PIM + 10
            End If
            hdscoresheet(5, 7).Value = h18PIM
        ElseIf hpenname = Homedefense(0, 8).Value Then
            h19PIM = h19PIM + 5
            hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h19PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h19PIM = h19PIM + 10
            End If
            hdscoresheet(5, 8).Value = h19PIM
        ElseIf hpenname = Homedefense(0, 9).Value Then
            ' Row 9 is the last home defense row. A home name that matches none of rows 0–9 moves
            ' on to the home offense grid.
            h20PIM = h20PIM + 5
            hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h20PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h20PIM = h20PIM + 10
            End If
            hdscoresheet(5, 9).Value = h20PIM
        ElseIf hpenname = Homeoffense(0, 0).Value Then
            h1PIM = h1PIM + 5
            hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h1PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h1PIM = h1PIM + 10
            End If
            hoscoresheet(5, 0).Value = h1PIM
        ElseIf hpenname = Homeoffense(0, 1).Value Then
            h2PIM = h2PIM + 5
            hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ' The same fightcount value that triggered a visitor misconduct earlier in this call
            ' triggers one here, because the method never changes fightcount between the two
            ' chains.
            If h2PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h2PIM = h2PIM + 10
            End If
            hoscoresheet(5, 1).Value = h2PIM
        ElseIf hpenname = Homeoffense(0, 2).Value Then
            h3PIM = h3PIM + 5
            hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h3PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h3PIM = h3PIM + 10
            End If
            hoscoresheet(5, 2).Value = h3PIM
        ElseIf hpenname = Homeoffense(0, 3).Value Then
            h4PIM = h4PIM + 5
            hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h4PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h4PIM = h4PIM + 10
            End If
            hoscoresheet(5, 3).Value = h4PIM
        ElseIf hpenname = Homeoffense(0, 4).Value Then
            h5PIM = h5PIM + 5
            hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h5PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h5PIM = h5PIM + 10
            End If
            hoscoresheet(5, 4).Value = h5PIM
        ElseIf hpenname = Homeoffense(0, 5).Value Then
            h6PIM = h6PIM + 5
            hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h6PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h6PIM = h6PIM + 10
            End If
            hoscoresheet(5, 5).Value = h6PIM
        ElseIf hpenname = Homeoffense(0, 6).Value Then
            ' Only h7PIM and row 6 of hoscoresheet change here. All other home counters keep their
            ' values for the home total below.
            h7PIM = h7PIM + 5
            hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h7PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h7PIM = h7PIM + 10
            End If
            hoscoresheet(5, 6).Value = h7PIM
        ElseIf hpenname = Homeoffense(0, 7).Value Then
            h8PIM = h8PIM + 5
            hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h8PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h8PIM = h8PIM + 10
            End If
            hoscoresheet(5, 7).Value = h8PIM
        ElseIf hpenname = Homeoffense(0, 8).Value Then
            h9PIM = h9PIM + 5
            hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h9PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h9PIM = h9PIM + 10
            End If
            hoscoresheet(5, 8).Value = h9PIM
        ElseIf hpenname = Homeoffense(0, 9).Value Then
            ' h10PIM is the last home counter tried. If hpenname matches no row on either home
            ' grid, the home chain changes nothing.
            h10PIM = h10PIM + 5
            hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            If h10PIM > 14 Or fightcount > 3 Or period = 3 And (time = "02:00" Or time = "01:30" Or time = "01:00" Or time = "00:30") Then
                hgamemisconduct = True
                h10PIM = h10PIM + 10
            End If
            hoscoresheet(5, 9).Value = h10PIM
        End If

        ' Team totals are rebuilt from all twenty player counters rather than incremented, so they
        ' always equal the sum of the players, even when no name matched. The visitor total goes
        ' in column 3, row 10, and the home total in row 11.
        TeamStatBox(3, 10).Value = v1PIM + v2PIM + v3PIM + v4PIM + v5PIM + v6PIM + v7PIM + v8PIM + v9PIM + v10PIM + v11PIM + v12PIM + v13PIM + v14PIM + v15PIM + v16PIM + v17PIM + v18PIM + v19PIM + v20PIM
        ' For example, h1PIM at 15 and h11PIM at 5 with the other eighteen home counters at 0
        ' writes 20 into column 3, row 11.
        TeamStatBox(3, 11).Value = h1PIM + h2PIM + h3PIM + h4PIM + h5PIM + h6PIM + h7PIM + h8PIM + h9PIM + h10PIM + h11PIM + h12PIM + h13PIM + h14PIM + h15PIM + h16PIM + h17PIM + h18PIM + h19PIM + h20PIM

        ' Only the current period's shot cells are refreshed. Period 1 writes column 2, period 2
        ' column 3, and period 3 column 4. Visitor shots go in row 6 and home shots in row 7.
        If period = 1 Then
            ' The shot counters are copied into the grid as they stand. This method never changes
            ' them, so the cells only catch up with values kept elsewhere in the class.
            TeamStatBox(2, 6).Value = voneshots
            TeamStatBox(2, 7).Value = honeshots

        ElseIf period = 2 Then
            ' In period 2 only column 3 is rewritten, so the period 1 cells in column 2 keep
            ' whatever was last written there.
            TeamStatBox(3, 6).Value = vtwoshots
            TeamStatBox(3, 7).Value = htwoshots

        ElseIf period = 3 Then
            ' Period 3 writes column 4. The period test here uses the same period field that the
            ' misconduct clock check reads.
            TeamStatBox(4, 6).Value = vthreeshots
            TeamStatBox(4, 7).Value = hthreeshots
        Else
            ' Any period value other than 1, 2 or 3 lands here, including 0 or values above 4, and
            ' writes column 5.
            TeamStatBox(5, 6).Value = vfourshots
            ' This is the home counterpart of the line above, going to row 7. It also uses column
            ' 5 for any period outside 1 to 3.
            TeamStatBox(5, 7).Value = hfourshots
        End If
    End Sub

End Class
