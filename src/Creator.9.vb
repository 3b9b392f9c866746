' Keeps a running tally of how twenty selection boxes, s1line through s20line, split players
' across four lines, and shows each tally against a required five. The SelectedIndexChanged
' handlers for s18line, s19line and s20line each set the four counters line1builder to
' line4builder to zero, walk all twenty boxes adding one to the counter chosen by each box's
' SelectedIndex, then write the totals into four labels and color them. The counters are declared
' outside these methods, so after any handler runs they hold the totals from that latest recount.
' Each handler runs its steps in a fixed order: reset, count, write text, then color, because the
' colors read the totals just computed.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all four line counts from the current state of all twenty boxes, then refreshes the
    ''' labels. It recomputes from scratch rather than adjusting for the one box that changed, so
    ''' the result never depends on earlier counts or on which box raised the event. The handlers
    ''' for s19line and s20line repeat this body. Keep all three identical, or the labels will
    ''' disagree depending on which box the user touched last.
    ''' </summary>
    Private Sub s18line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s18line.SelectedIndexChanged
        ' The counts must start at zero on every run. Without this, each change would add another
        ' twenty to totals already counted.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        If s1line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' Worked example: if s1line is at index 2 and s2line is at index 0, then after these two
        ' blocks line3builder is 1 and line1builder is 1, and the other two counters are still 0.
        If s2line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s3line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s3line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s3line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s4line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s4line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s4line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s5line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s6line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s6line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s6line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s7line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s7line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s7line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' Each block only adds to a counter, so the order in which the boxes are visited does not
        ' change the totals. Only which boxes are read affects the result.
        If s8line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s9line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s10line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s11line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' Every block is the same pattern with only the box name changed. A new box would need its
        ' own block here and in the other two handlers.
        If s12line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s12line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s12line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s13line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s13line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s13line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' Nothing in this method changes a box, so the repeated SelectedIndex reads within one
        ' block all see the same value.
        If s14line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s14line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s14line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s15line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s15line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s15line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s16line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s16line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s16line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s17line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s17line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s17line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' This block follows the same rule as the blocks for the other nineteen boxes. All twenty
        ' must be present, or the counts stop summing to twenty.
        If s18line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s18line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s18line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' s19line and s20line are counted here too, so this handler's labels match what their own
        ' handlers would show for the same selections.
        If s19line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"


        ' Only an exact 5 turns a label black, so 4 and 6 are both red. Example: totals of 6, 5, 5
        ' and 4 give red, black, black and red. Because the four totals add up to twenty, all four
        ' labels are black only when every line has exactly five.
        If line1builder = 5 Then
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        If line2builder = 5 Then
            Label39.ForeColor = Color.Black
        Else
            Label39.ForeColor = Color.Red
        End If
        If line3builder = 5 Then
            Label41.ForeColor = Color.Black
        Else
            Label41.ForeColor = Color.Red
        End If
        If line4builder = 5 Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Same recount as the s18line handler. Keep the bodies identical so a change to any box yields
    ''' the same labels.
    ''' </summary>
    Private Sub s19line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s19line.SelectedIndexChanged
        ' Reset before counting, for the same reason as in the s18line handler. Otherwise totals
        ' accumulate across changes.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' The sender argument is not used. The handler reads every box by name, s19line included,
        ' so it computes the same totals whichever box raised the event.
        If s1line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s2line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s3line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s3line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s3line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s4line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s4line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s4line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s5line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s6line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s6line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s6line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s7line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s7line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s7line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s8line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s9line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s10line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s11line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s12line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s12line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s12line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s13line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s13line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s13line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s14line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s14line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s14line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s15line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s15line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s15line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s16line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s16line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s16line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s17line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s17line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s17line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        If s18line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s18line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s18line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' s19line is read by name rather than through sender. SelectedIndexChanged is raised after
        ' the index is updated, so this block counts the new choice.
        If s19line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' Each assignment replaces the whole label text, so no number from an earlier recount
        ' stays on screen.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"


        ' Black only at exactly 5, red otherwise, as in the s18line handler.
        If line1builder = 5 Then
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        ' Worked example: with counts of 5, 5, 6 and 4, Label38 and Label39 turn black while
        ' Label41 and Label40 turn red.
        If line2builder = 5 Then
            Label39.ForeColor = Color.Black
        Else
            Label39.ForeColor = Color.Red
        End If
        If line3builder = 5 Then
            Label41.ForeColor = Color.Black
        Else
            Label41.ForeColor = Color.Red
        End If
        If line4builder = 5 Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Same recount as the s18line and s19line handlers. Any change to the counting rule or the
    ''' labels has to be made in all three.
    ''' </summary>
    Private Sub s20line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s20line.SelectedIndexChanged
        ' Reset before counting, for the same reason as in the s18line handler. Without it, each
        ' change would push the totals past twenty.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' Counting starts at s1line and visits all twenty boxes, including s18line and s19line,
        ' whose handlers run this same pass.
        If s1line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s2line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s3line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s3line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s3line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s4line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s4line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s4line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s5line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' SelectedIndex is compared again in each ElseIf, but only the first match runs, so one
        ' box cannot add to two counters.
        If s6line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s6line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s6line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s7line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s7line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s7line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s8line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s9line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s10line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s11line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s12line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s12line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s12line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s13line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s13line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s13line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s14line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s14line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s14line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s15line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s15line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s15line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s16line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s16line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s16line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s17line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s17line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s17line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        If s18line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s18line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s18line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        If s19line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' The box that owns this handler is counted with the same rule as every other box. Moving
        ' s20line from index 0 to index 1, for instance, lowers line1builder by one and raises
        ' line2builder by one compared with the previous run.
        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' Same text format as the other handlers. The counts shown here always sum to twenty.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"


        ' Color is set after the text so both reflect the same totals. Because ForeColor is
        ' assigned on every run, a label goes back to black as soon as its line returns to exactly
        ' five.
        If line1builder = 5 Then
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        If line2builder = 5 Then
            Label39.ForeColor = Color.Black
        Else
            Label39.ForeColor = Color.Red
        End If
        If line3builder = 5 Then
            Label41.ForeColor = Color.Black
        Else
            Label41.ForeColor = Color.Red
        End If
        If line4builder = 5 Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub
End Class
