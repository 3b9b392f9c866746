' Advances the game by one 30-second tick, keeping all time in string fields that are matched by
' exact text. The first chain rewrites remaining and elapsed time, reading the period length from
' TeamSelect.ComboBox3 and an overtime length from ComboBox4. The same chain sets or clears
' crunchtime and the goalie-pull offers, and at 00:00 raises periodend with a reset of in-play
' flags. The call then steps the eight penalty slots, logs releases to pxp, and refreshes the
' clock and box labels. Last, it zeroes the box totals, calls awardingPP, and consumes at most one
' of vclear and hclear, setting actiondice.
Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' Moves the game clock one 30-second step per call. `time` holds remaining time as "MM:SS"
    ''' and `antitime` holds time elapsed in the period. The ElseIf chain runs exactly one
    ''' branch, so a call never moves more than one step. Separate If blocks would each match
    ''' the value the previous one just wrote and run to 00:00 in a single call. After the clock
    ''' step, all eight penalty slots tick down and power plays are re-evaluated.
    ''' </summary>
    Sub checkclock()
        ' Steps from 20:00 down to 15:30 take elapsed time from a 20:00 start without reading
        ' ComboBox3. Each of them also hides both goalie-pull offers and clears crunchtime.
        If time = "20:00" Then
            ' Each step keeps remaining plus elapsed equal to the period length in use. Here 19:30
            ' left plus 00:30 elapsed makes 20:00, and the same sum holds for every step above
            ' 15:00.
            time = "19:30"
            ' antitime is written as a literal rather than computed from time. Each branch's pair
            ' must therefore be kept consistent by hand, and a changed time string without a
            ' matching antitime breaks the sum rule.
            antitime = "00:30"
            vpulltime = False
            hpulltime = False
            ' Hiding the buttons here also hides one reading RETURN G. The Whistle check that can
            ' show such a button again runs only on the steps landing on 03:00 through 00:30.
            vpull.Visible = False
            hpull.Visible = False
            ' crunchtime is cleared on each step from 20:00 down to 09:30 and left alone from
            ' 09:00 to 06:00. It first turns true on the step that lands on 05:00.
            crunchtime = False
        ElseIf time = "19:30" Then
            time = "19:00"
            antitime = "01:00"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "19:00" Then
            time = "18:30"
            antitime = "01:30"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "18:30" Then
            time = "18:00"
            antitime = "02:00"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "18:00" Then
            time = "17:30"
            antitime = "02:30"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "17:30" Then
            time = "17:00"
            antitime = "03:00"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "17:00" Then
            time = "16:30"
            antitime = "03:30"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "16:30" Then
            time = "16:00"
            antitime = "04:00"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "16:00" Then
            ' The antitime values above 15:00 are fixed strings. A clock passing through this
            ' range under any ComboBox3 index therefore still reports 20:00-based elapsed time,
            ' 04:30 here.
            time = "15:30"
            antitime = "04:30"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "15:30" Then
            time = "15:00"
            ' ComboBox3 index 0 counts elapsed time from 20:00, and any other index counts
            ' from 15:00. Example: stepping from 15:30 to 15:00 gives 05:00 for index 0 and
            ' 00:00 otherwise.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' With index 0, 15:00 left plus 05:00 elapsed makes 20:00. With any other index
                ' the pair makes 15:00.
                antitime = "05:00"
            Else
                antitime = "00:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "15:00" Then
            time = "14:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "05:30"
            Else
                antitime = "00:30"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "14:30" Then
            time = "14:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "06:00"
            Else
                antitime = "01:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "14:00" Then
            time = "13:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "06:30"
            Else
                antitime = "01:30"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "13:30" Then
            time = "13:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "07:00"
            Else
                antitime = "02:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "13:00" Then
            ' This branch writes antitime before time, as do the 09:00, 02:30, 01:30, 01:00 and
            ' 00:30 branches. The order has no effect, because the branch was chosen by the value
            ' time held on entry and nothing inside reads time again.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "07:30"
            Else
                antitime = "02:30"
            End If
            time = "12:30"
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "12:30" Then
            ' From here the split is three-way: index 0 counts from 20:00, index 1 from 15:00,
            ' and any other index from 12:00. Example: at 12:00 left these give 08:00, 03:00
            ' and 00:00. Between 15:00 and 12:30, an index other than 0 or 1 still gets the
            ' 15:00-based values.
            time = "12:00"
            ' A SelectedIndex of -1, meaning nothing is selected, fails both tests and falls to
            ' the Else. It gets the 12:00-based value, 00:00 here.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "08:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                ' Index 1 keeps the 15:00 base it used from 15:00 down: 12:00 left plus 03:00
                ' elapsed makes 15:00.
                antitime = "03:00"
            Else
                antitime = "00:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "12:00" Then
            time = "11:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "08:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "03:30"
            Else
                antitime = "00:30"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "11:30" Then
            time = "11:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "09:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "04:00"
            Else
                antitime = "01:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "11:00" Then
            time = "10:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "09:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "04:30"
            Else
                antitime = "01:30"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "10:30" Then
            time = "10:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' Under index 0 the two strings meet at the midpoint, 10:00 left and 10:00
                ' elapsed. Index 1 gives 05:00 elapsed and other indexes give 02:00.
                antitime = "10:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "05:00"
            Else
                antitime = "02:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "10:00" Then
            time = "09:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "10:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "05:30"
            Else
                antitime = "02:30"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "09:30" Then
            time = "09:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "11:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "06:00"
            Else
                antitime = "03:00"
            End If
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
        ElseIf time = "09:00" Then
            ' The steps from 09:00 down to 06:00 leave the pull flags, the pull buttons and
            ' crunchtime as they were. Only time and antitime change here.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' Only the two time strings change on this step, so whatever values the pull
                ' flags, the buttons and crunchtime hold on entry are carried through unchanged.
                antitime = "11:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "06:30"
            Else
                antitime = "03:30"
            End If
            time = "08:30"
        ElseIf time = "08:30" Then
            ' Example: 08:00 left under index 2 gives 04:00 elapsed, from the 12:00 base.
            time = "08:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "12:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "07:00"
            Else
                antitime = "04:00"
            End If
        ElseIf time = "08:00" Then
            time = "07:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "12:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "07:30"
            Else
                antitime = "04:30"
            End If
        ElseIf time = "07:30" Then
            time = "07:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "13:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "08:00"
            Else
                antitime = "05:00"
            End If
        ElseIf time = "07:00" Then
            time = "06:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "13:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "08:30"
            Else
                antitime = "05:30"
            End If
        ElseIf time = "06:30" Then
            time = "06:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "14:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "09:00"
            Else
                ' At 06:00 left the elapsed value for indexes other than 0 and 1 also reads 06:00,
                ' because the 12:00 base splits evenly.
                antitime = "06:00"
            End If
        ElseIf time = "06:00" Then
            ' This is the last step that never checks the overtime setting. A clock at 06:00 in
            ' period 4 or later therefore still takes its elapsed time from the ComboBox3 split,
            ' 14:30, 09:30 or 06:30.
            time = "05:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                antitime = "14:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                antitime = "09:30"
            Else
                antitime = "06:30"
            End If
        ElseIf time = "05:30" Then
            time = "05:00"
            ' In period 4 or later with ComboBox4 index 2 or 3, elapsed time counts from a
            ' 05:00 start instead of the period length. Example: 03:00 left gives 02:00
            ' elapsed. In any other case, including a later period under another ComboBox4
            ' index, the ComboBox3 split is used.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' From here down, overtime elapsed time plus remaining time always makes 05:00:
                ' 05:00 left gives 00:00 elapsed, and 04:30 left gives 00:30.
                antitime = "00:00"
            Else
                ' Outside the overtime case the ComboBox3 bases still apply. Example: 05:00 left
                ' under index 1 gives 10:00 elapsed, making 15:00.
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "15:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "10:00"
                Else
                    antitime = "07:00"
                End If
            End If
            ' crunchtime is set on every step that lands on 05:00 through 00:30 left. It is
            ' cleared again when the period ends.
            crunchtime = True
        ElseIf time = "05:00" Then
            time = "04:30"
            ' The test needs period strictly greater than 3, so period 3 never takes the overtime
            ' values. Example: period 4 with ComboBox4 index 3 at 04:30 left gives 00:30 elapsed.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "00:30"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "15:30"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "10:30"
                Else
                    antitime = "07:30"
                End If
            End If
            ' The branches landing on 05:00, 04:30, 04:00 and 03:30 raise crunchtime without
            ' touching the pull flags or buttons. Any offer state is left as it was until the step
            ' that lands on 03:00.
            crunchtime = True
        ElseIf time = "04:30" Then
            time = "04:00"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "01:00"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "16:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "11:00"
                Else
                    antitime = "08:00"
                End If
            End If
            crunchtime = True
        ElseIf time = "04:00" Then
            time = "03:30"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "01:30"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "16:30"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "11:30"
                Else
                    antitime = "08:30"
                End If
            End If
            crunchtime = True
        ElseIf time = "03:30" Then
            time = "03:00"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "02:00"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "17:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "12:00"
                Else
                    antitime = "09:00"
                End If
            End If
            ' On steps landing on 03:00 through 00:30 left, and only in period 3, a team
            ' trailing by one or two goals is offered a goalie pull. vscore ahead offers the
            ' home button, and hscore ahead offers the visitor button. Example: vscore 4 and
            ' hscore 2 gives 2 + 3 > 4, so home is offered; at 5 to 2 the test fails. A tie or
            ' a gap of three or more hides both buttons and clears both flags.
            If vscore > hscore And hscore + 3 > vscore And period = 3 Then
                ' Within this block each team's pull flag and its button visibility are set
                ' together. Only the RETURN G block below can then leave a button's visibility
                ' different from its flag.
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And vscore + 3 > hscore And period = 3 Then
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                ' A tied score reaches this branch, and so does a lead of three or more. Example:
                ' at 6 to 3 the test 3 + 3 > 6 is false, so both offers are withdrawn.
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If
            ' crunchtime is set after the offer block rather than inside it, so it is true on each
            ' of these steps whichever offer branch ran.
            crunchtime = True
            ' This must run after the offer block above. A button reading "RETURN G" is shown
            ' only when Whistle is true, whatever the offer block just set. A button with any
            ' other text keeps the visibility the offer block gave it.
            If vpull.Text = "RETURN G" And Whistle Then
                vpull.Visible = True
            ElseIf vpull.Text = "RETURN G" Then
                vpull.Visible = False
            End If
            If hpull.Text = "RETURN G" And Whistle Then
                hpull.Visible = True
            ElseIf hpull.Text = "RETURN G" Then
                hpull.Visible = False
            End If
        ElseIf time = "03:00" Then
            time = "02:30"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' At 02:30 left an overtime clock shows the same string for both values, half of
                ' its 05:00 length.
                antitime = "02:30"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "17:30"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "12:30"
                Else
                    antitime = "09:30"
                End If
            End If
            ' The offer is recomputed from the scores on each step down to 00:30, so a goal scored
            ' between calls changes it on the next step. Example: home trailing 2 to 3 is offered
            ' the home button. After tying at 3 to 3, both buttons are hidden and both flags
            ' cleared on the next step.
            If vscore > hscore And hscore + 3 > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And vscore + 3 > hscore And period = 3 Then
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If
            crunchtime = True
            ' This check repeats after the offer block on each step. A RETURN G button hidden
            ' while Whistle is false is therefore shown again on the first later step with Whistle
            ' true, while the clock is still landing on 03:00 through 00:30.
            If vpull.Text = "RETURN G" And Whistle Then
                vpull.Visible = True
            ElseIf vpull.Text = "RETURN G" Then
                vpull.Visible = False
            End If
            If hpull.Text = "RETURN G" And Whistle Then
                hpull.Visible = True
            ElseIf hpull.Text = "RETURN G" Then
                hpull.Visible = False
            End If
        ElseIf time = "02:30" Then
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' Overtime example: 02:00 left gives 03:00 elapsed, making 05:00.
                antitime = "03:00"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "18:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "13:00"
                Else
                    antitime = "10:00"
                End If
            End If
            time = "02:00"
            If vscore > hscore And hscore + 3 > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And vscore + 3 > hscore And period = 3 Then
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If
            crunchtime = True
            If vpull.Text = "RETURN G" And Whistle Then
                vpull.Visible = True
            ElseIf vpull.Text = "RETURN G" Then
                vpull.Visible = False
            End If
            If hpull.Text = "RETURN G" And Whistle Then
                hpull.Visible = True
            ElseIf hpull.Text = "RETURN G" Then
                hpull.Visible = False
            End If
        ElseIf time = "02:00" Then
            time = "01:30"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "03:30"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "18:30"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "13:30"
                Else
                    antitime = "10:30"
                End If
            End If
            If vscore > hscore And hscore + 3 > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And vscore + 3 > hscore And period = 3 Then
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If
            crunchtime = True
            If vpull.Text = "RETURN G" And Whistle Then
                vpull.Visible = True
            ElseIf vpull.Text = "RETURN G" Then
                vpull.Visible = False
            End If
            If hpull.Text = "RETURN G" And Whistle Then
                hpull.Visible = True
            ElseIf hpull.Text = "RETURN G" Then
                hpull.Visible = False
            End If
        ElseIf time = "01:30" Then
            ' Overtime example: 01:00 left gives 04:00 elapsed.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "04:00"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "19:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "14:00"
                Else
                    antitime = "11:00"
                End If
            End If
            time = "01:00"
            If vscore > hscore And hscore + 3 > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And vscore + 3 > hscore And period = 3 Then
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If
            crunchtime = True
            If vpull.Text = "RETURN G" And Whistle Then
                vpull.Visible = True
            ElseIf vpull.Text = "RETURN G" Then
                vpull.Visible = False
            End If
            If hpull.Text = "RETURN G" And Whistle Then
                hpull.Visible = True
            ElseIf hpull.Text = "RETURN G" Then
                hpull.Visible = False
            End If
        ElseIf time = "01:00" Then
            ' Overtime example: 00:30 left gives 04:30 elapsed. The next call writes the full
            ' 05:00.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                antitime = "04:30"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "19:30"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "14:30"
                Else
                    antitime = "11:30"
                End If
            End If
            time = "00:30"
            ' This step, landing on 00:30, is the last that can offer a pull. The next call lands
            ' on 00:00 and withdraws any offer whatever the score.
            If vscore > hscore And hscore + 3 > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And vscore + 3 > hscore And period = 3 Then
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If
            crunchtime = True
            If vpull.Text = "RETURN G" And Whistle Then
                vpull.Visible = True
            ElseIf vpull.Text = "RETURN G" Then
                vpull.Visible = False
            End If
            If hpull.Text = "RETURN G" And Whistle Then
                hpull.Visible = True
            ElseIf hpull.Text = "RETURN G" Then
                hpull.Visible = False
            End If
        ElseIf time = "00:30" Then
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' In overtime the period-end elapsed value is the 05:00 overtime length, not the
                ' ComboBox3 length.
                antitime = "05:00"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    ' Under index 0 the period ends with 00:00 left and 20:00 elapsed. This is the
                    ' same full length the Else branch writes for the same settings.
                    antitime = "20:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "15:00"
                Else
                    antitime = "12:00"
                End If
            End If
            ' Landing on 00:00 ends the period: every in-play flag is cleared and periodend is
            ' raised. A later call with time still at 00:00 matches no step and falls to the
            ' Else branch, which ends the period again.
            time = "00:00"
            ' The pull flags and buttons are cleared here with no Whistle check, so a button
            ' reading RETURN G is hidden as well.
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            ' The in-play flags reset here are the same set the Else branch resets. Ending by
            ' reaching 00:00 and ending from an unmatched value therefore leave the same flags,
            ' and only this path writes time.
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
            ' This method never sets periodend back to False, so it stays raised across later
            ' calls.
            periodend = True
        Else
            ' Any value of time not matched above leaves time unchanged and ends the period.
            ' That includes 00:00 and text in another format. Elapsed time is set to the full
            ' length for the current settings. Example: ComboBox3 index 1 outside the overtime
            ' case gives 15:00.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' This branch writes nothing to time. The clock label set below keeps showing the
                ' unmatched value, for example 00:00 on a repeated call.
                antitime = "05:00"
            Else
                If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                    antitime = "20:00"
                ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                    antitime = "15:00"
                Else
                    antitime = "12:00"
                End If
            End If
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
        ' The clock label shows remaining time; antitime is not displayed here.
        clock.Text = time
        ' Penalty times use "M:SS" with a single minute digit, unlike the clock's "MM:SS". A
        ' slot is processed while it has time left or still names a player; "---" marks an
        ' empty slot.
        If vpen1time <> "0:00" Or vpen1check <> "---" Then
            ' Only half-minute values from 9:00 down to 1:00 step down by 30 seconds. Any
            ' other value falls to the Else branch and becomes 0:00 at once. That includes
            ' "0:30" and unlisted values such as "9:30" or "10:00".
            If vpen1time = "9:00" Then
                ' Each listed value drops by exactly 30 seconds. Example: a non-maj "2:00" slot
                ' reads 1:30, 1:00 and 0:30 after three calls, then reaches 0:00 and releases its
                ' player on the fourth call. Two minutes thus take four calls.
                vpen1time = "8:30"
            ElseIf vpen1time = "8:30" Then
                vpen1time = "8:00"
            ElseIf vpen1time = "8:00" Then
                vpen1time = "7:30"
            ElseIf vpen1time = "7:30" Then
                vpen1time = "7:00"
            ElseIf vpen1time = "7:00" Then
                vpen1time = "6:30"
            ElseIf vpen1time = "6:30" Then
                vpen1time = "6:00"
            ElseIf vpen1time = "6:00" Then
                vpen1time = "5:30"
            ElseIf vpen1time = "5:30" Then
                vpen1time = "5:00"
            ElseIf vpen1time = "5:00" Then
                vpen1time = "4:30"
            ElseIf vpen1time = "4:30" Then
                vpen1time = "4:00"
            ElseIf vpen1time = "4:00" Then
                vpen1time = "3:30"
            ElseIf vpen1time = "3:30" Then
                vpen1time = "3:00"
            ElseIf vpen1time = "3:00" Then
                vpen1time = "2:30"
            ElseIf vpen1time = "2:30" Then
                vpen1time = "2:00"
            ElseIf vpen1time = "2:00" Then
                vpen1time = "1:30"
            ElseIf vpen1time = "1:30" Then
                vpen1time = "1:00"
            ElseIf vpen1time = "1:00" Then
                ' "1:00" is the last listed value. The step out of 0:30 therefore goes to the Else
                ' below, which both zeroes the time and handles the release.
                vpen1time = "0:30"
            Else
                ' A penalty not typed "maj" frees its player in the same call that reaches
                ' 0:00. Example: a "0:30" minor becomes "0:00" and the player exits on that
                ' call. A "maj" penalty holds its player at 0:00 until a call where Whistle is
                ' true. Meanwhile the slot re-enters this branch on every step, because its
                ' check is not "---".
                vpen1time = "0:00"
                ' The test on check keeps a slot with leftover time but no player from being
                ' logged. Example: time "0:30" with check "---" is only zeroed, and no line is
                ' added to pxp.
                If vpen1type <> "maj" And vpen1check <> "---" Then
                    ' Each release appends to pxp with a leading space and no line break. Releases
                    ' in one call therefore appear in slot order, visitor 1 to 4 and then home 1
                    ' to 4.
                    pxp.Text = pxp.Text & " " & vpen1check & " exits the box..."
                    vpen1type = ""
                    vpen1check = "---"
                    ' Freeing a slot resets check to "---" with time already at 0:00, so the
                    ' outer guard skips the slot from the next call on.
                    vpen1order = 9999
                ElseIf Whistle And vpen1type = "maj" Then
                    ' Whistle is read only when this Else runs. Example: a "5:00" maj reaches 0:00
                    ' on the tenth call. It is released on that call if Whistle is true, otherwise
                    ' on the first later call with Whistle set.
                    pxp.Text = pxp.Text & " " & vpen1check & " exits the box..."
                    vpen1type = ""
                    vpen1check = "---"
                    ' Both release paths leave the slot with time 0:00, type "", check "---" and
                    ' order 9999, whatever penalty kind it held.
                    vpen1order = 9999
                Else

                End If
            End If
        End If
        ' The box label is rewritten on every call, idle or not, so an empty slot reads "0:00
        ' ---".
        vbox1.Text = vpen1time & "  " & vpen1check

        ' Visitor slots 2 to 4 follow the same countdown and release rules as slot 1.
        If vpen2time <> "0:00" Or vpen2check <> "---" Then
            ' The four visitor slots are stepped independently. Two penalties in the box at once
            ' each lose 30 seconds per call, rather than one waiting for the other to finish.
            If vpen2time = "9:00" Then
                vpen2time = "8:30"
            ElseIf vpen2time = "8:30" Then
                vpen2time = "8:00"
            ElseIf vpen2time = "8:00" Then
                vpen2time = "7:30"
            ElseIf vpen2time = "7:30" Then
                vpen2time = "7:00"
            ElseIf vpen2time = "7:00" Then
                vpen2time = "6:30"
            ElseIf vpen2time = "6:30" Then
                vpen2time = "6:00"
            ElseIf vpen2time = "6:00" Then
                vpen2time = "5:30"
            ElseIf vpen2time = "5:30" Then
                vpen2time = "5:00"
            ElseIf vpen2time = "5:00" Then
                vpen2time = "4:30"
            ElseIf vpen2time = "4:30" Then
                vpen2time = "4:00"
            ElseIf vpen2time = "4:00" Then
                vpen2time = "3:30"
            ElseIf vpen2time = "3:30" Then
                vpen2time = "3:00"
            ElseIf vpen2time = "3:00" Then
                vpen2time = "2:30"
            ElseIf vpen2time = "2:30" Then
                vpen2time = "2:00"
            ElseIf vpen2time = "2:00" Then
                vpen2time = "1:30"
            ElseIf vpen2time = "1:30" Then
                vpen2time = "1:00"
            ElseIf vpen2time = "1:00" Then
                vpen2time = "0:30"
            Else
                ' A slot can reach this Else while its type is "maj" and Whistle is false. Then
                ' only its time is rewritten and it keeps its player, so vbox2 shows "0:00" beside
                ' that name.
                vpen2time = "0:00"
                If vpen2type <> "maj" And vpen2check <> "---" Then
                    pxp.Text = pxp.Text & " " & vpen2check & " exits the box..."
                    vpen2type = ""
                    vpen2check = "---"
                    vpen2order = 9999
                ElseIf Whistle And vpen2type = "maj" Then
                    pxp.Text = pxp.Text & " " & vpen2check & " exits the box..."
                    vpen2type = ""
                    vpen2check = "---"
                    vpen2order = 9999
                Else

                End If
            End If
        End If
        vbox2.Text = vpen2time & "  " & vpen2check

        If vpen3time <> "0:00" Or vpen3check <> "---" Then
            If vpen3time = "9:00" Then
                vpen3time = "8:30"
            ElseIf vpen3time = "8:30" Then
                vpen3time = "8:00"
            ElseIf vpen3time = "8:00" Then
                vpen3time = "7:30"
            ElseIf vpen3time = "7:30" Then
                vpen3time = "7:00"
            ElseIf vpen3time = "7:00" Then
                vpen3time = "6:30"
            ElseIf vpen3time = "6:30" Then
                vpen3time = "6:00"
            ElseIf vpen3time = "6:00" Then
                vpen3time = "5:30"
            ElseIf vpen3time = "5:30" Then
                vpen3time = "5:00"
            ElseIf vpen3time = "5:00" Then
                vpen3time = "4:30"
            ElseIf vpen3time = "4:30" Then
                vpen3time = "4:00"
            ElseIf vpen3time = "4:00" Then
                vpen3time = "3:30"
            ElseIf vpen3time = "3:30" Then
                vpen3time = "3:00"
            ElseIf vpen3time = "3:00" Then
                vpen3time = "2:30"
            ElseIf vpen3time = "2:30" Then
                vpen3time = "2:00"
            ElseIf vpen3time = "2:00" Then
                vpen3time = "1:30"
            ElseIf vpen3time = "1:30" Then
                vpen3time = "1:00"
            ElseIf vpen3time = "1:00" Then
                vpen3time = "0:30"
            Else
                vpen3time = "0:00"
                If vpen3type <> "maj" And vpen3check <> "---" Then
                    pxp.Text = pxp.Text & " " & vpen3check & " exits the box..."
                    vpen3type = ""
                    vpen3check = "---"
                    vpen3order = 9999
                ElseIf Whistle And vpen3type = "maj" Then
                    pxp.Text = pxp.Text & " " & vpen3check & " exits the box..."
                    vpen3type = ""
                    vpen3check = "---"
                    vpen3order = 9999
                Else

                End If
            End If
        End If
        vbox3.Text = vpen3time & "  " & vpen3check

        If vpen4time <> "0:00" Or vpen4check <> "---" Then
            If vpen4time = "9:00" Then
                vpen4time = "8:30"
            ElseIf vpen4time = "8:30" Then
                vpen4time = "8:00"
            ElseIf vpen4time = "8:00" Then
                vpen4time = "7:30"
            ElseIf vpen4time = "7:30" Then
                vpen4time = "7:00"
            ElseIf vpen4time = "7:00" Then
                vpen4time = "6:30"
            ElseIf vpen4time = "6:30" Then
                vpen4time = "6:00"
            ElseIf vpen4time = "6:00" Then
                vpen4time = "5:30"
            ElseIf vpen4time = "5:30" Then
                vpen4time = "5:00"
            ElseIf vpen4time = "5:00" Then
                vpen4time = "4:30"
            ElseIf vpen4time = "4:30" Then
                vpen4time = "4:00"
            ElseIf vpen4time = "4:00" Then
                vpen4time = "3:30"
            ElseIf vpen4time = "3:30" Then
                vpen4time = "3:00"
            ElseIf vpen4time = "3:00" Then
                vpen4time = "2:30"
            ElseIf vpen4time = "2:30" Then
                vpen4time = "2:00"
            ElseIf vpen4time = "2:00" Then
                vpen4time = "1:30"
            ElseIf vpen4time = "1:30" Then
                vpen4time = "1:00"
            ElseIf vpen4time = "1:00" Then
                vpen4time = "0:30"
            Else
                vpen4time = "0:00"
                If vpen4type <> "maj" And vpen4check <> "---" Then
                    pxp.Text = pxp.Text & " " & vpen4check & " exits the box..."
                    vpen4type = ""
                    vpen4check = "---"
                    vpen4order = 9999
                ElseIf Whistle And vpen4type = "maj" Then
                    pxp.Text = pxp.Text & " " & vpen4check & " exits the box..."
                    vpen4type = ""
                    vpen4check = "---"
                    vpen4order = 9999
                Else

                End If
            End If
        End If
        vbox4.Text = vpen4time & "  " & vpen4check

        ' Home slots 1 to 4 mirror the visitor slots, writing to hbox1 to hbox4.
        If hpen1time <> "0:00" Or hpen1check <> "---" Then
            ' Home slots read the same Whistle field as the visitor slots, and this method does
            ' not change it. Majors on both sides waiting at 0:00 are therefore released on the
            ' same call.
            If hpen1time = "9:00" Then
                hpen1time = "8:30"
            ElseIf hpen1time = "8:30" Then
                hpen1time = "8:00"
            ElseIf hpen1time = "8:00" Then
                hpen1time = "7:30"
            ElseIf hpen1time = "7:30" Then
                hpen1time = "7:00"
            ElseIf hpen1time = "7:00" Then
                hpen1time = "6:30"
            ElseIf hpen1time = "6:30" Then
                hpen1time = "6:00"
            ElseIf hpen1time = "6:00" Then
                hpen1time = "5:30"
            ElseIf hpen1time = "5:30" Then
                hpen1time = "5:00"
            ElseIf hpen1time = "5:00" Then
                hpen1time = "4:30"
            ElseIf hpen1time = "4:30" Then
                hpen1time = "4:00"
            ElseIf hpen1time = "4:00" Then
                hpen1time = "3:30"
            ElseIf hpen1time = "3:30" Then
                hpen1time = "3:00"
            ElseIf hpen1time = "3:00" Then
                hpen1time = "2:30"
            ElseIf hpen1time = "2:30" Then
                hpen1time = "2:00"
            ElseIf hpen1time = "2:00" Then
                hpen1time = "1:30"
            ElseIf hpen1time = "1:30" Then
                hpen1time = "1:00"
            ElseIf hpen1time = "1:00" Then
                hpen1time = "0:30"
            Else
                hpen1time = "0:00"
                ' Home releases are appended to pxp after any visitor releases from the same call,
                ' because the visitor slots are processed first.
                If hpen1type <> "maj" And hpen1check <> "---" Then
                    pxp.Text = pxp.Text & " " & hpen1check & " exits the box..."
                    hpen1type = ""
                    hpen1check = "---"
                    hpen1order = 9999
                ElseIf Whistle And hpen1type = "maj" Then
                    pxp.Text = pxp.Text & " " & hpen1check & " exits the box..."
                    hpen1type = ""
                    hpen1check = "---"
                    hpen1order = 9999
                Else

                End If
            End If
        End If
        hbox1.Text = hpen1time & "  " & hpen1check

        If hpen2time <> "0:00" Or hpen2check <> "---" Then
            If hpen2time = "9:00" Then
                hpen2time = "8:30"
            ElseIf hpen2time = "8:30" Then
                hpen2time = "8:00"
            ElseIf hpen2time = "8:00" Then
                hpen2time = "7:30"
            ElseIf hpen2time = "7:30" Then
                hpen2time = "7:00"
            ElseIf hpen2time = "7:00" Then
                hpen2time = "6:30"
            ElseIf hpen2time = "6:30" Then
                hpen2time = "6:00"
            ElseIf hpen2time = "6:00" Then
                hpen2time = "5:30"
            ElseIf hpen2time = "5:30" Then
                hpen2time = "5:00"
            ElseIf hpen2time = "5:00" Then
                hpen2time = "4:30"
            ElseIf hpen2time = "4:30" Then
                hpen2time = "4:00"
            ElseIf hpen2time = "4:00" Then
                hpen2time = "3:30"
            ElseIf hpen2time = "3:30" Then
                hpen2time = "3:00"
            ElseIf hpen2time = "3:00" Then
                hpen2time = "2:30"
            ElseIf hpen2time = "2:30" Then
                hpen2time = "2:00"
            ElseIf hpen2time = "2:00" Then
                hpen2time = "1:30"
            ElseIf hpen2time = "1:30" Then
                hpen2time = "1:00"
            ElseIf hpen2time = "1:00" Then
                hpen2time = "0:30"
            Else
                hpen2time = "0:00"
                If hpen2type <> "maj" And hpen2check <> "---" Then
                    pxp.Text = pxp.Text & " " & hpen2check & " exits the box..."
                    hpen2type = ""
                    hpen2check = "---"
                    hpen2order = 9999
                ElseIf Whistle And hpen2type = "maj" Then
                    pxp.Text = pxp.Text & " " & hpen2check & " exits the box..."
                    hpen2type = ""
                    hpen2check = "---"
                    hpen2order = 9999
                Else

                End If
            End If
        End If
        hbox2.Text = hpen2time & "  " & hpen2check

        If hpen3time <> "0:00" Or hpen3check <> "---" Then
            If hpen3time = "9:00" Then
                hpen3time = "8:30"
            ElseIf hpen3time = "8:30" Then
                hpen3time = "8:00"
            ElseIf hpen3time = "8:00" Then
                hpen3time = "7:30"
            ElseIf hpen3time = "7:30" Then
                hpen3time = "7:00"
            ElseIf hpen3time = "7:00" Then
                hpen3time = "6:30"
            ElseIf hpen3time = "6:30" Then
                hpen3time = "6:00"
            ElseIf hpen3time = "6:00" Then
                hpen3time = "5:30"
            ElseIf hpen3time = "5:30" Then
                hpen3time = "5:00"
            ElseIf hpen3time = "5:00" Then
                hpen3time = "4:30"
            ElseIf hpen3time = "4:30" Then
                hpen3time = "4:00"
            ElseIf hpen3time = "4:00" Then
                hpen3time = "3:30"
            ElseIf hpen3time = "3:30" Then
                hpen3time = "3:00"
            ElseIf hpen3time = "3:00" Then
                hpen3time = "2:30"
            ElseIf hpen3time = "2:30" Then
                hpen3time = "2:00"
            ElseIf hpen3time = "2:00" Then
                hpen3time = "1:30"
            ElseIf hpen3time = "1:30" Then
                hpen3time = "1:00"
            ElseIf hpen3time = "1:00" Then
                hpen3time = "0:30"
            Else
                hpen3time = "0:00"
                If hpen3type <> "maj" And hpen3check <> "---" Then
                    pxp.Text = pxp.Text & " " & hpen3check & " exits the box..."
                    hpen3type = ""
                    hpen3check = "---"
                    hpen3order = 9999
                ElseIf Whistle And hpen3type = "maj" Then
                    pxp.Text = pxp.Text & " " & hpen3check & " exits the box..."
                    hpen3type = ""
                    hpen3check = "---"
                    hpen3order = 9999
                Else

                End If
            End If
        End If
        hbox3.Text = hpen3time & "  " & hpen3check

        If hpen4time <> "0:00" Or hpen4check <> "---" Then
            If hpen4time = "9:00" Then
                hpen4time = "8:30"
            ElseIf hpen4time = "8:30" Then
                hpen4time = "8:00"
            ElseIf hpen4time = "8:00" Then
                hpen4time = "7:30"
            ElseIf hpen4time = "7:30" Then
                hpen4time = "7:00"
            ElseIf hpen4time = "7:00" Then
                hpen4time = "6:30"
            ElseIf hpen4time = "6:30" Then
                hpen4time = "6:00"
            ElseIf hpen4time = "6:00" Then
                hpen4time = "5:30"
            ElseIf hpen4time = "5:30" Then
                hpen4time = "5:00"
            ElseIf hpen4time = "5:00" Then
                hpen4time = "4:30"
            ElseIf hpen4time = "4:30" Then
                hpen4time = "4:00"
            ElseIf hpen4time = "4:00" Then
                hpen4time = "3:30"
            ElseIf hpen4time = "3:30" Then
                hpen4time = "3:00"
            ElseIf hpen4time = "3:00" Then
                hpen4time = "2:30"
            ElseIf hpen4time = "2:30" Then
                hpen4time = "2:00"
            ElseIf hpen4time = "2:00" Then
                hpen4time = "1:30"
            ElseIf hpen4time = "1:30" Then
                hpen4time = "1:00"
            ElseIf hpen4time = "1:00" Then
                hpen4time = "0:30"
            Else
                hpen4time = "0:00"
                If hpen4type <> "maj" And hpen4check <> "---" Then
                    pxp.Text = pxp.Text & " " & hpen4check & " exits the box..."
                    hpen4type = ""
                    hpen4check = "---"
                    hpen4order = 9999
                ElseIf Whistle And hpen4type = "maj" Then
                    pxp.Text = pxp.Text & " " & hpen4check & " exits the box..."
                    hpen4type = ""
                    hpen4check = "---"
                    hpen4order = 9999
                Else

                End If
            End If
        End If
        ' This is the last box label update. All eight labels now reflect the stepped slots before
        ' power plays are decided.
        hbox4.Text = hpen4time & "  " & hpen4check
        ' Both totals are set to zero immediately before awardingPP is called, and this method
        ' does not count box occupants itself.
        vboxtotal = 0
        hboxtotal = 0
        ' awardingPP runs only after all eight slots have stepped. Players released in this
        ' call are therefore already out of the boxes when power plays are decided.
        awardingPP()
        ' These flags are read after awardingPP returns. vclear is consumed only when neither
        ' home power-play flag is set, and hclear only when neither visitor flag is set.
        ' Because of the ElseIf, a call that consumes vclear leaves hclear for a later call,
        ' even if hclear also qualifies. Either path sets actiondice.
        If vclear And (HPOWERPLAY = False And HPOWERPLAY2 = False) Then
            ' A flag blocked by an opposing power play is not consumed and stays set. Example:
            ' vclear stays true across calls while HPOWERPLAY is set, and is consumed on the first
            ' call after both home flags are false.
            vclear = False
            ' On a call that just reached 00:00, actiondice was cleared by the period-end reset,
            ' but either path here sets it true again.
            actiondice = True
        ElseIf hclear And (VPOWERPLAY = False And VPOWERPLAY2 = False) Then
            ' hclear is tested whenever the vclear test fails, including when vclear is true but
            ' blocked. Example: both flags true with HPOWERPLAY set and both visitor flags false
            ' consumes hclear and leaves vclear set.
            hclear = False
            actiondice = True
        End If

    End Sub

End Class
