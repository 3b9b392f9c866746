' Keeps four labels up to date with how many of twenty selection boxes, s1line to s20line, point
' at each of four lines. When the s6line, s7line or s8line box raises SelectedIndexChanged, the
' matching handler runs. It zeroes the shared line1builder to line4builder fields, reads the
' current SelectedIndex of all twenty boxes and adds one to a counter for each box, then writes
' each count into its label and colours it. The three handlers read and write the same four fields
' and the same four labels, so whichever ran last decides what is shown. Inside each handler the
' order is fixed: reset, then tally, then display, because the labels show the fields as they
' stand when written.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recounts every line from all twenty boxes, not only from the box that changed. Any change to
    ''' one box is then reflected in full, whichever handler runs. The body is repeated in the
    ''' s7line and s8line handlers, so a change to the counting or display rules must be made in all
    ''' three.
    ''' </summary>
    Private Sub s6line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s6line.SelectedIndexChanged
        ' The counters are not declared in this method, so they keep their values between events.
        ' Without this reset each recount would add on top of the last one and the totals would
        ' keep growing.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0
        If s1line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s1line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s1line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If


        ' Worked example: if s1line and s2line both show index 0, line1builder is 2 after this
        ' block. If s2line shows 3 instead, line1builder stays at 1 and line4builder becomes 1.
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

        ' The blocks do not depend on each other, so their order does not change the totals. Only
        ' the set of boxes read matters, and a box not named in these blocks is never counted.
        If s5line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s5line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s5line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' s6line is the box that raised this event. Its SelectedIndex already holds the new choice
        ' when the handler runs, so the recount includes the change and not the old value.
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

        ' Only the position of the chosen entry is tested, never its text. Reordering a box's
        ' entries therefore changes which line that box counts for.
        If s9line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s9line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s9line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If

        ' The handler never reads sender, so its result depends only on the current state of the
        ' twenty boxes and not on which one changed.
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

        ' SelectedIndexChanged is also raised when code sets SelectedIndex. Setting s6line in code
        ' therefore runs this whole recount too, just as a user's choice does.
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

        ' s20line is the last box read. After this block the four counters account for all twenty
        ' boxes, so a total above 5 on one line forces at least one other line below 5.
        If s20line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If
        ' The count is an Integer joined with &, which turns it into text. The "(REQ 5)" wording
        ' and the = 5 checks below state the same rule, so change them together.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"
        ' Both colours are set on every pass. A label that was red turns black again once its line
        ' reaches exactly 5. Fewer than 5 and more than 5 both show red.
        If line1builder = 5 Then
            ' With counts 5, 6, 4 and 5, Label38 and Label40 turn black while Label39 and Label41
            ' turn red.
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
    ''' Same recount as the s6line handler. It runs when the s7line selection changes and gives
    ''' identical results for the same box selections.
    ''' </summary>
    Private Sub s7line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s7line.SelectedIndexChanged
        ' Reset is required here too, since the counters outlive each call.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0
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

        ' After this last block, line1builder + line2builder + line3builder + line4builder equals
        ' 20 for any selections, because each block ends in exactly one increment.
        If s20line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If
        ' These texts must match the s6line handler word for word. Otherwise the wording of the
        ' labels would depend on which of the three boxes was edited last.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"


        ' Exactly 5 is black and anything else is red, the same as in the s6line handler.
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
    ''' Same recount as the s6line and s7line handlers, run for the s8line box. Keep all three
    ''' bodies in step.
    ''' </summary>
    Private Sub s8line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s8line.SelectedIndexChanged
        ' Without this reset, counts from the previous event would carry over into this one.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0
        ' The tally below reads the boxes in the same order and with the same index tests as the
        ' other two handlers. That is why all three give equal counts for equal selections.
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

        ' s8line raised this event, but the sender parameter is unused, so this block treats
        ' s8line like any other box.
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

        ' With s1line to s5line on 0, s6line to s10line on 1, s11line to s15line on 2 and s16line
        ' to s20line on 3, this last block brings the counts to 5, 5, 5, 5.
        If s20line.SelectedIndex = 0 Then
            line1builder = line1builder + 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder = line2builder + 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder = line3builder + 1
        Else
            line4builder = line4builder + 1
        End If
        ' The text is rewritten on every event, even when a count has not changed, so each label
        ' always matches the latest recount.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"


        ' A red label means that line's count is not 5. Because the counts sum to 20, all four
        ' labels are black only when every line has exactly five players.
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
