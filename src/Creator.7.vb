' Keeps four line-count labels in step with the line chosen for each of twenty skater boxes,
' s1line through s20line. Each of the three handlers shown runs when s12line, s13line or s14line
' changes. It clears the four counters, reads the SelectedIndex of all twenty boxes and files each
' box under exactly one line. It then writes each count into its label and colours the label black
' or red. The counters line1builder to line4builder are not locals, so they keep the totals from
' the last recount after the handler returns.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts the players on each line across all twenty skater boxes and refreshes the four
    ''' summary labels. The s13line and s14line handlers repeat this body exactly. A change to the
    ''' counting rule, the label text or the colour rule has to be made in all three. Otherwise the
    ''' display will depend on which box raised the last event.
    ''' </summary>
    Private Sub s12line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s12line.SelectedIndexChanged
        ' All four counts restart at zero and every box is counted again on each call. That way
        ' the totals never depend on which box changed or on earlier events. Without this reset
        ' the counts would keep growing with each selection change.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0
        If (s1line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s1line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s1line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' The blocks only read SelectedIndex and never set it, so they raise no further events,
        ' and their order does not affect the totals.
        If (s2line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s2line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s2line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s3line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s3line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s3line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s4line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s4line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s4line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s5line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s5line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s5line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s6line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s6line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s6line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s7line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s7line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s7line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s8line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s8line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s8line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s9line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s9line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s9line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s10line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s10line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s10line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' Each block may test the same box up to three times. The index does not change while the
        ' handler runs, so exactly one branch runs for each box.
        If (s11line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s11line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s11line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' s12line is read here like any other box. By the time SelectedIndexChanged fires,
        ' SelectedIndex already holds the new choice, so the box that raised the event is counted
        ' at its new line.
        If (s12line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s12line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s12line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s13line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s13line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s13line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s14line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s14line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s14line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s15line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s15line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s15line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s16line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s16line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s16line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s17line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s17line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s17line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s18line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s18line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s18line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s19line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s19line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s19line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' s20line is the last skater box. The guaranteed total of 20 assumes exactly these twenty
        ' blocks. Adding or removing a block changes that total in this handler only, unless the
        ' other two handlers get the same change.
        If (s20line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s20line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s20line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"
        ' The label turns black only at exactly 5. Both 4 and 6 turn it red, so a line with too
        ' many players is flagged the same way as one with too few.
        If (line1builder = 5) Then
            ' ForeColor is set in both branches on every call, so a label that was red turns black
            ' again as soon as its line reaches 5, and turns back to red when the line moves off
            ' 5.
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        ' The four counts always sum to 20, so when one line is off 5, at least one other line is
        ' off too. For example, counts of 6, 4, 5 and 5 turn Label38 and Label39 red while Label41
        ' and Label40 stay black.
        If (line2builder = 5) Then
            Label39.ForeColor = Color.Black
        Else
            Label39.ForeColor = Color.Red
        End If
        If (line3builder = 5) Then
            Label41.ForeColor = Color.Black
        Else
            Label41.ForeColor = Color.Red
        End If
        ' All four labels turn black together only for the split 5, 5, 5, 5. Every other split of
        ' the twenty leaves at least two labels red.
        If (line4builder = 5) Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' This does the same recount as s12line_SelectedIndexChanged. Keep the bodies identical, so
    ''' the labels come out the same whichever box changed.
    ''' </summary>
    Private Sub s13line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s13line.SelectedIndexChanged
        ' Reset before recounting, for the same reason as in the s12line handler, so repeated
        ' events do not pile up counts.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0
        If (s1line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s1line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s1line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s2line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s2line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s2line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s3line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s3line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s3line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s4line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s4line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s4line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s5line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s5line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s5line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s6line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s6line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s6line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s7line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s7line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s7line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' Worked case: suppose s1line to s5line sit at index 0, s6line to s10line at 1, s11line to
        ' s15line at 2 and the rest at 3. Then every counter ends at 5 and all four labels turn
        ' black.
        If (s8line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s8line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s8line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s9line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s9line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s9line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s10line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s10line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s10line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s11line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s11line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s11line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s12line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s12line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s12line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' The box that raised this event is counted here with its new index, just as s12line is
        ' counted in its own handler.
        If (s13line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s13line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s13line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s14line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s14line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s14line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s15line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s15line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s15line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s16line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s16line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s16line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s17line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s17line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s17line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s18line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s18line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s18line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s19line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s19line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s19line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' After this block, each of the twenty boxes has added one to exactly one counter, so the
        ' four counts sum to 20.
        If (s20line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s20line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s20line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' The label text has to match the s12line handler word for word, including the fixed "(REQ
        ' 5)" that mirrors the comparison with 5 below. Changing the required number means editing
        ' both the text and the checks in all three handlers.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"
        ' Black only at exactly 5 and red otherwise. With twenty boxes and four lines, a count of
        ' 0 or 20 is also red.
        If (line1builder = 5) Then
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        If (line2builder = 5) Then
            Label39.ForeColor = Color.Black
        Else
            Label39.ForeColor = Color.Red
        End If
        If (line3builder = 5) Then
            Label41.ForeColor = Color.Black
        Else
            Label41.ForeColor = Color.Red
        End If
        If (line4builder = 5) Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' This is the third copy of the recount. Any edit to the s12line or s13line handler belongs
    ''' here too.
    ''' </summary>
    Private Sub s14line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s14line.SelectedIndexChanged
        ' All four counts restart at zero, so this recount reflects only the current selections.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0
        ' This is the first of twenty blocks. Each sends one box to one counter, so reordering the
        ' blocks would not change the result.
        If (s1line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s1line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s1line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' An out-of-range index is neither rejected nor flagged anywhere in the recount. It only
        ' adds one to line4builder, and the label colours are the sole sign that a split is off.
        If (s2line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s2line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s2line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s3line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s3line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s3line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s4line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s4line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s4line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s5line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s5line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s5line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s6line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s6line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s6line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s7line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s7line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s7line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s8line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s8line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s8line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s9line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s9line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s9line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s10line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s10line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s10line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s11line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s11line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s11line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s12line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s12line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s12line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s13line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s13line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s13line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s14line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s14line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s14line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s15line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s15line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s15line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s16line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s16line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s16line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s17line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s17line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s17line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s18line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s18line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s18line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        If (s19line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s19line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s19line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' After this block the counters hold the final totals for this event. They are not changed
        ' again before the labels are written.
        If (s20line.SelectedIndex = 0) Then
            line1builder += 1
        ElseIf (s20line.SelectedIndex = 1) Then
            line2builder += 1
        ElseIf (s20line.SelectedIndex = 2) Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' The counts are shown as plain numbers with no bounds check. Each can only range from 0
        ' to 20, because each of the twenty blocks adds one to exactly one counter.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"
        ' Same colour rule as the other two handlers, so the labels look the same after an event
        ' whichever of the three boxes raised it.
        If (line1builder = 5) Then
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        If (line2builder = 5) Then
            Label39.ForeColor = Color.Black
        Else
            Label39.ForeColor = Color.Red
        End If
        If (line3builder = 5) Then
            Label41.ForeColor = Color.Black
        Else
            Label41.ForeColor = Color.Red
        End If
        ' This last check ends the handler. Nothing is returned, and the counters keep these
        ' values until the next recount sets them back to zero.
        If (line4builder = 5) Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub
End Class
