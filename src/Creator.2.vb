' Filters keystrokes in the form's text boxes so that each box accepts only one kind of character,
' using KeyPress handlers that the Handles clauses tie to the controls. Three rules are used. The
' shot, pim, colour, teampp, save and gp boxes take digits and backspace. The plus boxes take
' digits, minus and backspace. The name boxes take ASCII letters, space, hyphen, apostrophe and
' backspace. The handlers share no state and depend on no call order: each one reads and changes
' only the KeyPressEventArgs it is given, and setting Handled to True stops the character from
' reaching the box. The colour handler calls s15shot_KeyPress directly, so a change to that one
' method changes what 28 boxes accept.
Partial Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Besides s15shot, the 27 colour boxes reach this body through RsweatR_KeyPress. Any change
    ''' made here, such as allowing a minus sign, also changes every colour box, but not s16shot to
    ''' s20shot, which keep their own copies.
    ''' </summary>
    Private Sub s15shot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s15shot.KeyPress
        ' Backspace (code 8) takes the empty Then branch, so Handled stays False and the box
        ' deletes the character before the caret as usual.
        If Asc(e.KeyChar) = 8 Then
        Else
            ' Codes 48 to 57 are the characters '0' to '9'. Typing '7' (55) is kept, while 'a'
            ' (97), '-' (45), '.' (46) and Enter (13) all fail the test and are dropped. These
            ' boxes therefore cannot hold negative or decimal numbers from typing alone.
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                ' The character is blanked to NUL as well as marked handled. Handlers on the same
                ' event share this one args object, so any that run later see code 0 instead of
                ' the original key.
                e.KeyChar = Chr(0)
                ' Marking the event handled is what keeps the character out of the TextBox.
                ' Without this line, the blanked NUL would still be passed on to the control.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the same digit-and-backspace rule as s15shot_KeyPress, written out again for
    ''' s16shot. To keep the shot boxes consistent, each copy has to be edited the same way.
    ''' </summary>
    Private Sub s16shot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s16shot.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s17shot has the same digit-only rule, in its own copy of the code.
    ''' </summary>
    Private Sub s17shot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s17shot.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s18shot has the same digit-only rule, in its own copy of the code.
    ''' </summary>
    Private Sub s18shot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s18shot.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s19shot has the same digit-only rule, in its own copy of the code.
    ''' </summary>
    Private Sub s19shot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s19shot.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s20shot ends the run of shot handlers and has the same digit-only rule.
    ''' </summary>
    Private Sub s20shot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s20shot.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A single method serves 27 colour boxes, nine per row across the R, H and T groups, through
    ''' the comma-separated Handles list and its line continuations. Because sender and e are passed
    ''' on unchanged, the blanked KeyChar and the Handled flag that s15shot_KeyPress sets end up on
    ''' the event the colour box raised. The filter does not limit size: typing 9, 9, 9 gives 999.
    ''' </summary>
    Private Sub RsweatR_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles RsweatR.KeyPress, RsweatG.KeyPress, RsweatB.KeyPress, RcolorR.KeyPress, RcolorG.KeyPress, RcolorB.KeyPress, RaccentR.KeyPress, RaccentG.KeyPress, RaccentB.KeyPress, _
            HsweatR.KeyPress, HsweatG.KeyPress, HsweatB.KeyPress, HcolorR.KeyPress, HcolorG.KeyPress, HcolorB.KeyPress, HaccentR.KeyPress, HaccentG.KeyPress, HaccentB.KeyPress, _
            TsweatR.KeyPress, TsweatG.KeyPress, TsweatB.KeyPress, TcolorR.KeyPress, TcolorG.KeyPress, TcolorB.KeyPress, TaccentR.KeyPress, TaccentG.KeyPress, TaccentB.KeyPress
        ' The colour boxes take the digit-only rule of s15shot_KeyPress.
        s15shot_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' s1pim is the first of twenty pim handlers, s1pim to s20pim. Each one repeats the
    ''' digit-and-backspace rule in full instead of calling s15shot_KeyPress.
    ''' </summary>
    Private Sub s1pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s1pim.KeyPress
        ' Backspace passes untouched, so a pim box can be cleared back to empty text. Empty text
        ' is not a number, so code that reads the box has to handle that case.
        If Asc(e.KeyChar) = 8 Then
        Else
            ' Only '0' to '9' get past this test. For example, '+' (43) and a space (32) are
            ' discarded by the next two lines.
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s2pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s2pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s2pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s3pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s3pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s4pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s4pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s4pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s5pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s5pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s6pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s6pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s6pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s7pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s7pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s8pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s8pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s8pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s9pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s9pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s10pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s10pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s10pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s11pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s11pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s12pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s12pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s12pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s13pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s13pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s14pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s14pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s14pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s15pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s15pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s16pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s16pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s16pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s17pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s17pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s18pim follows the same digit rule as s1pim.
    ''' </summary>
    Private Sub s18pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s18pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub s19pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s19pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' s20pim is the last pim handler and has the same digit-only rule.
    ''' </summary>
    Private Sub s20pim_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s20pim.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The plus boxes, s1plus to s20plus, use a different test from the digit-only boxes. They
    ''' leave KeyChar as it is and set only Handled, and they also allow a minus sign. Each
    ''' character is checked on its own, so the position of '-' is not checked: typing 1, -, 2
    ''' leaves "1-2" in the box.
    ''' </summary>
    Private Sub s1plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s1plus.KeyPress
        ' Backspace skips the assignment, so Handled keeps its default of False and the deletion
        ' goes ahead.
        If Not (e.KeyChar = ControlChars.Back) Then
            ' Char.IsDigit accepts any Unicode decimal digit, which is a wider set than the 48 to
            ' 57 range used in the other handlers. For example, '-' gives False Or True, which is
            ' True, so Handled is False and the character is kept. 'x' gives False Or False, so
            ' Handled is True and the character is dropped.
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s2plus uses the digit-or-minus rule of s1plus.
    ''' </summary>
    Private Sub s2plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s2plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s3plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s3plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s4plus uses the digit-or-minus rule of s1plus.
    ''' </summary>
    Private Sub s4plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s4plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s5plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s5plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s6plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s6plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s7plus uses the digit-or-minus rule of s1plus.
    ''' </summary>
    Private Sub s7plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s7plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s8plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s8plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s9plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s9plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s10plus uses the digit-or-minus rule of s1plus.
    ''' </summary>
    Private Sub s10plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s10plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s11plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s11plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s12plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s12plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s13plus uses the digit-or-minus rule of s1plus.
    ''' </summary>
    Private Sub s13plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s13plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s14plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s14plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s15plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s15plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s16plus uses the digit-or-minus rule of s1plus.
    ''' </summary>
    Private Sub s16plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s16plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s17plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s17plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s18plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s18plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    Private Sub s19plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s19plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' s20plus is the last plus handler and also accepts digits, '-' and backspace.
    ''' </summary>
    Private Sub s20plus_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s20plus.KeyPress
        If Not (e.KeyChar = ControlChars.Back) Then
            e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "-")
        End If
    End Sub

    ''' <summary>
    ''' teampp takes the digit-and-backspace rule, so a minus sign or decimal point cannot be typed
    ''' into it.
    ''' </summary>
    Private Sub teampp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles teampp.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            ' As in the shot boxes, only codes 48 to 57 are allowed. A typed '-' (45) is therefore
            ' dropped here, even though the plus boxes accept it.
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' g1save, g2save and g3save each keep their own copy of the digit-only rule.
    ''' </summary>
    Private Sub g1save_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g1save.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub g2save_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g2save.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub g3save_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g3save.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' g1gp, g2gp and g3gp each keep their own copy of the digit-only rule.
    ''' </summary>
    Private Sub g1gp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g1gp.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub g2gp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g2gp.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub g3gp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g3gp.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                e.KeyChar = Chr(0)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The name boxes, g1name to g3name and s1name to s7name, accept ASCII letters, space, hyphen
    ''' and apostrophe. Backspace and space are handled by empty branches before the letter test
    ''' runs.
    ''' </summary>
    Private Sub g1name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g1name.KeyPress
        ' Backspace (8) takes the empty branch and is left for the TextBox to handle.
        If Asc(e.KeyChar) = 8 Then
        Else
            ' A space (32) is kept by doing nothing. Only single characters are checked, so
            ' leading, trailing or repeated spaces all get through.
            If Asc(e.KeyChar) = 32 Then

            Else
                ' The ranges are 97 to 122 for 'a' to 'z' and 65 to 90 for 'A' to 'Z', and the
                ' single codes are 45 for '-' and 39 for an apostrophe. Typing "ab-c d'e" keeps
                ' every character, while '3' (51), '.' (46) and an accented letter such as 'é'
                ' fall outside these values and are dropped.
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    ' As in the digit handlers, the key is blanked to NUL so that later handlers
                    ' sharing these args do not see the rejected character.
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' g2name keeps the same letter, space, hyphen and apostrophe rule.
    ''' </summary>
    Private Sub g2name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g2name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' g3name keeps the same letter, space, hyphen and apostrophe rule.
    ''' </summary>
    Private Sub g3name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles g3name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' s1name starts the s-series name handlers, which use exactly the same test as g1name.
    ''' </summary>
    Private Sub s1name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s1name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                ' This test is the same as g1name's, so changing the allowed characters for names
                ' means editing each copy.
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub s2name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s2name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' s3name keeps the same name rule.
    ''' </summary>
    Private Sub s3name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s3name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub s4name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s4name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' s5name keeps the same name rule.
    ''' </summary>
    Private Sub s5name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s5name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub s6name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s6name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' s7name is the last handler in the class and has the same letter, space, hyphen and
    ''' apostrophe rule.
    ''' </summary>
    Private Sub s7name_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles s7name.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Asc(e.KeyChar) = 32 Then

            Else
                ' A digit typed here, for example '5' (53), is outside every allowed range and is
                ' discarded by the next two lines.
                If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 39)) Then
                    e.KeyChar = Chr(0)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

End Class
