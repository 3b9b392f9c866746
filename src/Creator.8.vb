' Keeps a per-line head count for twenty selection boxes, s1line through s20line, and shows it in
' four labels. A change of selection in s15line, s16line or s17line runs its own handler, and each
' of the three handlers has the same body. The handler zeroes the shared fields line1builder to
' line4builder, reads every box's SelectedIndex and adds one to the counter its index maps to. It
' then writes the totals into Label38, Label39, Label41 and Label40 and colours each label by
' whether it holds five. Nothing depends on the event arguments, so the result comes only from the
' boxes' current selections.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts all twenty boxes from scratch instead of adjusting by the one box that changed. The
    ''' result therefore never depends on the box's previous selection, and sender is not needed.
    ''' The s16line and s17line handlers repeat this body exactly, so a change to the counting or
    ''' display rules must be made in all three.
    ''' </summary>
    Private Sub s15line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s15line.SelectedIndexChanged
        ' The counters are cleared first because they are kept outside this method. Without the
        ' reset, each event would add another twenty to the previous totals. For example, the
        ' second change would show counts summing to forty.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' Each box adds one to exactly one counter, so the four counts always sum to twenty. The
        ' fixed index-to-line mapping is the same for every box, from s1line through s20line.
        If s1line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' Each block reads SelectedIndex straight from the control rather than from a saved copy,
        ' so the totals describe the boxes at the moment the event fires.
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

        ' Worked split: if s1line to s5line hold 0, s6line to s10line hold 1, s11line to s15line
        ' hold 2 and s16line to s20line hold 3, the counters end at 5, 5, 5 and 5 and all four
        ' labels turn black.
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

        ' s15line is counted like any other box. SelectedIndex already holds the new value when
        ' SelectedIndexChanged is raised, so the recount includes the choice that triggered it.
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

        ' After this last block the four counters add up to exactly twenty, because each of the
        ' twenty blocks ends in exactly one increment whatever its index.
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

        If line1builder = 5 Then
            ' Black is set explicitly so a label turned red by an earlier event goes back to
            ' normal once its count reaches five. Without this branch, a label would stay red
            ' after the line was corrected.
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        ' Each label's colour is decided from its own counter alone, so all four are black
        ' together only for a five, five, five, five split.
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
    ''' Same recount as the s15line handler: all twenty boxes are read, not just s16line, and the
    ''' four labels are redrawn. Keep the three handlers identical.
    ''' </summary>
    Private Sub s16line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s16line.SelectedIndexChanged
        ' Reset before counting, because the counters keep their values between events.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' The index-to-line mapping here must match the s15line handler block for block. If one
        ' handler mapped an index differently, the labels would show different totals depending on
        ' which box was changed last.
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

        ' s16line's own block sits in its usual place. The handler treats the box that raised the
        ' event exactly like the other nineteen.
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

        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' The labels are rewritten from the freshly reset counters on every event, so they can
        ' never show a total left over from an earlier change.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"

        ' A count of exactly five is black and anything else is red, including counts above five.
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
    ''' Same recount as the s15line and s16line handlers. Every box is read on each change, so the
    ''' shown counts always match the current selections.
    ''' </summary>
    Private Sub s17line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s17line.SelectedIndexChanged
        ' Reset before counting, because the counters keep their values between events.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' Setting SelectedIndex from code also raises SelectedIndexChanged. A programmatic change
        ' to s17line therefore runs this recount just as a user's pick does, and the same holds
        ' for s15line and s16line.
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

        ' The counters are fields, not locals. After this handler returns they still hold the
        ' latest totals and are only cleared by the next handler's reset.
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

        ' s20line is the last box read. A box beyond these twenty would not be counted by any of
        ' the three handlers until a block for it is added to each.
        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' The text uses the counters just computed above, so the number shown and the colour
        ' chosen below always come from the same recount.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"

        ' A count of exactly five is black and anything else is red, including counts above five.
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
