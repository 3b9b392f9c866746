' Resolves a pending delayed penalty once play stops. It restores the goalie and pull controls,
' announces the penalty, writes it to the penalty summary, places the player in the offending
' side's first free box slot and sets up a faceoff. Each side has four slots, each with check,
' type, time and order fields shared with the rest of the form; "---" marks an empty slot, and a
' per-side counter records the order in which slots were filled. If the period-over flag is set,
' only a period advance is requested. Otherwise, at "00:00" with no fighting or injury penalty
' pending, expired slots are cleared, power plays are recalculated and the period is flagged as
' ended.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' vpull.Text and hpull.Text must hold at least four characters, because Substring(0, 4) throws
    ''' an exception on shorter text.
    ''' </summary>
    Public Sub Delayedpenaltyaction()
        DELAYEDPENALTY = False
        whistle = True
        ' When the visitor pull button reads "PULL", the goalie control is shown and the button
        ' reappears only if vpulltime is set. Any other text shows the button unconditionally.
        If vpull.Text.Substring(0, 4) = "PULL" Then
            vgk.Visible() = True
            If vpulltime Then
                vpull.Visible() = True
            End If
        Else
            vpull.Visible() = True
        End If
        If hpull.Text.Substring(0, 4) = "PULL" Then
            hgk.Visible() = True
            If hpulltime Then
                hpull.Visible() = True
            End If
        Else
            hpull.Visible() = True
        End If
        Changehgoalie.Visible() = True
        changevgoalie.Visible() = True
        whistle = True
        ' The announcement is built first so that the double-minor sentence can be appended to it.
        pxp.Text = DELPENPLAYER & " is heading to the box for " & DELPENNAME & "..."
        faceoffline = -1
        ' A double minor is logged with a "(4:00)" suffix and the assign routine is called twice,
        ' once per minor. Any other type is logged without a duration and assigned once.
        If DELPENTYPE = "dm" Then
            pxp.Text = pxp.Text & " That's a double minor!..."
            If DELPENSIDE = "v" Then
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & DELPENPLAYER & " - " & DELPENNAME & " (4:00)")
                vassigndelminorpen()
                vassigndelminorpen()
            Else
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & DELPENPLAYER & " - " & DELPENNAME & " (4:00)")
                hassigndelminorpen()
                hassigndelminorpen()
            End If
        Else
            If DELPENSIDE = "v" Then
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & DELPENPLAYER & " - " & DELPENNAME)
                vassigndelminorpen()
            Else
                Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & DELPENPLAYER & " - " & DELPENNAME)
                hassigndelminorpen()
            End If
        End If
        ' A penalised visitor sets faceoff location 2 and zone 1. The home branch mirrors this
        ' with 9 and 4.
        If DELPENSIDE = "v" Then
            faceofflocation = 2
            zone = 1
            vboxtotal = vboxtotal + 1
            ' Slots are tried in order from 1 to 3. The fourth slot takes the penalty whenever
            ' slots 1 to 3 are all occupied, whatever it already holds.
            If vpen1check = "---" Then
                vpen1check = DELPENPLAYER
                ' Every type other than "dm" is stored as a minor at "2:00". The ElseIf covers
                ' only the remaining "dm" case.
                If DELPENTYPE <> "dm" Then
                    vpen1type = "min"
                    vpen1time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    vpen1type = "dm"
                    vpen1time = "4:00"
                End If
                vbox1.Text = vpen1time & "  " & DELPENPLAYER
                ' The counter is incremented before it is copied, so each newly filled slot gets a
                ' higher order than earlier ones. For example, two visitor penalties give their
                ' slots orders 1 and 2.
                vpenorder = vpenorder + 1
                vpen1order = vpenorder
            ElseIf vpen2check = "---" Then
                vpen2check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    vpen2type = "min"
                    vpen2time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    vpen2type = "dm"
                    vpen2time = "4:00"
                End If
                vbox2.Text = vpen2time & "  " & DELPENPLAYER
                vpenorder = vpenorder + 1
                vpen2order = vpenorder
            ElseIf vpen3check = "---" Then
                vpen3check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    vpen3type = "min"
                    vpen3time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    vpen3type = "dm"
                    vpen3time = "4:00"
                End If
                vbox3.Text = vpen3time & "  " & DELPENPLAYER
                vpenorder = vpenorder + 1
                vpen3order = vpenorder
            Else
                vpen4check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    vpen4type = "min"
                    vpen4time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    vpen4type = "dm"
                    vpen4time = "4:00"
                End If
                vbox4.Text = vpen4time & "  " & DELPENPLAYER
                vpenorder = vpenorder + 1
                vpen4order = vpenorder
            End If
        ElseIf DELPENSIDE = "h" Then
            faceofflocation = 9
            zone = 4
            hboxtotal = hboxtotal + 1
            If hpen1check = "---" Then
                hpen1check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    hpen1type = "min"
                    hpen1time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    hpen1type = "dm"
                    hpen1time = "4:00"
                End If
                hbox1.Text = hpen1time & "  " & DELPENPLAYER
                hpenorder = hpenorder + 1
                hpen1order = hpenorder
            ElseIf hpen2check = "---" Then
                hpen2check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    hpen2type = "min"
                    hpen2time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    hpen2type = "dm"
                    hpen2time = "4:00"
                End If
                hbox2.Text = hpen2time & "  " & DELPENPLAYER
                hpenorder = hpenorder + 1
                hpen2order = hpenorder
            ElseIf hpen3check = "---" Then
                hpen3check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    hpen3type = "min"
                    hpen3time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    hpen3type = "dm"
                    hpen3time = "4:00"
                End If
                hbox3.Text = hpen3time & "  " & DELPENPLAYER
                hpenorder = hpenorder + 1
                hpen3order = hpenorder
            Else
                hpen4check = DELPENPLAYER
                If DELPENTYPE <> "dm" Then
                    hpen4type = "min"
                    hpen4time = "2:00"
                ElseIf DELPENTYPE = "dm" Then
                    hpen4type = "dm"
                    hpen4time = "4:00"
                End If
                hbox4.Text = hpen4time & "  " & DELPENPLAYER
                hpenorder = hpenorder + 1
                hpen4order = hpenorder
            End If

        End If
        ' Makes a faceoff the next step. The end-of-period sweep below clears this again.
        faceoff = True
        ' The period-over flag is consumed once: it is reset, advanceperiod is set, and the expiry
        ' sweep is skipped.
        If periodoverpencheck Then
            periodoverpencheck = False
            advanceperiod = True
        Else
            ' The sweep needs the clock to read exactly "00:00" and none of the four listed
            ' penalty-name checks to match. Slot times use the shorter "0:00" form instead.
            If time = "00:00" And penaltyname <> "fighting" And penaltyname <> "injurylo" And vpenaltyname <> "fighting" And vpenaltyname <> "injurybo" Then
                ' A slot whose time has reached "0:00" but still holds a player is emptied. Its
                ' label is redrawn and its order is set to 9999.
                If vpen1time = "0:00" And vpen1check <> "---" Then
                    vpen1check = "---"
                    vbox1.Text = vpen1time & "  " & vpen1check
                    vpen1order = 9999
                End If
                If vpen2time = "0:00" And vpen2check <> "---" Then
                    vpen2check = "---"
                    vbox2.Text = vpen2time & "  " & vpen2check
                    vpen2order = 9999
                End If
                If vpen3time = "0:00" And vpen3check <> "---" Then
                    vpen3check = "---"
                    vbox3.Text = vpen3time & "  " & vpen3check
                    vpen3order = 9999
                End If
                If vpen4time = "0:00" And vpen4check <> "---" Then
                    vpen4check = "---"
                    vbox4.Text = vpen4time & "  " & vpen4check
                    vpen4order = 9999
                End If
                If hpen1time = "0:00" And hpen1check <> "---" Then
                    hpen1check = "---"
                    hbox1.Text = hpen1time & "  " & hpen1check
                    hpen1order = 9999
                End If
                If hpen2time = "0:00" And hpen2check <> "---" Then
                    hpen2check = "---"
                    hbox2.Text = hpen2time & "  " & hpen2check
                    hpen2order = 9999
                End If
                If hpen3time = "0:00" And hpen3check <> "---" Then
                    hpen3check = "---"
                    hbox3.Text = hpen3time & "  " & hpen3check
                    hpen3order = 9999
                End If
                If hpen4time = "0:00" And hpen4check <> "---" Then
                    hpen4check = "---"
                    hbox4.Text = hpen4time & "  " & hpen4check
                    hpen4order = 9999
                End If
                ' Both box totals are zeroed before awardingPP runs, so it works from empty
                ' counts.
                vboxtotal = 0
                hboxtotal = 0
                awardingPP()
                ' Pull flags are cleared and both pull buttons are hidden. The play-state flags
                ' are then reset, including the faceoff set above, and finally periodend is
                ' raised.
                vpulltime = False
                hpulltime = False
                vpull.Visible() = False
                hpull.Visible() = False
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
        End If
    End Sub
End Class
