' Loads a saved team file into the form's editing controls and keeps the jersey colour previews in
' step with the RGB text boxes. The load handler reads the whole file into one string, splits it
' on commas into loadraw, and copies each field to a control by its fixed position. On the way it
' converts the season length, the penalty minutes, the goalie save codes and the power play value.
' Setting the Text of the RGB boxes raises their TextChanged handlers during the load; each
' handler clamps its channel into a FINAL field and repaints the road or home preview from the
' three stored channels.
Imports System.IO

Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when the dialog yields an existing file whose extension is .pelnorix, and
    ''' otherwise does nothing. Field positions are fixed: 0–3 team text, 4 season length, 5–22 road
    ''' and home colours, 23–122 twenty skaters of five fields each, 123–128 three goalies of two
    ''' fields each, 129–156 extra team and skater data, and 157–165 an optional third jersey.
    ''' </summary>
    Private Sub loadbutton_Click(sender As Object, e As EventArgs) Handles loadbutton.Click
        Dim openpath As String = ""
        Dim line As String = ""
        OpenFileDialog1.Title = "Please Select a Team"
        ' Clearing FileName means a cancelled dialog leaves an empty path, which fails the Exists
        ' test below, instead of reloading the file picked last time.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "PELNORIX Hockey Team Files (.pelnorix) | *.pelnorix"
        ' The dialog result is not checked; the Exists test on the returned path is what separates
        ' a cancel from a real choice.
        OpenFileDialog1.ShowDialog()
        openpath = OpenFileDialog1.FileName

        If System.IO.File.Exists(openpath) = True Then

            Dim openfiletype As String = Path.GetExtension(openpath)
            ' The comparison ignores case, so a file ending in ".PELNORIX" is loaded as well.
            If String.Equals(openfiletype, ".pelnorix", StringComparison.OrdinalIgnoreCase) Then
                Dim objReader As New System.IO.StreamReader(openpath)
                If System.IO.File.Exists(openpath) Then
                    ' ReadLine drops line breaks and nothing is inserted between lines, so "A,B"
                    ' followed by "C,D" joins into "A,BC,D"; the file's comma layout must still be
                    ' correct after the lines are joined.
                    Do While objReader.Peek() <> -1
                        line = line + objReader.ReadLine()
                    Loop

                    ' The joined raw text is shown in Label7 before any parsing happens.
                    Label7.Text = line
                    objReader.Close()
                Else
                    MsgBox("File Does Not Exist")
                End If
                Dim newname As String
                Dim i As Integer = 0
                newname = line
                ' Every later index reads from this array, so a file that splits into fewer than
                ' 157 fields throws an index exception partway through filling the form.
                loadraw = line.Split(","c)
                ' The loop body is empty; when it ends, i equals UBound(loadraw) + 1, and the
                ' third-jersey test further down reads that value.
                For i = 0 To UBound(loadraw)
                Next
                Teamname.Text = loadraw(0)
                Teamabb.Text = loadraw(1)
                Leagueabb.Text = loadraw(2)
                arenaname.Text = loadraw(3)
                ' Field 4 is compared as a number and mapped to a list position: 82→0, 76→1, 72→2,
                ' 68→3, 56→4, 40→5. Any other value, such as 60, selects position 6.
                If loadraw(4) = 82 Then
                    Seasonlength.SelectedIndex = 0
                ElseIf loadraw(4) = 76 Then
                    Seasonlength.SelectedIndex = 1
                ElseIf loadraw(4) = 72 Then
                    Seasonlength.SelectedIndex = 2
                ElseIf loadraw(4) = 68 Then
                    Seasonlength.SelectedIndex = 3
                ElseIf loadraw(4) = 56 Then
                    Seasonlength.SelectedIndex = 4
                ElseIf loadraw(4) = 40 Then
                    Seasonlength.SelectedIndex = 5
                Else
                    Seasonlength.SelectedIndex = 6
                End If

                ' Each assignment raises the matching TextChanged handler below, so the colour
                ' previews repaint while the file is loading.
                RcolorR.Text = loadraw(5)
                RcolorG.Text = loadraw(6)
                RcolorB.Text = loadraw(7)
                RsweatR.Text = loadraw(8)
                RsweatG.Text = loadraw(9)
                RsweatB.Text = loadraw(10)
                RaccentR.Text = loadraw(11)
                RaccentG.Text = loadraw(12)
                RaccentB.Text = loadraw(13)
                HcolorR.Text = loadraw(14)
                HcolorG.Text = loadraw(15)
                HcolorB.Text = loadraw(16)
                HsweatR.Text = loadraw(17)
                HsweatG.Text = loadraw(18)
                HsweatB.Text = loadraw(19)
                HaccentR.Text = loadraw(20)
                HaccentG.Text = loadraw(21)
                HaccentB.Text = loadraw(22)
                s1name.Text = loadraw(23)
                ' SelectedItem is set from the raw string, so an item is selected only when the
                ' list holds an entry equal to that text.
                s1line.SelectedItem = loadraw(24)
                s1shot.Text = loadraw(25)
                s1plus.Text = loadraw(26)
                ' The stored value is divided by 82/length, which scales it by length/82. With
                ' length 41 the divisor is 2, so 30 becomes 15 and 7 becomes 3.5, rounded away
                ' from zero to 4. With length 82 the value is unchanged. A length of 0 makes the
                ' divisor infinite, so the result is 0.
                s1pim.Text = Math.Round(loadraw(27) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                ' Each later skater repeats the same five-field pattern (name, line, shot, plus,
                ' scaled penalty minutes), five indices on from the previous skater.
                s2name.Text = loadraw(28)
                s2line.SelectedItem = loadraw(29)
                s2shot.Text = loadraw(30)
                s2plus.Text = loadraw(31)
                s2pim.Text = Math.Round(loadraw(32) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s3name.Text = loadraw(33)
                s3line.SelectedItem = loadraw(34)
                s3shot.Text = loadraw(35)
                s3plus.Text = loadraw(36)
                s3pim.Text = Math.Round(loadraw(37) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s4name.Text = loadraw(38)
                s4line.SelectedItem = loadraw(39)
                s4shot.Text = loadraw(40)
                s4plus.Text = loadraw(41)
                s4pim.Text = Math.Round(loadraw(42) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s5name.Text = loadraw(43)
                s5line.SelectedItem = loadraw(44)
                s5shot.Text = loadraw(45)
                s5plus.Text = loadraw(46)
                s5pim.Text = Math.Round(loadraw(47) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s6name.Text = loadraw(48)
                s6line.SelectedItem = loadraw(49)
                s6shot.Text = loadraw(50)
                s6plus.Text = loadraw(51)
                s6pim.Text = Math.Round(loadraw(52) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s7name.Text = loadraw(53)
                s7line.SelectedItem = loadraw(54)
                s7shot.Text = loadraw(55)
                s7plus.Text = loadraw(56)
                s7pim.Text = Math.Round(loadraw(57) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s8name.Text = loadraw(58)
                s8line.SelectedItem = loadraw(59)
                s8shot.Text = loadraw(60)
                s8plus.Text = loadraw(61)
                s8pim.Text = Math.Round(loadraw(62) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s9name.Text = loadraw(63)
                s9line.SelectedItem = loadraw(64)
                s9shot.Text = loadraw(65)
                s9plus.Text = loadraw(66)
                s9pim.Text = Math.Round(loadraw(67) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s10name.Text = loadraw(68)
                s10line.SelectedItem = loadraw(69)
                s10shot.Text = loadraw(70)
                s10plus.Text = loadraw(71)
                s10pim.Text = Math.Round(loadraw(72) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s11name.Text = loadraw(73)
                s11line.SelectedItem = loadraw(74)
                s11shot.Text = loadraw(75)
                s11plus.Text = loadraw(76)
                s11pim.Text = Math.Round(loadraw(77) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s12name.Text = loadraw(78)
                s12line.SelectedItem = loadraw(79)
                s12shot.Text = loadraw(80)
                s12plus.Text = loadraw(81)
                s12pim.Text = Math.Round(loadraw(82) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s13name.Text = loadraw(83)
                s13line.SelectedItem = loadraw(84)
                s13shot.Text = loadraw(85)
                s13plus.Text = loadraw(86)
                s13pim.Text = Math.Round(loadraw(87) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s14name.Text = loadraw(88)
                s14line.SelectedItem = loadraw(89)
                s14shot.Text = loadraw(90)
                s14plus.Text = loadraw(91)
                s14pim.Text = Math.Round(loadraw(92) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s15name.Text = loadraw(93)
                s15line.SelectedItem = loadraw(94)
                s15shot.Text = loadraw(95)
                s15plus.Text = loadraw(96)
                s15pim.Text = Math.Round(loadraw(97) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s16name.Text = loadraw(98)
                s16line.SelectedItem = loadraw(99)
                s16shot.Text = loadraw(100)
                s16plus.Text = loadraw(101)
                s16pim.Text = Math.Round(loadraw(102) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s17name.Text = loadraw(103)
                s17line.SelectedItem = loadraw(104)
                s17shot.Text = loadraw(105)
                s17plus.Text = loadraw(106)
                s17pim.Text = Math.Round(loadraw(107) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s18name.Text = loadraw(108)
                s18line.SelectedItem = loadraw(109)
                s18shot.Text = loadraw(110)
                s18plus.Text = loadraw(111)
                s18pim.Text = Math.Round(loadraw(112) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s19name.Text = loadraw(113)
                s19line.SelectedItem = loadraw(114)
                s19shot.Text = loadraw(115)
                s19plus.Text = loadraw(116)
                s19pim.Text = Math.Round(loadraw(117) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                s20name.Text = loadraw(118)
                s20line.SelectedItem = loadraw(119)
                s20shot.Text = loadraw(120)
                s20plus.Text = loadraw(121)
                s20pim.Text = Math.Round(loadraw(122) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                ' Each goalie takes two fields, a name and then a save code, which is translated
                ' into the displayed value just below.
                g1name.Text = loadraw(123)
                ' The displayed value is 88 minus the code: "2" gives "86", "0" gives "88" and
                ' "-3" gives "91". A single space passes through unchanged. Any code outside " "
                ' and 2 to -8 leaves g1save holding whatever text it already had.
                If loadraw(124) = " " Then
                    g1save.Text = " "
                ElseIf loadraw(124) = "2" Then
                    g1save.Text = "86"
                ElseIf loadraw(124) = "1" Then
                    g1save.Text = "87"
                ElseIf loadraw(124) = "0" Then
                    g1save.Text = "88"
                ElseIf loadraw(124) = "-1" Then
                    g1save.Text = "89"
                ElseIf loadraw(124) = "-2" Then
                    g1save.Text = "90"
                ElseIf loadraw(124) = "-3" Then
                    g1save.Text = "91"
                ElseIf loadraw(124) = "-4" Then
                    g1save.Text = "92"
                ElseIf loadraw(124) = "-5" Then
                    g1save.Text = "93"
                ElseIf loadraw(124) = "-6" Then
                    g1save.Text = "94"
                ElseIf loadraw(124) = "-7" Then
                    g1save.Text = "95"
                ElseIf loadraw(124) = "-8" Then
                    g1save.Text = "96"
                End If
                g2name.Text = loadraw(125)
                ' Same code-to-value mapping as the first goalie, read from index 126.
                If loadraw(126) = " " Then
                    g2save.Text = " "
                ElseIf loadraw(126) = "2" Then
                    g2save.Text = "86"
                ElseIf loadraw(126) = "1" Then
                    g2save.Text = "87"
                ElseIf loadraw(126) = "0" Then
                    g2save.Text = "88"
                ElseIf loadraw(126) = "-1" Then
                    g2save.Text = "89"
                ElseIf loadraw(126) = "-2" Then
                    g2save.Text = "90"
                ElseIf loadraw(126) = "-3" Then
                    g2save.Text = "91"
                ElseIf loadraw(126) = "-4" Then
                    g2save.Text = "92"
                ElseIf loadraw(126) = "-5" Then
                    g2save.Text = "93"
                ElseIf loadraw(126) = "-6" Then
                    g2save.Text = "94"
                ElseIf loadraw(126) = "-7" Then
                    g2save.Text = "95"
                ElseIf loadraw(126) = "-8" Then
                    g2save.Text = "96"
                End If
                g3name.Text = loadraw(127)
                ' Same mapping again for the third goalie, read from index 128.
                If loadraw(128) = " " Then
                    g3save.Text = " "
                ElseIf loadraw(128) = "2" Then
                    g3save.Text = "86"
                ElseIf loadraw(128) = "1" Then
                    g3save.Text = "87"
                ElseIf loadraw(128) = "0" Then
                    g3save.Text = "88"
                ElseIf loadraw(128) = "-1" Then
                    g3save.Text = "89"
                ElseIf loadraw(128) = "-2" Then
                    g3save.Text = "90"
                ElseIf loadraw(128) = "-3" Then
                    g3save.Text = "91"
                ElseIf loadraw(128) = "-4" Then
                    g3save.Text = "92"
                ElseIf loadraw(128) = "-5" Then
                    g3save.Text = "93"
                ElseIf loadraw(128) = "-6" Then
                    g3save.Text = "94"
                ElseIf loadraw(128) = "-7" Then
                    g3save.Text = "95"
                ElseIf loadraw(128) = "-8" Then
                    g3save.Text = "96"
                End If
                pxpname.Text = loadraw(129)
                ' The stored number is shown with 9 added, so "11" displays as 20. CInt throws if
                ' the field is not numeric.
                teampp.Text = CInt(loadraw(130)) + 9
                ' Points fields follow the skaters in the same order, s1 through s20 at indices
                ' 131–150.
                s1points.Text = loadraw(131)
                s2points.Text = loadraw(132)
                s3points.Text = loadraw(133)
                s4points.Text = loadraw(134)
                s5points.Text = loadraw(135)
                s6points.Text = loadraw(136)
                s7points.Text = loadraw(137)
                s8points.Text = loadraw(138)
                s9points.Text = loadraw(139)
                s10points.Text = loadraw(140)
                s11points.Text = loadraw(141)
                s12points.Text = loadraw(142)
                s13points.Text = loadraw(143)
                s14points.Text = loadraw(144)
                s15points.Text = loadraw(145)
                s16points.Text = loadraw(146)
                s17points.Text = loadraw(147)
                s18points.Text = loadraw(148)
                s19points.Text = loadraw(149)
                s20points.Text = loadraw(150)
                g1gp.Text = loadraw(151)
                g2gp.Text = loadraw(152)
                g3gp.Text = loadraw(153)
                ArenaCapacity.Text = loadraw(154)
                ArenaAttendance.Text = loadraw(155)
                ' The field text is converted to an index, so it must be numeric and within the
                ' number of Playlevel items.
                Playlevel.SelectedIndex = loadraw(156)
                ' The selector is rebuilt on every load with exactly the road and home entries and
                ' set to road, whatever was selected before.
                jerseySelector.Items.Clear()
                jerseySelector.Items.Add("Road jersey")
                jerseySelector.Items.Add("Home jersey")
                jerseySelector.SelectedIndex = 0
                ' Unchecked before the test so that a third jersey from a previously loaded file
                ' does not stay checked when this file has none.
                HasThird.Checked = False
                ' Because i is UBound + 1, this branch runs only when the split produced 159 or
                ' more fields. A file of exactly 157 fields leaves i at 157 and skips it. The
                ' branch then reads indices up to 165.
                If i > 158 Then
                    TcolorR.Text = loadraw(157)
                    TcolorG.Text = loadraw(158)
                    TcolorB.Text = loadraw(159)
                    TsweatR.Text = loadraw(160)
                    TsweatG.Text = loadraw(161)
                    TsweatB.Text = loadraw(162)
                    TaccentR.Text = loadraw(163)
                    TaccentG.Text = loadraw(164)
                    TaccentB.Text = loadraw(165)
                    HasThird.Checked = True
                Else
                    HasThird.Checked = False
                End If
                ' Set only after every field above has been assigned; an exception earlier in the
                ' load leaves the flag as it was.
                haveweopened = True
            Else
            End If

        Else

        End If

    End Sub


    ''' <summary>
    ''' An empty box counts as 0 and values above 255 are clamped to 255, so "300" stores 255 and
    ''' "120" stores 120. The result goes into RsweatRFINAL, and the colour is rebuilt from all
    ''' three FINAL fields so the other two channels keep their last values.
    ''' </summary>
    Private Sub RsweatR_TextChanged(sender As Object, e As EventArgs) Handles RsweatR.TextChanged
        If RsweatR.Text = "" Then
            RsweatRFINAL = 0
        ElseIf CInt(RsweatR.Text) > 255 Then
            RsweatRFINAL = 255
        Else
            RsweatRFINAL = RsweatR.Text
        End If
        ' The sweater channels drive the preview's BackColor, while the Rcolor channels drive the
        ' ForeColor of the same control.
        roadcolors.BackColor = Color.FromArgb(RsweatRFINAL, RsweatGFINAL, RsweatBFINAL)
        ' Refresh repaints the preview at once rather than waiting for the next paint cycle.
        roadcolors.Refresh()
    End Sub


    ''' <summary>
    ''' Same clamp and rebuild as the red sweater channel, storing the green component.
    ''' </summary>
    Private Sub RsweatG_TextChanged(sender As Object, e As EventArgs) Handles RsweatG.TextChanged
        If RsweatG.Text = "" Then
            RsweatGFINAL = 0
        ElseIf CInt(RsweatG.Text) > 255 Then
            RsweatGFINAL = 255
        Else
            RsweatGFINAL = RsweatG.Text
        End If
        roadcolors.BackColor = Color.FromArgb(RsweatRFINAL, RsweatGFINAL, RsweatBFINAL)
        roadcolors.Refresh()
    End Sub

    ''' <summary>
    ''' Same clamp and rebuild, storing the blue sweater component.
    ''' </summary>
    Private Sub RsweatB_TextChanged(sender As Object, e As EventArgs) Handles RsweatB.TextChanged
        If RsweatB.Text = "" Then
            RsweatBFINAL = 0
        ElseIf CInt(RsweatB.Text) > 255 Then
            RsweatBFINAL = 255
        Else
            RsweatBFINAL = RsweatB.Text
        End If
        roadcolors.BackColor = Color.FromArgb(RsweatRFINAL, RsweatGFINAL, RsweatBFINAL)
        roadcolors.Refresh()
    End Sub

    ''' <summary>
    ''' The road colour channels use the same empty-to-0 and above-255 clamp, but they set
    ''' roadcolors.ForeColor from the three RcolorFINAL fields.
    ''' </summary>
    Private Sub RcolorR_TextChanged(sender As Object, e As EventArgs) Handles RcolorR.TextChanged
        If RcolorR.Text = "" Then
            RcolorRFINAL = 0
        ElseIf CInt(RcolorR.Text) > 255 Then
            RcolorRFINAL = 255
        Else
            RcolorRFINAL = RcolorR.Text
        End If
        roadcolors.ForeColor = Color.FromArgb(RcolorRFINAL, RcolorGFINAL, RcolorBFINAL)
        roadcolors.Refresh()
    End Sub

    ''' <summary>
    ''' Green road colour channel, handled like the red one.
    ''' </summary>
    Private Sub RcolorG_TextChanged(sender As Object, e As EventArgs) Handles RcolorG.TextChanged
        If RcolorG.Text = "" Then
            RcolorGFINAL = 0
        ElseIf CInt(RcolorG.Text) > 255 Then
            RcolorGFINAL = 255
        Else
            RcolorGFINAL = RcolorG.Text
        End If
        roadcolors.ForeColor = Color.FromArgb(RcolorRFINAL, RcolorGFINAL, RcolorBFINAL)
        roadcolors.Refresh()
    End Sub

    ''' <summary>
    ''' Blue road colour channel, handled like the red one.
    ''' </summary>
    Private Sub RcolorB_TextChanged(sender As Object, e As EventArgs) Handles RcolorB.TextChanged
        If RcolorB.Text = "" Then
            RcolorBFINAL = 0
        ElseIf CInt(RcolorB.Text) > 255 Then
            RcolorBFINAL = 255
        Else
            RcolorBFINAL = RcolorB.Text
        End If
        roadcolors.ForeColor = Color.FromArgb(RcolorRFINAL, RcolorGFINAL, RcolorBFINAL)
        roadcolors.Refresh()
    End Sub

    ''' <summary>
    ''' The accent channels feed a separate control, roadaccent, setting its BackColor from the
    ''' three RaccentFINAL fields with the same clamp.
    ''' </summary>
    Private Sub RaccentR_TextChanged(sender As Object, e As EventArgs) Handles RaccentR.TextChanged
        If RaccentR.Text = "" Then
            RaccentRFINAL = 0
        ElseIf CInt(RaccentR.Text) > 255 Then
            RaccentRFINAL = 255
        Else
            RaccentRFINAL = RaccentR.Text
        End If
        roadaccent.BackColor = Color.FromArgb(RaccentRFINAL, RaccentGFINAL, RaccentBFINAL)
        roadaccent.Refresh()
    End Sub

    ''' <summary>
    ''' Green accent channel, handled like the red accent.
    ''' </summary>
    Private Sub RaccentG_TextChanged(sender As Object, e As EventArgs) Handles RaccentG.TextChanged
        If RaccentG.Text = "" Then
            RaccentGFINAL = 0
        ElseIf CInt(RaccentG.Text) > 255 Then
            RaccentGFINAL = 255
        Else
            RaccentGFINAL = RaccentG.Text
        End If
        roadaccent.BackColor = Color.FromArgb(RaccentRFINAL, RaccentGFINAL, RaccentBFINAL)
        roadaccent.Refresh()
    End Sub

    ''' <summary>
    ''' Blue accent channel, handled like the red accent.
    ''' </summary>
    Private Sub RaccentB_TextChanged(sender As Object, e As EventArgs) Handles RaccentB.TextChanged
        If RaccentB.Text = "" Then
            RaccentBFINAL = 0
        ElseIf CInt(RaccentB.Text) > 255 Then
            RaccentBFINAL = 255
        Else
            RaccentBFINAL = RaccentB.Text
        End If
        roadaccent.BackColor = Color.FromArgb(RaccentRFINAL, RaccentGFINAL, RaccentBFINAL)
        roadaccent.Refresh()
    End Sub

    ''' <summary>
    ''' The home sweater red channel uses the same clamp and repaints homecolors.BackColor from the
    ''' three HsweatFINAL fields, so the home preview follows its own stored channels apart from the
    ''' road ones.
    ''' </summary>
    Private Sub HsweatR_TextChanged(sender As Object, e As EventArgs) Handles HsweatR.TextChanged
        If HsweatR.Text = "" Then
            HsweatRFINAL = 0
        ElseIf CInt(HsweatR.Text) > 255 Then
            HsweatRFINAL = 255
        Else
            HsweatRFINAL = HsweatR.Text
        End If
        homecolors.BackColor = Color.FromArgb(HsweatRFINAL, HsweatGFINAL, HsweatBFINAL)
        homecolors.Refresh()
    End Sub

End Class
