' Runs every statistical and on-screen update for one home-team goal, working only through
' form-level fields, the roster grids, the scoresheet grids and the penalty text boxes, with no
' parameters or return value. The steps run in a fixed order. First the period total, the scorer's
' goal and any short-handed or power-play tag. Then a call to ClearGWG, the first and second
' assists, and the charge to the visitor goalie. Unless the home team is on a power play, home
' skaters then get plus-minus credit and visitor skaters are charged. It ends by parking visitor
' majors and "cmin" penalties at order 9999 and, on a home power-play goal only, ending the
' visitor penalty with the smallest order.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records one home-team goal. It reads puckcarrier, assist1, assist2, passdefender, period and
    ''' the four power-play flags. It updates period totals, scorer and assist counters, plus-minus,
    ''' the visitor goalie's goals against and save percentage, and the visitor penalty clock.
    ''' Players are found by comparing these values with column 0 of the roster grids. A value that
    ''' matches no slot is simply not credited.
    ''' </summary>
    Public Sub hassignGA()
        ' Periods 1 to 3 go to TeamStatBox rows 2 to 4. Any other period value, including 4 and
        ' anything above, adds to h4pgoals and row 5. Column 3 holds the home total. Column 2 is
        ' rewritten with the visitor total for the same period so the whole row shows current
        ' values.
        If period = 1 Then
            ' Period 1 example: with h1pgoals at 1 and v1pgoals at 2 before the goal, row 2 of
            ' TeamStatBox ends up with 2 in column 2 and 2 in column 3.
            h1pgoals += 1
            ' Only the home period total is incremented. The visitor value written beside it is
            ' read unchanged from v1pgoals, and no visitor period total is raised anywhere in this
            ' method.
            TeamStatBox(2, 2).Value = v1pgoals
            TeamStatBox(2, 3).Value = h1pgoals
        ElseIf period = 2 Then
            ' Period 2 raises h2pgoals and refreshes row 3 only, leaving the rows for the other
            ' periods as they were.
            h2pgoals += 1
            TeamStatBox(3, 2).Value = v2pgoals
            TeamStatBox(3, 3).Value = h2pgoals
        ElseIf period = 3 Then
            ' Period 3 raises h3pgoals and refreshes row 4 only.
            h3pgoals += 1
            TeamStatBox(4, 2).Value = v3pgoals
            TeamStatBox(4, 3).Value = h3pgoals
        Else
            ' The Else also catches a period of 0 or a negative value, because only 1, 2 and 3
            ' have their own branches, so all such goals add to h4pgoals and row 5.
            h4pgoals += 1
            TeamStatBox(5, 2).Value = v4pgoals
            TeamStatBox(5, 3).Value = h4pgoals
        End If
        ' Defense slots 0 to 9 (the h11 to h20 counters) are searched before offense slots 0 to 9
        ' (h1 to h10). The first match wins, so a value present in both grids is credited only on
        ' defense. If nothing matches, the scorer gets no goal, no point and no hgoal entry.
        If puckcarrier = Homedefense(0, 0).Value Then
            ' A goal counts as a point, so h11g and h11p move together here. The assist sections
            ' below raise h11p again without touching h11g. Example: a player with 2 goals and 3
            ' assists has 5 points, and this goal makes it 3 goals and 6 points.
            h11g += 1
            h11p += 1
            ' hgoal at index hscore records the scorer's slot as text: "11" to "20" for defense
            ' slots 0 to 9, and "1" to "10" for offense slots 0 to 9. This method reads hscore but
            ' does not change it.
            hgoal(hscore) = "11"
            ' The visitor flags are tested first, so if flags for both teams are set the goal is
            ' counted as short-handed, not power-play. With no flag set, no SH or PP counter or
            ' note changes.
            If VPOWERPLAY Or VPOWERPLAY2 Then
                ' h11g has already been raised above, so a short-handed goal is counted both in
                ' the goal total and in h11shg.
                h11shg += 1
                ' A single space means the notes are empty. The first tag replaces it and later
                ' tags are appended after a comma. Example: " " becomes "SH", then a later
                ' power-play goal makes it "SH,PP".
                If h11notes = " " Then
                    h11notes = "SH"
                Else : h11notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                ' A power-play goal is likewise counted both in h11g and in h11ppg.
                h11ppg += 1
                If h11notes = " " Then
                    h11notes = "PP"
                Else : h11notes += ",PP"
                End If
            End If
            ' Scoresheet columns used here are 6 for notes, 3 for points and 1 for goals. The
            ' assist sections below use column 2, and plus-minus uses column 4. The row index
            ' equals the slot index.
            hdscoresheet(6, 0).Value = h11notes
            ' The points cell is written from the running total h11p, so it reflects every earlier
            ' goal and assist for this slot, not only this one.
            hdscoresheet(3, 0).Value = h11p
            hdscoresheet(1, 0).Value = h11g
            ' Both ForeColor and SelectionForeColor are set, so the changed row stays highlighted
            ' even while it is selected.
            hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 1).Value Then
            ' Defense slot 1 maps to the h12 counters, row 1 of hdscoresheet and the hgoal tag
            ' "12". The steps are the same as for slot 0.
            h12g += 1
            h12p += 1
            hgoal(hscore) = "12"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h12shg += 1
                If h12notes = " " Then
                    h12notes = "SH"
                Else : h12notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h12ppg += 1
                If h12notes = " " Then
                    h12notes = "PP"
                Else : h12notes += ",PP"
                End If
            End If
            ' Notes, points and goals for defense slot 1 are written to row 1 in the same column
            ' order as slot 0.
            hdscoresheet(6, 1).Value = h12notes
            hdscoresheet(3, 1).Value = h12p
            hdscoresheet(1, 1).Value = h12g
            hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 2).Value Then
            ' Defense slot 2 maps to the h13 counters, row 2 of hdscoresheet and the hgoal tag
            ' "13".
            h13g += 1
            h13p += 1
            hgoal(hscore) = "13"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h13shg += 1
                If h13notes = " " Then
                    h13notes = "SH"
                Else : h13notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h13ppg += 1
                If h13notes = " " Then
                    h13notes = "PP"
                Else : h13notes += ",PP"
                End If
            End If
            hdscoresheet(6, 2).Value = h13notes
            hdscoresheet(3, 2).Value = h13p
            hdscoresheet(1, 2).Value = h13g
            hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 3).Value Then
            ' Defense slot 3 maps to the h14 counters, row 3 of hdscoresheet and the hgoal tag
            ' "14".
            h14g += 1
            h14p += 1
            hgoal(hscore) = "14"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h14shg += 1
                If h14notes = " " Then
                    h14notes = "SH"
                Else : h14notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h14ppg += 1
                If h14notes = " " Then
                    h14notes = "PP"
                Else : h14notes += ",PP"
                End If
            End If
            hdscoresheet(6, 3).Value = h14notes
            hdscoresheet(3, 3).Value = h14p
            hdscoresheet(1, 3).Value = h14g
            hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 4).Value Then
            ' Defense slot 4 maps to the h15 counters, row 4 of hdscoresheet and the hgoal tag
            ' "15".
            h15g += 1
            h15p += 1
            hgoal(hscore) = "15"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h15shg += 1
                If h15notes = " " Then
                    h15notes = "SH"
                Else : h15notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h15ppg += 1
                If h15notes = " " Then
                    h15notes = "PP"
                Else : h15notes += ",PP"
                End If
            End If
            hdscoresheet(6, 4).Value = h15notes
            hdscoresheet(3, 4).Value = h15p
            hdscoresheet(1, 4).Value = h15g
            hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 5).Value Then
            ' Defense slot 5 maps to the h16 counters, row 5 of hdscoresheet and the hgoal tag
            ' "16".
            h16g += 1
            h16p += 1
            hgoal(hscore) = "16"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h16shg += 1
                If h16notes = " " Then
                    h16notes = "SH"
                Else : h16notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h16ppg += 1
                If h16notes = " " Then
                    h16notes = "PP"
                Else : h16notes += ",PP"
                End If
            End If
            hdscoresheet(6, 5).Value = h16notes
            hdscoresheet(3, 5).Value = h16p
            hdscoresheet(1, 5).Value = h16g
            hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 6).Value Then
            ' Defense slot 6 maps to the h17 counters, row 6 of hdscoresheet and the hgoal tag
            ' "17".
            h17g += 1
            h17p += 1
            hgoal(hscore) = "17"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h17shg += 1
                If h17notes = " " Then
                    h17notes = "SH"
                Else : h17notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h17ppg += 1
                If h17notes = " " Then
                    h17notes = "PP"
                Else : h17notes += ",PP"
                End If
            End If
            hdscoresheet(6, 6).Value = h17notes
            hdscoresheet(3, 6).Value = h17p
            hdscoresheet(1, 6).Value = h17g
            hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 7).Value Then
            ' Defense slot 7 maps to the h18 counters, row 7 of hdscoresheet and the hgoal tag
            ' "18".
            h18g += 1
            h18p += 1
            hgoal(hscore) = "18"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h18shg += 1
                If h18notes = " " Then
                    h18notes = "SH"
                Else : h18notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h18ppg += 1
                If h18notes = " " Then
                    h18notes = "PP"
                Else : h18notes += ",PP"
                End If
            End If
            hdscoresheet(6, 7).Value = h18notes
            hdscoresheet(3, 7).Value = h18p
            hdscoresheet(1, 7).Value = h18g
            hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 8).Value Then
            ' Defense slot 8 maps to the h19 counters, row 8 of hdscoresheet and the hgoal tag
            ' "19".
            h19g += 1
            h19p += 1
            hgoal(hscore) = "19"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h19shg += 1
                If h19notes = " " Then
                    h19notes = "SH"
                Else : h19notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h19ppg += 1
                If h19notes = " " Then
                    h19notes = "PP"
                Else : h19notes += ",PP"
                End If
            End If
            hdscoresheet(6, 8).Value = h19notes
            hdscoresheet(3, 8).Value = h19p
            hdscoresheet(1, 8).Value = h19g
            hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homedefense(0, 9).Value Then
            ' Defense slot 9 maps to the h20 counters, row 9 of hdscoresheet and the hgoal tag
            ' "20". This is the last defense branch, and a value matching none of them falls
            ' through to the offense slots.
            h20g += 1
            h20p += 1
            hgoal(hscore) = "20"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h20shg += 1
                If h20notes = " " Then
                    h20notes = "SH"
                Else : h20notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h20ppg += 1
                If h20notes = " " Then
                    h20notes = "PP"
                Else : h20notes += ",PP"
                End If
            End If
            hdscoresheet(6, 9).Value = h20notes
            hdscoresheet(3, 9).Value = h20p
            hdscoresheet(1, 9).Value = h20g
            hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 0).Value Then
            ' From here the offense grid is searched. Offense slot 0 maps to the h1 counters, row
            ' 0 of hoscoresheet and the hgoal tag "1". hoscoresheet is written with the same
            ' column layout as hdscoresheet.
            h1g += 1
            h1p += 1
            hgoal(hscore) = "1"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h1shg += 1
                If h1notes = " " Then
                    h1notes = "SH"
                Else : h1notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h1ppg += 1
                If h1notes = " " Then
                    h1notes = "PP"
                Else : h1notes += ",PP"
                End If
            End If
            ' The row written here is the slot index, not the player's line number, which is kept
            ' separately in column 1 of Homeoffense.
            hoscoresheet(6, 0).Value = h1notes
            hoscoresheet(3, 0).Value = h1p
            hoscoresheet(1, 0).Value = h1g
            hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 1).Value Then
            ' Offense slot 1 maps to the h2 counters, row 1 of hoscoresheet and the hgoal tag "2".
            h2g += 1
            h2p += 1
            hgoal(hscore) = "2"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h2shg += 1
                If h2notes = " " Then
                    h2notes = "SH"
                Else : h2notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h2ppg += 1
                If h2notes = " " Then
                    h2notes = "PP"
                Else : h2notes += ",PP"
                End If
            End If
            hoscoresheet(6, 1).Value = h2notes
            hoscoresheet(3, 1).Value = h2p
            hoscoresheet(1, 1).Value = h2g
            hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 2).Value Then
            ' Offense slot 2 maps to the h3 counters, row 2 of hoscoresheet and the hgoal tag "3".
            h3g += 1
            h3p += 1
            hgoal(hscore) = "3"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h3shg += 1
                If h3notes = " " Then
                    h3notes = "SH"
                Else : h3notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h3ppg += 1
                If h3notes = " " Then
                    h3notes = "PP"
                Else : h3notes += ",PP"
                End If
            End If
            hoscoresheet(6, 2).Value = h3notes
            hoscoresheet(3, 2).Value = h3p
            hoscoresheet(1, 2).Value = h3g
            hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 3).Value Then
            ' Offense slot 3 maps to the h4 counters, row 3 of hoscoresheet and the hgoal tag "4".
            h4g += 1
            h4p += 1
            hgoal(hscore) = "4"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h4shg += 1
                If h4notes = " " Then
                    h4notes = "SH"
                Else : h4notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h4ppg += 1
                If h4notes = " " Then
                    h4notes = "PP"
                Else : h4notes += ",PP"
                End If
            End If
            hoscoresheet(6, 3).Value = h4notes
            hoscoresheet(3, 3).Value = h4p
            hoscoresheet(1, 3).Value = h4g
            hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 4).Value Then
            ' Offense slot 4 maps to the h5 counters, row 4 of hoscoresheet and the hgoal tag "5".
            h5g += 1
            h5p += 1
            hgoal(hscore) = "5"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h5shg += 1
                If h5notes = " " Then
                    h5notes = "SH"
                Else : h5notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h5ppg += 1
                If h5notes = " " Then
                    h5notes = "PP"
                Else : h5notes += ",PP"
                End If
            End If
            hoscoresheet(6, 4).Value = h5notes
            hoscoresheet(3, 4).Value = h5p
            hoscoresheet(1, 4).Value = h5g
            hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 5).Value Then
            ' Offense slot 5 maps to the h6 counters, row 5 of hoscoresheet and the hgoal tag "6".
            h6g += 1
            h6p += 1
            hgoal(hscore) = "6"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h6shg += 1
                If h6notes = " " Then
                    h6notes = "SH"
                Else : h6notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h6ppg += 1
                If h6notes = " " Then
                    h6notes = "PP"
                Else : h6notes += ",PP"
                End If
            End If
            hoscoresheet(6, 5).Value = h6notes
            hoscoresheet(3, 5).Value = h6p
            hoscoresheet(1, 5).Value = h6g
            hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 6).Value Then
            ' Offense slot 6 maps to the h7 counters, row 6 of hoscoresheet and the hgoal tag "7".
            h7g += 1
            h7p += 1
            hgoal(hscore) = "7"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h7shg += 1
                If h7notes = " " Then
                    h7notes = "SH"
                Else : h7notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h7ppg += 1
                If h7notes = " " Then
                    h7notes = "PP"
                Else : h7notes += ",PP"
                End If
            End If
            hoscoresheet(6, 6).Value = h7notes
            hoscoresheet(3, 6).Value = h7p
            hoscoresheet(1, 6).Value = h7g
            hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 7).Value Then
            ' Offense slot 7 maps to the h8 counters, row 7 of hoscoresheet and the hgoal tag "8".
            h8g += 1
            h8p += 1
            hgoal(hscore) = "8"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h8shg += 1
                If h8notes = " " Then
                    h8notes = "SH"
                Else : h8notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h8ppg += 1
                If h8notes = " " Then
                    h8notes = "PP"
                Else : h8notes += ",PP"
                End If
            End If
            hoscoresheet(6, 7).Value = h8notes
            hoscoresheet(3, 7).Value = h8p
            hoscoresheet(1, 7).Value = h8g
            hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 8).Value Then
            ' Offense slot 8 maps to the h9 counters, row 8 of hoscoresheet and the hgoal tag "9".
            h9g += 1
            h9p += 1
            hgoal(hscore) = "9"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h9shg += 1
                If h9notes = " " Then
                    h9notes = "SH"
                Else : h9notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h9ppg += 1
                If h9notes = " " Then
                    h9notes = "PP"
                Else : h9notes += ",PP"
                End If
            End If
            hoscoresheet(6, 8).Value = h9notes
            hoscoresheet(3, 8).Value = h9p
            hoscoresheet(1, 8).Value = h9g
            hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf puckcarrier = Homeoffense(0, 9).Value Then
            ' Offense slot 9 maps to the h10 counters, row 9 of hoscoresheet and the hgoal tag
            ' "10". This is the last of the twenty scorer branches.
            h10g += 1
            h10p += 1
            hgoal(hscore) = "10"
            If VPOWERPLAY Or VPOWERPLAY2 Then
                h10shg += 1
                If h10notes = " " Then
                    h10notes = "SH"
                Else : h10notes += ",SH"
                End If
            ElseIf HPOWERPLAY Or HPOWERPLAY2 Then
                h10ppg += 1
                If h10notes = " " Then
                    h10notes = "PP"
                Else : h10notes += ",PP"
                End If
            End If
            hoscoresheet(6, 9).Value = h10notes
            hoscoresheet(3, 9).Value = h10p
            hoscoresheet(1, 9).Value = h10g
            hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If
        ' ClearGWG runs after the scorer's hgoal entry is written and before any assist is
        ' counted.
        ClearGWG()

        ' The first assist uses the same slot order as the scorer, defense before offense, and
        ' adds one assist and one point. An empty or unmatched assist1 changes nothing.
        If assist1 = Homedefense(0, 0).Value Then
            ' An assist changes only the assist and point counters and their two cells. Notes,
            ' hgoal and the short-handed and power-play counts stay as the scorer section left
            ' them, whatever power-play flags are set.
            h11a += 1
            h11p += 1
            hdscoresheet(3, 0).Value = h11p
            ' Column 2 shows the running assist total h11a, and column 3 shows points again, so
            ' both cells stay in step after the assist.
            hdscoresheet(2, 0).Value = h11a
            hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 1).Value Then
            ' First assist for defense slot 1 goes to h12a and h12p and to row 1 of hdscoresheet.
            h12a += 1
            h12p += 1
            hdscoresheet(3, 1).Value = h12p
            hdscoresheet(2, 1).Value = h12a
            hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 2).Value Then
            ' First assist for defense slot 2 goes to h13a and h13p and to row 2 of hdscoresheet.
            h13a += 1
            h13p += 1
            hdscoresheet(3, 2).Value = h13p
            hdscoresheet(2, 2).Value = h13a
            hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 3).Value Then
            ' First assist for defense slot 3 goes to h14a and h14p and to row 3 of hdscoresheet.
            h14a += 1
            h14p += 1
            hdscoresheet(3, 3).Value = h14p
            hdscoresheet(2, 3).Value = h14a
            hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 4).Value Then
            ' First assist for defense slot 4 goes to h15a and h15p and to row 4 of hdscoresheet.
            h15a += 1
            h15p += 1
            hdscoresheet(3, 4).Value = h15p
            hdscoresheet(2, 4).Value = h15a
            hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 5).Value Then
            ' First assist for defense slot 5 goes to h16a and h16p and to row 5 of hdscoresheet.
            h16a += 1
            h16p += 1
            hdscoresheet(3, 5).Value = h16p
            hdscoresheet(2, 5).Value = h16a
            hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 6).Value Then
            ' First assist for defense slot 6 goes to h17a and h17p and to row 6 of hdscoresheet.
            h17a += 1
            h17p += 1
            hdscoresheet(3, 6).Value = h17p
            hdscoresheet(2, 6).Value = h17a
            hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 7).Value Then
            ' First assist for defense slot 7 goes to h18a and h18p and to row 7 of hdscoresheet.
            h18a += 1
            h18p += 1
            hdscoresheet(3, 7).Value = h18p
            hdscoresheet(2, 7).Value = h18a
            hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 8).Value Then
            ' First assist for defense slot 8 goes to h19a and h19p and to row 8 of hdscoresheet.
            h19a += 1
            h19p += 1
            hdscoresheet(3, 8).Value = h19p
            hdscoresheet(2, 8).Value = h19a
            hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homedefense(0, 9).Value Then
            ' First assist for defense slot 9 goes to h20a and h20p and to row 9 of hdscoresheet.
            ' An unmatched value moves on to the offense slots.
            h20a += 1
            h20p += 1
            hdscoresheet(3, 9).Value = h20p
            hdscoresheet(2, 9).Value = h20a
            hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 0).Value Then
            ' After the ten defense slots, the offense grid is checked. Offense slot 0 gets h1a
            ' and h1p on row 0 of hoscoresheet.
            h1a += 1
            h1p += 1
            hoscoresheet(3, 0).Value = h1p
            hoscoresheet(2, 0).Value = h1a
            hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 1).Value Then
            ' Offense slot 1 assist goes to h2a and h2p and to row 1 of hoscoresheet.
            h2a += 1
            h2p += 1
            hoscoresheet(3, 1).Value = h2p
            hoscoresheet(2, 1).Value = h2a
            hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 2).Value Then
            ' Offense slot 2 assist goes to h3a and h3p and to row 2 of hoscoresheet.
            h3a += 1
            h3p += 1
            hoscoresheet(3, 2).Value = h3p
            hoscoresheet(2, 2).Value = h3a
            hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 3).Value Then
            ' Offense slot 3 assist goes to h4a and h4p and to row 3 of hoscoresheet.
            h4a += 1
            h4p += 1
            hoscoresheet(3, 3).Value = h4p
            hoscoresheet(2, 3).Value = h4a
            hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 4).Value Then
            ' Offense slot 4 assist goes to h5a and h5p and to row 4 of hoscoresheet.
            h5a += 1
            h5p += 1
            hoscoresheet(3, 4).Value = h5p
            hoscoresheet(2, 4).Value = h5a
            hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 5).Value Then
            ' Offense slot 5 assist goes to h6a and h6p and to row 5 of hoscoresheet.
            h6a += 1
            h6p += 1
            hoscoresheet(3, 5).Value = h6p
            hoscoresheet(2, 5).Value = h6a
            hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 6).Value Then
            ' Offense slot 6 assist goes to h7a and h7p and to row 6 of hoscoresheet.
            h7a += 1
            h7p += 1
            hoscoresheet(3, 6).Value = h7p
            hoscoresheet(2, 6).Value = h7a
            hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 7).Value Then
            ' Offense slot 7 assist goes to h8a and h8p and to row 7 of hoscoresheet.
            h8a += 1
            h8p += 1
            hoscoresheet(3, 7).Value = h8p
            hoscoresheet(2, 7).Value = h8a
            hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 8).Value Then
            ' Offense slot 8 assist goes to h9a and h9p and to row 8 of hoscoresheet.
            h9a += 1
            h9p += 1
            hoscoresheet(3, 8).Value = h9p
            hoscoresheet(2, 8).Value = h9a
            hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist1 = Homeoffense(0, 9).Value Then
            ' Offense slot 9 assist goes to h10a and h10p and to row 9 of hoscoresheet. This is
            ' the last branch for the first assist.
            h10a += 1
            h10p += 1
            hoscoresheet(3, 9).Value = h10p
            hoscoresheet(2, 9).Value = h10a
            hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If

        ' The assist2 <> assist1 test keeps one player from getting two assists when both fields
        ' hold the same value.
        If assist2 <> assist1 And assist2 = Homedefense(0, 0).Value Then
            ' The guard is repeated in every ElseIf, so an equal pair falls through all twenty
            ' branches. The slot then keeps the single assist given by the first-assist section.
            h11a += 1
            h11p += 1
            hdscoresheet(3, 0).Value = h11p
            hdscoresheet(2, 0).Value = h11a
            hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 1).Value Then
            ' Second assist for defense slot 1 goes to h12a and h12p on row 1 of hdscoresheet, the
            ' same cells the first-assist section uses.
            h12a += 1
            h12p += 1
            hdscoresheet(3, 1).Value = h12p
            hdscoresheet(2, 1).Value = h12a
            hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 2).Value Then
            ' Second assist for defense slot 2 goes to h13a and h13p on row 2.
            h13a += 1
            h13p += 1
            hdscoresheet(3, 2).Value = h13p
            hdscoresheet(2, 2).Value = h13a
            hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 3).Value Then
            ' Second assist for defense slot 3 goes to h14a and h14p on row 3.
            h14a += 1
            h14p += 1
            hdscoresheet(3, 3).Value = h14p
            hdscoresheet(2, 3).Value = h14a
            hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 4).Value Then
            ' Second assist for defense slot 4 goes to h15a and h15p on row 4.
            h15a += 1
            h15p += 1
            hdscoresheet(3, 4).Value = h15p
            hdscoresheet(2, 4).Value = h15a
            hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 5).Value Then
            ' Second assist for defense slot 5 goes to h16a and h16p on row 5.
            h16a += 1
            h16p += 1
            hdscoresheet(3, 5).Value = h16p
            hdscoresheet(2, 5).Value = h16a
            hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 6).Value Then
            ' Second assist for defense slot 6 goes to h17a and h17p on row 6.
            h17a += 1
            h17p += 1
            hdscoresheet(3, 6).Value = h17p
            hdscoresheet(2, 6).Value = h17a
            hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 7).Value Then
            ' Second assist for defense slot 7 goes to h18a and h18p on row 7.
            h18a += 1
            h18p += 1
            hdscoresheet(3, 7).Value = h18p
            hdscoresheet(2, 7).Value = h18a
            hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 8).Value Then
            ' Second assist for defense slot 8 goes to h19a and h19p on row 8.
            h19a += 1
            h19p += 1
            hdscoresheet(3, 8).Value = h19p
            hdscoresheet(2, 8).Value = h19a
            hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homedefense(0, 9).Value Then
            ' Second assist for defense slot 9 goes to h20a and h20p on row 9. An unmatched value
            ' moves on to the offense slots.
            h20a += 1
            h20p += 1
            hdscoresheet(3, 9).Value = h20p
            hdscoresheet(2, 9).Value = h20a
            hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 0).Value Then
            ' Second assist for offense slot 0 goes to h1a and h1p on row 0 of hoscoresheet.
            h1a += 1
            h1p += 1
            hoscoresheet(3, 0).Value = h1p
            hoscoresheet(2, 0).Value = h1a
            hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 1).Value Then
            ' Second assist for offense slot 1 goes to h2a and h2p on row 1 of hoscoresheet.
            h2a += 1
            h2p += 1
            hoscoresheet(3, 1).Value = h2p
            hoscoresheet(2, 1).Value = h2a
            hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 2).Value Then
            ' Second assist for offense slot 2 goes to h3a and h3p on row 2 of hoscoresheet.
            h3a += 1
            h3p += 1
            hoscoresheet(3, 2).Value = h3p
            hoscoresheet(2, 2).Value = h3a
            hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 3).Value Then
            ' Second assist for offense slot 3 goes to h4a and h4p on row 3 of hoscoresheet.
            h4a += 1
            h4p += 1
            hoscoresheet(3, 3).Value = h4p
            hoscoresheet(2, 3).Value = h4a
            hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 4).Value Then
            ' Second assist for offense slot 4 goes to h5a and h5p on row 4 of hoscoresheet.
            h5a += 1
            h5p += 1
            hoscoresheet(3, 4).Value = h5p
            hoscoresheet(2, 4).Value = h5a
            hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 5).Value Then
            ' Second assist for offense slot 5 goes to h6a and h6p on row 5 of hoscoresheet.
            h6a += 1
            h6p += 1
            hoscoresheet(3, 5).Value = h6p
            hoscoresheet(2, 5).Value = h6a
            hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 6).Value Then
            ' Second assist for offense slot 6 goes to h7a and h7p on row 6 of hoscoresheet.
            h7a += 1
            h7p += 1
            hoscoresheet(3, 6).Value = h7p
            hoscoresheet(2, 6).Value = h7a
            hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 7).Value Then
            ' Second assist for offense slot 7 goes to h8a and h8p on row 7 of hoscoresheet.
            h8a += 1
            h8p += 1
            hoscoresheet(3, 7).Value = h8p
            hoscoresheet(2, 7).Value = h8a
            hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 8).Value Then
            ' Second assist for offense slot 8 goes to h9a and h9p on row 8 of hoscoresheet.
            h9a += 1
            h9p += 1
            hoscoresheet(3, 8).Value = h9p
            hoscoresheet(2, 8).Value = h9a
            hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        ElseIf assist2 <> assist1 And assist2 = Homeoffense(0, 9).Value Then
            ' Second assist for offense slot 9 goes to h10a and h10p on row 9 of hoscoresheet.
            ' This is the last second-assist branch.
            h10a += 1
            h10p += 1
            hoscoresheet(3, 9).Value = h10p
            hoscoresheet(2, 9).Value = h10a
            hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
        End If

        ' On every home goal vhotmodeligible is cleared, and column 2 of all three visitorgoalie
        ' rows is set to 0, whichever goalie is in.
        vhotmodeligible = False
        ' These resets come before the goalie branch, so they happen even when none of the three
        ' vgoalie flags is set.
        visitorgoalie(2, 0).Value = 0 : visitorgoalie(2, 1).Value = 0 : visitorgoalie(2, 2).Value = 0
        ' Only one visitor goalie is charged, tested in the order 1, 2, 3. If none of the flags is
        ' set, no goals against or save percentage changes.
        If vgoalie1in Then
            ' Goals against is raised before the save percentage is worked out, so the new goal is
            ' included. The shot total vg1sh is read as it stands and is not changed here.
            vg1ga += 1
            ' The vgscoresheet row is the goalie number minus one. Column 0 holds goals against
            ' and column 3 holds the save percentage.
            vgscoresheet(0, 0).Value = vg1ga
            Dim savep As Decimal
            ' Save percentage is 100 minus goals against as a share of shots. Example: 3 goals on
            ' 25 shots gives 3 / 25 * 100 = 12, then 100 - 12 = 88.0. Another example: 2 on 30
            ' gives 6.667, then 93.333, shown as 93.3.
            savep = vg1ga / vg1sh * 100
            ' Turns the goals-against share into the saved share, so 12 becomes 88.
            savep = 100 - savep
            ' AwayFromZero rounds an exact midpoint up to one decimal. For example 87.25 becomes
            ' 87.3, where the default midpoint rule would give 87.2.
            savep = Math.Round(savep, 1, MidpointRounding.AwayFromZero)
            ' The rounded value goes to column 3 of row 0, next to the goals-against cell written
            ' above.
            vgscoresheet(3, 0).Value = savep
        ElseIf vgoalie2in Then
            ' Second goalie: vg2ga is raised and written to row 1 of vgscoresheet, and vg2sh is
            ' only read.
            vg2ga += 1
            vgscoresheet(0, 1).Value = vg2ga
            Dim savep As Decimal
            ' Same calculation for the second goalie, for example 4 goals on 40 shots gives 90.0.
            savep = vg2ga / vg2sh * 100
            ' Example for the second goalie: 5 goals on 50 shots gives 10, and 100 - 10 = 90.0.
            savep = 100 - savep
            savep = Math.Round(savep, 1, MidpointRounding.AwayFromZero)
            vgscoresheet(3, 1).Value = savep
        ElseIf vgoalie3in Then
            ' Third goalie: vg3ga is raised and written to row 2 of vgscoresheet, and vg3sh is
            ' only read.
            vg3ga += 1
            vgscoresheet(0, 2).Value = vg3ga
            Dim savep As Decimal
            ' Same calculation for the third goalie.
            savep = vg3ga / vg3sh * 100
            ' Example: 1 goal on 12 shots gives 8.333, then 91.667, which is rounded to 91.7.
            savep = 100 - savep
            savep = Math.Round(savep, 1, MidpointRounding.AwayFromZero)
            vgscoresheet(3, 2).Value = savep
        Else : End If

        ' Declared outside the If and used for both the home and the visitor count. The visitor
        ' count is rebuilt from its own base, not carried over from what the home loop left.
        Dim skatersleft As Integer
        ' Plus-minus changes only when the home team is not on a power play. A home power-play
        ' goal changes no one's plus-minus, while even-strength and short-handed goals do. The
        ' visitor minus section further down sits inside this same If.
        If Not HPOWERPLAY And Not HPOWERPLAY2 Then
            ' skatersleft counts the home skaters on the ice who should get a plus. It starts at 5. In
            ' period 4 it is 4 when TeamSelect.ComboBox4 has index 2 selected, and 3 when it has
            ' index 3.
            If period = 4 And TeamSelect.ComboBox4.SelectedIndex = 2 Then
                ' Example: period 4, ComboBox4 index 2, home goalie visible and no home penalties
                ' running gives 4. The scorer and two assisters take 3, and the loop credits one
                ' more skater.
                skatersleft = 4
            ElseIf period = 4 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
                ' Index 3 in period 4 starts the count at 3. Any other index in period 4, and
                ' every index in periods 1 to 3, uses 5.
                skatersleft = 3
            Else : skatersleft = 5
            End If
            ' A hidden home goalie adds one skater to the count, for example 5 becomes 6.
            If Not hgk.Visible Then skatersleft += 1
            ' A home penalty lowers the count by one only if its time is not "00:00" and matches
            ' none of the four visitor penalty times. Equal times are treated as offsetting and
            ' leave the count alone. Example: hpen1time "2:00" with vpen3time "2:00" changes
            ' nothing.
            If hpen1time <> "00:00" And hpen1time <> vpen1time And hpen1time <> vpen2time And hpen1time <> vpen3time And hpen1time <> vpen4time Then skatersleft -= 1
            ' Each of the four home penalty slots is tested on its own, so two unmatched penalties
            ' lower the count by 2. Example: base 5, with hpen1time "1:20" and hpen2time "0:45"
            ' and no equal visitor times, gives 3.
            If hpen2time <> "00:00" And hpen2time <> vpen1time And hpen2time <> vpen2time And hpen2time <> vpen3time And hpen2time <> vpen4time Then skatersleft -= 1
            If hpen3time <> "00:00" And hpen3time <> vpen1time And hpen3time <> vpen2time And hpen3time <> vpen3time And hpen3time <> vpen4time Then skatersleft -= 1
            If hpen4time <> "00:00" And hpen4time <> vpen1time And hpen4time <> vpen2time And hpen4time <> vpen3time And hpen4time <> vpen4time Then skatersleft -= 1
            ' The floor of 3 means the scorer and two assisters, which take at most 3 off below,
            ' can never push the count below 0 before the loop. Example: base 5 with two unmatched
            ' home penalties gives 3. A third unmatched penalty would give 2, which is raised back
            ' to 3.
            If skatersleft < 3 Then skatersleft = 3
            Dim ii As Integer
            If puckcarrier = Homedefense(0, 0).Value Then
                ii = Homedefense(1, 0).Value
                ' The scorer's own plus uses up one of the count.
                skatersleft -= 1
                h11pm += 1
                ' No highlight is set here, because the scoring section matched the same slot with
                ' the same comparisons and already highlighted this row.
                hdscoresheet(4, 0).Value = h11pm
            ElseIf puckcarrier = Homedefense(0, 1).Value Then
                ' Defense slot 1 scorer: ii comes from Homedefense column 1, row 1, and h12pm goes
                ' to hdscoresheet column 4, row 1.
                ii = Homedefense(1, 1).Value
                skatersleft -= 1
                h12pm += 1
                hdscoresheet(4, 1).Value = h12pm
            ElseIf puckcarrier = Homedefense(0, 2).Value Then
                ii = Homedefense(1, 2).Value
                skatersleft -= 1
                h13pm += 1
                hdscoresheet(4, 2).Value = h13pm
            ElseIf puckcarrier = Homedefense(0, 3).Value Then
                ii = Homedefense(1, 3).Value
                skatersleft -= 1
                h14pm += 1
                hdscoresheet(4, 3).Value = h14pm
            ElseIf puckcarrier = Homedefense(0, 4).Value Then
                ii = Homedefense(1, 4).Value
                skatersleft -= 1
                h15pm += 1
                hdscoresheet(4, 4).Value = h15pm
            ElseIf puckcarrier = Homedefense(0, 5).Value Then
                ii = Homedefense(1, 5).Value
                skatersleft -= 1
                h16pm += 1
                hdscoresheet(4, 5).Value = h16pm
            ElseIf puckcarrier = Homedefense(0, 6).Value Then
                ii = Homedefense(1, 6).Value
                skatersleft -= 1
                h17pm += 1
                hdscoresheet(4, 6).Value = h17pm
            ElseIf puckcarrier = Homedefense(0, 7).Value Then
                ii = Homedefense(1, 7).Value
                skatersleft -= 1
                h18pm += 1
                hdscoresheet(4, 7).Value = h18pm
            ElseIf puckcarrier = Homedefense(0, 8).Value Then
                ii = Homedefense(1, 8).Value
                skatersleft -= 1
                h19pm += 1
                hdscoresheet(4, 8).Value = h19pm
            ElseIf puckcarrier = Homedefense(0, 9).Value Then
                ii = Homedefense(1, 9).Value
                skatersleft -= 1
                h20pm += 1
                hdscoresheet(4, 9).Value = h20pm
            ElseIf puckcarrier = Homeoffense(0, 0).Value Then
                ' The offense scorer branches mirror the defense ones. ii comes from column 1 of
                ' Homeoffense and the plus goes to hoscoresheet column 4.
                ii = Homeoffense(1, 0).Value
                skatersleft -= 1
                h1pm += 1
                hoscoresheet(4, 0).Value = h1pm
            ElseIf puckcarrier = Homeoffense(0, 1).Value Then
                ii = Homeoffense(1, 1).Value
                skatersleft -= 1
                h2pm += 1
                hoscoresheet(4, 1).Value = h2pm
            ElseIf puckcarrier = Homeoffense(0, 2).Value Then
                ii = Homeoffense(1, 2).Value
                skatersleft -= 1
                h3pm += 1
                hoscoresheet(4, 2).Value = h3pm
            ElseIf puckcarrier = Homeoffense(0, 3).Value Then
                ii = Homeoffense(1, 3).Value
                skatersleft -= 1
                h4pm += 1
                hoscoresheet(4, 3).Value = h4pm
            ElseIf puckcarrier = Homeoffense(0, 4).Value Then
                ii = Homeoffense(1, 4).Value
                skatersleft -= 1
                h5pm += 1
                hoscoresheet(4, 4).Value = h5pm
            ElseIf puckcarrier = Homeoffense(0, 5).Value Then
                ii = Homeoffense(1, 5).Value
                skatersleft -= 1
                h6pm += 1
                hoscoresheet(4, 5).Value = h6pm
            ElseIf puckcarrier = Homeoffense(0, 6).Value Then
                ii = Homeoffense(1, 6).Value
                skatersleft -= 1
                h7pm += 1
                hoscoresheet(4, 6).Value = h7pm
            ElseIf puckcarrier = Homeoffense(0, 7).Value Then
                ii = Homeoffense(1, 7).Value
                skatersleft -= 1
                h8pm += 1
                hoscoresheet(4, 7).Value = h8pm
            ElseIf puckcarrier = Homeoffense(0, 8).Value Then
                ii = Homeoffense(1, 8).Value
                skatersleft -= 1
                h9pm += 1
                hoscoresheet(4, 8).Value = h9pm
            ElseIf puckcarrier = Homeoffense(0, 9).Value Then
                ii = Homeoffense(1, 9).Value
                skatersleft -= 1
                h10pm += 1
                hoscoresheet(4, 9).Value = h10pm
            End If
            ' The first assister also gets +1 and uses up one of the count. No match, as on an
            ' unassisted goal, leaves the count unchanged so one more on-ice skater is credited by
            ' the loop.
            If assist1 = Homedefense(0, 0).Value Then
                ' The assister branches do not change ii, so the loop starts on the scorer's line
                ' whatever line the assisters play on.
                skatersleft -= 1
                h11pm += 1
                hdscoresheet(4, 0).Value = h11pm
            ElseIf assist1 = Homedefense(0, 1).Value Then
                skatersleft -= 1
                h12pm += 1
                hdscoresheet(4, 1).Value = h12pm
            ElseIf assist1 = Homedefense(0, 2).Value Then
                skatersleft -= 1
                h13pm += 1
                hdscoresheet(4, 2).Value = h13pm
            ElseIf assist1 = Homedefense(0, 3).Value Then
                skatersleft -= 1
                h14pm += 1
                hdscoresheet(4, 3).Value = h14pm
            ElseIf assist1 = Homedefense(0, 4).Value Then
                skatersleft -= 1
                h15pm += 1
                hdscoresheet(4, 4).Value = h15pm
            ElseIf assist1 = Homedefense(0, 5).Value Then
                skatersleft -= 1
                h16pm += 1
                hdscoresheet(4, 5).Value = h16pm
            ElseIf assist1 = Homedefense(0, 6).Value Then
                skatersleft -= 1
                h17pm += 1
                hdscoresheet(4, 6).Value = h17pm
            ElseIf assist1 = Homedefense(0, 7).Value Then
                skatersleft -= 1
                h18pm += 1
                hdscoresheet(4, 7).Value = h18pm
            ElseIf assist1 = Homedefense(0, 8).Value Then
                skatersleft -= 1
                h19pm += 1
                hdscoresheet(4, 8).Value = h19pm
            ElseIf assist1 = Homedefense(0, 9).Value Then
                skatersleft -= 1
                h20pm += 1
                hdscoresheet(4, 9).Value = h20pm
            ElseIf assist1 = Homeoffense(0, 0).Value Then
                ' The offense first-assist branches raise h1pm to h10pm and write hoscoresheet
                ' column 4, one branch per slot.
                skatersleft -= 1
                h1pm += 1
                hoscoresheet(4, 0).Value = h1pm
            ElseIf assist1 = Homeoffense(0, 1).Value Then
                skatersleft -= 1
                h2pm += 1
                hoscoresheet(4, 1).Value = h2pm
            ElseIf assist1 = Homeoffense(0, 2).Value Then
                skatersleft -= 1
                h3pm += 1
                hoscoresheet(4, 2).Value = h3pm
            ElseIf assist1 = Homeoffense(0, 3).Value Then
                skatersleft -= 1
                h4pm += 1
                hoscoresheet(4, 3).Value = h4pm
            ElseIf assist1 = Homeoffense(0, 4).Value Then
                skatersleft -= 1
                h5pm += 1
                hoscoresheet(4, 4).Value = h5pm
            ElseIf assist1 = Homeoffense(0, 5).Value Then
                skatersleft -= 1
                h6pm += 1
                hoscoresheet(4, 5).Value = h6pm
            ElseIf assist1 = Homeoffense(0, 6).Value Then
                skatersleft -= 1
                h7pm += 1
                hoscoresheet(4, 6).Value = h7pm
            ElseIf assist1 = Homeoffense(0, 7).Value Then
                skatersleft -= 1
                h8pm += 1
                hoscoresheet(4, 7).Value = h8pm
            ElseIf assist1 = Homeoffense(0, 8).Value Then
                skatersleft -= 1
                h9pm += 1
                hoscoresheet(4, 8).Value = h9pm
            ElseIf assist1 = Homeoffense(0, 9).Value Then
                skatersleft -= 1
                h10pm += 1
                hoscoresheet(4, 9).Value = h10pm
            End If
            ' The second assister is found by the same slot search and handled the same way as the
            ' first, unless it holds the same value as assist1.
            If assist2 = assist1 Then
            ElseIf assist2 = Homedefense(0, 0).Value Then
                ' Example: a scorer plus two different matched assisters, from a count of 5, leave
                ' 2 for the loop. With assist2 equal to assist1, the count left is 3.
                skatersleft -= 1
                h11pm += 1
                hdscoresheet(4, 0).Value = h11pm
            ElseIf assist2 = Homedefense(0, 1).Value Then
                skatersleft -= 1
                h12pm += 1
                hdscoresheet(4, 1).Value = h12pm
            ElseIf assist2 = Homedefense(0, 2).Value Then
                skatersleft -= 1
                h13pm += 1
                hdscoresheet(4, 2).Value = h13pm
            ElseIf assist2 = Homedefense(0, 3).Value Then
                skatersleft -= 1
                h14pm += 1
                hdscoresheet(4, 3).Value = h14pm
            ElseIf assist2 = Homedefense(0, 4).Value Then
                skatersleft -= 1
                h15pm += 1
                hdscoresheet(4, 4).Value = h15pm
            ElseIf assist2 = Homedefense(0, 5).Value Then
                skatersleft -= 1
                h16pm += 1
                hdscoresheet(4, 5).Value = h16pm
            ElseIf assist2 = Homedefense(0, 6).Value Then
                skatersleft -= 1
                h17pm += 1
                hdscoresheet(4, 6).Value = h17pm
            ElseIf assist2 = Homedefense(0, 7).Value Then
                skatersleft -= 1
                h18pm += 1
                hdscoresheet(4, 7).Value = h18pm
            ElseIf assist2 = Homedefense(0, 8).Value Then
                skatersleft -= 1
                h19pm += 1
                hdscoresheet(4, 8).Value = h19pm
            ElseIf assist2 = Homedefense(0, 9).Value Then
                skatersleft -= 1
                h20pm += 1
                hdscoresheet(4, 9).Value = h20pm
            ElseIf assist2 = Homeoffense(0, 0).Value Then
                ' Offense slots for the second assister follow the same pattern, writing h1pm to
                ' h10pm to hoscoresheet column 4.
                skatersleft -= 1
                h1pm += 1
                hoscoresheet(4, 0).Value = h1pm
            ElseIf assist2 = Homeoffense(0, 1).Value Then
                skatersleft -= 1
                h2pm += 1
                hoscoresheet(4, 1).Value = h2pm
            ElseIf assist2 = Homeoffense(0, 2).Value Then
                skatersleft -= 1
                h3pm += 1
                hoscoresheet(4, 2).Value = h3pm
            ElseIf assist2 = Homeoffense(0, 3).Value Then
                skatersleft -= 1
                h4pm += 1
                hoscoresheet(4, 3).Value = h4pm
            ElseIf assist2 = Homeoffense(0, 4).Value Then
                skatersleft -= 1
                h5pm += 1
                hoscoresheet(4, 4).Value = h5pm
            ElseIf assist2 = Homeoffense(0, 5).Value Then
                skatersleft -= 1
                h6pm += 1
                hoscoresheet(4, 5).Value = h6pm
            ElseIf assist2 = Homeoffense(0, 6).Value Then
                skatersleft -= 1
                h7pm += 1
                hoscoresheet(4, 6).Value = h7pm
            ElseIf assist2 = Homeoffense(0, 7).Value Then
                skatersleft -= 1
                h8pm += 1
                hoscoresheet(4, 7).Value = h8pm
            ElseIf assist2 = Homeoffense(0, 8).Value Then
                skatersleft -= 1
                h9pm += 1
                hoscoresheet(4, 8).Value = h9pm
            ElseIf assist2 = Homeoffense(0, 9).Value Then
                skatersleft -= 1
                h10pm += 1
                hoscoresheet(4, 9).Value = h10pm
            End If
            ' Skips the loop when the scorer and assisters have already used up the count.
            ' Example: ComboBox4 index 3 in period 4 gives 3, the goalie is visible and no
            ' penalties are running, so the count stays 3. A scorer plus two assists brings it to
            ' 0 and no one else is credited.
            If skatersleft <> Nothing Then
                ' Loops until every skater still owed on the ice has been credited. For an
                ' Integer, comparing to Nothing is comparing to 0. Each pass credits every
                ' eligible home skater whose line number (column 1) equals ii, then moves on to
                ' the next line. The skatersleft > 0 test inside each condition stops crediting partway
                ' through a pass once the count reaches 0, so no more skaters than counted get a
                ' plus.
                Do While skatersleft <> Nothing
                    ' A slot is credited only if all of these hold. Its line equals ii. It is not
                    ' the scorer or either assister, who were credited above. It matches none of
                    ' hpen1check to hpen4check. The count is still above 0. Its name does not
                    ' start with a space, since blank slots start with one. Its hostatus is not
                    ' "OUT". Offense slots are scanned before defense slots, so within a line
                    ' offense players are filled first.
                    If Homeoffense(1, 0).Value = ii And Homeoffense(0, 0).Value <> puckcarrier And Homeoffense(0, 0).Value <> assist1 And Homeoffense(0, 0).Value <> assist2 And Homeoffense(0, 0).Value <> hpen1check And Homeoffense(0, 0).Value <> hpen2check And Homeoffense(0, 0).Value <> hpen3check And Homeoffense(0, 0).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 0).Value.substring(0, 1) <> " " And hostatus(0) <> "OUT" Then
                        ' The count drops as soon as a skater is credited. That lets the
                        ' skatersleft > 0 test in the later conditions of the same pass stop
                        ' further credits.
                        skatersleft -= 1 : h1pm += 1 : hoscoresheet(4, 0).Value = h1pm
                        ' The credited row is highlighted the same way as the scorer and assister
                        ' rows.
                        hoscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 1).Value = ii And Homeoffense(0, 1).Value <> puckcarrier And Homeoffense(0, 1).Value <> assist1 And Homeoffense(0, 1).Value <> assist2 And Homeoffense(0, 1).Value <> hpen1check And Homeoffense(0, 1).Value <> hpen2check And Homeoffense(0, 1).Value <> hpen3check And Homeoffense(0, 1).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 1).Value.substring(0, 1) <> " " And hostatus(1) <> "OUT" Then
                        skatersleft -= 1 : h2pm += 1 : hoscoresheet(4, 1).Value = h2pm
                        hoscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' A name equal to any of hpen1check to hpen4check is skipped, so that player
                    ' gets no plus even when their line is on.
                    If Homeoffense(1, 2).Value = ii And Homeoffense(0, 2).Value <> puckcarrier And Homeoffense(0, 2).Value <> assist1 And Homeoffense(0, 2).Value <> assist2 And Homeoffense(0, 2).Value <> hpen1check And Homeoffense(0, 2).Value <> hpen2check And Homeoffense(0, 2).Value <> hpen3check And Homeoffense(0, 2).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 2).Value.substring(0, 1) <> " " And hostatus(2) <> "OUT" Then
                        skatersleft -= 1 : h3pm += 1 : hoscoresheet(4, 2).Value = h3pm
                        hoscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' hostatus is indexed by the slot number, so hostatus(3) belongs to row 3 of
                    ' Homeoffense.
                    If Homeoffense(1, 3).Value = ii And Homeoffense(0, 3).Value <> puckcarrier And Homeoffense(0, 3).Value <> assist1 And Homeoffense(0, 3).Value <> assist2 And Homeoffense(0, 3).Value <> hpen1check And Homeoffense(0, 3).Value <> hpen2check And Homeoffense(0, 3).Value <> hpen3check And Homeoffense(0, 3).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 3).Value.substring(0, 1) <> " " And hostatus(3) <> "OUT" Then
                        skatersleft -= 1 : h4pm += 1 : hoscoresheet(4, 3).Value = h4pm
                        hoscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 4).Value = ii And Homeoffense(0, 4).Value <> puckcarrier And Homeoffense(0, 4).Value <> assist1 And Homeoffense(0, 4).Value <> assist2 And Homeoffense(0, 4).Value <> hpen1check And Homeoffense(0, 4).Value <> hpen2check And Homeoffense(0, 4).Value <> hpen3check And Homeoffense(0, 4).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 4).Value.substring(0, 1) <> " " And hostatus(4) <> "OUT" Then
                        skatersleft -= 1 : h5pm += 1 : hoscoresheet(4, 4).Value = h5pm
                        hoscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 5).Value = ii And Homeoffense(0, 5).Value <> puckcarrier And Homeoffense(0, 5).Value <> assist1 And Homeoffense(0, 5).Value <> assist2 And Homeoffense(0, 5).Value <> hpen1check And Homeoffense(0, 5).Value <> hpen2check And Homeoffense(0, 5).Value <> hpen3check And Homeoffense(0, 5).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 5).Value.substring(0, 1) <> " " And hostatus(5) <> "OUT" Then
                        skatersleft -= 1 : h6pm += 1 : hoscoresheet(4, 5).Value = h6pm
                        hoscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 6).Value = ii And Homeoffense(0, 6).Value <> puckcarrier And Homeoffense(0, 6).Value <> assist1 And Homeoffense(0, 6).Value <> assist2 And Homeoffense(0, 6).Value <> hpen1check And Homeoffense(0, 6).Value <> hpen2check And Homeoffense(0, 6).Value <> hpen3check And Homeoffense(0, 6).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 6).Value.substring(0, 1) <> " " And hostatus(6) <> "OUT" Then
                        skatersleft -= 1 : h7pm += 1 : hoscoresheet(4, 6).Value = h7pm
                        hoscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 7).Value = ii And Homeoffense(0, 7).Value <> puckcarrier And Homeoffense(0, 7).Value <> assist1 And Homeoffense(0, 7).Value <> assist2 And Homeoffense(0, 7).Value <> hpen1check And Homeoffense(0, 7).Value <> hpen2check And Homeoffense(0, 7).Value <> hpen3check And Homeoffense(0, 7).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 7).Value.substring(0, 1) <> " " And hostatus(7) <> "OUT" Then
                        skatersleft -= 1 : h8pm += 1 : hoscoresheet(4, 7).Value = h8pm
                        hoscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 8).Value = ii And Homeoffense(0, 8).Value <> puckcarrier And Homeoffense(0, 8).Value <> assist1 And Homeoffense(0, 8).Value <> assist2 And Homeoffense(0, 8).Value <> hpen1check And Homeoffense(0, 8).Value <> hpen2check And Homeoffense(0, 8).Value <> hpen3check And Homeoffense(0, 8).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 8).Value.substring(0, 1) <> " " And hostatus(8) <> "OUT" Then
                        skatersleft -= 1 : h9pm += 1 : hoscoresheet(4, 8).Value = h9pm
                        hoscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homeoffense(1, 9).Value = ii And Homeoffense(0, 9).Value <> puckcarrier And Homeoffense(0, 9).Value <> assist1 And Homeoffense(0, 9).Value <> assist2 And Homeoffense(0, 9).Value <> hpen1check And Homeoffense(0, 9).Value <> hpen2check And Homeoffense(0, 9).Value <> hpen3check And Homeoffense(0, 9).Value <> hpen4check And skatersleft > 0 And Homeoffense(0, 9).Value.substring(0, 1) <> " " And hostatus(9) <> "OUT" Then
                        skatersleft -= 1 : h10pm += 1 : hoscoresheet(4, 9).Value = h10pm
                        hoscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hoscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' Defense slots on the same line are only reached after all ten offense slots
                    ' have been checked in this pass.
                    If Homedefense(1, 0).Value = ii And Homedefense(0, 0).Value <> puckcarrier And Homedefense(0, 0).Value <> assist1 And Homedefense(0, 0).Value <> assist2 And Homedefense(0, 0).Value <> hpen1check And Homedefense(0, 0).Value <> hpen2check And Homedefense(0, 0).Value <> hpen3check And Homedefense(0, 0).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 0).Value.substring(0, 1) <> " " And hdstatus(0) <> "OUT" Then
                        ' Defense credits raise h11pm to h20pm and write hdscoresheet column 4,
                        ' the same column the scorer and assister steps above use, and hdstatus
                        ' takes the place of hostatus.
                        skatersleft -= 1 : h11pm += 1 : hdscoresheet(4, 0).Value = h11pm
                        hdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 1).Value = ii And Homedefense(0, 1).Value <> puckcarrier And Homedefense(0, 1).Value <> assist1 And Homedefense(0, 1).Value <> assist2 And Homedefense(0, 1).Value <> hpen1check And Homedefense(0, 1).Value <> hpen2check And Homedefense(0, 1).Value <> hpen3check And Homedefense(0, 1).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 1).Value.substring(0, 1) <> " " And hdstatus(1) <> "OUT" Then
                        skatersleft -= 1 : h12pm += 1 : hdscoresheet(4, 1).Value = h12pm
                        hdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 2).Value = ii And Homedefense(0, 2).Value <> puckcarrier And Homedefense(0, 2).Value <> assist1 And Homedefense(0, 2).Value <> assist2 And Homedefense(0, 2).Value <> hpen1check And Homedefense(0, 2).Value <> hpen2check And Homedefense(0, 2).Value <> hpen3check And Homedefense(0, 2).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 2).Value.substring(0, 1) <> " " And hdstatus(2) <> "OUT" Then
                        skatersleft -= 1 : h13pm += 1 : hdscoresheet(4, 2).Value = h13pm
                        hdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 3).Value = ii And Homedefense(0, 3).Value <> puckcarrier And Homedefense(0, 3).Value <> assist1 And Homedefense(0, 3).Value <> assist2 And Homedefense(0, 3).Value <> hpen1check And Homedefense(0, 3).Value <> hpen2check And Homedefense(0, 3).Value <> hpen3check And Homedefense(0, 3).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 3).Value.substring(0, 1) <> " " And hdstatus(3) <> "OUT" Then
                        skatersleft -= 1 : h14pm += 1 : hdscoresheet(4, 3).Value = h14pm
                        hdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 4).Value = ii And Homedefense(0, 4).Value <> puckcarrier And Homedefense(0, 4).Value <> assist1 And Homedefense(0, 4).Value <> assist2 And Homedefense(0, 4).Value <> hpen1check And Homedefense(0, 4).Value <> hpen2check And Homedefense(0, 4).Value <> hpen3check And Homedefense(0, 4).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 4).Value.substring(0, 1) <> " " And hdstatus(4) <> "OUT" Then
                        skatersleft -= 1 : h15pm += 1 : hdscoresheet(4, 4).Value = h15pm
                        hdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 5).Value = ii And Homedefense(0, 5).Value <> puckcarrier And Homedefense(0, 5).Value <> assist1 And Homedefense(0, 5).Value <> assist2 And Homedefense(0, 5).Value <> hpen1check And Homedefense(0, 5).Value <> hpen2check And Homedefense(0, 5).Value <> hpen3check And Homedefense(0, 5).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 5).Value.substring(0, 1) <> " " And hdstatus(5) <> "OUT" Then
                        skatersleft -= 1 : h16pm += 1 : hdscoresheet(4, 5).Value = h16pm
                        hdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 6).Value = ii And Homedefense(0, 6).Value <> puckcarrier And Homedefense(0, 6).Value <> assist1 And Homedefense(0, 6).Value <> assist2 And Homedefense(0, 6).Value <> hpen1check And Homedefense(0, 6).Value <> hpen2check And Homedefense(0, 6).Value <> hpen3check And Homedefense(0, 6).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 6).Value.substring(0, 1) <> " " And hdstatus(6) <> "OUT" Then
                        skatersleft -= 1 : h17pm += 1 : hdscoresheet(4, 6).Value = h17pm
                        hdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 7).Value = ii And Homedefense(0, 7).Value <> puckcarrier And Homedefense(0, 7).Value <> assist1 And Homedefense(0, 7).Value <> assist2 And Homedefense(0, 7).Value <> hpen1check And Homedefense(0, 7).Value <> hpen2check And Homedefense(0, 7).Value <> hpen3check And Homedefense(0, 7).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 7).Value.substring(0, 1) <> " " And hdstatus(7) <> "OUT" Then
                        skatersleft -= 1 : h18pm += 1 : hdscoresheet(4, 7).Value = h18pm
                        hdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 8).Value = ii And Homedefense(0, 8).Value <> puckcarrier And Homedefense(0, 8).Value <> assist1 And Homedefense(0, 8).Value <> assist2 And Homedefense(0, 8).Value <> hpen1check And Homedefense(0, 8).Value <> hpen2check And Homedefense(0, 8).Value <> hpen3check And Homedefense(0, 8).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 8).Value.substring(0, 1) <> " " And hdstatus(8) <> "OUT" Then
                        skatersleft -= 1 : h19pm += 1 : hdscoresheet(4, 8).Value = h19pm
                        hdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If Homedefense(1, 9).Value = ii And Homedefense(0, 9).Value <> puckcarrier And Homedefense(0, 9).Value <> assist1 And Homedefense(0, 9).Value <> assist2 And Homedefense(0, 9).Value <> hpen1check And Homedefense(0, 9).Value <> hpen2check And Homedefense(0, 9).Value <> hpen3check And Homedefense(0, 9).Value <> hpen4check And skatersleft > 0 And Homedefense(0, 9).Value.substring(0, 1) <> " " And hdstatus(9) <> "OUT" Then
                        skatersleft -= 1 : h20pm += 1 : hdscoresheet(4, 9).Value = h20pm
                        hdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : hdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' Move on to the next line for the next pass.
                    ii += 1
                    If ii = 5 Then ii = 1
                Loop
            End If

            ' The visitor count is rebuilt the same way as the home one. It uses the visitor
            ' goalie's visibility (vgk) and the visitor penalties whose times match no home
            ' penalty.
            If period = 4 And TeamSelect.ComboBox4.SelectedIndex = 2 Then
                ' Example: period 4, index 2, visitor goalie visible and one visitor penalty whose
                ' time no home penalty shares gives 3. passdefender takes one, and the loop
                ' charges two.
                skatersleft = 4
            ElseIf period = 4 And TeamSelect.ComboBox4.SelectedIndex = 3 Then
                ' Index 3 in period 4 starts the visitor count at 3 as well. With no penalties and
                ' a visible goalie, passdefender takes one and the loop charges two.
                skatersleft = 3
            Else : skatersleft = 5
            End If
            ' A hidden visitor goalie adds one skater to be charged.
            If Not vgk.Visible Then skatersleft += 1
            ' Visitor penalties with a time equal to any home penalty time are treated as
            ' offsetting and do not lower the count.
            If vpen1time <> "00:00" And vpen1time <> hpen1time And vpen1time <> hpen2time And vpen1time <> hpen3time And vpen1time <> hpen4time Then skatersleft -= 1
            ' Example: base 5, with vpen1time "1:40" equal to hpen2time and vpen2time "0:50"
            ' matching no home time, lowers the count only once, to 4.
            If vpen2time <> "00:00" And vpen2time <> hpen1time And vpen2time <> hpen2time And vpen2time <> hpen3time And vpen2time <> hpen4time Then skatersleft -= 1
            If vpen3time <> "00:00" And vpen3time <> hpen1time And vpen3time <> hpen2time And vpen3time <> hpen3time And vpen3time <> hpen4time Then skatersleft -= 1
            If vpen4time <> "00:00" And vpen4time <> hpen1time And vpen4time <> hpen2time And vpen4time <> hpen3time And vpen4time <> hpen4time Then skatersleft -= 1
            ' After this floor the count is at least 3. The passdefender step below takes at most
            ' one, so the visitor loop always runs and charges at least two more visitors.
            If skatersleft < 3 Then skatersleft = 3
            ' passdefender is charged -1 first and sets the starting line ii. If passdefender
            ' matches no visitor slot, the count is not reduced here, and ii keeps whatever value
            ' the home loop left it at.
            If passdefender = visitordefense(0, 0).Value Then
                ' ii is overwritten with passdefender's line, so the visitor loop starts on that
                ' line instead of the home scorer's.
                ii = visitordefense(1, 0).Value
                skatersleft -= 1
                ' Visitor plus-minus goes down, the opposite direction from the home credits.
                v11pm -= 1
                vdscoresheet(4, 0).Value = v11pm
                ' The visitor row is highlighted here, because no earlier step in this method
                ' touched the visitor scoresheets.
                vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 1).Value Then
                ' Defense slot 1 of the visitors: v12pm drops and vdscoresheet column 4, row 1 is
                ' rewritten.
                ii = visitordefense(1, 1).Value
                skatersleft -= 1
                v12pm -= 1
                vdscoresheet(4, 1).Value = v12pm
                vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 2).Value Then
                ii = visitordefense(1, 2).Value
                skatersleft -= 1
                v13pm -= 1
                vdscoresheet(4, 2).Value = v13pm
                vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 3).Value Then
                ii = visitordefense(1, 3).Value
                skatersleft -= 1
                v14pm -= 1
                vdscoresheet(4, 3).Value = v14pm
                vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 4).Value Then
                ii = visitordefense(1, 4).Value
                skatersleft -= 1
                v15pm -= 1
                vdscoresheet(4, 4).Value = v15pm
                vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 5).Value Then
                ii = visitordefense(1, 5).Value
                skatersleft -= 1
                v16pm -= 1
                vdscoresheet(4, 5).Value = v16pm
                vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 6).Value Then
                ii = visitordefense(1, 6).Value
                skatersleft -= 1
                v17pm -= 1
                vdscoresheet(4, 6).Value = v17pm
                vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 7).Value Then
                ii = visitordefense(1, 7).Value
                skatersleft -= 1
                v18pm -= 1
                vdscoresheet(4, 7).Value = v18pm
                vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 8).Value Then
                ii = visitordefense(1, 8).Value
                skatersleft -= 1
                v19pm -= 1
                vdscoresheet(4, 8).Value = v19pm
                vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitordefense(0, 9).Value Then
                ii = visitordefense(1, 9).Value
                skatersleft -= 1
                v20pm -= 1
                vdscoresheet(4, 9).Value = v20pm
                vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 0).Value Then
                ' The offense branches mirror the defense ones. They take the line from column 1
                ' of visitoroffense and lower v1pm to v10pm on voscoresheet.
                ii = visitoroffense(1, 0).Value
                skatersleft -= 1
                v1pm -= 1
                voscoresheet(4, 0).Value = v1pm
                voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 1).Value Then
                ii = visitoroffense(1, 1).Value
                skatersleft -= 1
                v2pm -= 1
                voscoresheet(4, 1).Value = v2pm
                voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 2).Value Then
                ii = visitoroffense(1, 2).Value
                skatersleft -= 1
                v3pm -= 1
                voscoresheet(4, 2).Value = v3pm
                voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 3).Value Then
                ii = visitoroffense(1, 3).Value
                skatersleft -= 1
                v4pm -= 1
                voscoresheet(4, 3).Value = v4pm
                voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 4).Value Then
                ii = visitoroffense(1, 4).Value
                skatersleft -= 1
                v5pm -= 1
                voscoresheet(4, 4).Value = v5pm
                voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 5).Value Then
                ii = visitoroffense(1, 5).Value
                skatersleft -= 1
                v6pm -= 1
                voscoresheet(4, 5).Value = v6pm
                voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 6).Value Then
                ii = visitoroffense(1, 6).Value
                skatersleft -= 1
                v7pm -= 1
                voscoresheet(4, 6).Value = v7pm
                voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 7).Value Then
                ii = visitoroffense(1, 7).Value
                skatersleft -= 1
                v8pm -= 1
                voscoresheet(4, 7).Value = v8pm
                voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 8).Value Then
                ii = visitoroffense(1, 8).Value
                skatersleft -= 1
                v9pm -= 1
                voscoresheet(4, 8).Value = v9pm
                voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            ElseIf passdefender = visitoroffense(0, 9).Value Then
                ii = visitoroffense(1, 9).Value
                skatersleft -= 1
                v10pm -= 1
                voscoresheet(4, 9).Value = v10pm
                voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
            End If
            ' The same line-by-line cycle as the home loop, but it subtracts one from each
            ' eligible visitor's plus-minus.
            If skatersleft <> Nothing Then
                ' Same stopping rule as the home loop. The count only falls through the charges
                ' below, and the loop ends once it reaches 0.
                Do While skatersleft <> Nothing
                    ' Visitor eligibility mirrors the home rules. It uses vpen1check to vpen4check
                    ' and vostatus or vdstatus, and also skips passdefender, who was already
                    ' charged above.
                    If visitoroffense(1, 0).Value = ii And visitoroffense(0, 0).Value <> puckcarrier And visitoroffense(0, 0).Value <> assist1 And visitoroffense(0, 0).Value <> assist2 And visitoroffense(0, 0).Value <> vpen1check And visitoroffense(0, 0).Value <> vpen2check And visitoroffense(0, 0).Value <> vpen3check And visitoroffense(0, 0).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 0).Value <> passdefender And visitoroffense(0, 0).Value.substring(0, 1) <> " " And vostatus(0) <> "OUT" Then
                        ' Each charge lowers one of v1pm to v10pm and writes voscoresheet column
                        ' 4. The count drops at once, so later tests in the pass see the new
                        ' value.
                        skatersleft -= 1 : v1pm -= 1 : voscoresheet(4, 0).Value = v1pm
                        voscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 1).Value = ii And visitoroffense(0, 1).Value <> puckcarrier And visitoroffense(0, 1).Value <> assist1 And visitoroffense(0, 1).Value <> assist2 And visitoroffense(0, 1).Value <> vpen1check And visitoroffense(0, 1).Value <> vpen2check And visitoroffense(0, 1).Value <> vpen3check And visitoroffense(0, 1).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 1).Value <> passdefender And visitoroffense(0, 1).Value.substring(0, 1) <> " " And vostatus(1) <> "OUT" Then
                        ' A visitor whose name equals any of vpen1check to vpen4check is not
                        ' charged. A penalty slot cleared at the end of this method holds "---"
                        ' there.
                        skatersleft -= 1 : v2pm -= 1 : voscoresheet(4, 1).Value = v2pm
                        voscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 2).Value = ii And visitoroffense(0, 2).Value <> puckcarrier And visitoroffense(0, 2).Value <> assist1 And visitoroffense(0, 2).Value <> assist2 And visitoroffense(0, 2).Value <> vpen1check And visitoroffense(0, 2).Value <> vpen2check And visitoroffense(0, 2).Value <> vpen3check And visitoroffense(0, 2).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 2).Value <> passdefender And visitoroffense(0, 2).Value.substring(0, 1) <> " " And vostatus(2) <> "OUT" Then
                        ' vostatus is indexed by slot number the same way hostatus is, so
                        ' vostatus(2) belongs to row 2 of visitoroffense.
                        skatersleft -= 1 : v3pm -= 1 : voscoresheet(4, 2).Value = v3pm
                        voscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 3).Value = ii And visitoroffense(0, 3).Value <> puckcarrier And visitoroffense(0, 3).Value <> assist1 And visitoroffense(0, 3).Value <> assist2 And visitoroffense(0, 3).Value <> vpen1check And visitoroffense(0, 3).Value <> vpen2check And visitoroffense(0, 3).Value <> vpen3check And visitoroffense(0, 3).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 3).Value <> passdefender And visitoroffense(0, 3).Value.substring(0, 1) <> " " And vostatus(3) <> "OUT" Then
                        skatersleft -= 1 : v4pm -= 1 : voscoresheet(4, 3).Value = v4pm
                        voscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 4).Value = ii And visitoroffense(0, 4).Value <> puckcarrier And visitoroffense(0, 4).Value <> assist1 And visitoroffense(0, 4).Value <> assist2 And visitoroffense(0, 4).Value <> vpen1check And visitoroffense(0, 4).Value <> vpen2check And visitoroffense(0, 4).Value <> vpen3check And visitoroffense(0, 4).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 4).Value <> passdefender And visitoroffense(0, 4).Value.substring(0, 1) <> " " And vostatus(4) <> "OUT" Then
                        skatersleft -= 1 : v5pm -= 1 : voscoresheet(4, 4).Value = v5pm
                        voscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 5).Value = ii And visitoroffense(0, 5).Value <> puckcarrier And visitoroffense(0, 5).Value <> assist1 And visitoroffense(0, 5).Value <> assist2 And visitoroffense(0, 5).Value <> vpen1check And visitoroffense(0, 5).Value <> vpen2check And visitoroffense(0, 5).Value <> vpen3check And visitoroffense(0, 5).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 5).Value <> passdefender And visitoroffense(0, 5).Value.substring(0, 1) <> " " And vostatus(5) <> "OUT" Then
                        skatersleft -= 1 : v6pm -= 1 : voscoresheet(4, 5).Value = v6pm
                        voscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 6).Value = ii And visitoroffense(0, 6).Value <> puckcarrier And visitoroffense(0, 6).Value <> assist1 And visitoroffense(0, 6).Value <> assist2 And visitoroffense(0, 6).Value <> vpen1check And visitoroffense(0, 6).Value <> vpen2check And visitoroffense(0, 6).Value <> vpen3check And visitoroffense(0, 6).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 6).Value <> passdefender And visitoroffense(0, 6).Value.substring(0, 1) <> " " And vostatus(6) <> "OUT" Then
                        skatersleft -= 1 : v7pm -= 1 : voscoresheet(4, 6).Value = v7pm
                        voscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 7).Value = ii And visitoroffense(0, 7).Value <> puckcarrier And visitoroffense(0, 7).Value <> assist1 And visitoroffense(0, 7).Value <> assist2 And visitoroffense(0, 7).Value <> vpen1check And visitoroffense(0, 7).Value <> vpen2check And visitoroffense(0, 7).Value <> vpen3check And visitoroffense(0, 7).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 7).Value <> passdefender And visitoroffense(0, 7).Value.substring(0, 1) <> " " And vostatus(7) <> "OUT" Then
                        skatersleft -= 1 : v8pm -= 1 : voscoresheet(4, 7).Value = v8pm
                        voscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 8).Value = ii And visitoroffense(0, 8).Value <> puckcarrier And visitoroffense(0, 8).Value <> assist1 And visitoroffense(0, 8).Value <> assist2 And visitoroffense(0, 8).Value <> vpen1check And visitoroffense(0, 8).Value <> vpen2check And visitoroffense(0, 8).Value <> vpen3check And visitoroffense(0, 8).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 8).Value <> passdefender And visitoroffense(0, 8).Value.substring(0, 1) <> " " And vostatus(8) <> "OUT" Then
                        skatersleft -= 1 : v9pm -= 1 : voscoresheet(4, 8).Value = v9pm
                        voscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitoroffense(1, 9).Value = ii And visitoroffense(0, 9).Value <> puckcarrier And visitoroffense(0, 9).Value <> assist1 And visitoroffense(0, 9).Value <> assist2 And visitoroffense(0, 9).Value <> vpen1check And visitoroffense(0, 9).Value <> vpen2check And visitoroffense(0, 9).Value <> vpen3check And visitoroffense(0, 9).Value <> vpen4check And skatersleft > 0 And visitoroffense(0, 9).Value <> passdefender And visitoroffense(0, 9).Value.substring(0, 1) <> " " And vostatus(9) <> "OUT" Then
                        skatersleft -= 1 : v10pm -= 1 : voscoresheet(4, 9).Value = v10pm
                        voscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : voscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ' Visitor defense slots on the current line are charged only after the ten
                    ' offense slots, lowering v11pm to v20pm in vdscoresheet column 4.
                    If visitordefense(1, 0).Value = ii And visitordefense(0, 0).Value <> puckcarrier And visitordefense(0, 0).Value <> assist1 And visitordefense(0, 0).Value <> assist2 And visitordefense(0, 0).Value <> vpen1check And visitordefense(0, 0).Value <> vpen2check And visitordefense(0, 0).Value <> vpen3check And visitordefense(0, 0).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 0).Value <> passdefender And visitordefense(0, 0).Value.substring(0, 1) <> " " And vdstatus(0) <> "OUT" Then
                        skatersleft -= 1 : v11pm -= 1 : vdscoresheet(4, 0).Value = v11pm
                        vdscoresheet.Rows(0).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(0).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 1).Value = ii And visitordefense(0, 1).Value <> puckcarrier And visitordefense(0, 1).Value <> assist1 And visitordefense(0, 1).Value <> assist2 And visitordefense(0, 1).Value <> vpen1check And visitordefense(0, 1).Value <> vpen2check And visitordefense(0, 1).Value <> vpen3check And visitordefense(0, 1).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 1).Value <> passdefender And visitordefense(0, 1).Value.substring(0, 1) <> " " And vdstatus(1) <> "OUT" Then
                        skatersleft -= 1 : v12pm -= 1 : vdscoresheet(4, 1).Value = v12pm
                        vdscoresheet.Rows(1).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(1).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 2).Value = ii And visitordefense(0, 2).Value <> puckcarrier And visitordefense(0, 2).Value <> assist1 And visitordefense(0, 2).Value <> assist2 And visitordefense(0, 2).Value <> vpen1check And visitordefense(0, 2).Value <> vpen2check And visitordefense(0, 2).Value <> vpen3check And visitordefense(0, 2).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 2).Value <> passdefender And visitordefense(0, 2).Value.substring(0, 1) <> " " And vdstatus(2) <> "OUT" Then
                        skatersleft -= 1 : v13pm -= 1 : vdscoresheet(4, 2).Value = v13pm
                        vdscoresheet.Rows(2).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(2).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 3).Value = ii And visitordefense(0, 3).Value <> puckcarrier And visitordefense(0, 3).Value <> assist1 And visitordefense(0, 3).Value <> assist2 And visitordefense(0, 3).Value <> vpen1check And visitordefense(0, 3).Value <> vpen2check And visitordefense(0, 3).Value <> vpen3check And visitordefense(0, 3).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 3).Value <> passdefender And visitordefense(0, 3).Value.substring(0, 1) <> " " And vdstatus(3) <> "OUT" Then
                        skatersleft -= 1 : v14pm -= 1 : vdscoresheet(4, 3).Value = v14pm
                        vdscoresheet.Rows(3).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(3).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 4).Value = ii And visitordefense(0, 4).Value <> puckcarrier And visitordefense(0, 4).Value <> assist1 And visitordefense(0, 4).Value <> assist2 And visitordefense(0, 4).Value <> vpen1check And visitordefense(0, 4).Value <> vpen2check And visitordefense(0, 4).Value <> vpen3check And visitordefense(0, 4).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 4).Value <> passdefender And visitordefense(0, 4).Value.substring(0, 1) <> " " And vdstatus(4) <> "OUT" Then
                        skatersleft -= 1 : v15pm -= 1 : vdscoresheet(4, 4).Value = v15pm
                        vdscoresheet.Rows(4).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(4).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 5).Value = ii And visitordefense(0, 5).Value <> puckcarrier And visitordefense(0, 5).Value <> assist1 And visitordefense(0, 5).Value <> assist2 And visitordefense(0, 5).Value <> vpen1check And visitordefense(0, 5).Value <> vpen2check And visitordefense(0, 5).Value <> vpen3check And visitordefense(0, 5).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 5).Value <> passdefender And visitordefense(0, 5).Value.substring(0, 1) <> " " And vdstatus(5) <> "OUT" Then
                        skatersleft -= 1 : v16pm -= 1 : vdscoresheet(4, 5).Value = v16pm
                        vdscoresheet.Rows(5).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(5).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 6).Value = ii And visitordefense(0, 6).Value <> puckcarrier And visitordefense(0, 6).Value <> assist1 And visitordefense(0, 6).Value <> assist2 And visitordefense(0, 6).Value <> vpen1check And visitordefense(0, 6).Value <> vpen2check And visitordefense(0, 6).Value <> vpen3check And visitordefense(0, 6).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 6).Value <> passdefender And visitordefense(0, 6).Value.substring(0, 1) <> " " And vdstatus(6) <> "OUT" Then
                        skatersleft -= 1 : v17pm -= 1 : vdscoresheet(4, 6).Value = v17pm
                        vdscoresheet.Rows(6).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(6).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 7).Value = ii And visitordefense(0, 7).Value <> puckcarrier And visitordefense(0, 7).Value <> assist1 And visitordefense(0, 7).Value <> assist2 And visitordefense(0, 7).Value <> vpen1check And visitordefense(0, 7).Value <> vpen2check And visitordefense(0, 7).Value <> vpen3check And visitordefense(0, 7).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 7).Value <> passdefender And visitordefense(0, 7).Value.substring(0, 1) <> " " And vdstatus(7) <> "OUT" Then
                        skatersleft -= 1 : v18pm -= 1 : vdscoresheet(4, 7).Value = v18pm
                        vdscoresheet.Rows(7).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(7).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 8).Value = ii And visitordefense(0, 8).Value <> puckcarrier And visitordefense(0, 8).Value <> assist1 And visitordefense(0, 8).Value <> assist2 And visitordefense(0, 8).Value <> vpen1check And visitordefense(0, 8).Value <> vpen2check And visitordefense(0, 8).Value <> vpen3check And visitordefense(0, 8).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 8).Value <> passdefender And visitordefense(0, 8).Value.substring(0, 1) <> " " And vdstatus(8) <> "OUT" Then
                        skatersleft -= 1 : v19pm -= 1 : vdscoresheet(4, 8).Value = v19pm
                        vdscoresheet.Rows(8).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(8).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    If visitordefense(1, 9).Value = ii And visitordefense(0, 9).Value <> puckcarrier And visitordefense(0, 9).Value <> assist1 And visitordefense(0, 9).Value <> assist2 And visitordefense(0, 9).Value <> vpen1check And visitordefense(0, 9).Value <> vpen2check And visitordefense(0, 9).Value <> vpen3check And visitordefense(0, 9).Value <> vpen4check And skatersleft > 0 And visitordefense(0, 9).Value <> passdefender And visitordefense(0, 9).Value.substring(0, 1) <> " " And vdstatus(9) <> "OUT" Then
                        skatersleft -= 1 : v20pm -= 1 : vdscoresheet(4, 9).Value = v20pm
                        vdscoresheet.Rows(9).DefaultCellStyle.ForeColor = Color.LightYellow : vdscoresheet.Rows(9).DefaultCellStyle.SelectionForeColor = Color.LightYellow
                    End If
                    ii += 1
                    ' Lines wrap from 4 back to 1, as on the home side.
                    If ii = 5 Then ii = 1
                Loop
            End If
        End If

        ' Majors and "cmin" penalties get order 9999 on every home goal, whoever is on the power
        ' play. That keeps them from ever being picked as the earliest penalty below.
        If vpen1type = "maj" Or vpen1type = "cmin" Then vpen1order = 9999
        ' Example: orders 3, 5, 9999, 9999 with the first penalty a "maj" become 9999, 5, 9999,
        ' 9999. On a home power-play goal the second penalty then ends instead of the major.
        If vpen2type = "maj" Or vpen2type = "cmin" Then vpen2order = 9999
        ' Any type other than "maj" or "cmin" keeps its order and can still be chosen below.
        If vpen3type = "maj" Or vpen3type = "cmin" Then vpen3order = 9999
        ' All four slots are parked before the power-play check, so a major keeps order 9999 even
        ' on goals that end no penalty.
        If vpen4type = "maj" Or vpen4type = "cmin" Then vpen4order = 9999
        ' A visitor penalty ends only on a home power-play goal. A short-handed or even-strength
        ' goal leaves the penalty clock as it is.
        If HPOWERPLAY Or HPOWERPLAY2 Then
            ' The penalty that ends is the one with the strictly smallest order of the four. If
            ' two share the smallest order, none of the branches is true and nothing ends. If all
            ' four are 9999, nothing ends either. Example: orders 4, 2, 9999, 9999 end the second
            ' penalty.
            If vpen1order < vpen2order And vpen1order < vpen3order And vpen1order < vpen4order Then
                ' A "dm" whose time is any value other than "0:00", "0:30", "1:00", "1:30" or
                ' "2:00" stays on the board with its time set to "2:30". Any other penalty is
                ' cleared: time "0:00", type "", order 9999 and check "---". Order 9999 keeps the
                ' cleared slot out of future picks. Example: "dm" at "3:10" becomes "2:30", while
                ' "dm" at "1:30" is cleared.
                If vpen1type = "dm" And vpen1time <> "0:00" And vpen1time <> "0:30" And vpen1time <> "1:00" And vpen1time <> "1:30" And vpen1time <> "2:00" Then
                    ' The "dm" slot keeps its type, order and check value, and only its time
                    ' changes.
                    vpen1time = "2:30"
                Else : vpen1time = "0:00" : vpen1type = "" : vpen1order = 9999 : vpen1check = "---"
                End If
                ' The box shows the time, two spaces, then the check value, for example "0:00
                ' ---" after a clear.
                vbox1.Text = vpen1time & "  " & vpen1check
            ElseIf vpen2order < vpen1order And vpen2order < vpen3order And vpen2order < vpen4order Then
                ' Same end-of-penalty rule for the second visitor slot.
                If vpen2type = "dm" And vpen2time <> "0:00" And vpen2time <> "0:30" And vpen2time <> "1:00" And vpen2time <> "1:30" And vpen2time <> "2:00" Then
                    ' The second slot follows the same rule. A "dm" at "2:45" becomes "2:30", and
                    ' one at "0:30" is cleared.
                    vpen2time = "2:30"
                Else : vpen2time = "0:00" : vpen2type = "" : vpen2order = 9999 : vpen2check = "---"
                End If
                ' vbox2 shows the result the same way as vbox1, so after a clear it reads "0:00
                ' ---".
                vbox2.Text = vpen2time & "  " & vpen2check
            ElseIf vpen3order < vpen1order And vpen3order < vpen2order And vpen3order < vpen4order Then
                ' Same end-of-penalty rule for the third visitor slot.
                If vpen3type = "dm" And vpen3time <> "0:00" And vpen3time <> "0:30" And vpen3time <> "1:00" And vpen3time <> "1:30" And vpen3time <> "2:00" Then
                    ' The third slot follows the same "dm" rule, keeping type, order and check
                    ' when its time is reset to "2:30".
                    vpen3time = "2:30"
                Else : vpen3time = "0:00" : vpen3type = "" : vpen3order = 9999 : vpen3check = "---"
                End If
                ' vbox3 is refreshed whichever way the slot was handled.
                vbox3.Text = vpen3time & "  " & vpen3check
            ElseIf vpen4order < vpen1order And vpen4order < vpen2order And vpen4order < vpen3order Then
                ' Same end-of-penalty rule for the fourth visitor slot.
                If vpen4type = "dm" And vpen4time <> "0:00" And vpen4time <> "0:30" And vpen4time <> "1:00" And vpen4time <> "1:30" And vpen4time <> "2:00" Then
                    ' The fourth slot follows the same "dm" rule, keeping type, order and check
                    ' when its time is reset to "2:30".
                    vpen4time = "2:30"
                Else : vpen4time = "0:00" : vpen4type = "" : vpen4order = 9999 : vpen4check = "---"
                End If
                ' vbox4 is refreshed whichever way the slot was handled. Boxes for slots that were
                ' not chosen are left as they were.
                vbox4.Text = vpen4time & "  " & vpen4check
            End If
        End If
    End Sub

End Class
