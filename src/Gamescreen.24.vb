' Records a goal by the visiting side in every running tally the game form keeps. In order, it
' updates the period totals, the scorer's and assisters' scoring rows, the home goalie's goals
' against and save percentage, then either plus/minus for both teams or the home penalty box.
' ClearGWG is called once, after the scorer is credited and before the assists are counted. All
' state is shared form state: period, the power-play flags, the name fields, the penalty timers
' and slots, and per-player counters. Each counter change is copied into its grid cell. The home
' line search reuses the line variable that the visitor search leaves behind.
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports System.IO.Ports


Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' Records one visiting-team goal. It bumps the period total, credits the scorer (puckcarrier)
    ''' and up to two assisters (assist1, assist2), and tags the goal SH or PP. It charges the home
    ''' goalie in net and, when the visitors were not on a power play, applies plus/minus to both
    ''' teams. When they were on a power play, it releases the earliest eligible home penalty
    ''' instead. Players are found by comparing names with column 0 of the ten-row visitordefense
    ''' and visitoroffense grids, and a name that matches no row credits nothing. Defense rows 0 to
    ''' 9 use the v11 to v20 counters and vdscoresheet rows 0 to 9; offense rows 0 to 9 use v1 to
    ''' v10 and voscoresheet rows 0 to 9. Grid cells are addressed as (column, row), and the
    ''' scoresheet columns are 1 goals, 2 assists, 3 points, 4 plus/minus and 6 notes.
    ''' </summary>
    Sub vassignGA()
        'update sheet

        If period = 1 Then
            ' Periods 1, 2 and 3 use TeamStatBox rows 2, 3 and 4, and any other period value goes
            ' to row 5. Column 2 holds the visitor total and column 3 the home total.
            v1pgoals += 1
            ' The cell gets the whole running counter, not an increment, so the grid always
            ' mirrors v1pgoals; for example, a third first-period goal turns v1pgoals from 2 to 3
            ' and the cell then reads 3.
            TeamStatBox(2, 2).Value = v1pgoals
            ' The home total for the same period is written back unchanged, so both cells of the
            ' row show current values.
            TeamStatBox(2, 3).Value = h1pgoals
        ElseIf period = 2 Then
            ' A second-period goal changes only v2pgoals; v1pgoals and the other period counters
            ' stay as they were, so the rows for earlier periods keep their totals.
            v2pgoals += 1
            TeamStatBox(3, 2).Value = v2pgoals
            TeamStatBox(3, 3).Value = h2pgoals
        ElseIf period = 3 Then
            v3pgoals += 1
            TeamStatBox(4, 2).Value = v3pgoals
            TeamStatBox(4, 3).Value = h3pgoals
        Else
            ' Any period value other than 1, 2 or 3 falls into this branch, so 4, 5 or 0 all add
            ' to the same v4pgoals counter and the same TeamStatBox row 5.
            v4pgoals += 1
            TeamStatBox(5, 2).Value = v4pgoals
            ' A visiting goal never changes any home period counter; h1pgoals to h4pgoals are only
            ' read and displayed in this method.
            TeamStatBox(5, 3).Value = h4pgoals
        End If

        ' The scorer is searched for in defense rows first and then offense rows. Only the first
        ' row whose name equals puckcarrier is credited, so a name that appears twice credits just
        ' the earlier row.
        If puckcarrier = visitordefense(0, 0).Value Then
            ' Matching is plain equality between puckcarrier and the name cell, so a name that
            ' differs from the cell by even a trailing space matches no row.
            v11g += 1
            ' Points go up with every goal here and every assist below, so column 3 stays equal to
            ' goals plus assists.
            v11p += 1
            ' vgoal stores the scorer's counter number as text at the index given by vscore as it
            ' stands on entry. Here that is "11" for defense row 0, running up to "20" for defense
            ' row 9.
            vgoal(vscore) = "11"
            ' A home power play makes this a short-handed goal. Because that test comes first, SH
            ' wins if both teams' power-play flags are set at once.
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                ' v11shg is counted in form state but not written to any scoresheet cell in this
                ' method; the grid shows the short-handed goal only through the SH tag in the
                ' notes cell.
                v11shg += 1
                ' A single space marks empty notes. The first tag replaces it, and later tags are
                ' appended after a comma, so the notes go from " " to "SH" and then to "SH,PP".
                If v11notes = " " Then
                    v11notes = "SH"
                Else
                    v11notes = v11notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                ' v11ppg is kept in form state only as well; the power-play goal reaches the grid
                ' through the PP tag in the notes cell.
                v11ppg += 1
                If v11notes = " " Then
                    v11notes = "PP"
                Else
                    v11notes = v11notes & ",PP"
                End If
            End If
            ' The notes cell is written even when neither power-play flag is set, which simply
            ' rewrites the unchanged text, such as the single-space placeholder.
            vdscoresheet(6, 0).Value = v11notes
            vdscoresheet(3, 0).Value = v11p
            ' The scorer step never touches assists column 2, so the skater's earlier assists stay
            ' on screen unchanged.
            vdscoresheet(1, 0).Value = v11g

            ' Setting both ForeColor and SelectionForeColor keeps the changed row highlighted in
            ' light yellow even while it is selected.
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 1).Value Then

            ' Defense row 1 uses the v12 counters and vdscoresheet row 1. Each later branch steps
            ' both by one, up to row 9 and v20.
            v12g += 1
            v12p += 1
            ' vscore is read but never changed in this method, so a second call with the same
            ' vscore value overwrites this vgoal slot rather than filling the next one.
            vgoal(vscore) = "12"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v12shg += 1
                If v12notes = " " Then
                    v12notes = "SH"
                Else
                    v12notes = v12notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v12ppg += 1
                If v12notes = " " Then
                    v12notes = "PP"
                Else
                    v12notes = v12notes & ",PP"
                End If
            End If
            ' Every scorer branch writes in the same order: notes to column 6, points to column 3,
            ' goals to column 1, then the row highlight.
            vdscoresheet(6, 1).Value = v12notes

            vdscoresheet(3, 1).Value = v12p
            vdscoresheet(1, 1).Value = v12g
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 2).Value Then

            v13g += 1
            v13p += 1
            ' For example, if v13g was 1 and v13p was 3 before this goal, they become 2 and 4, and
            ' the cells written below then show 2 goals and 4 points.
            vgoal(vscore) = "13"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                ' Either home flag is enough: with only HPOWERPLAY2 set and HPOWERPLAY False, the
                ' goal is still counted as short-handed.
                v13shg += 1
                If v13notes = " " Then
                    v13notes = "SH"
                Else
                    v13notes = v13notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                ' The PP branch is reached only when both home flags are False; for example,
                ' VPOWERPLAY True with both home flags False tags the goal "PP".
                v13ppg += 1
                If v13notes = " " Then
                    v13notes = "PP"
                Else
                    v13notes = v13notes & ",PP"
                End If
            End If
            vdscoresheet(6, 2).Value = v13notes

            vdscoresheet(3, 2).Value = v13p
            vdscoresheet(1, 2).Value = v13g
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 3).Value Then

            v14g += 1
            v14p += 1
            ' Tags accumulate rather than merge: from " ", a short-handed goal gives "SH", a later
            ' power-play goal gives "SH,PP", and another short-handed goal gives "SH,PP,SH".
            vgoal(vscore) = "14"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v14shg += 1
                If v14notes = " " Then
                    v14notes = "SH"
                Else
                    v14notes = v14notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v14ppg += 1
                If v14notes = " " Then
                    v14notes = "PP"
                Else
                    v14notes = v14notes & ",PP"
                End If
            End If
            vdscoresheet(6, 3).Value = v14notes

            vdscoresheet(3, 3).Value = v14p
            vdscoresheet(1, 3).Value = v14g
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 4).Value Then
            v15g += 1
            v15p += 1
            ' The vgoal code is the counter number, not the row index, so defense row 4 stores
            ' "15".
            vgoal(vscore) = "15"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v15shg += 1
                If v15notes = " " Then
                    v15notes = "SH"
                Else
                    v15notes = v15notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v15ppg += 1
                If v15notes = " " Then
                    v15notes = "PP"
                Else
                    v15notes = v15notes & ",PP"
                End If
            End If

            vdscoresheet(6, 4).Value = v15notes
            vdscoresheet(3, 4).Value = v15p
            vdscoresheet(1, 4).Value = v15g

            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 5).Value Then

            v16g += 1
            v16p += 1
            vgoal(vscore) = "16"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v16shg += 1
                If v16notes = " " Then
                    v16notes = "SH"
                Else
                    v16notes = v16notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v16ppg += 1
                If v16notes = " " Then
                    v16notes = "PP"
                Else
                    v16notes = v16notes & ",PP"
                End If
            End If
            vdscoresheet(6, 5).Value = v16notes

            vdscoresheet(3, 5).Value = v16p
            vdscoresheet(1, 5).Value = v16g
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 6).Value Then
            v17g += 1
            v17p += 1
            vgoal(vscore) = "17"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v17shg += 1
                If v17notes = " " Then
                    v17notes = "SH"
                Else
                    v17notes = v17notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v17ppg += 1
                If v17notes = " " Then
                    v17notes = "PP"
                Else
                    v17notes = v17notes & ",PP"
                End If

            End If
            vdscoresheet(6, 6).Value = v17notes

            vdscoresheet(3, 6).Value = v17p
            vdscoresheet(1, 6).Value = v17g

            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense(0, 7).Value Then
            v18g += 1
            v18p += 1
            ' For defense rows the stored code is always the row index plus 11, so row 7 stores
            ' "18".
            vgoal(vscore) = "18"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v18shg += 1
                If v18notes = " " Then
                    v18notes = "SH"
                Else
                    v18notes = v18notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v18ppg += 1
                If v18notes = " " Then
                    v18notes = "PP"
                Else
                    v18notes = v18notes & ",PP"
                End If
            End If

            vdscoresheet(6, 7).Value = v18notes

            vdscoresheet(3, 7).Value = v18p
            vdscoresheet(1, 7).Value = v18g
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitordefense(0, 8).Value Then

            v19g += 1
            v19p += 1
            vgoal(vscore) = "19"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v19shg += 1
                If v19notes = " " Then
                    v19notes = "SH"
                Else
                    v19notes = v19notes & ",SH"
                End If
            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v19ppg += 1
                If v19notes = " " Then
                    v19notes = "PP"
                Else
                    v19notes = v19notes & ",PP"
                End If

            End If
            vdscoresheet(6, 8).Value = v19notes

            vdscoresheet(3, 8).Value = v19p
            vdscoresheet(1, 8).Value = v19g

            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitordefense(0, 9).Value Then
            v20g += 1
            v20p += 1
            ' Defense row 9 stores "20", the highest code this method writes into vgoal.
            vgoal(vscore) = "20"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v20shg += 1
                If v20notes = " " Then
                    v20notes = "SH"
                Else
                    v20notes = v20notes & ",SH"
                End If

            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v20ppg += 1
                If v20notes = " " Then
                    v20notes = "PP"
                Else
                    v20notes = v20notes & ",PP"
                End If


            End If
            ' If puckcarrier is in neither grid, all twenty branches are passed, and no scorer
            ' counter, vgoal slot, notes cell or highlight changes for this goal.
            vdscoresheet(6, 9).Value = v20notes

            vdscoresheet(3, 9).Value = v20p
            vdscoresheet(1, 9).Value = v20g
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense(0, 0).Value Then
            ' Offense rows use the v1 to v10 counters, so offense row 0 is v1 with vgoal code "1",
            ' while defense row 0 above is v11.
            v1g += 1
            v1p += 1
            ' Offense codes "1" to "10" and defense codes "11" to "20" never overlap, so each
            ' vgoal entry written here points to exactly one of the twenty visiting rows.
            vgoal(vscore) = "1"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                ' Offense rows apply the SH and PP rules exactly as defense rows do; only the
                ' counter set and the target grid differ.
                v1shg += 1
                If v1notes = " " Then
                    v1notes = "SH"
                Else
                    v1notes = v1notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v1ppg += 1
                If v1notes = " " Then
                    v1notes = "PP"
                Else
                    v1notes = v1notes & ",PP"
                End If


            End If
            ' Offense scorers are written to voscoresheet, using the same columns as vdscoresheet.
            voscoresheet(6, 0).Value = v1notes

            ' The voscoresheet row index equals the visitoroffense row index, so offense row 0 is
            ' written to voscoresheet row 0.
            voscoresheet(3, 0).Value = v1p
            voscoresheet(1, 0).Value = v1g
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense(0, 1).Value Then
            v2g += 1
            v2p += 1
            vgoal(vscore) = "2"

            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v2shg += 1
                If v2notes = " " Then
                    v2notes = "SH"
                Else
                    v2notes = v2notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v2ppg += 1
                If v2notes = " " Then
                    v2notes = "PP"
                Else
                    v2notes = v2notes & ",PP"
                End If


            End If
            voscoresheet(6, 1).Value = v2notes
            voscoresheet(3, 1).Value = v2p
            voscoresheet(1, 1).Value = v2g
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitoroffense(0, 2).Value Then


            v3g += 1
            v3p += 1
            vgoal(vscore) = "3"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v3shg += 1
                If v3notes = " " Then
                    v3notes = "SH"
                Else
                    v3notes = v3notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v3ppg += 1
                If v3notes = " " Then
                    v3notes = "PP"
                Else
                    v3notes = v3notes & ",PP"
                End If


            End If
            voscoresheet(6, 2).Value = v3notes
            voscoresheet(3, 2).Value = v3p
            voscoresheet(1, 2).Value = v3g
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense(0, 3).Value Then
            v4g += 1
            v4p += 1
            ' Offense row 3 stores "4"; for offense rows the code is always the row index plus 1.
            vgoal(vscore) = "4"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v4shg += 1
                If v4notes = " " Then
                    v4notes = "SH"
                Else
                    v4notes = v4notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v4ppg += 1
                If v4notes = " " Then
                    v4notes = "PP"
                Else
                    v4notes = v4notes & ",PP"
                End If


            End If
            voscoresheet(6, 3).Value = v4notes
            voscoresheet(3, 3).Value = v4p
            voscoresheet(1, 3).Value = v4g
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense(0, 4).Value Then
            v5g += 1
            v5p += 1
            ' For example, if v5notes already reads "PP" and v5ppg is 1, a second power-play goal
            ' makes the notes "PP,PP" and v5ppg 2.
            vgoal(vscore) = "5"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v5shg += 1
                If v5notes = " " Then
                    v5notes = "SH"
                Else
                    v5notes = v5notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v5ppg += 1
                If v5notes = " " Then
                    v5notes = "PP"
                Else
                    v5notes = v5notes & ",PP"
                End If


            End If
            voscoresheet(6, 4).Value = v5notes
            voscoresheet(3, 4).Value = v5p
            voscoresheet(1, 4).Value = v5g
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense(0, 5).Value Then
            v6g += 1
            v6p += 1
            vgoal(vscore) = "6"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v6shg += 1
                If v6notes = " " Then
                    v6notes = "SH"
                Else
                    v6notes = v6notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v6ppg += 1
                If v6notes = " " Then
                    v6notes = "PP"
                Else
                    v6notes = v6notes & ",PP"
                End If


            End If
            voscoresheet(6, 5).Value = v6notes
            voscoresheet(3, 5).Value = v6p
            voscoresheet(1, 5).Value = v6g
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow


            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf puckcarrier = visitoroffense(0, 6).Value Then
            v7g += 1
            v7p += 1
            vgoal(vscore) = "7"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v7shg += 1
                If v7notes = " " Then
                    v7notes = "SH"
                Else
                    v7notes = v7notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v7ppg += 1
                If v7notes = " " Then
                    v7notes = "PP"
                Else
                    v7notes = v7notes & ",PP"
                End If


            End If
            voscoresheet(6, 6).Value = v7notes
            voscoresheet(3, 6).Value = v7p
            voscoresheet(1, 6).Value = v7g
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow

            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitoroffense(0, 7).Value Then
            v8g += 1
            v8p += 1
            vgoal(vscore) = "8"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v8shg += 1
                If v8notes = " " Then
                    v8notes = "SH"
                Else
                    v8notes = v8notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v8ppg += 1
                If v8notes = " " Then
                    v8notes = "PP"
                Else
                    v8notes = v8notes & ",PP"
                End If

            End If
            voscoresheet(6, 7).Value = v8notes
            voscoresheet(3, 7).Value = v8p
            voscoresheet(1, 7).Value = v8g
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitoroffense(0, 8).Value Then
            v9g += 1
            v9p += 1
            vgoal(vscore) = "9"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v9shg += 1
                If v9notes = " " Then
                    v9notes = "SH"
                Else
                    v9notes = v9notes & ",SH"
                End If


            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v9ppg += 1
                If v9notes = " " Then
                    v9notes = "PP"
                Else
                    v9notes = v9notes & ",PP"
                End If


            End If
            voscoresheet(6, 8).Value = v9notes
            voscoresheet(3, 8).Value = v9p
            voscoresheet(1, 8).Value = v9g
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = visitoroffense(0, 9).Value Then
            v10g += 1
            v10p += 1
            ' Offense row 9 stores "10", the highest offense code.
            vgoal(vscore) = "10"
            If HPOWERPLAY = True Or HPOWERPLAY2 = True Then
                v10shg += 1
                If v10notes = " " Then
                    v10notes = "SH"
                Else
                    v10notes = v10notes & ",SH"
                End If

            ElseIf VPOWERPLAY = True Or VPOWERPLAY2 = True Then
                v10ppg += 1
                If v10notes = " " Then
                    v10notes = "PP"
                Else
                    v10notes = v10notes & ",PP"
                End If


            End If
            voscoresheet(6, 9).Value = v10notes
            voscoresheet(3, 9).Value = v10p
            voscoresheet(1, 9).Value = v10g
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            ' This is the last scorer branch, and nothing is written to vgoal here when
            ' puckcarrier matched no row.
            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If
        'ASSIST 1
        ClearGWG()
        ' The first assist is matched in the same defense-then-offense order as the scorer. It
        ' adds one assist and one point but no SH or PP note, and an assist1 that matches no row
        ' changes nothing.
        If assist1 = visitordefense(0, 0).Value Then
            ' An assist raises both the assist counter and the points counter, so points stay
            ' equal to goals plus assists; for example, 2 goals and 3 assists with 5 points become
            ' 2, 4 and 6.
            v11a += 1
            v11p += 1
            vdscoresheet(3, 0).Value = v11p
            ' Points column 3 is written before assists column 2, but both cells end up current,
            ' so the order has no effect.
            vdscoresheet(2, 0).Value = v11a
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 1).Value Then
            v12a += 1
            v12p += 1
            vdscoresheet(3, 1).Value = v12p
            vdscoresheet(2, 1).Value = v12a
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = visitordefense(0, 2).Value Then
            v13a += 1
            v13p += 1
            vdscoresheet(3, 2).Value = v13p
            vdscoresheet(2, 2).Value = v13a
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 3).Value Then

            v14a += 1
            v14p += 1
            vdscoresheet(3, 3).Value = v14p
            vdscoresheet(2, 3).Value = v14a
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 4).Value Then
            v15a += 1
            v15p += 1
            vdscoresheet(3, 4).Value = v15p
            vdscoresheet(2, 4).Value = v15a

            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 5).Value Then
            v16a += 1
            v16p += 1
            vdscoresheet(3, 5).Value = v16p
            vdscoresheet(2, 5).Value = v16a
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = visitordefense(0, 6).Value Then
            v17a += 1
            v17p += 1
            vdscoresheet(3, 6).Value = v17p
            vdscoresheet(2, 6).Value = v17a
            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 7).Value Then
            v18a += 1
            v18p += 1
            vdscoresheet(3, 7).Value = v18p
            vdscoresheet(2, 7).Value = v18a
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 8).Value Then
            v19a += 1
            v19p += 1
            vdscoresheet(3, 8).Value = v19p
            vdscoresheet(2, 8).Value = v19a
            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitordefense(0, 9).Value Then
            v20a += 1
            v20p += 1
            vdscoresheet(3, 9).Value = v20p
            vdscoresheet(2, 9).Value = v20a
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 0).Value Then
            ' Offense assists follow the defense pattern: v1a to v10a go to column 2 of
            ' voscoresheet, on the row with the same index as the name grid.
            v1a += 1
            v1p += 1
            voscoresheet(3, 0).Value = v1p
            voscoresheet(2, 0).Value = v1a
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 1).Value Then
            v2a += 1
            v2p += 1
            voscoresheet(3, 1).Value = v2p
            voscoresheet(2, 1).Value = v2a
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow

            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = visitoroffense(0, 2).Value Then
            v3a += 1
            v3p += 1
            voscoresheet(3, 2).Value = v3p
            voscoresheet(2, 2).Value = v3a
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow

            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = visitoroffense(0, 3).Value Then
            v4a += 1
            v4p += 1
            voscoresheet(3, 3).Value = v4p
            voscoresheet(2, 3).Value = v4a
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 4).Value Then
            ' These offense branches raise points before assists; the two counters are
            ' independent, so the result matches the other order.
            v5p += 1
            v5a += 1
            voscoresheet(3, 4).Value = v5p
            voscoresheet(2, 4).Value = v5a
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 5).Value Then
            v6p += 1
            v6a += 1
            voscoresheet(3, 5).Value = v6p
            voscoresheet(2, 5).Value = v6a
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 6).Value Then
            v7p += 1
            v7a += 1
            voscoresheet(3, 6).Value = v7p
            voscoresheet(2, 6).Value = v7a
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = visitoroffense(0, 7).Value Then
            v8p += 1
            v8a += 1
            voscoresheet(3, 7).Value = v8p
            voscoresheet(2, 7).Value = v8a
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 8).Value Then
            v9a += 1
            v9p += 1
            voscoresheet(3, 8).Value = v9p
            voscoresheet(2, 8).Value = v9a
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist1 = visitoroffense(0, 9).Value Then
            v10a += 1
            v10p += 1
            voscoresheet(3, 9).Value = v10p
            voscoresheet(2, 9).Value = v10a
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            ' If assist1 matches no row, the chain ends here without changes, and assist2 is still
            ' tested on its own in the next chain.
            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If
        'DUAL ASSIST
        If assist2 <> assist1 And assist2 = visitordefense(0, 0).Value Then
            ' The assist2 <> assist1 test on every branch of this chain stops a name entered in
            ' both assist fields from earning two assists.
            v11a += 1
            ' For example, assist1 "X" with assist2 "Y" gives each of them one assist, while
            ' assist1 and assist2 both "X" gives X one assist from the first chain and nothing
            ' from this one.
            v11p += 1
            vdscoresheet(3, 0).Value = v11p
            vdscoresheet(2, 0).Value = v11a
            vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

            vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 1).Value Then

            ' assist2 is tested in its own If chain, so it can name a defense skater while assist1
            ' names an offense skater, or the other way round.
            v12a += 1
            v12p += 1
            vdscoresheet(3, 1).Value = v12p
            vdscoresheet(2, 1).Value = v12a
            vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 2).Value Then
            v13a += 1
            v13p += 1
            vdscoresheet(3, 2).Value = v13p
            vdscoresheet(2, 2).Value = v13a
            vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 3).Value Then
            v14a += 1
            v14p += 1
            vdscoresheet(3, 3).Value = v14p
            vdscoresheet(2, 3).Value = v14a
            vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 4).Value Then
            v15a += 1
            v15p += 1
            vdscoresheet(3, 4).Value = v15p
            vdscoresheet(2, 4).Value = v15a
            vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow

        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 5).Value Then
            v16a += 1
            v16p += 1
            vdscoresheet(3, 5).Value = v16p
            vdscoresheet(2, 5).Value = v16a
            vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 6).Value Then
            v17a += 1
            v17p += 1
            vdscoresheet(3, 6).Value = v17p
            vdscoresheet(2, 6).Value = v17a
            vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 7).Value Then
            v18a += 1
            v18p += 1
            vdscoresheet(3, 7).Value = v18p
            vdscoresheet(2, 7).Value = v18a
            vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 8).Value Then
            v19a += 1
            v19p += 1
            vdscoresheet(3, 8).Value = v19p
            vdscoresheet(2, 8).Value = v19a
            vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitordefense(0, 9).Value Then
            v20a += 1
            v20p += 1
            vdscoresheet(3, 9).Value = v20p
            vdscoresheet(2, 9).Value = v20a
            vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
            vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 0).Value Then
            ' When assist2 names no row in either grid, every branch test fails and no counter or
            ' cell changes.
            v1a += 1
            v1p += 1
            voscoresheet(3, 0).Value = v1p
            voscoresheet(2, 0).Value = v1a
            voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 1).Value Then
            v2a += 1
            v2p += 1
            voscoresheet(3, 1).Value = v2p
            voscoresheet(2, 1).Value = v2a
            voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 2).Value Then
            v3a += 1
            v3p += 1
            voscoresheet(3, 2).Value = v3p
            voscoresheet(2, 2).Value = v3a
            voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 3).Value Then
            v4a += 1
            v4p += 1
            voscoresheet(3, 3).Value = v4p
            voscoresheet(2, 3).Value = v4a
            voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 4).Value Then
            v5a += 1
            v5p += 1
            voscoresheet(3, 4).Value = v5p
            voscoresheet(2, 4).Value = v5a
            voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 5).Value Then
            v6a += 1
            v6p += 1
            voscoresheet(3, 5).Value = v6p
            voscoresheet(2, 5).Value = v6a
            voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 6).Value Then
            v7a += 1
            v7p += 1
            voscoresheet(3, 6).Value = v7p
            voscoresheet(2, 6).Value = v7a
            voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 7).Value Then
            v8a += 1
            v8p += 1
            voscoresheet(3, 7).Value = v8p
            voscoresheet(2, 7).Value = v8a
            voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 8).Value Then
            v9a += 1
            v9p += 1
            voscoresheet(3, 8).Value = v9p
            voscoresheet(2, 8).Value = v9a
            voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
            voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = visitoroffense(0, 9).Value Then
            v10a += 1
            v10p += 1
            voscoresheet(3, 9).Value = v10p
            voscoresheet(2, 9).Value = v10a
            voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow


            voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If
        'HGSC & HDSC
        hhotmodeligible = False
        ' All three Homegoalie rows have column 2 set back to 0 on every visiting goal, whichever
        ' goalie is in net.
        Homegoalie(2, 0).Value = 0
        Homegoalie(2, 1).Value = 0
        Homegoalie(2, 2).Value = 0
        ' Only the first goalie flag found true is charged, checked in the order 1, 2, 3. If no
        ' flag is set, no home goalie records this goal.
        If hgoalie1in = True Then
            ' Goals against for goalie slot 1 go to column 0 of hgscoresheet row 0; rows 1 and 2
            ' belong to slots 2 and 3.
            hg1ga += 1
            hgscoresheet(0, 0).Value = hg1ga
            ' Declared as Decimal, so the percentage keeps its fractional part until the rounding
            ' step.
            Dim ga1percent As Decimal
            ' Save percentage is 100 minus goals against as a percent of shots, kept to one
            ' decimal place. For example, 4 goals on 31 shots gives 12.903, so 87.097 rounds to
            ' 87.1. hg1sh must be nonzero when this runs, because a zero shot count leaves the
            ' division with no finite result.
            ga1percent = (hg1ga / hg1sh) * 100

            ' The subtraction turns the goals-against share into the saved share; for example, 3
            ' goals on 60 shots gives 5, so 95 is stored.
            ga1percent = 100 - ga1percent
            ' Rounding away from zero sends a value such as 93.25 to 93.3 rather than to the even
            ' 93.2.
            ga1percent = Math.Round(ga1percent, 1, MidpointRounding.AwayFromZero)

            ' The rounded save percentage goes to column 3 of the same row. hg1sh is only read in
            ' this method, never changed, so the shot count must already be current when the goal
            ' is recorded.
            hgscoresheet(3, 0).Value = ga1percent
        ElseIf hgoalie2in = True Then
            ' Slot 2 is charged only when hgoalie1in is False, so if two goalie flags are set at
            ' once, goalie 1 takes the goal.
            hg2ga += 1
            hgscoresheet(0, 1).Value = hg2ga
            Dim ga2percent As Decimal
            ' For example, 2 goals on 25 shots gives 8, so the stored save percentage is 92.
            ga2percent = (hg2ga / hg2sh) * 100

            ' This goalie slot uses the same save-percentage formula as slot 1; hg2sh must be
            ' nonzero here.
            ga2percent = 100 - ga2percent
            ga2percent = Math.Round(ga2percent, 1, MidpointRounding.AwayFromZero)

            hgscoresheet(3, 1).Value = ga2percent

        ElseIf hgoalie3in = True Then
            ' Slot 3 is reached only when the first two flags are False; with all three False, no
            ' goals against and no save percentage are recorded anywhere.
            hg3ga += 1
            hgscoresheet(0, 2).Value = hg3ga
            Dim ga3percent As Decimal
            ' For example, 1 goal on 3 shots gives 33.333…, so the saved share of 66.666… rounds
            ' to 66.7.
            ga3percent = (hg3ga / hg3sh) * 100

            ' This goalie slot uses the same save-percentage formula as slot 1; hg3sh must be
            ' nonzero here.
            ga3percent = 100 - ga3percent
            ga3percent = Math.Round(ga3percent, 1, MidpointRounding.AwayFromZero)
            hgscoresheet(3, 2).Value = ga3percent
        Else
        End If
        'VDSC
        If VPOWERPLAY = False And VPOWERPLAY2 = False Then
            ' Plus/minus applies only when neither VPOWERPLAY flag is set. A short-handed visitor
            ' goal, scored during a home power play, is still counted here.
            Dim skatersleft As Integer
            ' i holds the scorer's line number. The visitor line search then advances it, and the
            ' home section uses whatever value is left as its fallback starting line.
            Dim i As Integer
            ' skatersleft starts as the number of visiting skaters to credit. It is 5 by default, 4
            ' in period 4 when ComboBox4 on TeamSelect has index 2, and 3 in period 4 when that
            ' index is 3.
            If period = 4 And TeamSelect.ComboBox4.SelectedIndex = 2 Then
                ' For example, in period 4 with ComboBox4 index 2 and vgk hidden, the count starts
                ' at 4 and becomes 5 before penalties are taken off.
                skatersleft = 4
            ElseIf period = 4 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
                skatersleft = 3
            Else
                skatersleft = 5

            End If

            ' One more skater is counted whenever vgk is not visible.
            If vgk.Visible = False Then
                skatersleft += 1
            End If

            ' A running visitor penalty lowers the count by one unless its time equals any of the
            ' four home penalty times; a match is treated as offsetting. Matching any single home
            ' timer is enough, so two visitor timers both equal to one home timer are both left
            ' out. The text "00:00" is taken as an idle timer here. For example, with 5 skaters,
            ' visitor timers "1:45" and "00:00" and no home timer at "1:45", the count goes from 5
            ' to 4.
            If vpen1time <> "00:00" And vpen1time <> hpen1time And vpen1time <> hpen2time And vpen1time <> hpen3time And vpen1time <> hpen4time Then
                skatersleft -= 1
            End If
            ' The four visitor timers are tested independently, and each running, unmatched one
            ' removes one skater; two such penalties take a count of 5 down to 3.
            If vpen2time <> "00:00" And vpen2time <> hpen1time And vpen2time <> hpen2time And vpen2time <> hpen3time And vpen2time <> hpen4time Then
                skatersleft -= 1
            End If
            If vpen3time <> "00:00" And vpen3time <> hpen1time And vpen3time <> hpen2time And vpen3time <> hpen3time And vpen3time <> hpen4time Then
                skatersleft -= 1
            End If
            If vpen4time <> "00:00" And vpen4time <> hpen1time And vpen4time <> hpen2time And vpen4time <> hpen3time And vpen4time <> hpen4time Then
                skatersleft -= 1
            End If
            ' The floor of 3 means the scorer and two assisters, who each take one below, can
            ' never push the count under zero before the search loop. Penalties therefore stop
            ' lowering the count once it reaches 3, so three unmatched visitor penalties give the
            ' same result as two.
            If skatersleft < 3 Then
                skatersleft = 3
            End If
            ' i takes the scorer's line number from column 1 of the matched row, so that column
            ' must convert to Integer. If puckcarrier matches no row, i stays 0 and nothing is
            ' taken from skatersleft.
            If puckcarrier = visitordefense(0, 0).Value Then
                ' The scorer's line number read here decides which line the visitor linemate
                ' search scans first.
                i = visitordefense(1, 0).Value
                skatersleft -= 1
                ' Only plus/minus column 4 is written for the scorer, because the scoring step
                ' already set this row's highlight.
                v11pm += 1
                vdscoresheet(4, 0).Value = v11pm
            ElseIf puckcarrier = visitordefense(0, 1).Value Then
                i = visitordefense(1, 1).Value
                skatersleft -= 1
                v12pm += 1
                vdscoresheet(4, 1).Value = v12pm
            ElseIf puckcarrier = visitordefense(0, 2).Value Then
                i = visitordefense(1, 2).Value
                skatersleft -= 1
                v13pm += 1
                vdscoresheet(4, 2).Value = v13pm
            ElseIf puckcarrier = visitordefense(0, 3).Value Then
                i = visitordefense(1, 3).Value
                skatersleft -= 1
                v14pm += 1
                vdscoresheet(4, 3).Value = v14pm
            ElseIf puckcarrier = visitordefense(0, 4).Value Then
                i = visitordefense(1, 4).Value
                skatersleft -= 1
                v15pm += 1
                vdscoresheet(4, 4).Value = v15pm

            ElseIf puckcarrier = visitordefense(0, 5).Value Then

                i = visitordefense(1, 5).Value
                skatersleft -= 1
                v16pm += 1
                vdscoresheet(4, 5).Value = v16pm
            ElseIf puckcarrier = visitordefense(0, 6).Value Then

                i = visitordefense(1, 6).Value
                skatersleft -= 1
                v17pm += 1
                vdscoresheet(4, 6).Value = v17pm
            ElseIf puckcarrier = visitordefense(0, 7).Value Then

                i = visitordefense(1, 7).Value
                skatersleft -= 1
                v18pm += 1
                vdscoresheet(4, 7).Value = v18pm
            ElseIf puckcarrier = visitordefense(0, 8).Value Then

                i = visitordefense(1, 8).Value
                skatersleft -= 1
                v19pm += 1
                vdscoresheet(4, 8).Value = v19pm
            ElseIf puckcarrier = visitordefense(0, 9).Value Then

                i = visitordefense(1, 9).Value
                skatersleft -= 1
                v20pm += 1
                vdscoresheet(4, 9).Value = v20pm
            ElseIf puckcarrier = visitoroffense(0, 0).Value Then

                ' Offense matches set i from column 1 of visitoroffense in the same way, so a
                ' forward scorer also picks the starting line.
                i = visitoroffense(1, 0).Value
                skatersleft -= 1
                v1pm += 1
                voscoresheet(4, 0).Value = v1pm
            ElseIf puckcarrier = visitoroffense(0, 1).Value Then
                i = visitoroffense(1, 1).Value
                skatersleft -= 1
                v2pm += 1
                voscoresheet(4, 1).Value = v2pm
            ElseIf puckcarrier = visitoroffense(0, 2).Value Then

                i = visitoroffense(1, 2).Value
                skatersleft -= 1
                v3pm += 1
                voscoresheet(4, 2).Value = v3pm
            ElseIf puckcarrier = visitoroffense(0, 3).Value Then

                i = visitoroffense(1, 3).Value
                skatersleft -= 1
                v4pm += 1
                voscoresheet(4, 3).Value = v4pm
            ElseIf puckcarrier = visitoroffense(0, 4).Value Then

                i = visitoroffense(1, 4).Value
                skatersleft -= 1
                v5pm += 1
                voscoresheet(4, 4).Value = v5pm
            ElseIf puckcarrier = visitoroffense(0, 5).Value Then

                i = visitoroffense(1, 5).Value
                skatersleft -= 1
                v6pm += 1
                voscoresheet(4, 5).Value = v6pm
            ElseIf puckcarrier = visitoroffense(0, 6).Value Then

                i = visitoroffense(1, 6).Value
                skatersleft -= 1
                v7pm += 1
                voscoresheet(4, 6).Value = v7pm
            ElseIf puckcarrier = visitoroffense(0, 7).Value Then

                i = visitoroffense(1, 7).Value
                skatersleft -= 1
                v8pm += 1
                voscoresheet(4, 7).Value = v8pm
            ElseIf puckcarrier = visitoroffense(0, 8).Value Then

                i = visitoroffense(1, 8).Value
                skatersleft -= 1
                v9pm += 1
                voscoresheet(4, 8).Value = v9pm
            ElseIf puckcarrier = visitoroffense(0, 9).Value Then
                i = visitoroffense(1, 9).Value
                skatersleft -= 1
                v10pm += 1
                voscoresheet(4, 9).Value = v10pm
            End If

            ' Each assister found takes one from skatersleft and gains +1. An assister name that
            ' matches no row takes nothing, which leaves more for the line search.
            If assist1 = visitordefense(0, 0).Value Then
                ' Assisters get no highlight here, because the assist step already coloured their
                ' rows.
                skatersleft -= 1
                v11pm += 1
                vdscoresheet(4, 0).Value = v11pm
            ElseIf assist1 = visitordefense(0, 1).Value Then
                skatersleft -= 1
                v12pm += 1
                vdscoresheet(4, 1).Value = v12pm
            ElseIf assist1 = visitordefense(0, 2).Value Then
                skatersleft -= 1
                v13pm += 1
                vdscoresheet(4, 2).Value = v13pm
            ElseIf assist1 = visitordefense(0, 3).Value Then
                skatersleft -= 1
                v14pm += 1
                vdscoresheet(4, 3).Value = v14pm
            ElseIf assist1 = visitordefense(0, 4).Value Then
                skatersleft -= 1
                v15pm += 1
                vdscoresheet(4, 4).Value = v15pm
            ElseIf assist1 = visitordefense(0, 5).Value Then
                skatersleft -= 1
                v16pm += 1
                vdscoresheet(4, 5).Value = v16pm
            ElseIf assist1 = visitordefense(0, 6).Value Then
                skatersleft -= 1
                v17pm += 1
                vdscoresheet(4, 6).Value = v17pm
            ElseIf assist1 = visitordefense(0, 7).Value Then
                skatersleft -= 1
                v18pm += 1
                vdscoresheet(4, 7).Value = v18pm

            ElseIf assist1 = visitordefense(0, 8).Value Then

                skatersleft -= 1
                v19pm += 1
                vdscoresheet(4, 8).Value = v19pm

            ElseIf assist1 = visitordefense(0, 9).Value Then

                skatersleft -= 1
                v20pm += 1
                vdscoresheet(4, 9).Value = v20pm

            ElseIf assist1 = visitoroffense(0, 0).Value Then
                skatersleft -= 1
                v1pm += 1
                voscoresheet(4, 0).Value = v1pm
            ElseIf assist1 = visitoroffense(0, 1).Value Then
                skatersleft -= 1
                v2pm += 1
                voscoresheet(4, 1).Value = v2pm
            ElseIf assist1 = visitoroffense(0, 2).Value Then
                skatersleft -= 1
                v3pm += 1
                voscoresheet(4, 2).Value = v3pm


            ElseIf assist1 = visitoroffense(0, 3).Value Then
                skatersleft -= 1
                v4pm += 1
                voscoresheet(4, 3).Value = v4pm
            ElseIf assist1 = visitoroffense(0, 4).Value Then
                skatersleft -= 1
                v5pm += 1
                voscoresheet(4, 4).Value = v5pm
            ElseIf assist1 = visitoroffense(0, 5).Value Then
                skatersleft -= 1
                v6pm += 1
                voscoresheet(4, 5).Value = v6pm
            ElseIf assist1 = visitoroffense(0, 6).Value Then
                skatersleft -= 1
                v7pm += 1
                voscoresheet(4, 6).Value = v7pm
            ElseIf assist1 = visitoroffense(0, 7).Value Then
                skatersleft -= 1
                v8pm += 1
                voscoresheet(4, 7).Value = v8pm
            ElseIf assist1 = visitoroffense(0, 8).Value Then
                skatersleft -= 1
                v9pm += 1
                voscoresheet(4, 8).Value = v9pm
            ElseIf assist1 = visitoroffense(0, 9).Value Then

                skatersleft -= 1
                v10pm += 1
                voscoresheet(4, 9).Value = v10pm
            End If

            ' assist2 is matched on its own in this chain and takes one more from the count when
            ' it names a visiting skater, unless it holds the same value as assist1.
            If assist2 = assist1 Then
            ElseIf assist2 = visitordefense(0, 0).Value Then
                ' The empty first branch lets an assist2 equal to assist1 pass without change, so
                ' one skater never gets the count reduction or the +1 twice.
                skatersleft -= 1
                v11pm += 1
                vdscoresheet(4, 0).Value = v11pm
            ElseIf assist2 = visitordefense(0, 1).Value Then
                skatersleft -= 1
                v12pm += 1
                vdscoresheet(4, 1).Value = v12pm

            ElseIf assist2 = visitordefense(0, 2).Value Then
                skatersleft -= 1
                v13pm += 1
                vdscoresheet(4, 2).Value = v13pm

            ElseIf assist2 = visitordefense(0, 3).Value Then
                skatersleft -= 1
                v14pm += 1
                vdscoresheet(4, 3).Value = v14pm

            ElseIf assist2 = visitordefense(0, 4).Value Then

                skatersleft -= 1
                v15pm += 1
                vdscoresheet(4, 4).Value = v15pm

            ElseIf assist2 = visitordefense(0, 5).Value Then

                skatersleft -= 1
                v16pm += 1
                vdscoresheet(4, 5).Value = v16pm

            ElseIf assist2 = visitordefense(0, 6).Value Then

                skatersleft -= 1
                v17pm += 1
                vdscoresheet(4, 6).Value = v17pm

            ElseIf assist2 = visitordefense(0, 7).Value Then

                skatersleft -= 1
                v18pm += 1
                vdscoresheet(4, 7).Value = v18pm

            ElseIf assist2 = visitordefense(0, 8).Value Then
                skatersleft -= 1
                v19pm += 1
                vdscoresheet(4, 8).Value = v19pm

            ElseIf assist2 = visitordefense(0, 9).Value Then

                skatersleft -= 1
                v20pm += 1
                vdscoresheet(4, 9).Value = v20pm

            ElseIf assist2 = visitoroffense(0, 0).Value Then

                skatersleft -= 1
                v1pm += 1
                voscoresheet(4, 0).Value = v1pm
            ElseIf assist2 = visitoroffense(0, 1).Value Then

                skatersleft -= 1
                v2pm += 1
                voscoresheet(4, 1).Value = v2pm
            ElseIf assist2 = visitoroffense(0, 2).Value Then

                skatersleft -= 1
                v3pm += 1
                voscoresheet(4, 2).Value = v3pm
            ElseIf assist2 = visitoroffense(0, 3).Value Then

                skatersleft -= 1
                v4pm += 1
                voscoresheet(4, 3).Value = v4pm
            ElseIf assist2 = visitoroffense(0, 4).Value Then

                skatersleft -= 1
                v5pm += 1
                voscoresheet(4, 4).Value = v5pm
            ElseIf assist2 = visitoroffense(0, 5).Value Then

                skatersleft -= 1
                v6pm += 1
                voscoresheet(4, 5).Value = v6pm
            ElseIf assist2 = visitoroffense(0, 6).Value Then

                skatersleft -= 1
                v7pm += 1
                voscoresheet(4, 6).Value = v7pm
            ElseIf assist2 = visitoroffense(0, 7).Value Then

                skatersleft -= 1
                v8pm += 1
                voscoresheet(4, 7).Value = v8pm
            ElseIf assist2 = visitoroffense(0, 8).Value Then

                skatersleft -= 1
                v9pm += 1
                voscoresheet(4, 8).Value = v9pm
            ElseIf assist2 = visitoroffense(0, 9).Value Then

                skatersleft -= 1
                v10pm += 1
                voscoresheet(4, 9).Value = v10pm

            End If

            ' When the scorer and both assisters have used up the whole count, no linemates are
            ' searched.
            If skatersleft = 0 Then

            Else
                Do While skatersleft <> 0

                    ' A skater qualifies when on line i, when not the scorer or an assister, and
                    ' when not named in vpen1check to vpen4check. The name must also not start
                    ' with a space and the vostatus entry must not be "OUT". The skatersleft > 0 test
                    ' stops a pass from overshooting once the last point is given out mid-scan.
                    ' Because And evaluates every operand, Substring(0, 1) runs on every row's
                    ' name on every pass, even for rows on other lines. So each name cell must
                    ' hold a non-empty string for this test to run.
                    If visitoroffense(1, 0).Value = i And visitoroffense(0, 0).Value <> puckcarrier And visitoroffense(0, 0).Value <> assist1 And visitoroffense(0, 0).Value <> assist2 And visitoroffense(0, 0).Value <> vpen1check And visitoroffense(0, 0).Value <> vpen2check And visitoroffense(0, 0).Value <> vpen3check And visitoroffense(0, 0).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 0).Value.substring(0, 1) <> " " And vostatus(0) <> "OUT" Then
                        ' Each qualifying skater takes one from the count, gains +1 and gets its
                        ' row highlighted, the same way as the scorer and assisters above.
                        skatersleft -= 1
                        ' A row is not marked once credited. If the count is still above zero
                        ' after the passes have cycled through all four lines, the same skater is
                        ' credited again when its line comes round.
                        v1pm += 1
                        voscoresheet(4, 0).Value = v1pm

                        ' Linemates are highlighted here, since neither the scoring step nor the
                        ' assist step touched their rows for this goal.
                        voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' vostatus is indexed by the same row number as the grid, so vostatus(1)
                    ' belongs to offense row 1.
                    If visitoroffense(1, 1).Value = i And visitoroffense(0, 1).Value <> puckcarrier And visitoroffense(0, 1).Value <> assist1 And visitoroffense(0, 1).Value <> assist2 And visitoroffense(0, 1).Value <> vpen1check And visitoroffense(0, 1).Value <> vpen2check And visitoroffense(0, 1).Value <> vpen3check And visitoroffense(0, 1).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 1).Value.substring(0, 1) <> " " And vostatus(1) <> "OUT" Then
                        skatersleft -= 1
                        v2pm += 1
                        voscoresheet(4, 1).Value = v2pm

                        voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 2).Value = i And visitoroffense(0, 2).Value <> puckcarrier And visitoroffense(0, 2).Value <> assist1 And visitoroffense(0, 2).Value <> assist2 And visitoroffense(0, 2).Value <> vpen1check And visitoroffense(0, 2).Value <> vpen2check And visitoroffense(0, 2).Value <> vpen3check And visitoroffense(0, 2).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 2).Value.substring(0, 1) <> " " And vostatus(2) <> "OUT" Then
                        skatersleft -= 1
                        v3pm += 1
                        voscoresheet(4, 2).Value = v3pm

                        voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 3).Value = i And visitoroffense(0, 3).Value <> puckcarrier And visitoroffense(0, 3).Value <> assist1 And visitoroffense(0, 3).Value <> assist2 And visitoroffense(0, 3).Value <> vpen1check And visitoroffense(0, 3).Value <> vpen2check And visitoroffense(0, 3).Value <> vpen3check And visitoroffense(0, 3).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 3).Value.substring(0, 1) <> " " And vostatus(3) <> "OUT" Then
                        skatersleft -= 1
                        v4pm += 1
                        voscoresheet(4, 3).Value = v4pm

                        voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 4).Value = i And visitoroffense(0, 4).Value <> puckcarrier And visitoroffense(0, 4).Value <> assist1 And visitoroffense(0, 4).Value <> assist2 And visitoroffense(0, 4).Value <> vpen1check And visitoroffense(0, 4).Value <> vpen2check And visitoroffense(0, 4).Value <> vpen3check And visitoroffense(0, 4).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 4).Value.substring(0, 1) <> " " And vostatus(4) <> "OUT" Then
                        skatersleft -= 1
                        v5pm += 1
                        voscoresheet(4, 4).Value = v5pm

                        voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 5).Value = i And visitoroffense(0, 5).Value <> puckcarrier And visitoroffense(0, 5).Value <> assist1 And visitoroffense(0, 5).Value <> assist2 And visitoroffense(0, 5).Value <> vpen1check And visitoroffense(0, 5).Value <> vpen2check And visitoroffense(0, 5).Value <> vpen3check And visitoroffense(0, 5).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 5).Value.substring(0, 1) <> " " And vostatus(5) <> "OUT" Then
                        skatersleft -= 1
                        v6pm += 1
                        voscoresheet(4, 5).Value = v6pm

                        voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 6).Value = i And visitoroffense(0, 6).Value <> puckcarrier And visitoroffense(0, 6).Value <> assist1 And visitoroffense(0, 6).Value <> assist2 And visitoroffense(0, 6).Value <> vpen1check And visitoroffense(0, 6).Value <> vpen2check And visitoroffense(0, 6).Value <> vpen3check And visitoroffense(0, 6).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 6).Value.substring(0, 1) <> " " And vostatus(6) <> "OUT" Then
                        skatersleft -= 1
                        v7pm += 1
                        voscoresheet(4, 6).Value = v7pm

                        voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 7).Value = i And visitoroffense(0, 7).Value <> puckcarrier And visitoroffense(0, 7).Value <> assist1 And visitoroffense(0, 7).Value <> assist2 And visitoroffense(0, 7).Value <> vpen1check And visitoroffense(0, 7).Value <> vpen2check And visitoroffense(0, 7).Value <> vpen3check And visitoroffense(0, 7).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 7).Value.substring(0, 1) <> " " And vostatus(7) <> "OUT" Then
                        skatersleft -= 1
                        v8pm += 1
                        voscoresheet(4, 7).Value = v8pm

                        voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow

                        voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 8).Value = i And visitoroffense(0, 8).Value <> puckcarrier And visitoroffense(0, 8).Value <> assist1 And visitoroffense(0, 8).Value <> assist2 And visitoroffense(0, 8).Value <> vpen1check And visitoroffense(0, 8).Value <> vpen2check And visitoroffense(0, 8).Value <> vpen3check And visitoroffense(0, 8).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 8).Value.substring(0, 1) <> " " And vostatus(8) <> "OUT" Then
                        skatersleft -= 1
                        v9pm += 1
                        voscoresheet(4, 8).Value = v9pm

                        voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
                        voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

                    End If

                    ' Offense row 9 is the last offense row tested in each pass before the defense
                    ' rows are reached.
                    If visitoroffense(1, 9).Value = i And visitoroffense(0, 9).Value <> puckcarrier And visitoroffense(0, 9).Value <> assist1 And visitoroffense(0, 9).Value <> assist2 And visitoroffense(0, 9).Value <> vpen1check And visitoroffense(0, 9).Value <> vpen2check And visitoroffense(0, 9).Value <> vpen3check And visitoroffense(0, 9).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 9).Value.substring(0, 1) <> " " And vostatus(9) <> "OUT" Then
                        skatersleft -= 1
                        v10pm += 1
                        voscoresheet(4, 9).Value = v10pm

                        voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
                        voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' Defense rows are scanned after all offense rows in each pass, so offense
                    ' skaters on line i are credited first when the count runs short.
                    If visitordefense(1, 0).Value = i And visitordefense(0, 0).Value <> puckcarrier And visitordefense(0, 0).Value <> assist1 And visitordefense(0, 0).Value <> assist2 And visitordefense(0, 0).Value <> vpen1check And visitordefense(0, 0).Value <> vpen2check And visitordefense(0, 0).Value <> vpen3check And visitordefense(0, 0).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 0).Value.substring(0, 1) <> " " And vdstatus(0) <> "OUT" Then
                        ' Defense linemates take their OUT test from vdstatus, indexed by defense
                        ' row, not from vostatus.
                        skatersleft -= 1
                        v11pm += 1
                        vdscoresheet(4, 0).Value = v11pm

                        vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

                        vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 1).Value = i And visitordefense(0, 1).Value <> puckcarrier And visitordefense(0, 1).Value <> assist1 And visitordefense(0, 1).Value <> assist2 And visitordefense(0, 1).Value <> vpen1check And visitordefense(0, 1).Value <> vpen2check And visitordefense(0, 1).Value <> vpen3check And visitordefense(0, 1).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 1).Value.substring(0, 1) <> " " And vdstatus(1) <> "OUT" Then
                        skatersleft -= 1
                        v12pm += 1
                        vdscoresheet(4, 1).Value = v12pm
                        vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If

                    If visitordefense(1, 2).Value = i And visitordefense(0, 2).Value <> puckcarrier And visitordefense(0, 2).Value <> assist1 And visitordefense(0, 2).Value <> assist2 And visitordefense(0, 2).Value <> vpen1check And visitordefense(0, 2).Value <> vpen2check And visitordefense(0, 2).Value <> vpen3check And visitordefense(0, 2).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 2).Value.substring(0, 1) <> " " And vdstatus(2) <> "OUT" Then
                        skatersleft -= 1
                        v13pm += 1
                        vdscoresheet(4, 2).Value = v13pm

                        vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 3).Value = i And visitordefense(0, 3).Value <> puckcarrier And visitordefense(0, 3).Value <> assist1 And visitordefense(0, 3).Value <> assist2 And visitordefense(0, 3).Value <> vpen1check And visitordefense(0, 3).Value <> vpen2check And visitordefense(0, 3).Value <> vpen3check And visitordefense(0, 3).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 3).Value.substring(0, 1) <> " " And vdstatus(3) <> "OUT" Then
                        skatersleft -= 1
                        v14pm += 1
                        vdscoresheet(4, 3).Value = v14pm
                        vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow

                        vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 4).Value = i And visitordefense(0, 4).Value <> puckcarrier And visitordefense(0, 4).Value <> assist1 And visitordefense(0, 4).Value <> assist2 And visitordefense(0, 4).Value <> vpen1check And visitordefense(0, 4).Value <> vpen2check And visitordefense(0, 4).Value <> vpen3check And visitordefense(0, 4).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 4).Value.substring(0, 1) <> " " And vdstatus(4) <> "OUT" Then
                        skatersleft -= 1
                        v15pm += 1
                        vdscoresheet(4, 4).Value = v15pm
                        vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 5).Value = i And visitordefense(0, 5).Value <> puckcarrier And visitordefense(0, 5).Value <> assist1 And visitordefense(0, 5).Value <> assist2 And visitordefense(0, 5).Value <> vpen1check And visitordefense(0, 5).Value <> vpen2check And visitordefense(0, 5).Value <> vpen3check And visitordefense(0, 5).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 5).Value.substring(0, 1) <> " " And vdstatus(5) <> "OUT" Then
                        skatersleft -= 1
                        v16pm += 1
                        vdscoresheet(4, 5).Value = v16pm

                        vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 6).Value = i And visitordefense(0, 6).Value <> puckcarrier And visitordefense(0, 6).Value <> assist1 And visitordefense(0, 6).Value <> assist2 And visitordefense(0, 6).Value <> vpen1check And visitordefense(0, 6).Value <> vpen2check And visitordefense(0, 6).Value <> vpen3check And visitordefense(0, 6).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 6).Value.substring(0, 1) <> " " And vdstatus(6) <> "OUT" Then
                        skatersleft -= 1
                        v17pm += 1
                        vdscoresheet(4, 6).Value = v17pm

                        vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 7).Value = i And visitordefense(0, 7).Value <> puckcarrier And visitordefense(0, 7).Value <> assist1 And visitordefense(0, 7).Value <> assist2 And visitordefense(0, 7).Value <> vpen1check And visitordefense(0, 7).Value <> vpen2check And visitordefense(0, 7).Value <> vpen3check And visitordefense(0, 7).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 7).Value.substring(0, 1) <> " " And vdstatus(7) <> "OUT" Then
                        skatersleft -= 1
                        v18pm += 1
                        vdscoresheet(4, 7).Value = v18pm

                        vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 8).Value = i And visitordefense(0, 8).Value <> puckcarrier And visitordefense(0, 8).Value <> assist1 And visitordefense(0, 8).Value <> assist2 And visitordefense(0, 8).Value <> vpen1check And visitordefense(0, 8).Value <> vpen2check And visitordefense(0, 8).Value <> vpen3check And visitordefense(0, 8).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 8).Value.substring(0, 1) <> " " And vdstatus(8) <> "OUT" Then
                        skatersleft -= 1
                        v19pm += 1
                        vdscoresheet(4, 8).Value = v19pm

                        vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 9).Value = i And visitordefense(0, 9).Value <> puckcarrier And visitordefense(0, 9).Value <> assist1 And visitordefense(0, 9).Value <> assist2 And visitordefense(0, 9).Value <> vpen1check And visitordefense(0, 9).Value <> vpen2check And visitordefense(0, 9).Value <> vpen3check And visitordefense(0, 9).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 9).Value.substring(0, 1) <> " " And vdstatus(9) <> "OUT" Then
                        skatersleft -= 1
                        v20pm += 1
                        vdscoresheet(4, 9).Value = v20pm

                        vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
                        vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    i += 1
                    If i = 5 Then
                        i = 1
                    End If
                Loop
            End If

            'HDSC
            Dim iii As Integer
            ' The home count is built the same way as the visitor count above, with hgk and the
            ' home penalty timers in place of vgk and the visitor ones.
            If period = 4 And TeamSelect.ComboBox4.SelectedIndex = 2 Then
                iii = 4
            ElseIf period = 4 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
                iii = 3
            Else
                iii = 5
            End If

            If hgk.Visible = False Then
                ' A hidden hgk adds one home skater, so a base of 5 becomes 6 before home
                ' penalties are taken off.
                iii += 1
            End If
            ' A home penalty time that equals any visitor penalty time is treated as offsetting
            ' and does not lower the count, mirroring the visitor rule.
            If hpen1time <> "00:00" And hpen1time <> vpen1time And hpen1time <> vpen2time And hpen1time <> vpen3time And hpen1time <> vpen4time Then
                ' For example, home timers "1:45" and "00:00" against a visitor timer of "1:45"
                ' leave iii at 5: the first offsets and the second is idle.
                iii -= 1
            End If
            If hpen2time <> "00:00" And hpen2time <> vpen1time And hpen2time <> vpen2time And hpen2time <> vpen3time And hpen2time <> vpen4time Then
                ' Each home timer is tested on its own, so two running, unmatched home penalties
                ' take iii from 5 to 3.
                iii -= 1
            End If
            If hpen3time <> "00:00" And hpen3time <> vpen1time And hpen3time <> vpen2time And hpen3time <> vpen3time And hpen3time <> vpen4time Then
                iii -= 1
            End If
            If hpen4time <> "00:00" And hpen4time <> vpen1time And hpen4time <> vpen2time And hpen4time <> vpen3time And hpen4time <> vpen4time Then
                iii -= 1
            End If
            ' With the floor of 3, the passdefender's charge below still leaves at least 2 to be
            ' taken from the home line search.
            If iii < 3 Then
                iii = 3
            End If
            ' The passdefender loses one and sets the starting line i for the home search. If
            ' passdefender matches no home row, i keeps whatever value the visitor section left in
            ' it, and the home search starts from that line.
            If passdefender = Homedefense(0, 0).Value Then
                ' A matched passdefender's line number replaces i, so the home search starts on
                ' that skater's line rather than the scorer's.
                i = Homedefense(1, 0).Value
                iii -= 1
                ' Home skaters lose one for a goal against, so this counter goes down while the
                ' visitor counters above go up.
                h11pm -= 1
                ' The passdefender's row is highlighted here, because no earlier step of this goal
                ' touched the home scoresheets.
                hdscoresheet(4, 0).Value = h11pm
                hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 1).Value Then
                i = Homedefense(1, 1).Value
                iii -= 1
                h12pm -= 1
                hdscoresheet(4, 1).Value = h12pm
                hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 2).Value Then
                i = Homedefense(1, 2).Value
                iii -= 1
                h13pm -= 1
                hdscoresheet(4, 2).Value = h13pm
                hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 3).Value Then
                i = Homedefense(1, 3).Value
                iii -= 1
                h14pm -= 1
                hdscoresheet(4, 3).Value = h14pm
                hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 4).Value Then
                i = Homedefense(1, 4).Value
                iii -= 1
                h15pm -= 1
                hdscoresheet(4, 4).Value = h15pm
                hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 5).Value Then
                i = Homedefense(1, 5).Value
                iii -= 1
                h16pm -= 1
                hdscoresheet(4, 5).Value = h16pm
                hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 6).Value Then
                i = Homedefense(1, 6).Value
                iii -= 1
                h17pm -= 1
                hdscoresheet(4, 6).Value = h17pm
                hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 7).Value Then
                i = Homedefense(1, 7).Value
                iii -= 1
                h18pm -= 1
                hdscoresheet(4, 7).Value = h18pm
                hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 8).Value Then
                i = Homedefense(1, 8).Value
                iii -= 1
                h19pm -= 1
                hdscoresheet(4, 8).Value = h19pm
                hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homedefense(0, 9).Value Then
                i = Homedefense(1, 9).Value
                iii -= 1
                h20pm -= 1
                hdscoresheet(4, 9).Value = h20pm
                hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
                hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 0).Value Then
                ' Offense matches set i from column 1 of Homeoffense and charge the h1 to h10
                ' counters shown on hoscoresheet.
                i = Homeoffense(1, 0).Value
                iii -= 1
                h1pm -= 1
                hoscoresheet(4, 0).Value = h1pm
                hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 1).Value Then
                i = Homeoffense(1, 1).Value
                iii -= 1
                h2pm -= 1
                hoscoresheet(4, 1).Value = h2pm
                hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 2).Value Then
                i = Homeoffense(1, 2).Value
                iii -= 1
                h3pm -= 1
                hoscoresheet(4, 2).Value = h3pm
                hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 3).Value Then
                i = Homeoffense(1, 3).Value
                iii -= 1
                h4pm -= 1
                hoscoresheet(4, 3).Value = h4pm
                hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 4).Value Then
                i = Homeoffense(1, 4).Value
                iii -= 1
                h5pm -= 1
                hoscoresheet(4, 4).Value = h5pm
                hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 5).Value Then
                i = Homeoffense(1, 5).Value
                iii -= 1
                h6pm -= 1
                hoscoresheet(4, 5).Value = h6pm
                hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 6).Value Then
                i = Homeoffense(1, 6).Value
                iii -= 1
                h7pm -= 1
                hoscoresheet(4, 6).Value = h7pm
                hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = Homeoffense(0, 7).Value Then
                i = Homeoffense(1, 7).Value
                iii -= 1
                h8pm -= 1
                hoscoresheet(4, 7).Value = h8pm
                hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow

            ElseIf passdefender = Homeoffense(0, 8).Value Then
                i = Homeoffense(1, 8).Value
                iii -= 1
                h9pm -= 1
                hoscoresheet(4, 8).Value = h9pm
                hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
                hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow

            ElseIf passdefender = Homeoffense(0, 9).Value Then
                i = Homeoffense(1, 9).Value
                iii -= 1
                h10pm -= 1
                hoscoresheet(4, 9).Value = h10pm
                hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow

                hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            End If
            ' If only the passdefender was charged and the count is already zero, no home
            ' linemates are touched.
            If iii = 0 Then

            Else
                ' The home loop has the same exit rule as the visitor loop: it stops only when iii
                ' reaches zero, and i must start at 4 or below for the wrap to apply.
                Do While iii <> 0

                    ' The same filters apply as on the visitor side, using hpen1check to
                    ' hpen4check and hostatus or hdstatus. This row also skips passdefender, who
                    ' was already charged before the loop. Every Substring call still runs on
                    ' every row, so home name cells must be non-empty strings too.
                    If Homeoffense(1, 0).Value = i And Homeoffense(0, 0).Value <> puckcarrier And Homeoffense(0, 0).Value <> assist1 And Homeoffense(0, 0).Value <> assist2 And Homeoffense(0, 0).Value <> hpen1check And Homeoffense(0, 0).Value <> hpen2check And Homeoffense(0, 0).Value <> hpen3check And Homeoffense(0, 0).Value <> hpen4check And iii > 0 And Homeoffense(0, 0).Value <> passdefender And Homeoffense(0, 0).Value.substring(0, 1) <> " " And hostatus(0) <> "OUT" Then
                        ' Each charged home skater takes one from iii, and the iii > 0 term in the
                        ' test keeps a pass from charging more rows than remain.
                        iii -= 1
                        ' Home plus/minus falls for a goal against; for example, h1pm at 1 becomes
                        ' 0.
                        h1pm -= 1
                        hoscoresheet(4, 0).Value = h1pm

                        hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' The home filter also compares home names with puckcarrier and the two
                    ' visitor assist names, so a home skater whose name equals one of them is
                    ' skipped.
                    If Homeoffense(1, 1).Value = i And Homeoffense(0, 1).Value <> puckcarrier And Homeoffense(0, 1).Value <> assist1 And Homeoffense(0, 1).Value <> assist2 And Homeoffense(0, 1).Value <> hpen1check And Homeoffense(0, 1).Value <> hpen2check And Homeoffense(0, 1).Value <> hpen3check And Homeoffense(0, 1).Value <> hpen4check And iii > 0 And Homeoffense(0, 1).Value <> passdefender And Homeoffense(0, 1).Value.substring(0, 1) <> " " And hostatus(1) <> "OUT" Then
                        iii -= 1
                        h2pm -= 1
                        hoscoresheet(4, 1).Value = h2pm
                        hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
                        hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 2).Value = i And Homeoffense(0, 2).Value <> puckcarrier And Homeoffense(0, 2).Value <> assist1 And Homeoffense(0, 2).Value <> assist2 And Homeoffense(0, 2).Value <> hpen1check And Homeoffense(0, 2).Value <> hpen2check And Homeoffense(0, 2).Value <> hpen3check And Homeoffense(0, 2).Value <> hpen4check And iii > 0 And Homeoffense(0, 2).Value <> passdefender And Homeoffense(0, 2).Value.substring(0, 1) <> " " And hostatus(2) <> "OUT" Then
                        iii -= 1
                        h3pm -= 1
                        hoscoresheet(4, 2).Value = h3pm

                        hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 3).Value = i And Homeoffense(0, 3).Value <> puckcarrier And Homeoffense(0, 3).Value <> assist1 And Homeoffense(0, 3).Value <> assist2 And Homeoffense(0, 3).Value <> hpen1check And Homeoffense(0, 3).Value <> hpen2check And Homeoffense(0, 3).Value <> hpen3check And Homeoffense(0, 3).Value <> hpen4check And iii > 0 And Homeoffense(0, 3).Value <> passdefender And Homeoffense(0, 3).Value.substring(0, 1) <> " " And hostatus(3) <> "OUT" Then
                        iii -= 1
                        h4pm -= 1
                        hoscoresheet(4, 3).Value = h4pm

                        hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 4).Value = i And Homeoffense(0, 4).Value <> puckcarrier And Homeoffense(0, 4).Value <> assist1 And Homeoffense(0, 4).Value <> assist2 And Homeoffense(0, 4).Value <> hpen1check And Homeoffense(0, 4).Value <> hpen2check And Homeoffense(0, 4).Value <> hpen3check And Homeoffense(0, 4).Value <> hpen4check And iii > 0 And Homeoffense(0, 4).Value <> passdefender And Homeoffense(0, 4).Value.substring(0, 1) <> " " And hostatus(4) <> "OUT" Then
                        iii -= 1
                        h5pm -= 1
                        hoscoresheet(4, 4).Value = h5pm

                        hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 5).Value = i And Homeoffense(0, 5).Value <> puckcarrier And Homeoffense(0, 5).Value <> assist1 And Homeoffense(0, 5).Value <> assist2 And Homeoffense(0, 5).Value <> hpen1check And Homeoffense(0, 5).Value <> hpen2check And Homeoffense(0, 5).Value <> hpen3check And Homeoffense(0, 5).Value <> hpen4check And iii > 0 And Homeoffense(0, 5).Value <> passdefender And Homeoffense(0, 5).Value.substring(0, 1) <> " " And hostatus(5) <> "OUT" Then
                        iii -= 1
                        h6pm -= 1
                        hoscoresheet(4, 5).Value = h6pm

                        hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 6).Value = i And Homeoffense(0, 6).Value <> puckcarrier And Homeoffense(0, 6).Value <> assist1 And Homeoffense(0, 6).Value <> assist2 And Homeoffense(0, 6).Value <> hpen1check And Homeoffense(0, 6).Value <> hpen2check And Homeoffense(0, 6).Value <> hpen3check And Homeoffense(0, 6).Value <> hpen4check And iii > 0 And Homeoffense(0, 6).Value <> passdefender And Homeoffense(0, 6).Value.substring(0, 1) <> " " And hostatus(6) <> "OUT" Then
                        iii -= 1
                        h7pm -= 1
                        hoscoresheet(4, 6).Value = h7pm

                        hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 7).Value = i And Homeoffense(0, 7).Value <> puckcarrier And Homeoffense(0, 7).Value <> assist1 And Homeoffense(0, 7).Value <> assist2 And Homeoffense(0, 7).Value <> hpen1check And Homeoffense(0, 7).Value <> hpen2check And Homeoffense(0, 7).Value <> hpen3check And Homeoffense(0, 7).Value <> hpen4check And iii > 0 And Homeoffense(0, 7).Value <> passdefender And Homeoffense(0, 7).Value.substring(0, 1) <> " " And hostatus(7) <> "OUT" Then
                        iii -= 1
                        h8pm -= 1
                        hoscoresheet(4, 7).Value = h8pm

                        hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 8).Value = i And Homeoffense(0, 8).Value <> puckcarrier And Homeoffense(0, 8).Value <> assist1 And Homeoffense(0, 8).Value <> assist2 And Homeoffense(0, 8).Value <> hpen1check And Homeoffense(0, 8).Value <> hpen2check And Homeoffense(0, 8).Value <> hpen3check And Homeoffense(0, 8).Value <> hpen4check And iii > 0 And Homeoffense(0, 8).Value <> passdefender And Homeoffense(0, 8).Value.substring(0, 1) <> " " And hostatus(8) <> "OUT" Then
                        iii -= 1
                        h9pm -= 1
                        hoscoresheet(4, 8).Value = h9pm

                        hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 9).Value = i And Homeoffense(0, 9).Value <> puckcarrier And Homeoffense(0, 9).Value <> assist1 And Homeoffense(0, 9).Value <> assist2 And Homeoffense(0, 9).Value <> hpen1check And Homeoffense(0, 9).Value <> hpen2check And Homeoffense(0, 9).Value <> hpen3check And Homeoffense(0, 9).Value <> hpen4check And iii > 0 And Homeoffense(0, 9).Value <> passdefender And Homeoffense(0, 9).Value.substring(0, 1) <> " " And hostatus(9) <> "OUT" Then
                        iii -= 1
                        h10pm -= 1
                        hoscoresheet(4, 9).Value = h10pm

                        hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow

                        hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' Home defense rows come after the home offense rows in each pass, so offense
                    ' skaters on line i are charged first when the count runs short.
                    If Homedefense(1, 0).Value = i And Homedefense(0, 0).Value <> puckcarrier And Homedefense(0, 0).Value <> assist1 And Homedefense(0, 0).Value <> assist2 And Homedefense(0, 0).Value <> hpen1check And Homedefense(0, 0).Value <> hpen2check And Homedefense(0, 0).Value <> hpen3check And Homedefense(0, 0).Value <> hpen4check And iii > 0 And Homedefense(0, 0).Value <> passdefender And Homedefense(0, 0).Value.substring(0, 1) <> " " And hdstatus(0) <> "OUT" Then
                        ' Home defense rows take their OUT test from hdstatus, indexed like the
                        ' Homedefense grid.
                        iii -= 1
                        h11pm -= 1
                        hdscoresheet(4, 0).Value = h11pm
                        hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 1).Value = i And Homedefense(0, 1).Value <> puckcarrier And Homedefense(0, 1).Value <> assist1 And Homedefense(0, 1).Value <> assist2 And Homedefense(0, 1).Value <> hpen1check And Homedefense(0, 1).Value <> hpen2check And Homedefense(0, 1).Value <> hpen3check And Homedefense(0, 1).Value <> hpen4check And iii > 0 And Homedefense(0, 1).Value <> passdefender And Homedefense(0, 1).Value.substring(0, 1) <> " " And hdstatus(1) <> "OUT" Then
                        iii -= 1
                        h12pm -= 1
                        hdscoresheet(4, 1).Value = h12pm
                        hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 2).Value = i And Homedefense(0, 2).Value <> puckcarrier And Homedefense(0, 2).Value <> assist1 And Homedefense(0, 2).Value <> assist2 And Homedefense(0, 2).Value <> hpen1check And Homedefense(0, 2).Value <> hpen2check And Homedefense(0, 2).Value <> hpen3check And Homedefense(0, 2).Value <> hpen4check And iii > 0 And Homedefense(0, 2).Value <> passdefender And Homedefense(0, 2).Value.substring(0, 1) <> " " And hdstatus(2) <> "OUT" Then
                        iii -= 1
                        h13pm -= 1
                        hdscoresheet(4, 2).Value = h13pm
                        hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 3).Value = i And Homedefense(0, 3).Value <> puckcarrier And Homedefense(0, 3).Value <> assist1 And Homedefense(0, 3).Value <> assist2 And Homedefense(0, 3).Value <> hpen1check And Homedefense(0, 3).Value <> hpen2check And Homedefense(0, 3).Value <> hpen3check And Homedefense(0, 3).Value <> hpen4check And iii > 0 And Homedefense(0, 3).Value <> passdefender And Homedefense(0, 3).Value.substring(0, 1) <> " " And hdstatus(3) <> "OUT" Then
                        iii -= 1
                        h14pm -= 1
                        hdscoresheet(4, 3).Value = h14pm
                        hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 4).Value = i And Homedefense(0, 4).Value <> puckcarrier And Homedefense(0, 4).Value <> assist1 And Homedefense(0, 4).Value <> assist2 And Homedefense(0, 4).Value <> hpen1check And Homedefense(0, 4).Value <> hpen2check And Homedefense(0, 4).Value <> hpen3check And Homedefense(0, 4).Value <> hpen4check And iii > 0 And Homedefense(0, 4).Value <> passdefender And Homedefense(0, 4).Value.substring(0, 1) <> " " And hdstatus(4) <> "OUT" Then
                        iii -= 1
                        h15pm -= 1
                        hdscoresheet(4, 4).Value = h15pm
                        hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 5).Value = i And Homedefense(0, 5).Value <> puckcarrier And Homedefense(0, 5).Value <> assist1 And Homedefense(0, 5).Value <> assist2 And Homedefense(0, 5).Value <> hpen1check And Homedefense(0, 5).Value <> hpen2check And Homedefense(0, 5).Value <> hpen3check And Homedefense(0, 5).Value <> hpen4check And iii > 0 And Homedefense(0, 5).Value <> passdefender And Homedefense(0, 5).Value.substring(0, 1) <> " " And hdstatus(5) <> "OUT" Then
                        iii -= 1
                        h16pm -= 1
                        hdscoresheet(4, 5).Value = h16pm
                        hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 6).Value = i And Homedefense(0, 6).Value <> puckcarrier And Homedefense(0, 6).Value <> assist1 And Homedefense(0, 6).Value <> assist2 And Homedefense(0, 6).Value <> hpen1check And Homedefense(0, 6).Value <> hpen2check And Homedefense(0, 6).Value <> hpen3check And Homedefense(0, 6).Value <> hpen4check And iii > 0 And Homedefense(0, 6).Value <> passdefender And Homedefense(0, 6).Value.substring(0, 1) <> " " And hdstatus(6) <> "OUT" Then
                        iii -= 1
                        h17pm -= 1
                        hdscoresheet(4, 6).Value = h17pm
                        hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 7).Value = i And Homedefense(0, 7).Value <> puckcarrier And Homedefense(0, 7).Value <> assist1 And Homedefense(0, 7).Value <> assist2 And Homedefense(0, 7).Value <> hpen1check And Homedefense(0, 7).Value <> hpen2check And Homedefense(0, 7).Value <> hpen3check And Homedefense(0, 7).Value <> hpen4check And iii > 0 And Homedefense(0, 7).Value <> passdefender And Homedefense(0, 7).Value.substring(0, 1) <> " " And hdstatus(7) <> "OUT" Then
                        iii -= 1
                        h18pm -= 1
                        hdscoresheet(4, 7).Value = h18pm
                        hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 8).Value = i And Homedefense(0, 8).Value <> puckcarrier And Homedefense(0, 8).Value <> assist1 And Homedefense(0, 8).Value <> assist2 And Homedefense(0, 8).Value <> hpen1check And Homedefense(0, 8).Value <> hpen2check And Homedefense(0, 8).Value <> hpen3check And Homedefense(0, 8).Value <> hpen4check And iii > 0 And Homedefense(0, 8).Value <> passdefender And Homedefense(0, 8).Value.substring(0, 1) <> " " And hdstatus(8) <> "OUT" Then
                        iii -= 1
                        h19pm -= 1
                        hdscoresheet(4, 8).Value = h19pm
                        hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 9).Value = i And Homedefense(0, 9).Value <> puckcarrier And Homedefense(0, 9).Value <> assist1 And Homedefense(0, 9).Value <> assist2 And Homedefense(0, 9).Value <> hpen1check And Homedefense(0, 9).Value <> hpen2check And Homedefense(0, 9).Value <> hpen3check And Homedefense(0, 9).Value <> hpen4check And iii > 0 And Homedefense(0, 9).Value <> passdefender And Homedefense(0, 9).Value.substring(0, 1) <> " " And hdstatus(9) <> "OUT" Then
                        iii -= 1
                        h20pm -= 1
                        hdscoresheet(4, 9).Value = h20pm
                        hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow
                        hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If

                    ' Wraps 5 back to 1, the same as the visitor cycle.
                    i += 1
                    If i = 5 Then
                        i = 1
                    End If
                Loop
            End If
        End If


        'UPDATE HOME SKATER PENALTY, CLASSIFY IN OUT, CLEAR FROM BOX
        If hpen1type = "maj" Or hpen1type = "cmin" Then hpen1order = 9999
        ' As with hpen1 on the line above, a "maj" or "cmin" penalty gets order 9999 so the
        ' earliest-order search below never picks it. This runs on every goal, power play or not,
        ' so the earlier order value for those slots is overwritten.
        If hpen2type = "maj" Or hpen2type = "cmin" Then hpen2order = 9999
        ' For example, a slot typed "cmin" with order 2 becomes 9999, so another slot with order 3
        ' can then be the earliest.
        If hpen3type = "maj" Or hpen3type = "cmin" Then hpen3order = 9999
        ' These overrides run before the power-play test, so they apply on every goal recorded by
        ' this method.
        If hpen4type = "maj" Or hpen4type = "cmin" Then hpen4order = 9999

        ' Early release runs only when the visitors are on a power play. The plus/minus section
        ' above runs only when they are not, so the two never both run in one call.
        If VPOWERPLAY = True Or VPOWERPLAY2 = True Then
            ' Only the slot with the strictly smallest order value is handled. If two slots tie
            ' for the smallest, none is released, and if every slot holds 9999, nothing is
            ' released either.
            If hpen1order < hpen2order And hpen1order < hpen3order And hpen1order < hpen4order Then 'house player
                'calculate penalty
                If hpen1type = "dm" And hpen1time <> "0:00" And hpen1time <> "0:30" And hpen1time <> "1:00" And hpen1time <> "1:30" And hpen1time <> "2:00" Then
                    ' A "dm" penalty whose clock reads anything other than 0:00, 0:30, 1:00, 1:30
                    ' or 2:00 is set to 2:30 and stays in the box. At one of those five values it
                    ' falls through to the full clear below.
                    hpen1time = "2:30"

                Else
                    ' A full clear resets the time, type, order and check together. Setting the
                    ' order back to 9999 keeps this slot out of the next earliest-order pick, and
                    ' setting the check to "---" replaces the name that the home plus/minus
                    ' filters compare against.
                    hpen1time = "0:00"
                    ' An empty type makes this slot fail both the maj/cmin override and the dm
                    ' test on later goals.
                    hpen1type = ""
                    hpen1order = 9999
                    hpen1check = "---"


                End If
                ' The box shows the time and the check separated by two spaces, for example "0:00
                ' ---" after a full clear.
                hbox1.Text = hpen1time & "  " & hpen1check
            ElseIf hpen2order < hpen1order And hpen2order < hpen3order And hpen2order < hpen4order Then
                'calculate penalty
                If hpen2type = "dm" And hpen2time <> "0:00" And hpen2time <> "0:30" And hpen2time <> "1:00" And hpen2time <> "1:30" And hpen2time <> "2:00" Then
                    ' Slot 2 follows the same "dm" rule as slot 1.
                    hpen2time = "2:30"

                Else
                    ' Slot 2 is fully cleared the same way as slot 1, which takes it out of later
                    ' earliest-order picks.
                    hpen2time = "0:00"
                    hpen2type = ""
                    hpen2order = 9999
                    hpen2check = "---"

                End If
                ' hbox2 is rewritten in both outcomes; for a dm penalty set back to 2:30, the box
                ' shows 2:30, two spaces, and the slot's existing check text.
                hbox2.Text = hpen2time & "  " & hpen2check
            ElseIf hpen3order < hpen1order And hpen3order < hpen2order And hpen3order < hpen4order Then
                'calculate penalty
                If hpen3type = "dm" And hpen3time <> "0:00" And hpen3time <> "0:30" And hpen3time <> "1:00" And hpen3time <> "1:30" And hpen3time <> "2:00" Then
                    ' Slot 3 follows the same "dm" rule as slot 1.
                    hpen3time = "2:30"

                Else
                    ' Slot 3 is fully cleared the same way as slot 1.
                    hpen3time = "0:00"
                    hpen3type = ""
                    hpen3order = 9999
                    hpen3check = "---"

                End If
                ' For example, with orders 4, 9999, 2 and 9999, slot 3 holds the strict minimum,
                ' so it is the slot handled and hbox3 is the box redrawn.
                hbox3.Text = hpen3time & "  " & hpen3check
            ElseIf hpen4order < hpen1order And hpen4order < hpen2order And hpen4order < hpen3order Then
                'calculate penalty
                If hpen4type = "dm" And hpen4time <> "0:00" And hpen4time <> "0:30" And hpen4time <> "1:00" And hpen4time <> "1:30" And hpen4time <> "2:00" Then
                    ' Slot 4 follows the same "dm" rule as slot 1.
                    hpen4time = "2:30"

                Else
                    ' Slot 4 is fully cleared the same way as slot 1.
                    hpen4time = "0:00"
                    hpen4type = ""
                    hpen4order = 9999
                    hpen4check = "---"

                End If
                ' Only the box for the released slot is redrawn; the other three boxes keep their
                ' current text.
                hbox4.Text = hpen4time & "  " & hpen4check
            End If
        End If
    End Sub

End Class
