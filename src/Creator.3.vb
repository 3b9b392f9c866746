' Filters typing in the name boxes for slots 8 through 20 and keeps a live count of how many of
' the twenty players are assigned to each of four lines. Each name box KeyPress handler runs the
' same character test and swallows any key outside the allowed set before the box can insert it.
' The s1line and s2line selection handlers recount from scratch: they zero the four shared line
' counters, walk all twenty line pickers from s1line to s20line, add one to a counter per picker,
' then rewrite and recolor Label38, Label39, Label41 and Label40. Because the counters are rebuilt
' on every change, what the labels show depends only on the pickers' current selections, not on
' the order in which they were changed.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    Friend WithEvents s1line As System.Windows.Forms.ComboBox
    Friend WithEvents s2line As System.Windows.Forms.ComboBox
    Friend WithEvents s4line As System.Windows.Forms.ComboBox
    Friend WithEvents s3line As System.Windows.Forms.ComboBox
    Friend WithEvents s8line As System.Windows.Forms.ComboBox
    Friend WithEvents s7line As System.Windows.Forms.ComboBox
    Friend WithEvents s6line As System.Windows.Forms.ComboBox
    Friend WithEvents s5line As System.Windows.Forms.ComboBox
    Friend WithEvents s10line As System.Windows.Forms.ComboBox
    Friend WithEvents s9line As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These pickers are declared out of numeric order; each recount reads all twenty by name, so
    ''' the declaration order has no effect on the totals.
    ''' </summary>
    Friend WithEvents s20line As System.Windows.Forms.ComboBox
    Friend WithEvents s19line As System.Windows.Forms.ComboBox
    Friend WithEvents s18line As System.Windows.Forms.ComboBox
    Friend WithEvents s17line As System.Windows.Forms.ComboBox
    Friend WithEvents s16line As System.Windows.Forms.ComboBox
    Friend WithEvents s15line As System.Windows.Forms.ComboBox
    Friend WithEvents s14line As System.Windows.Forms.ComboBox
    Friend WithEvents s13line As System.Windows.Forms.ComboBox
    Friend WithEvents s12line As System.Windows.Forms.ComboBox
    Friend WithEvents s11line As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label

    ''' <summary>
    ''' Lets through only backspace, space, A-Z, a-z, hyphen and apostrophe. Every other key is
    ''' dropped, including digits, accented letters, Enter and other control characters. The same
    ''' filter is repeated in each name box handler below, so a change to the allowed set has to be
    ''' made in all of them.
    ''' </summary>
    Private Sub s8name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s8name.KeyPress
        ' Codes used here are 8 backspace, 32 space, 97-122 lowercase, 65-90 uppercase, 45 hyphen
        ' and 39 apostrophe. Backspace has to stay allowed or a typed character could not be
        ' deleted from the keyboard.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' Setting Handled to True keeps the text box from inserting the character, and KeyChar
            ' is also cleared to the null character.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s9name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s9name.KeyPress
        ' Each comparison calls Asc again on the same key, and And and Or in Visual Basic evaluate
        ' both sides, so every range test runs; the outcome is the same as it would be with
        ' AndAlso and OrElse.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' A digit such as 7 has code 55, which is below 65 and outside every allowed value, so
            ' it reaches this branch and never appears in the box.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s10name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s10name.KeyPress
        ' The ranges include both ends, so A at 65, Z at 90, a at 97 and z at 122 all pass, while
        ' codes 91 to 96, which lie between the two letter ranges, are rejected.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' A period has code 46, one above the allowed hyphen at 45, so it fails every test and
            ' is dropped here.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s11name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s11name.KeyPress
        ' Enter arrives as code 13, a control code that matches none of the branches, so it is
        ' suppressed like any other rejected key.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' Suppression happens before the text box inserts the character, so no rejected key
            ' typed into this box ever reaches its text.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s12name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s12name.KeyPress
        ' A typed string such as ab-c'd passes key by key: the letters fall in 97 to 122, the
        ' hyphen is 45 and the apostrophe is 39.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' After both assignments, any later KeyPress handler on this box sees code 0 with
            ' Handled already True.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s13name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s13name.KeyPress
        ' Allowing space means a name can hold several words as well as leading or trailing
        ' spaces; this filter neither trims nor collapses them.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' The digits, codes 48 to 57, all land here, so no slot name can be typed with a
            ' number in it.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s14name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s14name.KeyPress
        ' Asc on a Char returns its character code, and for the letters, hyphen, apostrophe, space
        ' and backspace tested here that code equals the ASCII value.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' Rejection is silent, since this handler shows no message; the key just does not
            ' appear.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s15name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s15name.KeyPress
        ' Space is tested in its own branch ahead of the letter ranges, but the order does not
        ' change the result because every allowed value leads to the same empty branch.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' Uppercase and lowercase are both accepted and nothing here changes the case, so a
            ' name keeps the case it was typed in.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s16name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s16name.KeyPress
        ' Each character is judged alone, without looking at the text already in the box, so runs
        ' such as two hyphens in a row or a leading apostrophe are allowed.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' Brackets, underscore and backquote, at codes 91 to 96, sit between the two letter
            ' ranges and end here.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s17name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s17name.KeyPress
        ' Backspace is the only editing key passed through here; Delete and the arrow keys do not
        ' raise KeyPress with a character, so this filter does not affect them.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' Code 127 and anything above 122 end here, as do symbols such as the comma at 44, one
            ' below the hyphen.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s18name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s18name.KeyPress
        ' This handler sets no length limit and requires no letter, so a name that is empty or all
        ' spaces is still possible.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' An exclamation mark, at code 33, is one above the allowed space and is dropped here.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s19name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s19name.KeyPress
        ' A lowercase key passes through the backspace and space checks first and is then accepted
        ' by the letter range; for example q, at 113, lies within 97 to 122.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' The quotation mark at code 34 is rejected while the apostrophe at 39 is allowed, so
            ' only single quotes can appear in a typed name.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as s8name_KeyPress.
    ''' </summary>
    Private Sub s20name_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles s20name.KeyPress
        ' This is the last of the repeated filters; s8name through s20name each carry an identical
        ' copy of the test.
        If Asc(e.KeyChar) = 8 Then
            ' allow because backspace
        ElseIf Asc(e.KeyChar) = 32 Then
            ' allow because space
        ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) _
            Or Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 39 Then
            ' allow because a-zA-Z
        Else  ' disallow anything else
            ' A rejected key leaves the caret position and the existing text unchanged.
            e.KeyChar = ChrW(0)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever s1line's selection changes, including changes made from code, and rebuilds all
    ''' four line counts from the twenty pickers rather than adjusting for the one picker that
    ''' moved.
    ''' </summary>
    Private Sub s1line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s1line.SelectedIndexChanged
        ' The counters are shared fields, so they must be zeroed before counting or the totals
        ' from the previous change would be added on top.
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

        If s2line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s2line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s2line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' Every picker lands in exactly one branch, so after the walk the four counters always add
        ' up to 20, and four black labels therefore mean a split of exactly 5, 5, 5 and 5.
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

        ' Worked example: if s1line to s6line pick index 0, s7line to s11line index 1, s12line to
        ' s16line index 2 and s17line to s20line index 3, the counts end at 6, 5, 5 and 4.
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

        ' s20line is the last of the twenty blocks; adding a slot would need another block like
        ' this in both recount handlers, plus a matching picker.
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

        ' Only exactly five shows black; both too few and too many show red. Each color is set on
        ' every recount, so a line that moves away from five turns red again.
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
        ' Each of the four checks stands alone, so one label's color never depends on another
        ' line's count.
        If line4builder = 5 Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Same recount as s1line_SelectedIndexChanged. The two bodies must be kept identical, or the
    ''' labels would show different results depending on which picker changed last.
    ''' </summary>
    Private Sub s2line_SelectedIndexChanged(sender As Object, e As EventArgs) Handles s2line.SelectedIndexChanged
        ' Zeroed first for the same reason as in s1line_SelectedIndexChanged, since the counters
        ' persist between changes.
        line1builder = 0
        line2builder = 0
        line3builder = 0
        line4builder = 0

        ' The same twenty blocks follow in the same order as in s1line's handler; only the count
        ' for each index matters, so the order of the blocks does not change the totals.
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

        If s19line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s19line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s19line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' After this block the four counters total 20, the same as after s1line's recount, because
        ' both handlers read the same pickers.
        If s20line.SelectedIndex = 0 Then
            line1builder += 1
        ElseIf s20line.SelectedIndex = 1 Then
            line2builder += 1
        ElseIf s20line.SelectedIndex = 2 Then
            line3builder += 1
        Else
            line4builder += 1
        End If

        ' The labels are rewritten from the counters just rebuilt, so the text reflects the state
        ' after this change, whichever of the two pickers raised it.
        Label38.Text = "LINE 1: " & line1builder & " PLAYERS (REQ 5)"
        Label39.Text = "LINE 2: " & line2builder & " PLAYERS (REQ 5)"
        Label41.Text = "LINE 3: " & line3builder & " PLAYERS (REQ 5)"
        Label40.Text = "LINE 4: " & line4builder & " PLAYERS (REQ 5)"

        ' Black only at exactly five; any other count, above or below, shows red.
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
        ' Red and black are the only colors these handlers assign, so a label's color always
        ' reflects the latest recount.
        If line4builder = 5 Then
            Label40.ForeColor = Color.Black
        Else
            Label40.ForeColor = Color.Red
        End If
    End Sub

End Class
