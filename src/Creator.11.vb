' Lets the user build colours from red, green and blue text boxes and shows each result live on a
' preview label. Every TextChanged handler turns its box's text into a channel value held in a
' class-level ...FINAL field. It then rebuilds the whole colour from that field and its two
' sibling channel fields, and repaints the label. These fields are shared state: a handler for one
' channel reads the values last stored by the other two, so edits can come in any order and each
' rebuild uses the latest stored value of all three. The home and third groups each drive two
' labels, one showing a back and a fore colour and one showing only a back colour.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    Friend WithEvents HcolorB As System.Windows.Forms.TextBox
    Friend WithEvents HcolorG As System.Windows.Forms.TextBox
    Friend WithEvents HcolorR As System.Windows.Forms.TextBox
    Friend WithEvents HsweatB As System.Windows.Forms.TextBox
    Friend WithEvents HsweatG As System.Windows.Forms.TextBox
    Friend WithEvents HaccentB As System.Windows.Forms.TextBox
    Friend WithEvents HaccentG As System.Windows.Forms.TextBox
    Friend WithEvents HaccentR As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Preview for the home set: its BackColor is built from the HsweatR/G/B channel fields and its
    ''' ForeColor from the HcolorR/G/B fields, so both triples show together on one label.
    ''' </summary>
    Friend WithEvents homecolors As System.Windows.Forms.Label
    ''' <summary>
    ''' Preview whose BackColor alone is built from the HaccentR/G/B channel fields.
    ''' </summary>
    Friend WithEvents homeaccent As System.Windows.Forms.Label

#Region "Done"


#Region "Home Colors and Accent Code"
    ''' <summary>
    ''' The home handlers follow the same empty-to-0 and over-255-to-255 rule as the third-jersey
    ''' ones.
    ''' </summary>
    Private Sub HsweatG_TextChanged(sender As Object, e As System.EventArgs) Handles HsweatG.TextChanged
        ' A cleared box counts as 0 before CInt is reached, so deleting the digits before typing
        ' new ones drops the channel to 0 instead of converting an empty string.
        If HsweatG.Text = "" Then
            HsweatGFINAL = 0
        Else
            ' CInt is used only for the range test. For example, "300" gives 300, which is above
            ' 255, so the channel is stored as 255 while the text box still shows 300.
            If CInt(HsweatG.Text) > 255 Then
                HsweatGFINAL = 255
            Else
                ' Within range, the text itself is assigned, so the field takes the converted
                ' text; for example, "128" stores 128.
                HsweatGFINAL = HsweatG.Text
            End If
        End If
        ' The colour is rebuilt from all three fields, not only the one just set, so the other two
        ' channels keep the values their own handlers last stored.
        homecolors.BackColor = Color.FromArgb(HsweatRFINAL, HsweatGFINAL, HsweatBFINAL)
        ' Refresh repaints the label at once, so the preview follows each keystroke.
        homecolors.Refresh()
    End Sub

    Private Sub HsweatB_TextChanged(sender As Object, e As System.EventArgs) Handles HsweatB.TextChanged
        If HsweatB.Text = "" Then
            HsweatBFINAL = 0
        Else
            If CInt(HsweatB.Text) > 255 Then
                HsweatBFINAL = 255
            Else
                HsweatBFINAL = HsweatB.Text
            End If
        End If
        homecolors.BackColor = Color.FromArgb(HsweatRFINAL, HsweatGFINAL, HsweatBFINAL)
        homecolors.Refresh()
    End Sub

    Private Sub HcolorR_TextChanged(sender As Object, e As System.EventArgs) Handles HcolorR.TextChanged
        If HcolorR.Text = "" Then
            HcolorRFINAL = 0
        Else
            If CInt(HcolorR.Text) > 255 Then
                HcolorRFINAL = 255
            Else
                HcolorRFINAL = HcolorR.Text
            End If
        End If
        ' This triple goes to ForeColor, so the label's text colour changes while the BackColor
        ' set by the sweat handlers stays as it was.
        homecolors.ForeColor = Color.FromArgb(HcolorRFINAL, HcolorGFINAL, HcolorBFINAL)
        homecolors.Refresh()
    End Sub

    Private Sub HcolorG_TextChanged(sender As Object, e As System.EventArgs) Handles HcolorG.TextChanged
        If HcolorG.Text = "" Then
            HcolorGFINAL = 0
        Else
            If CInt(HcolorG.Text) > 255 Then
                HcolorGFINAL = 255
            Else
                HcolorGFINAL = HcolorG.Text
            End If
        End If
        homecolors.ForeColor = Color.FromArgb(HcolorRFINAL, HcolorGFINAL, HcolorBFINAL)
        homecolors.Refresh()
    End Sub

    Private Sub HcolorB_TextChanged(sender As Object, e As System.EventArgs) Handles HcolorB.TextChanged
        If HcolorB.Text = "" Then
            HcolorBFINAL = 0
        Else
            If CInt(HcolorB.Text) > 255 Then
                HcolorBFINAL = 255
            Else
                HcolorBFINAL = HcolorB.Text
            End If
        End If
        homecolors.ForeColor = Color.FromArgb(HcolorRFINAL, HcolorGFINAL, HcolorBFINAL)
        homecolors.Refresh()
    End Sub

    Private Sub HaccentR_TextChanged(sender As Object, e As System.EventArgs) Handles HaccentR.TextChanged
        If HaccentR.Text = "" Then
            HaccentRFINAL = 0
        Else
            If CInt(HaccentR.Text) > 255 Then
                HaccentRFINAL = 255
            Else
                HaccentRFINAL = HaccentR.Text
            End If
        End If
        ' The accent label gets only a BackColor. For example, with HaccentR at 255 and the other
        ' two accent fields at 0, it shows pure red.
        homeaccent.BackColor = Color.FromArgb(HaccentRFINAL, HaccentGFINAL, HaccentBFINAL)
        homeaccent.Refresh()
    End Sub

    Private Sub HaccentG_TextChanged(sender As Object, e As System.EventArgs) Handles HaccentG.TextChanged
        If HaccentG.Text = "" Then
            HaccentGFINAL = 0
        Else
            If CInt(HaccentG.Text) > 255 Then
                HaccentGFINAL = 255
            Else
                HaccentGFINAL = HaccentG.Text
            End If
        End If
        homeaccent.BackColor = Color.FromArgb(HaccentRFINAL, HaccentGFINAL, HaccentBFINAL)
        homeaccent.Refresh()
    End Sub

    Private Sub HaccentB_TextChanged(sender As Object, e As System.EventArgs) Handles HaccentB.TextChanged
        If HaccentB.Text = "" Then
            HaccentBFINAL = 0
        Else
            If CInt(HaccentB.Text) > 255 Then
                HaccentBFINAL = 255
            Else
                HaccentBFINAL = HaccentB.Text
            End If
        End If
        homeaccent.BackColor = Color.FromArgb(HaccentRFINAL, HaccentGFINAL, HaccentBFINAL)
        homeaccent.Refresh()
    End Sub
#End Region

#Region "Third Colors and Accent Code"

    ''' <summary>
    ''' The third group repeats the home logic with its own fields and labels: Tsweat and Tcolor
    ''' feed thirdcolors, Taccent feeds thirdaccent, and none of these handlers reads or writes a
    ''' home field.
    ''' </summary>
    Private Sub TsweatR_TextChanged(sender As Object, e As System.EventArgs) Handles TsweatR.TextChanged
        If TsweatR.Text = "" Then
            TsweatRFINAL = 0
        Else
            If CInt(TsweatR.Text) > 255 Then
                TsweatRFINAL = 255
            Else
                TsweatRFINAL = TsweatR.Text
            End If
        End If
        thirdcolors.BackColor = Color.FromArgb(TsweatRFINAL, TsweatGFINAL, TsweatBFINAL)
        thirdcolors.Refresh()
    End Sub

    Private Sub TsweatG_TextChanged(sender As Object, e As System.EventArgs) Handles TsweatG.TextChanged
        If TsweatG.Text = "" Then
            TsweatGFINAL = 0
        Else
            If CInt(TsweatG.Text) > 255 Then
                TsweatGFINAL = 255
            Else
                TsweatGFINAL = TsweatG.Text
            End If
        End If
        thirdcolors.BackColor = Color.FromArgb(TsweatRFINAL, TsweatGFINAL, TsweatBFINAL)
        thirdcolors.Refresh()
    End Sub

    Private Sub TsweatB_TextChanged(sender As Object, e As System.EventArgs) Handles TsweatB.TextChanged
        If TsweatB.Text = "" Then
            TsweatBFINAL = 0
        Else
            If CInt(TsweatB.Text) > 255 Then
                TsweatBFINAL = 255
            Else
                TsweatBFINAL = TsweatB.Text
            End If
        End If
        thirdcolors.BackColor = Color.FromArgb(TsweatRFINAL, TsweatGFINAL, TsweatBFINAL)
        thirdcolors.Refresh()
    End Sub

    Private Sub TcolorR_TextChanged(sender As Object, e As System.EventArgs) Handles TcolorR.TextChanged
        If TcolorR.Text = "" Then
            TcolorRFINAL = 0
        Else
            If CInt(TcolorR.Text) > 255 Then
                TcolorRFINAL = 255
            Else
                TcolorRFINAL = TcolorR.Text
            End If
        End If
        ' Like the HcolorR/G/B handlers, these set only the ForeColor of thirdcolors, leaving its
        ' BackColor from the Tsweat handlers untouched.
        thirdcolors.ForeColor = Color.FromArgb(TcolorRFINAL, TcolorGFINAL, TcolorBFINAL)
        thirdcolors.Refresh()
    End Sub

    Private Sub TcolorG_TextChanged(sender As Object, e As System.EventArgs) Handles TcolorG.TextChanged
        If TcolorG.Text = "" Then
            TcolorGFINAL = 0
        Else
            If CInt(TcolorG.Text) > 255 Then
                TcolorGFINAL = 255
            Else
                TcolorGFINAL = TcolorG.Text
            End If
        End If
        thirdcolors.ForeColor = Color.FromArgb(TcolorRFINAL, TcolorGFINAL, TcolorBFINAL)
        thirdcolors.Refresh()
    End Sub

    Private Sub TcolorB_TextChanged(sender As Object, e As System.EventArgs) Handles TcolorB.TextChanged
        If TcolorB.Text = "" Then
            TcolorBFINAL = 0
        Else
            If CInt(TcolorB.Text) > 255 Then
                TcolorBFINAL = 255
            Else
                TcolorBFINAL = TcolorB.Text
            End If
        End If
        thirdcolors.ForeColor = Color.FromArgb(TcolorRFINAL, TcolorGFINAL, TcolorBFINAL)
        thirdcolors.Refresh()
    End Sub

    Private Sub TaccentR_TextChanged(sender As Object, e As System.EventArgs) Handles TaccentR.TextChanged
        If TaccentR.Text = "" Then
            TaccentRFINAL = 0
        Else
            If CInt(TaccentR.Text) > 255 Then
                TaccentRFINAL = 255
            Else
                TaccentRFINAL = TaccentR.Text
            End If
        End If
        ' Typing "2", "25", "256" into TaccentR fires this handler three times. It stores 2, then
        ' 25, then 255 because 256 exceeds the limit, and thirdaccent is repainted after each
        ' change.
        thirdaccent.BackColor = Color.FromArgb(TaccentRFINAL, TaccentGFINAL, TaccentBFINAL)
        thirdaccent.Refresh()
    End Sub


    Private Sub TaccentG_TextChanged(sender As Object, e As System.EventArgs) Handles TaccentG.TextChanged
        If TaccentG.Text = "" Then
            TaccentGFINAL = 0
        Else
            If CInt(TaccentG.Text) > 255 Then
                TaccentGFINAL = 255
            Else
                TaccentGFINAL = TaccentG.Text
            End If
        End If
        thirdaccent.BackColor = Color.FromArgb(TaccentRFINAL, TaccentGFINAL, TaccentBFINAL)
        thirdaccent.Refresh()
    End Sub

    Private Sub TaccentB_TextChanged(sender As Object, e As System.EventArgs) Handles TaccentB.TextChanged
        If TaccentB.Text = "" Then
            TaccentBFINAL = 0
        Else
            If CInt(TaccentB.Text) > 255 Then
                TaccentBFINAL = 255
            Else
                TaccentBFINAL = TaccentB.Text
            End If
        End If
        ' Like the other accent handlers, this sets only thirdaccent's BackColor, reading
        ' TaccentRFINAL and TaccentGFINAL as their own handlers last stored them.
        thirdaccent.BackColor = Color.FromArgb(TaccentRFINAL, TaccentGFINAL, TaccentBFINAL)
        thirdaccent.Refresh()
    End Sub

#End Region

#End Region

End Class
