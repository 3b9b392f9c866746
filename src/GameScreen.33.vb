' Picks the game's three stars by scoring every player who has games played and showing the three
' highest in the star labels. Each visitor and home skater, then each goalie, is rated from the
' per-slot counters on this form and added as a row to the starmaker grid. Every row holds a team
' flag ("V" or "H"), the team name from vraw(1) or hraw(1), the player value from the matching
' roster grid, and the rating. The grid is then sorted by rating, and its first three rows fill
' the star labels, their tooltips and their colours.
Imports System.Media
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds starmaker from scratch, sorts it, and reads its top three rows. Slot numbers map to
    ''' roster grid rows: slots 1 to 10 are rows 0 to 9 of the offense grid, slots 11 to 20 are rows
    ''' 0 to 9 of the defense grid, and goalie slots 1 to 3 are rows 0 to 2 of the goalie grid.
    ''' Changing a roster size means changing these blocks and their row indices together.
    ''' </summary>
    Sub Calculatestars()
        ' Clearing first means a repeated call ranks only the current totals. Without it, a second
        ' copy of every player's row would be added.
        starmaker.Rows.Clear()
        Dim arow As String()
        ' The rating is held as a Decimal. Because arow is a String array, the rating is stored in
        ' the grid as text when the row is built.
        Dim rowpoint As Decimal
        ' Each block resets the rating before its games-played check, so a skipped slot never
        ' inherits the previous player's value.
        rowpoint = 0
        'visitor only offense thng
        If v1gp <> 0 Then
            ' Skater rating is 0.1 per shot, 2 per goal, 0.9 per assist and 1.5 per game-winning
            ' goal, plus one per shootout goal for offense slots. For example, 4 shots, 1 goal and
            ' 1 assist give 0.4 + 2 + 0.9 = 3.3.
            rowpoint = (v1sh * 0.1) + (v1g * 2) + (v1a * 0.9) + (v1gwg * 1.5) + v1shootoutG
            ' Capping below 10 keeps every rating at one integer digit. Column 3 then holds text
            ' such as "9.99" and "3.3", and ordering that text gives the same result as ordering
            ' the numbers; a value like "10.5" would otherwise sort before "2".
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            ' Row layout: column 0 is the team flag tested when colouring the labels, column 1 the
            ' team name, column 2 the player value from the roster grid, and column 3 the rating
            ' used for sorting.
            arow = New String() {"V", vraw(1), visitoroffense(0, 0).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        ' The same formula repeats for visitor slots 2 through 10, each reading its own counters
        ' and the next row of visitoroffense.
        If v2gp <> 0 Then
            rowpoint = (v2sh * 0.1) + (v2g * 2) + (v2a * 0.9) + (v2gwg * 1.5) + v2shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 1).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v3gp <> 0 Then
            rowpoint = (v3sh * 0.1) + (v3g * 2) + (v3a * 0.9) + (v3gwg * 1.5) + v3shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 2).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v4gp <> 0 Then
            rowpoint = (v4sh * 0.1) + (v4g * 2) + (v4a * 0.9) + (v4gwg * 1.5) + v4shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 3).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v5gp <> 0 Then
            rowpoint = (v5sh * 0.1) + (v5g * 2) + (v5a * 0.9) + (v5gwg * 1.5) + v5shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 4).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v6gp <> 0 Then
            rowpoint = (v6sh * 0.1) + (v6g * 2) + (v6a * 0.9) + (v6gwg * 1.5) + v6shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 5).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v7gp <> 0 Then
            rowpoint = (v7sh * 0.1) + (v7g * 2) + (v7a * 0.9) + (v7gwg * 1.5) + v7shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 6).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v8gp <> 0 Then
            rowpoint = (v8sh * 0.1) + (v8g * 2) + (v8a * 0.9) + (v8gwg * 1.5) + v8shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 7).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v9gp <> 0 Then
            rowpoint = (v9sh * 0.1) + (v9g * 2) + (v9a * 0.9) + (v9gwg * 1.5) + v9shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 8).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v10gp <> 0 Then
            rowpoint = (v10sh * 0.1) + (v10g * 2) + (v10a * 0.9) + (v10gwg * 1.5) + v10shootoutG
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitoroffense(0, 9).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        'visitor defense
        rowpoint = 0
        ' Defense slots use the skater formula without the shootout goal term. For example, 10
        ' shots and 2 assists give 1.0 + 1.8 = 2.8.
        If v11gp <> 0 Then
            rowpoint = (v11sh * 0.1) + (v11g * 2) + (v11a * 0.9) + (v11gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            ' Defense slots 11 to 20 read rows 0 to 9 of visitordefense, not slot minus one.
            arow = New String() {"V", vraw(1), visitordefense(0, 0).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v12gp <> 0 Then
            rowpoint = (v12sh * 0.1) + (v12g * 2) + (v12a * 0.9) + (v12gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 1).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v13gp <> 0 Then
            rowpoint = (v13sh * 0.1) + (v13g * 2) + (v13a * 0.9) + (v13gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 2).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v14gp <> 0 Then
            rowpoint = (v14sh * 0.1) + (v14g * 2) + (v14a * 0.9) + (v14gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 3).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v15gp <> 0 Then
            rowpoint = (v15sh * 0.1) + (v15g * 2) + (v15a * 0.9) + (v15gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 4).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v16gp <> 0 Then
            rowpoint = (v16sh * 0.1) + (v16g * 2) + (v16a * 0.9) + (v16gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 5).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v17gp <> 0 Then
            rowpoint = (v17sh * 0.1) + (v17g * 2) + (v17a * 0.9) + (v17gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 6).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v18gp <> 0 Then
            rowpoint = (v18sh * 0.1) + (v18g * 2) + (v18a * 0.9) + (v18gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 7).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v19gp <> 0 Then
            rowpoint = (v19sh * 0.1) + (v19g * 2) + (v19a * 0.9) + (v19gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 8).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        rowpoint = 0
        If v20gp <> 0 Then
            rowpoint = (v20sh * 0.1) + (v20g * 2) + (v20a * 0.9) + (v20gwg * 1.5)
            If rowpoint >= 10 Then
                rowpoint = 9.99
            End If
            arow = New String() {"V", vraw(1), visitordefense(0, 9).Value, rowpoint}
            starmaker.Rows.Add(arow)
        End If

        ' Goalie ratings use their own variable, but the same reset-before-check pattern.
        Dim gpoint As Decimal
        gpoint = 0
        If vg1gp <> 0 Then
            ' The base is one point per five of the sh counter plus shootout saves, floored by
            ' Int. For example, 27 and 0 give Int(5.4) = 5.
            gpoint = Int((vg1sh + vg1shootoutSV) / 5)
            ' Goals against adjusts the base: a shutout adds 2, one to three goals cost 2 each,
            ' and above three the first three cost 6 in total and each further goal costs 3.
            Select Case vg1ga
                Case Is = 0
                    gpoint += 2
                Case 1 To 3
                    gpoint -= (vg1ga * 2)
                Case Else
                    gpoint -= 6
                    ' For example, 5 goals against cost 6 + 2 × 3 = 12. A base of 5 then falls to
                    ' −7, which the clamp below raises to 0.
                    gpoint -= ((vg1ga - 3) * 3)
            End Select
            ' A goalie on the losing side loses 0.8. A tie fails both this test and the home-side
            ' test, so neither goalie is penalised.
            If vscore < hscore Then
                gpoint -= 0.8
            End If
            ' Goalie ratings are clamped into 0 to 9.98. For example, base 5 with 2 goals against
            ' on a loss gives 5 − 4 − 0.8 = 0.2.
            If gpoint < 0 Then
                gpoint = 0
            ElseIf gpoint >= 10 Then
                ' A capped goalie gets 9.98 rather than the skater cap of 9.99, so a capped skater
                ' sorts ahead of a capped goalie.
                gpoint = 9.98
            End If
            ' Goalie slots 1 to 3 read rows 0 to 2 of visitorgoalie.
            arow = New String() {"V", vraw(1), visitorgoalie(0, 0).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If


        ' The second and third visitor goalie blocks repeat the first with their own counters and
        ' rows.
        gpoint = 0
        If vg2gp <> 0 Then
            gpoint = Int((vg2sh + vg2shootoutSV) / 5)
            Select Case vg2ga
                Case Is = 0
                    gpoint += 2
                Case 1 To 3
                    gpoint -= (vg2ga * 2)
                Case Else
                    gpoint -= 6
                    gpoint -= ((vg2ga - 3) * 3)
            End Select
            If vscore < hscore Then
                gpoint -= 0.8
            End If
            If gpoint < 0 Then
                gpoint = 0
            ElseIf gpoint >= 10 Then
                gpoint = 9.98
            End If
            arow = New String() {"V", vraw(1), visitorgoalie(0, 1).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If


        gpoint = 0
        If vg3gp <> 0 Then
            gpoint = Int((vg3sh + vg3shootoutSV) / 5)
            Select Case vg3ga
                Case Is = 0
                    gpoint += 2
                Case 1 To 3
                    gpoint -= (vg3ga * 2)
                Case Else
                    gpoint -= 6
                    gpoint -= ((vg3ga - 3) * 3)
            End Select
            If vscore < hscore Then
                gpoint -= 0.8
            End If
            If gpoint < 0 Then
                gpoint = 0
            ElseIf gpoint >= 10 Then
                gpoint = 9.98
            End If
            arow = New String() {"V", vraw(1), visitorgoalie(0, 2).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        ' Home skaters reuse gpoint, so resetting it before each block matters just as it does for
        ' rowpoint.
        gpoint = 0
        If h1gp <> 0 Then
            ' Home skaters get the visitor formula plus a flat 0.3. For example, the 3.3 line
            ' above becomes 3.6, so equal stat lines rank the home player first. There is no lower
            ' clamp here; the bonus only raises the value.
            gpoint = (h1sh * 0.1) + (h1g * 2) + (h1a * 0.9) + (h1gwg * 1.5) + h1shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            ' Home rows carry "H", which sends the colouring below to the homename label's
            ' colours.
            arow = New String() {"H", hraw(1), Homeoffense(0, 0).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        ' The home offense pattern repeats for slots 2 to 10 against rows 1 to 9 of Homeoffense.
        If h2gp <> 0 Then
            gpoint = (h2sh * 0.1) + (h2g * 2) + (h2a * 0.9) + (h2gwg * 1.5) + h2shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 1).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h3gp <> 0 Then
            gpoint = (h3sh * 0.1) + (h3g * 2) + (h3a * 0.9) + (h3gwg * 1.5) + h3shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 2).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h4gp <> 0 Then
            gpoint = (h4sh * 0.1) + (h4g * 2) + (h4a * 0.9) + (h4gwg * 1.5) + h4shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 3).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h5gp <> 0 Then
            gpoint = (h5sh * 0.1) + (h5g * 2) + (h5a * 0.9) + (h5gwg * 1.5) + h5shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 4).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h6gp <> 0 Then
            gpoint = (h6sh * 0.1) + (h6g * 2) + (h6a * 0.9) + (h6gwg * 1.5) + h6shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 5).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h7gp <> 0 Then
            gpoint = (h7sh * 0.1) + (h7g * 2) + (h7a * 0.9) + (h7gwg * 1.5) + h7shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 6).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h8gp <> 0 Then
            gpoint = (h8sh * 0.1) + (h8g * 2) + (h8a * 0.9) + (h8gwg * 1.5) + h8shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 7).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h9gp <> 0 Then
            gpoint = (h9sh * 0.1) + (h9g * 2) + (h9a * 0.9) + (h9gwg * 1.5) + h9shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 8).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h10gp <> 0 Then
            gpoint = (h10sh * 0.1) + (h10g * 2) + (h10a * 0.9) + (h10gwg * 1.5) + h10shootoutG + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homeoffense(0, 9).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        'defense
        gpoint = 0
        If h11gp <> 0 Then
            ' Home defense slots drop the shootout goal term, like the visitor defense, but keep
            ' the 0.3 bonus. They read rows 0 to 9 of Homedefense.
            gpoint = (h11sh * 0.1) + (h11g * 2) + (h11a * 0.9) + (h11gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 0).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h12gp <> 0 Then
            gpoint = (h12sh * 0.1) + (h12g * 2) + (h12a * 0.9) + (h12gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 1).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h13gp <> 0 Then
            gpoint = (h13sh * 0.1) + (h13g * 2) + (h13a * 0.9) + (h13gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 2).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h14gp <> 0 Then
            gpoint = (h14sh * 0.1) + (h14g * 2) + (h14a * 0.9) + (h14gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 3).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h15gp <> 0 Then
            gpoint = (h15sh * 0.1) + (h15g * 2) + (h15a * 0.9) + (h15gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 4).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h16gp <> 0 Then
            gpoint = (h16sh * 0.1) + (h16g * 2) + (h16a * 0.9) + (h16gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 5).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h17gp <> 0 Then
            gpoint = (h17sh * 0.1) + (h17g * 2) + (h17a * 0.9) + (h17gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 6).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h18gp <> 0 Then
            gpoint = (h18sh * 0.1) + (h18g * 2) + (h18a * 0.9) + (h18gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 7).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h19gp <> 0 Then
            gpoint = (h19sh * 0.1) + (h19g * 2) + (h19a * 0.9) + (h19gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 8).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        gpoint = 0
        If h20gp <> 0 Then
            gpoint = (h20sh * 0.1) + (h20g * 2) + (h20a * 0.9) + (h20gwg * 1.5) + 0.3
            If gpoint >= 10 Then
                gpoint = 9.99
            End If
            arow = New String() {"H", hraw(1), Homedefense(0, 9).Value, gpoint}
            starmaker.Rows.Add(arow)
        End If

        Dim ggpoint As Decimal
        ggpoint = 0
        If hg1gp <> 0 Then
            ' The 0.3 is added after Int, so it survives the floor. For example, 27 saves give 5.3
            ' rather than 5.
            ggpoint = Int((hg1sh + hg1shootoutSV) / 5) + 0.3
            Select Case hg1ga
                Case Is = 0
                    ggpoint += 2
                Case 1 To 3
                    ggpoint -= (hg1ga * 2)
                Case Else
                    ggpoint -= 6
                    ggpoint -= ((hg1ga - 3) * 3)
            End Select
            ' Mirrors the visitor rule: the home goalie loses 0.8 only when the home score is
            ' lower.
            If hscore < vscore Then
                ggpoint -= 0.8
            End If
            ' The clamp matches the visitor goalies. A home goalie can still exceed a visitor
            ' goalie with identical numbers by 0.3, unless either value hits a bound.
            If ggpoint < 0 Then
                ggpoint = 0
            ElseIf ggpoint >= 10 Then
                ggpoint = 9.98
            End If
            arow = New String() {"H", hraw(1), Homegoalie(0, 0).Value, ggpoint}
            starmaker.Rows.Add(arow)
        End If

        ggpoint = 0
        If hg2gp <> 0 Then
            ' The second and third home goalie blocks repeat the first for rows 1 and 2 of
            ' Homegoalie.
            ggpoint = Int((hg2sh + hg2shootoutSV) / 5) + 0.3
            Select Case hg2ga
                Case Is = 0
                    ggpoint += 2
                Case 1 To 3
                    ggpoint -= (hg2ga * 2)
                Case Else
                    ggpoint -= 6
                    ggpoint -= ((hg2ga - 3) * 3)
            End Select
            If hscore < vscore Then
                ggpoint -= 0.8
            End If
            If ggpoint < 0 Then
                ggpoint = 0
            ElseIf ggpoint >= 10 Then
                ggpoint = 9.98
            End If
            arow = New String() {"H", hraw(1), Homegoalie(0, 1).Value, ggpoint}
            starmaker.Rows.Add(arow)
        End If

        ggpoint = 0
        If hg3gp <> 0 Then
            ggpoint = Int((hg3sh + hg3shootoutSV) / 5) + 0.3
            Select Case hg3ga
                Case Is = 0
                    ggpoint += 2
                Case 1 To 3
                    ggpoint -= (hg3ga * 2)
                Case Else
                    ggpoint -= 6
                    ggpoint -= ((hg3ga - 3) * 3)
            End Select
            If hscore < vscore Then
                ggpoint -= 0.8
            End If
            If ggpoint < 0 Then
                ggpoint = 0
            ElseIf ggpoint >= 10 Then
                ggpoint = 9.98
            End If
            arow = New String() {"H", hraw(1), Homegoalie(0, 2).Value, ggpoint}
            starmaker.Rows.Add(arow)
        End If

        ' A descending sort on column 3 puts the highest rating in row 0. The order of rows with
        ' equal ratings is not set by this code.
        starmaker.Sort(starmaker.Columns(3), System.ComponentModel.ListSortDirection.Descending)
        ' Item takes column then row, so these read the team name from rows 0 to 2. Filling three
        ' stars expects at least three rated players; with fewer rows, there is no row at the
        ' missing index to read.
        star1TM.Text = starmaker.Item(1, 0).Value
        star2TM.Text = starmaker.Item(1, 1).Value
        star3TM.Text = starmaker.Item(1, 2).Value

        ' Column 2 holds the player value copied from the roster grid when the row was built.
        star1player.Text = starmaker.Item(2, 0).Value
        star2player.Text = starmaker.Item(2, 1).Value
        star3player.Text = starmaker.Item(2, 2).Value

        ' The tooltip shows the rating text exactly as stored, for example "9.99 star rating".
        ToolTip1.SetToolTip(star1player, starmaker.Item(3, 0).Value & " star rating")
        ToolTip1.SetToolTip(star2player, starmaker.Item(3, 1).Value & " star rating")
        ToolTip1.SetToolTip(star3player, starmaker.Item(3, 2).Value & " star rating")

        ' Column 0's flag chooses whether a star's labels take the visitor or the home name
        ' label's colours. Any flag other than "V" falls to the home branch.
        If starmaker.Item(0, 0).Value = "V" Then
            star1TM.ForeColor = visitorname.ForeColor
            star1TM.BackColor = visitorname.BackColor
            star1player.ForeColor = visitorname.ForeColor
            star1player.BackColor = visitorname.BackColor
        Else
            star1TM.ForeColor = homename.ForeColor
            star1TM.BackColor = homename.BackColor
            star1player.ForeColor = homename.ForeColor
            star1player.BackColor = homename.BackColor
        End If

        ' Same colouring rule for the second star.
        If starmaker.Item(0, 1).Value = "V" Then
            star2TM.ForeColor = visitorname.ForeColor
            star2TM.BackColor = visitorname.BackColor
            star2player.ForeColor = visitorname.ForeColor
            star2player.BackColor = visitorname.BackColor
        Else
            star2TM.ForeColor = homename.ForeColor
            star2TM.BackColor = homename.BackColor
            star2player.ForeColor = homename.ForeColor
            star2player.BackColor = homename.BackColor
        End If

        ' Same colouring rule for the third star.
        If starmaker.Item(0, 2).Value = "V" Then
            star3TM.ForeColor = visitorname.ForeColor
            star3TM.BackColor = visitorname.BackColor
            star3player.ForeColor = visitorname.ForeColor
            star3player.BackColor = visitorname.BackColor
        Else
            star3TM.ForeColor = homename.ForeColor
            star3TM.BackColor = homename.BackColor
            star3player.ForeColor = homename.ForeColor
            star3player.BackColor = homename.BackColor
        End If

    End Sub

End Class
