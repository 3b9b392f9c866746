' Holds the tempo and strategy logic for both teams on the game form. The visitor side uses the
' v-prefixed controls and fields, and the home side uses the h-prefixed ones. When a tempo combo
' box changes, its handler rewrites the matching strategy label, tooltip and colour. Each CPU
' routine writes a tempo index into its own combo box, which raises that handler, so the label
' always shows the last index written. Each CPU routine also reads the other team's strategy
' label, so the result depends on which side ran most recently. Both routines read shared game
' fields: score, period, the clock string, zone, faceoff and per-period shot counts.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    Private Sub reddiceshow_Click(sender As System.Object, e As System.EventArgs) Handles reddiceshow.Click

    End Sub

    Private Sub whitediceshow_Click(sender As System.Object, e As System.EventArgs) Handles whitediceshow.Click

    End Sub

    ''' <summary>
    ''' Index 0 shows N (normal), 1 shows A (aggressive), and any other index shows C
    ''' (conservative). That includes 2, and also -1 when nothing is selected. The CPU routines rely
    ''' on this 0/1/2 mapping when they set SelectedIndex.
    ''' </summary>
    Private Sub vtempobox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vtempobox.SelectedIndexChanged
        If vtempobox.SelectedIndex = 0 Then 'This also auto sets the strategy label
            VSTRATEGYBOX.Text = "N"
            VSTRATEGYBOX.BackColor = Color.Black
            ToolTip1.SetToolTip(Me.VSTRATEGYBOX, "Normal strategy")
        ElseIf vtempobox.SelectedIndex = 1 Then
            VSTRATEGYBOX.Text = "A"
            VSTRATEGYBOX.BackColor = Color.DarkRed
            ToolTip1.SetToolTip(Me.VSTRATEGYBOX, "Aggressive strategy")
        Else
            VSTRATEGYBOX.Text = "C"
            VSTRATEGYBOX.BackColor = Color.CornflowerBlue
            ToolTip1.SetToolTip(Me.VSTRATEGYBOX, "Conservative strategy")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the visitor handler for the home tempo box, using the same index-to-letter mapping
    ''' and colours.
    ''' </summary>
    Private Sub htempobox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles htempobox.SelectedIndexChanged
        If htempobox.SelectedIndex = 0 Then 'This also auto sets the strategy label
            HSTRATEGYBOX.Text = "N"
            HSTRATEGYBOX.BackColor = Color.Black
            ToolTip1.SetToolTip(Me.HSTRATEGYBOX, "Normal strategy")
        ElseIf htempobox.SelectedIndex = 1 Then
            HSTRATEGYBOX.Text = "A"
            HSTRATEGYBOX.BackColor = Color.DarkRed
            ToolTip1.SetToolTip(Me.HSTRATEGYBOX, "Aggressive strategy")
        Else
            HSTRATEGYBOX.Text = "C"
            HSTRATEGYBOX.BackColor = Color.CornflowerBlue
            ToolTip1.SetToolTip(Me.HSTRATEGYBOX, "Conservative strategy")
        End If

    End Sub


    ''' <summary>
    ''' Runs only when the visitor is CPU-controlled. Later blocks overwrite earlier assignments, so
    ''' the last SelectedIndex written wins. Each change to the index raises
    ''' vtempobox_SelectedIndexChanged, which keeps VSTRATEGYBOX in step, and hCPUstrategy reads
    ''' that label.
    ''' </summary>
    Private Sub vCPUstrategy()
        If vcpucontrol = True Then
            ' Resets to normal first, so any case that no later block matches ends as normal
            ' instead of keeping the previous call's choice.
            vtempobox.SelectedIndex = 0
            ' A faceoff skips only this zone check. The score, clock and shot blocks below still
            ' run and can still change the index.
            If faceoff = True Then 'during a face off the strategy is normal
            Else
                ' Reacts to the home team's current label. Against a conservative home side the
                ' visitor turns aggressive only in zone 4, and against an aggressive home side
                ' only in zone 1.
                If HSTRATEGYBOX.Text = "C" Then
                    If zone = 4 Then
                        vtempobox.SelectedIndex = 1
                    Else
                        vtempobox.SelectedIndex = 0
                    End If
                ElseIf HSTRATEGYBOX.Text = "A" Then
                    If zone = 1 Then
                        vtempobox.SelectedIndex = 1
                    Else
                        vtempobox.SelectedIndex = 0
                    End If
                End If
            End If

            ' The clock is matched as exact "mm:ss" strings in 30-second steps, so a value between
            ' steps matches nothing. For example, with vscore 4, hscore 2 and time "03:00", the
            ' first test fails and the two-goal test passes, so the index becomes 2
            ' (conservative). With a one-goal lead at "03:00", no branch matches and the earlier
            ' value stays.
            If vscore > hscore And period = 3 Then 'leading in the third so conserve energy, checking period makes sure the cpu gets tired after the game is over
                If time = "00:00" Or time = "00:30" Or time = "01:00" Or time = "01:30" Or time = "02:00" Then 'before three min
                    vtempobox.SelectedIndex = 2
                ElseIf vscore > hscore + 1 And (time = "02:30" Or time = "03:00" Or time = "03:30" Or time = "04:00") Then 'if leading by two then start conserving energy again
                    vtempobox.SelectedIndex = 2
                ElseIf vscore > hscore + 2 And (time = "04:30" Or time = "05:00" Or time = "05:30" Or time = "06:00") Then '+3
                    vtempobox.SelectedIndex = 2
                ElseIf vscore > hscore + 3 And (time = "06:30" Or time = "07:00" Or time = "07:30" Or time = "08:00" Or time = "08:30" Or time = "09:00" Or time = "09:30" Or time = "10:00") Then '+4
                    vtempobox.SelectedIndex = 2
                ElseIf vscore > hscore + 4 Then '+5
                    vtempobox.SelectedIndex = 2
                Else
                End If
            ElseIf vscore < hscore And period = 3 Then 'Losing in the third so be aggressive
                ' When trailing in the third, any listed time up to "05:00" turns aggressive.
                ' Later times need a deficit of two or more goals, and the times from "10:30" need
                ' a deficit of three or more.
                If time = "00:00" Or time = "00:30" Or time = "01:00" Or time = "01:30" Or time = "02:00" Or time = "02:30" Or time = "03:00" Or time = "03:30" Or time = "04:00" Or time = "04:30" Or time = "05:00" Then
                    vtempobox.SelectedIndex = 1
                ElseIf hscore > vscore + 1 And (time = "05:30" Or time = "06:00" Or time = "06:30" Or time = "07:00" Or time = "07:30" Or time = "08:00" Or time = "08:30" Or time = "09:00" Or time = "09:30" Or time = "10:00") Then
                    vtempobox.SelectedIndex = 1
                ElseIf hscore > vscore + 2 And (time = "10:30" Or time = "11:00" Or time = "11:30" Or time = "12:00" Or time = "12:30" Or time = "13:00" Or time = "13:30" Or time = "14:00" Or time = "14:30" Or time = "15:00" Or time = "15:30" Or time = "16:00") Then
                    vtempobox.SelectedIndex = 1
                Else
                End If

            Else 'Regular time
                ' Reached in periods other than the third and for a tied third period. Only the
                ' earliest four clock values turn aggressive.
                If time = "00:00" Or time = "00:30" Or time = "01:00" Or time = "01:30" Then
                    vtempobox.SelectedIndex = 1
                Else
                End If
            End If

            ' When tied or behind, being outshot by more than six in the current period's count
            ' forces aggressive. This overrides the clock-based choice above.
            If vscore = hscore Or vscore < hscore Then 'keeps being agreessive if behind
                If period = 1 And hshots > vshots + 6 Then
                    vtempobox.SelectedIndex = 1
                ElseIf period = 2 And htwoshots > vtwoshots + 6 Then
                    vtempobox.SelectedIndex = 1
                ElseIf period = 3 And hthreeshots > vthreeshots + 6 Then
                    vtempobox.SelectedIndex = 1
                ElseIf hfourshots > vfourshots + 6 Then
                    vtempobox.SelectedIndex = 1
                End If
                ' Uses the first-period counts with a wider margin. For example, in period 2 with
                ' hshots 20 and vshots 8, 20 > 8 + 11, so the index becomes 1 even if the earlier
                ' branch did not match.
                If period = 2 And hshots > vshots + 11 Then
                    vtempobox.SelectedIndex = 1
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same rules as vCPUstrategy with the sides swapped. It reads VSTRATEGYBOX and the home
    ''' fields. The zone pairing is mirrored: zone 1 against a conservative visitor and zone 4
    ''' against an aggressive one.
    ''' </summary>
    Private Sub hCPUstrategy()
        If hcpucontrol = True Then
            htempobox.SelectedIndex = 0
            If faceoff = True Then 'during a face off the strategy is normal
            ElseIf VSTRATEGYBOX.Text = "C" Then
                If zone = 1 Then
                    htempobox.SelectedIndex = 1
                Else
                    htempobox.SelectedIndex = 0
                End If
            ElseIf VSTRATEGYBOX.Text = "A" Then
                If zone = 4 Then
                    htempobox.SelectedIndex = 1
                Else
                    htempobox.SelectedIndex = 0
                End If
            End If
            ' The time windows and goal margins for leading in the third match the visitor
            ' routine, with the scores swapped.
            If hscore > vscore And period = 3 Then 'leading in the third so conserve energy, checking period makes sure the cpu gets tired after the game is over
                If time = "00:00" Or time = "00:30" Or time = "01:00" Or time = "01:30" Or time = "02:00" Then 'before three min
                    htempobox.SelectedIndex = 2
                ElseIf hscore > vscore + 1 And (time = "02:30" Or time = "03:00" Or time = "03:30" Or time = "04:00") Then 'if leading by two then start conserving energy again
                    htempobox.SelectedIndex = 2
                ElseIf hscore > vscore + 2 And (time = "04:30" Or time = "05:00" Or time = "05:30" Or time = "06:00") Then '+3
                    htempobox.SelectedIndex = 2
                ElseIf hscore > vscore + 3 And (time = "06:30" Or time = "07:00" Or time = "07:30" Or time = "08:00" Or time = "08:30" Or time = "09:00" Or time = "09:30" Or time = "10:00") Then '+4
                    htempobox.SelectedIndex = 2
                ElseIf hscore > vscore + 4 Then '+5
                    htempobox.SelectedIndex = 2
                Else
                End If

            ElseIf hscore < vscore And period = 3 Then 'Losing in the third so be aggressive
                If time = "00:00" Or time = "00:30" Or time = "01:00" Or time = "01:30" Or time = "02:00" Or time = "02:30" Or time = "03:00" Or time = "03:30" Or time = "04:00" Or time = "04:30" Or time = "05:00" Then
                    htempobox.SelectedIndex = 1
                ElseIf vscore > hscore + 1 And (time = "05:30" Or time = "06:00" Or time = "06:30" Or time = "07:00" Or time = "07:30" Or time = "08:00" Or time = "08:30" Or time = "09:00" Or time = "09:30" Or time = "10:00") Then
                    htempobox.SelectedIndex = 1
                ElseIf vscore > hscore + 2 And (time = "10:30" Or time = "11:00" Or time = "11:30" Or time = "12:00" Or time = "12:30" Or time = "13:00" Or time = "13:30" Or time = "14:00" Or time = "14:30" Or time = "15:00" Or time = "15:30" Or time = "16:00") Then
                    htempobox.SelectedIndex = 1
                Else
                End If
            Else
                If time = "00:00" Or time = "00:30" Or time = "01:00" Or time = "01:30" Then
                    htempobox.SelectedIndex = 1
                Else
                End If
            End If
            ' Uses the visitor's shot counts against the home counts with the same margins, 6 per
            ' period and 11 on the first-period counts in period 2.
            If hscore = vscore Or hscore < vscore Then 'keeps being agreessive if behind
                If period = 1 And vshots > hshots + 6 Then
                    htempobox.SelectedIndex = 1
                ElseIf period = 2 And vtwoshots > htwoshots + 6 Then
                    htempobox.SelectedIndex = 1
                ElseIf period = 3 And vthreeshots > hthreeshots + 6 Then
                    htempobox.SelectedIndex = 1
                ElseIf vfourshots > hfourshots + 6 Then
                    htempobox.SelectedIndex = 1
                End If
                If period = 2 And vshots > hshots + 11 Then
                    htempobox.SelectedIndex = 1
                End If
            End If
        End If

    End Sub
End Class
