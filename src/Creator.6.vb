Option Explicit On

Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts all four lines from every skater box, not only the box that changed. The result is
    ''' the same whichever box raised the event, and sender and e are never read.
    ''' </summary>
    Private Sub s9line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s9line.SelectedIndexChanged

        ' The four counters are not declared in this method and are shared with the other
        ' handlers. They must be zeroed before counting, or each change would add another twenty
        ' onto the previous totals.
        line1builder = 0
        line2builder = 0
        ' Each counter is zeroed on its own line. Dropping any one of these lines would let that
        ' line's total keep growing across events while the other three stayed correct.
        line3builder = 0
        line4builder = 0

        ' Each block adds one to exactly one counter. The four counts therefore always sum to
        ' twenty, for example 6, 5, 5 and 4.
        If s1line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' The twenty blocks differ only in which box they read. Adding or removing a skater box
        ' means editing the block list in all three handlers.
        If s2line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If


        ' Worked case: if s1line, s2line and s3line read 0, 2 and -1, the counters after this
        ' block stand at 1, 0, 1 and 1.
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
        ' Each ElseIf reads SelectedIndex again rather than keeping it in a local. Nothing runs
        ' between the reads to change the value, so the branch chosen matches a single read.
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
        ' Blocks run in box order from s1line to s20line, but each block only adds one. The order
        ' therefore has no effect on the totals.
        If s8line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s8line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s8line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' The s9line box is read here like every other box, so its current choice is included in
        ' the totals.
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
        ' The mapping from index to counter is written out in every block rather than shared. A
        ' change such as a fifth line would need a new branch here and in each of the other
        ' fifty-nine blocks.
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
        ' s20line is the last box read. A skater box beyond it would not be counted until a
        ' matching block is added here and in the other two handlers.
        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' The "(REQ 5)" text and the tests against 5 below state the same line size and have to
        ' change together.
        Label38.Text = "LINE 1: " & CStr(line1builder) & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & CStr(line2builder) & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & CStr(line3builder) & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & CStr(line4builder) & " PLAYERS (REQ 5)"
        If line1builder = 5 Then
            Label38.ForeColor = Color.Black
        Else
            ' The test is equality, so zero, four and six players all turn the label red alike.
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
    ''' The same recount as the s9line handler. A change to the index-to-line mapping, the label
    ''' text or the required size has to be made in all three handlers, or the labels will disagree
    ''' depending on which box changed last.
    ''' </summary>
    Private Sub s10line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s10line.SelectedIndexChanged
        ' LINES
        line1builder = 0
        ' None of the totals left by the s9line handler are reused. This handler rebuilds them
        ' from zero and gives correct totals whether or not another handler ran before it.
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
            ' If no box has a selection, every block falls through to its Else. The labels then
            ' read 0, 0, 0 and 20, with all four in red.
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


        ' Blank lines between some blocks carry no meaning. Every block has the same shape and is
        ' evaluated unconditionally.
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
        ' The s10line box is counted here along with the rest, using its current SelectedIndex.
        If s10line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s10line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s10line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' Boxes after the one that raised the event are read exactly like those before it. A box's
        ' position relative to s10line plays no part in the count.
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
        ' After this block the four counters hold the complete totals for all twenty boxes. Only
        ' then are the labels rewritten, so they never show a partial count.
        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        Label38.Text = "LINE 1: " & CStr(line1builder) & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & CStr(line2builder) & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & CStr(line3builder) & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & CStr(line4builder) & " PLAYERS (REQ 5)"
        ' The same exactly-five rule: a line with any other count is shown in red.
        If line1builder = 5 Then
            Label38.ForeColor = Color.Black
        Else
            Label38.ForeColor = Color.Red
        End If
        ' Each label's colour is set on every run, in both branches. A label that was red turns
        ' black again as soon as its line reaches five.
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
    ''' The same recount again. It must stay identical to the s9line and s10line handlers so that
    ''' every box change produces the same totals.
    ''' </summary>
    Private Sub s11line_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s11line.SelectedIndexChanged
        ' LINES
        line1builder = 0
        ' This handler repeats the reset from the other two because the counters are shared.
        ' Skipping it would add this run's twenty onto whatever the last handler left.
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' The counters were zeroed just above. Every one of the twenty blocks below adds one to
        ' exactly one of them.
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

        ' Only SelectedIndex is read, never the text of the chosen item. Reordering the items in a
        ' box would therefore move its skater to a different line.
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
        ' By the end of the s8line block, eight of the twenty increments have been made. The
        ' running sum of the four counters equals the number of boxes read so far.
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
        ' The s11line box is counted here along with the rest, using its current SelectedIndex.
        If s11line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s11line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s11line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If
        ' s12line onward is read the same way, even though only s9line, s10line and s11line raise
        ' these handlers. A change to s12line alone does not refresh the labels through this code.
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
        ' This is the final increment. After it, the counters always add up to exactly twenty,
        ' however many boxes were empty.
        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' The "(REQ 5)" text is fixed and does not use the counters. Only the middle number
        ' changes from run to run.
        Label38.Text = "LINE 1: " & CStr(line1builder) & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & CStr(line2builder) & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & CStr(line3builder) & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & CStr(line4builder) & " PLAYERS (REQ 5)"
        ' The same exactly-five rule as the other handlers. Counts above and below five are both
        ' shown in red.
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
