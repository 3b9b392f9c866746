' Resolves an injury to a visiting player named in vpenname. A roll in reddice sets how serious it
' is. The method writes commentary to pxp and a summary line to Pensummary. It records the injury
' in the status arrays for the player's row and strikes the name out in its roster grid. It then
' sets up the next faceoff and the goalie buttons. If the clock reads "00:00", it clears the play
' flags and ends the period instead. All of this state lives in fields of the shared GameScreen
' form, so the values the method leaves behind steer whatever step the game runs next.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads vpenname, reddice, period, antitime, vraw(1), firstpenalty and time. It writes the
    ''' injury arrays, the per-row temporary flags, the faceoff fields and the period flags.
    ''' </summary>
    Public Sub vinjurytwoaction()
        pxp.Text = vpenname + " is being helped to the bench... "
        Dim counter As Integer = 0
        ' Severity follows from reddice: 0 means three games out, 9 means the next game out, 6 to
        ' 8 means out for this game, and anything else means out for the period. The 9 test must
        ' come before "> 5", or a 9 would be caught as "out for this game". For example, a roll of
        ' 7 fails the first two tests and takes the third branch.
        If reddice = 0 Then
            pxp.Text = pxp.Text + "It looks really bad as they take him down the tunnel... I would say that " + vpenname + " won't be back for at least 3 games..."
            ' The summary entry reads "(period) antitime team name + INJURY - ... +". For example,
            ' it might read "(2) 12:34 XYZ Smith + INJURY - Out next 3 games +", with vraw(1) as
            ' the team text.
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out next 3 games +")
            ' Checks rows 0 to 9 of the first column of both visitor grids. On each row the
            ' defense grid is tested first. Every row that matches the name gets the status text,
            ' so a repeated name marks each of its rows.
            Do Until counter = 10
                If vpenname = visitordefense.Item(0, counter).Value Then
                    vdINJstatus(counter) = "Will miss next 3 games"
                ElseIf vpenname = visitoroffense.Item(0, counter).Value Then
                    voINJstatus(counter) = "Will miss next 3 games"
                End If
                counter = counter + 1
            Loop
            counter = 0
        ElseIf reddice = 9 Then
            pxp.Text = pxp.Text + "It looks bad as they take him to the locker room... " + vpenname + " won't be back this game, I don't think he'd play in the next one either..."
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out next game +")
            ' This is the same row scan as above, with a one-game label.
            Do Until counter = 10
                If vpenname = visitordefense.Item(0, counter).Value Then
                    vdINJstatus(counter) = "Will miss next game"
                ElseIf vpenname = visitoroffense.Item(0, counter).Value Then
                    voINJstatus(counter) = "Will miss next game"
                End If
                counter = counter + 1
            Loop
            counter = 0
        ElseIf reddice > 5 Then
            pxp.Text = pxp.Text + vpenname + " is headed down the tunnel, I think he's done for this game..."
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out for game +")
            ' The same scan again. This branch covers reddice values of 6, 7 and 8.
            Do Until counter = 10
                If vpenname = visitordefense.Item(0, counter).Value Then
                    vdINJstatus(counter) = "Left game - is OK"
                ElseIf vpenname = visitoroffense.Item(0, counter).Value Then
                    voINJstatus(counter) = "Left game - is OK"
                End If
                counter = counter + 1
            Loop
            counter = 0
        Else
            ' This is the mildest outcome. It covers reddice from 1 to 5, and any value outside
            ' the tested ones.
            pxp.Text = pxp.Text + "They're going to work on him there, I think he'll be back in this game later..."
            Do Until counter = 10
                If vpenname = visitordefense.Item(0, counter).Value Then
                    vdINJstatus(counter) = "Left period - is OK"
                ElseIf vpenname = visitoroffense.Item(0, counter).Value Then
                    voINJstatus(counter) = "Left period - is OK"
                End If
                counter = counter + 1
            Loop
            counter = 0
            ' In this branch the summary line is written after the status scan, while the other
            ' branches write it first. Either way the text is the same.
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " + INJURY - Out for period +")
            ' Only the first grid row that matches gets its flag. Each row has its own boolean, so
            ' row index n sets the flag numbered n, with defense checked before offense. Unlike
            ' the status text, the flag is set only in this "out for period" branch.
            If vpenname = visitordefense.Item(0, 0).Value Then
                vd0tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 1).Value Then
                vd1tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 2).Value Then
                vd2tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 3).Value Then
                vd3tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 4).Value Then
                vd4tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 5).Value Then
                vd5tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 6).Value Then
                vd6tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 7).Value Then
                vd7tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 8).Value Then
                vd8tempinj = True
            ElseIf vpenname = visitordefense.Item(0, 9).Value Then
                vd9tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 0).Value Then
                vo0tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 1).Value Then
                vo1tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 2).Value Then
                vo2tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 3).Value Then
                vo3tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 4).Value Then
                vo4tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 5).Value Then
                vo5tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 6).Value Then
                vo6tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 7).Value Then
                vo7tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 8).Value Then
                vo8tempinj = True
            ElseIf vpenname = visitoroffense.Item(0, 9).Value Then
                vo9tempinj = True
            End If
        End If
        ' Every severity ends here. The player's status becomes "OUT" and the grid cell is redrawn
        ' bold and struck out at 6.75 points. Because this is an ElseIf chain, only the first
        ' matching row is changed, checking defense rows 0 to 9 and then offense rows 0 to 9. A
        ' name found in neither grid changes nothing.
        If vpenname = visitordefense.Item(0, 0).Value Then
            vdstatus(0) = "OUT"
            visitordefense.Item(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 1).Value Then
            vdstatus(1) = "OUT"
            visitordefense.Item(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 2).Value Then
            vdstatus(2) = "OUT"
            visitordefense.Item(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 3).Value Then
            vdstatus(3) = "OUT"
            visitordefense.Item(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 4).Value Then
            vdstatus(4) = "OUT"
            visitordefense.Item(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 5).Value Then
            vdstatus(5) = "OUT"
            visitordefense.Item(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 6).Value Then
            vdstatus(6) = "OUT"
            visitordefense.Item(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 7).Value Then
            vdstatus(7) = "OUT"
            visitordefense.Item(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 8).Value Then
            vdstatus(8) = "OUT"
            visitordefense.Item(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitordefense.Item(0, 9).Value Then
            vdstatus(9) = "OUT"
            visitordefense.Item(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 0).Value Then
            vostatus(0) = "OUT"
            visitoroffense.Item(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 1).Value Then
            vostatus(1) = "OUT"
            visitoroffense.Item(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 2).Value Then
            vostatus(2) = "OUT"
            visitoroffense.Item(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 3).Value Then
            vostatus(3) = "OUT"
            visitoroffense.Item(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 4).Value Then
            vostatus(4) = "OUT"
            visitoroffense.Item(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 5).Value Then
            vostatus(5) = "OUT"
            visitoroffense.Item(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 6).Value Then
            vostatus(6) = "OUT"
            visitoroffense.Item(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 7).Value Then
            vostatus(7) = "OUT"
            visitoroffense.Item(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 8).Value Then
            vostatus(8) = "OUT"
            visitoroffense.Item(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        ElseIf vpenname = visitoroffense.Item(0, 9).Value Then
            vostatus(9) = "OUT"
            visitoroffense.Item(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75F, FontStyle.Bold Or FontStyle.Strikeout)
        End If
        ' The faceoff spot depends on firstpenalty. "v" gives location 2 and zone 1, "h" gives
        ' location 9 and zone 4, and any other value gives location 5 and zone 2.5. firstpenalty
        ' is cleared in every branch, so its value steers only one faceoff.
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
            zone = 2.5D
            firstpenalty = ""
        End If
        ' This marks that play resumes with a faceoff. The clock check below can undo it.
        faceoff = True
        ' The visitor button shown depends on the pull button's current text. When it reads
        ' "REPLACE G", the pull button is offered again. Otherwise the change-goalie button is
        ' offered.
        If vpull.Text = "REPLACE G" Then
            vpull.Visible = True
        Else
            changevgoalie.Visible = True
        End If
        ' This works the same way for the home side.
        If hpull.Text = "REPLACE G" Then
            hpull.Visible = True
        Else
            Changehgoalie.Visible = True
        End If
        ' Only the exact text "00:00" ends the period here. The reset turns off the faceoff set
        ' just above, hides both pull buttons even if they were just shown, and clears vinjurytwo
        ' so this step is not run again. periodend is left as the only flag set.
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
