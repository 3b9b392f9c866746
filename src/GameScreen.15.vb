' Records an injury to the visiting player named in vpenname and updates the game screen to match.
' The roll in reddice picks one of four outcomes: out three games, out the next game, out for this
' game, or out for this period. Each outcome writes commentary to pxp, appends a line to
' Pensummary and sets an injury status string for every matching slot. This happens in both
' visitordefense and visitoroffense, where each slot's name is read from row 0 of its column. Only
' the period outcome also raises one per-slot temporary flag. Every outcome then marks one slot
' "OUT", strikes through its name cell and sets injurybothactiontwo.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    'INJURIES
    Sub injurybothaction()
        ' Assigning rather than appending clears the earlier pxp commentary, and each branch below
        ' adds its own sentence after this opener.
        pxp.Text = vpenname & " is being helped to the bench... "
        Dim i As Integer = 0
        ' The order of tests matters: 0 and 9 are checked before the general "> 5" test, so a roll
        ' of 9 is not caught by that test.
        If reddice = 0 Then  ' out 3 games
            pxp.Text = pxp.Text & "It looks really bad as they take him down the tunnel... I would say that " & vpenname & " won't be back for at least 3 games..."
            ' Each summary entry starts on a new line, e.g. with period 2 it reads "(2) " then
            ' antitime, vraw(1), the player name and the outcome tag.
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out next 3 games +")
            ' Columns 0 to 9 are scanned, matching on the name in row 0. Defense is tested before
            ' offense at each index, so at one index only the defense slot is set. A name found at
            ' different indexes in the two grids marks both.
            For i = 0 To 9
                If (vpenname = visitordefense(0, i).Value) Then
                    vdINJstatus(i) = "Will miss next 3 games"
                ElseIf (vpenname = visitoroffense(0, i).Value) Then
                    voINJstatus(i) = "Will miss next 3 games"
                End If
            Next
            i = 0
        ElseIf reddice = 9 Then
            pxp.Text = pxp.Text & "It looks bad as they take him to the locker room... " & vpenname & " won't be back this game, I don't think he'd play in the next one either..."
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out next game +")
            For i = 0 To 9
                If (vpenname = visitordefense(0, i).Value) Then
                    vdINJstatus(i) = "Will miss next game"
                ElseIf (vpenname = visitoroffense(0, i).Value) Then
                    voINJstatus(i) = "Will miss next game"
                End If
            Next
            i = 0
        ElseIf reddice > 5 Then
            pxp.Text = pxp.Text & vpenname & " is headed down the tunnel, I think he's done for this game..."
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out for game +")
            For i = 0 To 9
                If (vpenname = visitordefense(0, i).Value) Then
                    vdINJstatus(i) = "Left game - is OK"
                ElseIf (vpenname = visitoroffense(0, i).Value) Then
                    voINJstatus(i) = "Left game - is OK"
                End If
            Next
            i = 0
        Else
            pxp.Text = pxp.Text & "They're going to work on him there, I think he'll be back in this game later..."
            For i = 0 To 9
                If (vpenname = visitordefense(0, i).Value) Then
                    vdINJstatus(i) = "Left period - is OK"
                ElseIf (vpenname = visitoroffense(0, i).Value) Then
                    voINJstatus(i) = "Left period - is OK"
                End If
            Next
            i = 0
            ' Here the summary line is written after the status loop, not before it as in the
            ' other branches. Only the order in which the fields are updated differs.
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out for period +")
            ' Unlike the loop above, this ElseIf chain stops at the first match. If the name
            ' appears more than once, only one flag is set, taking defense slots 0 to 9 before
            ' offense slots 0 to 9. If no slot matches, no flag changes.
            If (vpenname = visitordefense(0, 0).Value) Then
                vd0tempinj = True
            ElseIf (vpenname = visitordefense(0, 1).Value) Then
                vd1tempinj = True
            ElseIf (vpenname = visitordefense(0, 2).Value) Then
                vd2tempinj = True
            ElseIf (vpenname = visitordefense(0, 3).Value) Then
                vd3tempinj = True
            ElseIf (vpenname = visitordefense(0, 4).Value) Then
                vd4tempinj = True
            ElseIf (vpenname = visitordefense(0, 5).Value) Then
                vd5tempinj = True
            ElseIf (vpenname = visitordefense(0, 6).Value) Then
                vd6tempinj = True
            ElseIf (vpenname = visitordefense(0, 7).Value) Then
                vd7tempinj = True
            ElseIf (vpenname = visitordefense(0, 8).Value) Then
                vd8tempinj = True
            ElseIf (vpenname = visitordefense(0, 9).Value) Then
                vd9tempinj = True
            ElseIf (vpenname = visitoroffense(0, 0).Value) Then
                vo0tempinj = True
            ElseIf (vpenname = visitoroffense(0, 1).Value) Then
                vo1tempinj = True
            ElseIf (vpenname = visitoroffense(0, 2).Value) Then
                vo2tempinj = True
            ElseIf (vpenname = visitoroffense(0, 3).Value) Then
                vo3tempinj = True
            ElseIf (vpenname = visitoroffense(0, 4).Value) Then
                vo4tempinj = True
            ElseIf (vpenname = visitoroffense(0, 5).Value) Then
                vo5tempinj = True
            ElseIf (vpenname = visitoroffense(0, 6).Value) Then
                vo6tempinj = True
            ElseIf (vpenname = visitoroffense(0, 7).Value) Then
                vo7tempinj = True
            ElseIf (vpenname = visitoroffense(0, 8).Value) Then
                vo8tempinj = True
            ElseIf (vpenname = visitoroffense(0, 9).Value) Then
                vo9tempinj = True
            End If
        End If
        ' This runs for all four outcomes. It uses the same first-match order as the flag chain,
        ' so only one slot is set to "OUT" even if the name also appears elsewhere. The
        ' voINJstatus and vdINJstatus strings set above are left as they are. When no slot
        ' matches, nothing is marked, but the commentary, summary and injurybothactiontwo are
        ' still written.
        If (vpenname = visitordefense(0, 0).Value) Then
            vdstatus(0) = "OUT"
            ' The new cell font is 6.75 point, bold and struck through. That is how the injured
            ' name is shown crossed out in the visitor defense grid.
            visitordefense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 1).Value) Then
            vdstatus(1) = "OUT"
            visitordefense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 2).Value) Then
            vdstatus(2) = "OUT"
            visitordefense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 3).Value) Then
            vdstatus(3) = "OUT"
            visitordefense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 4).Value) Then
            vdstatus(4) = "OUT"
            visitordefense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 5).Value) Then
            vdstatus(5) = "OUT"
            visitordefense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 6).Value) Then
            vdstatus(6) = "OUT"
            visitordefense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 7).Value) Then
            vdstatus(7) = "OUT"
            visitordefense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 8).Value) Then
            vdstatus(8) = "OUT"
            visitordefense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitordefense(0, 9).Value) Then
            vdstatus(9) = "OUT"
            visitordefense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 0).Value) Then
            vostatus(0) = "OUT"
            ' Same bold, struck-through 6.75 point font as the defense cells, applied to the
            ' matching visitor offense name cell.
            visitoroffense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 1).Value) Then
            vostatus(1) = "OUT"
            visitoroffense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 2).Value) Then
            vostatus(2) = "OUT"
            visitoroffense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 3).Value) Then
            vostatus(3) = "OUT"
            visitoroffense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 4).Value) Then
            vostatus(4) = "OUT"
            visitoroffense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 5).Value) Then
            vostatus(5) = "OUT"
            visitoroffense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 6).Value) Then
            vostatus(6) = "OUT"
            visitoroffense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 7).Value) Then
            vostatus(7) = "OUT"
            visitoroffense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 8).Value) Then
            vostatus(8) = "OUT"
            visitoroffense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf (vpenname = visitoroffense(0, 9).Value) Then
            vostatus(9) = "OUT"
            visitoroffense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
        End If
        ' Raised whatever the roll, and even if no slot matched the name, once the injury has been
        ' written to pxp and Pensummary.
        injurybothactiontwo = True

    End Sub
End Class
