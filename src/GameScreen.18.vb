' Advances the game by one half-minute per call. It first moves the "mm:ss" clock string in
' Module1.time one step down a fixed chain. For that step it sets antitime from the lengths chosen
' in TeamSelect's ComboBox3 and ComboBox4, sets crunchtime from 05:00 down, and from 03:00 down
' decides which side, if any, is offered a pull. It then counts down four visitor and four home
' penalty slots, clears any that have expired, and rewrites the clock label and the eight penalty
' boxes. Every value it reads and writes is a field, so callers must keep the clock and the slots
' on the exact strings the chains match. The order is fixed: clock, then each visitor slot and
' each home slot, then both box totals are zeroed, then awardingPP is called.
Option Strict On
Option Explicit On
Option Infer Off

Partial Public Class GameScreen
    Inherits Form

    'Sub-calculations of the game clock in both regulation and crunchtime
    Sub clockrollspecial()
        ' Each call moves Module1.time down one half-minute by exact match on "mm:ss" strings. It
        ' then sets antitime for that step, steps all eight penalty slots and calls awardingPP, in
        ' that order. No branch matches "00:30" or "00:00", and neither matches any other unlisted
        ' string. All of these fall to the final Else and become "00:00", so the clock never goes
        ' below zero and further calls leave it there.
        If Module1.time = "20:00" Then

            ' antitime counts up while time counts down. At this first step it is 20:00 minus the
            ' new time: 20:00 - 19:30 = 00:30. Every branch down to the one setting 15:00 uses
            ' this same 20:00 base, whatever the game-length setting.
            Module1.antitime = "00:30"

            ' Each branch writes time and antitime as plain literals, so their order inside a
            ' branch does not matter. The chain ends at the first match, so each call moves
            ' exactly one step, and the next call matches on the value written here.
            Module1.time = "19:30"

            ' Every step from 20:00 down to the one landing on 09:00 clears both pull flags, hides
            ' both pull buttons and sets crunchtime False. So a pull offer or crunch state still
            ' set when the clock reads 20:00 is undone by the first tick.
            Module1.vpulltime = False
            ' In this method each pull flag is always written together with the Visible property
            ' of its button. After any branch that touches them, a shown button and a True flag
            ' therefore go together.
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "19:30" Then

            ' Example: the clock moves from 19:30 to 19:00, so antitime is 20:00 - 19:00 = 01:00.
            ' No setting is read in any branch above 15:00.
            Module1.time = "19:00"
            Module1.antitime = "01:00"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "19:00" Then

            ' Here antitime is written without the Module1 prefix, as in the branches from 19:00
            ' through 17:00. The value still follows the 20:00 base: 20:00 - 18:30 = 01:30.
            antitime = "01:30"
            Module1.time = "18:30"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "18:30" Then

            ' At 18:00 antitime is 02:00 even when ComboBox3 selects another length. The bases
            ' only split on the step that lands on 15:00.
            antitime = "02:00"
            Module1.time = "18:00"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "18:00" Then

            antitime = "02:30"
            Module1.time = "17:30"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "17:30" Then

            antitime = "03:00"
            Module1.time = "17:00"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "17:00" Then

            antitime = "03:30"
            Module1.time = "16:30"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "16:30" Then

            ' The clock reaches 16:00 and antitime 04:00 is 20:00 minus 16:00. No branch above
            ' 15:00 reads ComboBox3, so a change to it has no effect on antitime until the step
            ' onto 15:00.
            Module1.time = "16:00"
            Module1.antitime = "04:00"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "16:00" Then

            Module1.time = "15:30"
            Module1.antitime = "04:30"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "15:30" Then

            ' This step lands on 15:00 and is the first where the ComboBox3 index matters. Its
            ' Else covers index 1 as well as index 2 and above; those part ways only at 12:00.
            Module1.time = "15:00"
            ' From here down, antitime depends on TeamSelect.ComboBox3, which is read on every
            ' tick. Index 0 keeps counting from 20:00, so 15:00 gives 05:00. Any other index,
            ' including -1 with nothing selected, restarts the count at 00:00 and measures only
            ' time below 15:00.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' With index 0 the count is 20:00 - 15:00 = 05:00, which follows on from the 04:30
                ' set one tick earlier without a jump.
                Module1.antitime = "05:00"
            Else
                ' With any other index antitime falls from 04:30 on the previous tick to 00:00 on
                ' this one.
                Module1.antitime = "00:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "15:00" Then

            ' Lands on 14:30. Like every step down to 12:30, it has two outcomes: index 0, or any
            ' other index.
            Module1.time = "14:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "05:30"
            Else
                ' Worked case for any index other than 0: 15:00 - 14:30 = 00:30.
                Module1.antitime = "00:30"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "14:30" Then

            ' ComboBox3 is read again on every tick, so a change mid-period switches the base at
            ' once. Going from index 0 to index 1 before this tick gives 01:00 here instead of
            ' 06:00.
            Module1.time = "14:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "06:00"
            Else
                Module1.antitime = "01:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "14:00" Then

            Module1.time = "13:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "06:30"
            Else
                Module1.antitime = "01:30"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "13:30" Then

            ' Example: for index 1, 15:00 - 13:00 = 02:00. Index 2 gets the same 02:00 here,
            ' because its count still runs from 15:00 until the step onto 12:00.
            Module1.time = "13:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "07:00"
            Else
                Module1.antitime = "02:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False


        ElseIf Module1.time = "13:00" Then

            ' This branch writes antitime before time. Both are literals, so the result matches
            ' the branches that write time first.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "07:30"
            Else
                Module1.antitime = "02:30"
            End If

            Module1.time = "12:30"

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "12:30" Then

            Module1.time = "12:00"
            ' At 12:00 a third case splits off. Index 1 keeps the 15:00 base, so 12:00 gives
            ' 03:00. Any index above 1, or -1, restarts at 00:00 and measures time below 12:00.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "08:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "03:00"
            Else
                ' For index 2 and above, and for -1, antitime falls from 02:30 on the previous
                ' tick to 00:00 here. This is the second reset for those indices.
                Module1.antitime = "00:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "12:00" Then

            ' From 11:30 on, index 0, index 1 and the other indices each keep their own base to
            ' the end. The only later change of base is the ComboBox4 case, starting on the step
            ' onto 05:00.
            Module1.time = "11:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "08:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "03:30"
            Else
                ' Example for the restarted count: 12:00 - 11:30 = 00:30.
                Module1.antitime = "00:30"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "11:30" Then

            ' At 11:00 the three results are 09:00, 04:00 and 01:00, each base minus 11:00.
            Module1.time = "11:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "09:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "04:00"
            Else
                Module1.antitime = "01:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "11:00" Then

            Module1.time = "10:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "09:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "04:30"
            Else
                Module1.antitime = "01:30"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "10:30" Then

            Module1.time = "10:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' With index 0, antitime and time both read 10:00 here, half of the 20:00 base.
                Module1.antitime = "10:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "05:00"
            Else
                Module1.antitime = "02:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "10:00" Then

            ' At 09:30 the three bases give 20:00, 15:00 and 12:00 minus 09:30, that is 10:30,
            ' 05:30 and 02:30.
            Module1.time = "09:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "10:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "05:30"
            Else
                Module1.antitime = "02:30"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "09:30" Then

            ' Landing on 09:00 still resets the pull state. The pull check runs only on steps onto
            ' 03:00 and below, so nothing in this method raises a pull flag between here and then.
            Module1.time = "09:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "11:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "06:00"
            Else
                Module1.antitime = "03:00"
            End If

            Module1.vpulltime = False
            Module1.hpulltime = False
            vpull.Visible = False
            hpull.Visible = False

            crunchtime = False

        ElseIf Module1.time = "09:00" Then

            ' This step and those down to the one landing on 05:30 change only time and antitime.
            ' Pull flags, pull buttons and crunchtime keep whatever values they already had.
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' Example: index 0 gives 20:00 - 08:30 = 11:30, index 1 gives 15:00 - 08:30 =
                ' 06:30, and the other indices give 12:00 - 08:30 = 03:30.
                Module1.antitime = "11:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "06:30"
            Else
                Module1.antitime = "03:30"
            End If

            Module1.time = "08:30"

        ElseIf Module1.time = "08:30" Then

            ' This method writes neither crunchtime nor the pull state in this stretch. A value
            ' set by other code between ticks stays until the step onto 05:00 rewrites crunchtime,
            ' or the step onto 03:00 rewrites the pull state.
            Module1.time = "08:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "12:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "07:00"
            Else
                Module1.antitime = "04:00"
            End If

        ElseIf Module1.time = "08:00" Then

            ' Restarted count at 07:30: 12:00 - 07:30 = 04:30. Index 1 gives 07:30, equal to the
            ' time itself.
            Module1.time = "07:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "12:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "07:30"
            Else
                Module1.antitime = "04:30"
            End If

        ElseIf Module1.time = "07:30" Then

            Module1.time = "07:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "13:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "08:00"
            Else
                Module1.antitime = "05:00"
            End If

        ElseIf Module1.time = "07:00" Then

            Module1.time = "06:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "13:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "08:30"
            Else
                Module1.antitime = "05:30"
            End If

        ElseIf Module1.time = "06:30" Then

            ' At 06:00 the three values are 14:00, 09:00 and 06:00. For the 12:00 base antitime
            ' equals time here, as 12:00 - 06:00 = 06:00.
            Module1.time = "06:00"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "14:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "09:00"
            Else
                Module1.antitime = "06:00"
            End If

        ElseIf Module1.time = "06:00" Then

            ' This is the last step before the ComboBox4 case can apply. With period 4, ComboBox4
            ' at 2 and ComboBox3 at 0, antitime reads 14:30 on this tick and 00:00 on the next.
            Module1.time = "05:30"
            If TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "14:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "09:30"
            Else
                Module1.antitime = "06:30"
            End If

        ElseIf Module1.time = "05:30" Then

            Module1.time = "05:00"
            ' With period above 3 and TeamSelect.ComboBox4 at index 2 or 3, antitime uses a 05:00
            ' base and ignores ComboBox3: 05:00 gives 00:00 and 03:00 gives 02:00. This check
            ' exists only in branches reached at 05:30 and below, so above 05:00 antitime follows
            ' ComboBox3 even in that case.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' The ComboBox4 test is checked first, so it overrides every ComboBox3 index. And
                ' and Or are not short-circuiting, so all three comparisons run on each call; they
                ' only read values.
                Module1.antitime = "00:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                ' Without that case the three bases give 15:00, 10:00 and 07:00 here, being 20:00,
                ' 15:00 and 12:00 minus 05:00.
                Module1.antitime = "15:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "10:00"
            Else
                Module1.antitime = "07:00"
            End If

            ' Crunch time starts on the step that lands on 05:00, and every later step down to
            ' 00:30 sets it again. The final step to 00:00 does not touch it.
            Module1.crunchtime = True

        ElseIf Module1.time = "05:00" Then

            Module1.time = "04:30"
            ' With period 3 or lower this test is False whatever the ComboBox4 index, so index 0
            ' gives 20:00 - 04:30 = 15:30 here.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' ComboBox4 case: 05:00 - 04:30 = 00:30.
                Module1.antitime = "00:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "15:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "10:30"
            Else
                Module1.antitime = "07:30"
            End If

            ' Each step from here to 00:30 sets crunchtime again. If other code clears it between
            ' ticks, the next tick landing between 04:30 and 00:30 sets it back to True.
            Module1.crunchtime = True

        ElseIf Module1.time = "04:30" Then

            ' ComboBox4 case at 04:00: 05:00 - 04:00 = 01:00. Otherwise index 0 gives 16:00.
            Module1.time = "04:00"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "01:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "16:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "11:00"
            Else
                Module1.antitime = "08:00"
            End If

            Module1.crunchtime = True

        ElseIf Module1.time = "04:00" Then

            ' For index 2 or higher, or -1, the count is 12:00 - 03:30 = 08:30.
            Module1.time = "03:30"
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "01:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "16:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "11:30"
            Else
                Module1.antitime = "08:30"
            End If

            Module1.crunchtime = True

        ElseIf Module1.time = "03:30" Then

            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "02:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "17:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "12:00"
            Else
                Module1.antitime = "09:00"
            End If

            ' The pull check runs only on steps that land on 03:00 through 00:30, so an offer can
            ' first appear with three minutes left.
            Module1.time = "03:00"

            ' A pull is offered only in period 3 and only to a side trailing by one or two goals.
            ' With vscore 4 and hscore 2, 2 + 3 > 4 holds and the home side gets the offer. With
            ' vscore 5 and hscore 2, 5 > 5 fails and neither side does. The home side is tested
            ' first.
            If vscore > hscore And (hscore + 3) > vscore And period = 3 Then
                ' Setting hpulltime also clears vpulltime and hides vpull. At most one side holds
                ' an offer after the check, even if both flags were True before it.
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And (vscore + 3) > hscore And period = 3 Then
                ' Mirror case for the visiting side. With hscore 3 and vscore 2, 2 + 3 > 3 holds
                ' and vpull is shown. With hscore 3 and vscore 0, 0 + 3 > 3 fails and the Else
                ' clears both offers.
                vpulltime = True
                vpull.Visible = True
                hpulltime = False
                hpull.Visible = False
            Else
                ' A tie, a gap of three or more, or any period other than 3 clears and hides both
                ' offers. An offer is therefore withdrawn on the next tick once neither side
                ' trails by one or two.
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
            End If

            Module1.crunchtime = True

        ElseIf Module1.time = "03:00" Then

            ' ComboBox4 case from 03:00 to 02:30: 05:00 - 02:30 = 02:30, so antitime equals time
            ' on this step.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "02:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "17:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "12:30"
            Else
                Module1.antitime = "09:30"
            End If

            Module1.time = "02:30"

            ' The scores are read fresh on every step. With vscore 3 and hscore 2 the home side
            ' holds the offer; if hscore becomes 3 before the next tick, the tie sends that step
            ' to the Else and both buttons are hidden.
            If vscore > hscore And (hscore + 3) > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And (vscore + 3) > hscore And period = 3 Then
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

            Module1.crunchtime = True

        ElseIf Module1.time = "02:30" Then

            ' For the step onto 02:00: index 0 gives 20:00 - 02:00 = 18:00, index 1 gives 13:00,
            ' and other indices give 10:00.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "03:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "18:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "13:00"
            Else
                Module1.antitime = "10:00"
            End If

            Module1.time = "02:00"

            ' The pull check comes after the time write but reads only the scores and period,
            ' never time, so that order does not change the outcome.
            If vscore > hscore And (hscore + 3) > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And (vscore + 3) > hscore And period = 3 Then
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

            Module1.crunchtime = True

        ElseIf Module1.time = "02:00" Then

            ' ComboBox4 case at 01:30: 05:00 - 01:30 = 03:30.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "03:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "18:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "13:30"
            Else
                Module1.antitime = "10:30"
            End If

            Module1.time = "01:30"

            If vscore > hscore And (hscore + 3) > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And (vscore + 3) > hscore And period = 3 Then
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

            Module1.crunchtime = True

        ElseIf Module1.time = "01:30" Then

            ' For the step onto 01:00, index 1 gives 15:00 - 01:00 = 14:00.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "04:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "19:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "14:00"
            Else
                Module1.antitime = "11:00"
            End If

            Module1.time = "01:00"

            If vscore > hscore And (hscore + 3) > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And (vscore + 3) > hscore And period = 3 Then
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

            Module1.crunchtime = True


        ElseIf Module1.time = "01:00" Then

            ' This branch moves the clock to 00:30, the last value on which the pull check runs.
            ' Index 0 gives 20:00 - 00:30 = 19:30.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                Module1.antitime = "04:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "19:30"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "14:30"
            Else
                Module1.antitime = "11:30"
            End If

            ' The next call falls to the final Else, which touches neither the pull flags nor the
            ' button Visible properties. An offer shown after this step is still shown at 00:00.
            Module1.time = "00:30"

            If vscore > hscore And (hscore + 3) > vscore And period = 3 Then
                hpulltime = True
                hpull.Visible = True
                vpulltime = False
                vpull.Visible = False
            ElseIf hscore > vscore And (vscore + 3) > hscore And period = 3 Then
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

            ' This is the last write of crunchtime in the countdown. The step to 00:00 skips it,
            ' so crunchtime is still True at 00:00 unless other code resets it.
            Module1.crunchtime = True

        Else
            ' This branch is reached from 00:30 and from any unmatched string. antitime gets the
            ' full length of the active base: 20:00, 15:00 or 12:00, or 05:00 in the overtime
            ' case. Pull flags and crunchtime stay as the previous step left them.
            If period > 3 And (TeamSelect.ComboBox4.SelectedIndex = 2 Or TeamSelect.ComboBox4.SelectedIndex = 3) Then
                ' An unmatched string such as "20:30", or "4:00" without its leading zero, also
                ' lands here. It goes to 00:00 in one step, with antitime at the full length.
                Module1.antitime = "05:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 0 Then
                Module1.antitime = "20:00"
            ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
                Module1.antitime = "15:00"
            Else
                Module1.antitime = "12:00"
            End If

            ' Once time is 00:00, every later call comes back to this Else. Each such call
            ' rewrites antitime from the current settings, so changing ComboBox3 after the end
            ' still changes antitime.
            Module1.time = "00:00"

        End If

        ' The label is set after the branch, so it shows the new value, including "00:00".
        clock.Text = Module1.time

        ' Penalty slots use "m:ss" with no leading zero, unlike the game clock, and step down by
        ' 30 seconds from at most 9:00. Several strings match no branch and land in Else, becoming
        ' "0:00". These include "0:30", "0:00", an empty string and a length off this grid such as
        ' "10:00". A slot therefore reaches 0:00 on the tick after 0:30 and stays there.
        If vpen1time = "9:00" Then
            ' Example: a slot started at "2:00" reads 1:30, 1:00 and 0:30 on the next three ticks
            ' and 0:00 on the fourth. The expiry test first runs on that fourth tick.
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
            ' The step from 1:00 to 0:30 does no expiry work; only the Else below reads type,
            ' check and whistle.
            vpen1time = "0:30"
        Else
            ' The expiry test runs on every tick a slot sits at 0:00, not only on the tick it
            ' arrives. A slot whose type is not "maj" and whose check is not "---" is cleared at
            ' once. A "maj" slot is cleared only on a tick where whistle is True; until then it
            ' stays shown at 0:00 with its check text.
            vpen1time = "0:00"

            ' A slot whose type is not "maj" but whose check is already "---" fails both tests. It
            ' keeps its type and order as they are, just as an already cleared slot does.
            If vpen1type <> "maj" And vpen1check <> "---" Then
                ' A cleared slot holds type "", check "---" and order 9999. Neither test acts on
                ' that state again, so later ticks leave it unchanged.
                vpen1type = ""
                vpen1check = "---"
                ' Order 9999 is written on each clear. awardingPP runs only after all eight slots
                ' have had this chance to clear.
                vpen1order = 9999
            ElseIf whistle And vpen1type = "maj" Then
                vpen1type = ""
                vpen1check = "---"
                vpen1order = 9999
            Else
            End If

        End If

        ' The box shows the time, two spaces, then the check text, so a cleared slot reads "0:00
        ' ---".
        vbox1.Text = vpen1time + "  " + vpen1check

        ' The remaining three visitor slots and four home slots follow the same countdown and
        ' expiry rules as vpen1. Each is stepped on its own, and one slot expiring does not change
        ' another.
        If vpen2time = "9:00" Then
            ' vpen2 uses the same half-minute chain. A value such as "9:30" matches nothing and
            ' drops straight to 0:00, and the expiry test runs on that same tick.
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
            vpen2time = "0:00"

            If vpen2type <> "maj" And vpen2check <> "---" Then
                vpen2type = ""
                vpen2check = "---"
                vpen2order = 9999
            ElseIf whistle And vpen2type = "maj" Then
                vpen2type = ""
                vpen2check = "---"
                vpen2order = 9999
            Else
            End If

        End If

        ' The box text is rebuilt on every tick even when the slot did not change, so any text
        ' written into vbox2 elsewhere is overwritten at the next tick.
        vbox2.Text = vpen2time + "  " + vpen2check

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
                vpen3type = ""
                vpen3check = "---"
                vpen3order = 9999
            ElseIf whistle And vpen3type = "maj" Then
                vpen3type = ""
                vpen3check = "---"
                vpen3order = 9999
            Else
            End If

        End If

        ' Both operands are Strings, so + joins them even with Option Strict On: the time, two
        ' spaces, then the check text.
        vbox3.Text = vpen3time + "  " + vpen3check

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
                vpen4type = ""
                vpen4check = "---"
                vpen4order = 9999
            ElseIf whistle And vpen4type = "maj" Then
                vpen4type = ""
                vpen4check = "---"
                vpen4order = 9999
            Else
            End If

        End If

        vbox4.Text = vpen4time + "  " + vpen4check


        ' Home slots are stepped after all four visitor slots, using the same whistle value read
        ' during this tick.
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

            ' Example: hpen1 at 0:00 with type "maj" and whistle False stays at 0:00 with its
            ' check shown. On the first tick with whistle True it is cleared to type "", check
            ' "---" and order 9999.
            If hpen1type <> "maj" And hpen1check <> "---" Then
                hpen1type = ""
                hpen1check = "---"
                hpen1order = 9999
            ElseIf whistle And hpen1type = "maj" Then
                hpen1type = ""
                hpen1check = "---"
                hpen1order = 9999
            Else
            End If

        End If

        ' Once its slot is cleared, hbox1 reads "0:00  ---", in the same form as the visitor
        ' boxes.
        hbox1.Text = hpen1time + "  " + hpen1check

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
                hpen2type = ""
                hpen2check = "---"
                hpen2order = 9999
            ElseIf whistle And hpen2type = "maj" Then
                hpen2type = ""
                hpen2check = "---"
                hpen2order = 9999
            Else
            End If

        End If

        hbox2.Text = hpen2time + "  " + hpen2check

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
                hpen3type = ""
                hpen3check = "---"
                hpen3order = 9999
            ElseIf whistle And hpen3type = "maj" Then
                hpen3type = ""
                hpen3check = "---"
                hpen3order = 9999
            Else
            End If

        End If

        hbox3.Text = hpen3time + "  " + hpen3check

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
                hpen4type = ""
                hpen4check = "---"
                hpen4order = 9999
            ElseIf whistle And hpen4type = "maj" Then
                hpen4type = ""
                hpen4check = "---"
                hpen4order = 9999
            Else
            End If

        End If

        ' hbox4 is the last display write in this method before the totals are reset.
        hbox4.Text = hpen4time + "  " + hpen4check

        ' Both box totals are zeroed after all eight slots have been stepped and expired and just
        ' before awardingPP. That call therefore sees this tick's penalty state, with both totals
        ' starting from zero.
        vboxtotal = 0
        ' This method only resets the two totals and never adds to them, so any nonzero total
        ' after the call comes from awardingPP.
        hboxtotal = 0

        ' awardingPP sits outside every branch, so it runs on every call, including calls after
        ' the clock has reached 00:00.
        Call awardingPP()

    End Sub

End Class
