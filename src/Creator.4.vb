' Tallies how many of twenty players are assigned to each of four lines, where each player's line
' is chosen in one of the combo boxes s1line through s20line. When s3line, s4line or s5line
' changes selection, its handler runs these steps in order: zero the four form-level counters,
' read the SelectedIndex of every box, add each one to a single counter, then write the totals
' into four labels and colour them. The three handlers share those counters and overwrite them
' completely on every run, so the counters only hold a meaningful tally right after a handler
' finishes. The handlers read the boxes but never set them, so they do not raise further
' SelectedIndexChanged events.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts all twenty boxes, not just s3line, then rewrites the four count labels and their
    ''' colours. The s4line and s5line handlers have the same body. A change to the mapping, the
    ''' labels or the required count must be made in all three, or the display will depend on which
    ''' box changed last.
    ''' </summary>
    Private Sub s3line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s3line.SelectedIndexChanged
        ' The counters are reset before every recount, so each run counts from scratch. Without
        ' the reset, every selection change would add twenty more to the totals.
        line1builder = 0
        ' The counters are fields on the form, not locals, so these assignments are all that
        ' separates one recount from the next. line1builder is cleared just above, and the tally
        ' that follows adds to all four counters.
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' Each of the twenty blocks adds exactly one to exactly one counter. The four counts
        ' therefore always add up to 20, whatever the boxes hold.
        If s1line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' s2line is tallied exactly like s1line. The blocks differ only in the box they read, and
        ' addition does not depend on order, so the order of the blocks has no effect on the
        ' totals.
        If s2line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' The box that raised this event is read like the other nineteen, and sender is never
        ' used. The handler relies only on each box's current SelectedIndex, which already holds
        ' the new value when SelectedIndexChanged fires.
        If s3line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s3line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s3line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s4line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s4line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s4line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s5line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s6line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s6line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s6line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s7line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s7line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s7line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s8line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' Example: s1line to s5line at 0, s6line to s10line at 1, s11line to s15line at 2 and
        ' s16line to s20line at 3. Each counter then ends at 5, and all four labels below turn
        ' black.
        If s9line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s10line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s11line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s12line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s12line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s12line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s13line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s13line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s13line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s14line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s14line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s14line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s15line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s15line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s15line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s16line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s16line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s16line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s17line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s17line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s17line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s18line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s18line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s18line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s19line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' s20line is the last of the twenty boxes. Adding or removing a player means adding or
        ' removing a block like this one, in every handler that recounts.
        If s20line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If


        Label38.Text = "LINE 1: " & CType(line1builder, String) & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & CType(line2builder, String) & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & CType(line3builder, String) & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & CType(line4builder, String) & " PLAYERS (REQ 5)"
        ' The test is equality, not at least five, so both too few and too many players show red.
        ' The totals always reach 20, so if one line differs from 5, another must differ as well.
        ' Either every label is black, or at least two are red.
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
    ''' Same recount as the s3line handler, started by a change in s4line. It still reads all twenty
    ''' boxes, because moving one player changes two line counts at once: one line loses a player
    ''' and another gains one.
    ''' </summary>
    Private Sub s4line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s4line.SelectedIndexChanged
        ' Reset before the recount. The counters keep their last values between calls, so skipping
        ' this would add to the previous totals.
        line1builder = 0
        ' No step between this reset and the label updates reads the old totals, so the previous
        ' run's values are dropped, not adjusted.
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' s4line raised this event, but the tally still starts at s1line and reads every box. Any
        ' selection made in another box since the last recount is picked up now, at the moment
        ' s4line changes.
        If s1line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s2line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s3line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s3line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s3line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' s4line's new index is counted in its normal place among the twenty, with no special
        ' treatment. Its old index is not needed, because the reset already removed every earlier
        ' contribution.
        If s4line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s4line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s4line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s5line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s6line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s6line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s6line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s7line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s7line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s7line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s8line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s9line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s10line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s11line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s12line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s12line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s12line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s13line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s13line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s13line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s14line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s14line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s14line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s15line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s15line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s15line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s16line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s16line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s16line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s17line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s17line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s17line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s18line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s18line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s18line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s19line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' After this block the four counters hold the complete tally for the current selections.
        ' The label updates depend on that, so they must stay after the last block.
        If s20line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If


        ' Each label's text is rebuilt in full on every run, not appended to, so it shows only the
        ' latest totals.
        Label38.Text = "LINE 1: " & CType(line1builder, String) & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & CType(line2builder, String) & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & CType(line3builder, String) & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & CType(line4builder, String) & " PLAYERS (REQ 5)"
        ' Exactly five gives black, anything else gives red. The four counts here always add up to
        ' 20.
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
    ''' Same recount as the s3line and s4line handlers, started by a change in s5line. All twenty
    ''' boxes are read again, so the result does not depend on which box changed.
    ''' </summary>
    Private Sub s5line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s5line.SelectedIndexChanged
        ' Reset first, so the counts reflect only the current selections and not a running total
        ' from earlier calls.
        line1builder = 0
        ' All three handlers write to the same four fields, so whichever ran last decides what the
        ' labels show. Their bodies match, so any of them gives the same result for the same
        ' selections.
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' One block per player. Each block adds exactly one, so the four counters together reach
        ' 20 by the end.
        If s1line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s2line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s3line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s3line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s3line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s4line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s4line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s4line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' s5line's new index is counted here like any other. A move with this box leaves one
        ' counter one lower and another one higher than the last run, and the full recount
        ' captures that without tracking the old value.
        If s5line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s6line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s6line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s6line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s7line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s7line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s7line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s8line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s9line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s10line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s11line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s12line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s12line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s12line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s13line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s13line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s13line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s14line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s14line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s14line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s15line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s15line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s15line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s16line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s16line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s16line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s17line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s17line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s17line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s18line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s18line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s18line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        If s19line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' s20line closes the tally. With twenty blocks, each adding one to exactly one counter, no
        ' counter can go below 0 or above 20.
        If s20line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If


        ' Text is set before colour, but neither step reads the other, so their order does not
        ' matter. Both must come after the tally.
        Label38.Text = "LINE 1: " & CType(line1builder, String) & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & CType(line2builder, String) & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & CType(line3builder, String) & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & CType(line4builder, String) & " PLAYERS (REQ 5)"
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
