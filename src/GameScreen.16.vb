' Resolves the second step of an injury to the home player named in hpenname: three 0 to 9 dice
' are rolled and shown, and the red one alone sets how long he is out. That result is written to
' the play-by-play box, the penalty summary and the per-row injury-status arrays of the home
' defense and offense grids. Whatever the roll, the player's first matching row is then marked OUT
' and struck through. The method then sets up the restart faceoff from firstpenalty, which it
' clears, and shows the goalie controls again. If the clock reads 00:00, it drops the play-state
' flags and raises periodend instead.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are found by comparing hpenname with column 0 of each grid, so the name must equal that
    ''' cell's value. A name that matches no row still gets its narration and summary line, but it
    ''' changes no status, flag or font.
    ''' </summary>
    Sub injurybothactiontwoconclusion()
        ' Dice.Next(0, 10) excludes its upper bound, so each die gives 0 through 9.
        reddice = Dice.Next(0, 10)
        reddiceshow.Text = reddice
        whitedice = Dice.Next(0, 10)
        whitediceshow.Text = whitedice
        yellowdice = Dice.Next(0, 10)
        yellowdiceshow.Text = yellowdice
        ' Assignment replaces any earlier narration, and each severity branch appends to it, so
        ' pxp shows only this injury.
        pxp.Text = hpenname & " is being helped to the bench... "
        Dim x As Integer = 0
        ' Severity is tested in this order: 0 means out three games, 9 means out next game, 6 to 8
        ' means out for this game, and 1 to 5 means out for the period.
        If reddice = 0 Then 'INJURY
            pxp.Text &= "It looks really bad as they take him down the tunnel... I would say that " & hpenname & " won't be back for at least 3 games..."
            ' Summary entries follow the pattern (period) time hraw(1) name + INJURY - detail +,
            ' each on a new line.
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " + INJURY - Out next 3 games +")
            ' Walks rows 0 through 9 of both grids, so each grid needs at least ten rows. On a
            ' given row the offense cell is tested only when the defense cell there does not
            ' match. A name matching rows in both lists can therefore have several status entries
            ' set.
            Do
                If hpenname = Homedefense.Item(0, x).Value Then
                    hdINJstatus(x) = "Will miss next 3 games"
                ElseIf hpenname = Homeoffense.Item(0, x).Value Then
                    hoINJstatus(x) = "Will miss next 3 games"
                End If
                x += 1
            Loop Until x = 10
            x = 0
        ElseIf reddice = 9 Then 'ALMOST HAD INJURY
            pxp.Text &= "It looks bad as they take him to the locker room... " & hpenname & " won't be back this game, I don't think he'd play in the next one either..."
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " + INJURY - Out next game +")
            Do
                If hpenname = Homedefense.Item(0, x).Value Then
                    hdINJstatus(x) = "Will miss next game"
                ElseIf hpenname = Homeoffense.Item(0, x).Value Then
                    hoINJstatus(x) = "Will miss next game"
                End If
                x += 1
            Loop Until x = 10
            x = 0
        ElseIf reddice > 5 Then ' LEAVES 
            pxp.Text &= hpenname & " is headed down the tunnel, I think he's done for this game..."
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " + INJURY - Out for game +")
            Do
                If hpenname = Homedefense.Item(0, x).Value Then
                    hdINJstatus(x) = "Left game - is OK"
                ElseIf hpenname = Homeoffense.Item(0, x).Value Then
                    hoINJstatus(x) = "Left game - is OK"
                End If
                x += 1
            Loop Until x = 10
            x = 0
        Else 'STAYS
            pxp.Text &= "They're going to work on him there, I think he'll be back in this game later..."
            Do
                If hpenname = Homedefense.Item(0, x).Value Then
                    hdINJstatus(x) = "Left period - is OK"
                ElseIf hpenname = Homeoffense.Item(0, x).Value Then
                    hoINJstatus(x) = "Left period - is OK"
                End If
                x += 1
            Loop Until x = 10
            x = 0

            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " + INJURY - Out for period +")
            ' Only this branch raises a per-slot temporary-injury flag. The ElseIf chain scans
            ' defense rows 0 to 9 before offense rows 0 to 9 and stops at the first match, so a
            ' name present in both grids gets only the defense flag.
            If hpenname = Homedefense.Item(0, 0).Value Then
                hd0tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 1).Value Then
                hd1tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 2).Value Then
                hd2tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 3).Value Then
                hd3tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 4).Value Then
                hd4tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 5).Value Then
                hd5tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 6).Value Then
                hd6tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 7).Value Then
                hd7tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 8).Value Then
                hd8tempinj = True
            ElseIf hpenname = Homedefense.Item(0, 9).Value Then
                hd9tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 0).Value Then
                ho0tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 1).Value Then
                ho1tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 2).Value Then
                ho2tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 3).Value Then
                ho3tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 4).Value Then
                ho4tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 5).Value Then
                ho5tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 6).Value Then
                ho6tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 7).Value Then
                ho7tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 8).Value Then
                ho8tempinj = True
            ElseIf hpenname = Homeoffense.Item(0, 9).Value Then
                ho9tempinj = True
            End If
        End If

        ' Runs for every severity and marks only the first matching slot, defense before offense.
        ' The slot's status becomes OUT, and its name cell is redrawn in bold strikethrough
        ' 6.75-point Microsoft Sans Serif, so the grid shows who is off.
        If hpenname = Homedefense.Item(0, 0).Value Then
            hdstatus(0) = "OUT"
            Homedefense.Item(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 1).Value Then
            hdstatus(1) = "OUT"
            Homedefense.Item(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 2).Value Then
            hdstatus(2) = "OUT"
            Homedefense.Item(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 3).Value Then
            hdstatus(3) = "OUT"
            Homedefense.Item(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 4).Value Then
            hdstatus(4) = "OUT"
            Homedefense.Item(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 5).Value Then
            hdstatus(5) = "OUT"
            Homedefense.Item(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 6).Value Then
            hdstatus(6) = "OUT"
            Homedefense.Item(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 7).Value Then
            hdstatus(7) = "OUT"
            Homedefense.Item(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 8).Value Then
            hdstatus(8) = "OUT"
            Homedefense.Item(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homedefense.Item(0, 9).Value Then
            hdstatus(9) = "OUT"
            Homedefense.Item(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 0).Value Then
            hostatus(0) = "OUT"
            Homeoffense.Item(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 1).Value Then
            hostatus(1) = "OUT"
            Homeoffense.Item(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 2).Value Then
            hostatus(2) = "OUT"
            Homeoffense.Item(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 3).Value Then
            hostatus(3) = "OUT"
            Homeoffense.Item(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 4).Value Then
            hostatus(4) = "OUT"
            Homeoffense.Item(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 5).Value Then
            hostatus(5) = "OUT"
            Homeoffense.Item(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 6).Value Then
            hostatus(6) = "OUT"
            Homeoffense.Item(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 7).Value Then
            hostatus(7) = "OUT"
            Homeoffense.Item(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 8).Value Then
            hostatus(8) = "OUT"
            Homeoffense.Item(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf hpenname = Homeoffense.Item(0, 9).Value Then
            hostatus(9) = "OUT"
            Homeoffense.Item(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        End If

        ' The restart faceoff follows firstpenalty: "v" gives location 2 in zone 1, "h" gives
        ' location 9 in zone 4, and any other value gives location 5 in zone 2.5. Every branch
        ' clears firstpenalty, so each value steers only one faceoff.
        If firstpenalty = "v" Then
            faceofflocation = 2
            zone = 1
            firstpenalty = ""
        ElseIf firstpenalty = "h" Then
            faceofflocation = 9
            zone = 4
            firstpenalty = ""
        Else
            faceofflocation = 5
            ' 2.5D is a Decimal literal that places the faceoff halfway between zones 1 and 4.
            zone = 2.5D
            firstpenalty = ""
        End If

        ' Set before the clock check below, which clears it again when the period has run out.
        faceoff = True

        ' If the visiting pull button reads REPLACE G it is shown again; otherwise the
        ' change-goalie button is shown. The home side below uses the same rule.
        If vpull.Text = "REPLACE G" Then
            vpull.Visible = True
        Else
            changevgoalie.Visible = True
        End If

        If hpull.Text = "REPLACE G" Then
            hpull.Visible = True
        Else
            Changehgoalie.Visible = True
        End If

        ' At 00:00 no faceoff follows. Both pull buttons are hidden even if just shown above, and
        ' the in-play flags are cleared, including faceoff set a few lines earlier. periodend is
        ' raised so play moves to the end of the period.
        If time = "00:00" Then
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
            periodend = True
        End If
    End Sub

End Class
