' Handles part of a team-creation form: hover help for stat labels, bulk selection and generation
' of random skater and goalie stats and names, and switching between road, home and optional third
' jersey panels. Randomaction_Click drives generation by calling randomplayerratings or
' randomgoalieratings once per checked row, then copying the results out of class-level fields
' (randomPnumber, randomSHnumber, randomPMnumber, randomPIMnumber, randomSVnumber,
' randomGPnumber). Those fields, the loop counter countmagic and the Dice generator are shared
' form state, so each rating call must finish before its row reads the fields. Both rating
' routines scale their results by the Seasonlength selection. HasThird_CheckedChanged edits the
' jerseySelector item list, and jerseySelector_SelectedIndexChanged maps the selected index to one
' visible panel.
Partial Public Class Creator
    Inherits Form

    ''' <summary>
    ''' The tooltip text is reassigned every time the pointer enters the label. Several labels share
    ''' identical wording, so a change to one hint should be copied to its twin label (17 and 31, 19
    ''' and 29, 21 and 27).
    ''' </summary>
    Private Sub Label17_MouseEnter(sender As Object, e As EventArgs) Handles Label17.MouseEnter
        Dim ToolTipStr As String = "All goals and assists scored by a player this season for ALL teams he played."
        Me.ToolTip1.SetToolTip(Me.Label17, ToolTipStr)
    End Sub


    Private Sub Label19_MouseEnter(sender As Object, e As EventArgs) Handles Label19.MouseEnter
        Dim ToolTipStr As String = "Shooting percentage. If unavailable choose from 0-19. 19 = Elite scorer, 0 = Almost never scores"
        Me.ToolTip1.SetToolTip(Me.Label19, ToolTipStr)
    End Sub


    Private Sub Label21_MouseEnter(sender As Object, e As EventArgs) Handles Label21.MouseEnter
        Dim ToolTipStr As String = "Total Penalty Minutes"
        Me.ToolTip1.SetToolTip(Me.Label21, ToolTipStr)
    End Sub

    ''' <summary>
    ''' Same hint as Label17, set on a second label that sits over a parallel stat column.
    ''' </summary>
    Private Sub Label31_MouseEnter(sender As Object, e As EventArgs) Handles Label31.MouseEnter
        Dim ToolTipStr As String = "All goals and assists scored by a player this season for ALL teams he played."
        Me.ToolTip1.SetToolTip(Me.Label31, ToolTipStr)
    End Sub


    Private Sub Label29_MouseEnter(sender As Object, e As EventArgs) Handles Label29.MouseEnter
        Dim ToolTipStr As String = "Shooting percentage. If unavailable choose from 0-19. 19 = Elite scorer, 0 = Almost never scores"
        Me.ToolTip1.SetToolTip(Me.Label29, ToolTipStr)
    End Sub


    Private Sub Label27_MouseEnter(sender As Object, e As EventArgs) Handles Label27.MouseEnter
        Dim ToolTipStr As String = "Total Penalty Minutes"
        Me.ToolTip1.SetToolTip(Me.Label27, ToolTipStr)
    End Sub


    Private Sub Label35_MouseEnter(sender As Object, e As EventArgs) Handles Label35.MouseEnter
        Dim ToolTipStr As String = "Games Played"
        Me.ToolTip1.SetToolTip(Me.Label35, ToolTipStr)
    End Sub


    ''' <summary>
    ''' The 0 to 27 scale in this hint only guides the user; nothing here enforces it.
    ''' </summary>
    Private Sub Label37_MouseEnter(sender As Object, e As EventArgs) Handles Label37.MouseEnter
        Dim ToolTipStr As String = "If you don't have the data, use 0-27.  0 is worst, 27 is unstoppable team power play"
        Me.ToolTip1.SetToolTip(Me.Label37, ToolTipStr)
    End Sub

    ''' <summary>
    ''' Master checkbox for skater rows 1 to 10: each row box is forced to match its state, so
    ''' unchecking it clears rows the user had picked one by one.
    ''' </summary>
    Private Sub randomtop_CheckedChanged(sender As Object, e As EventArgs) Handles randomtop.CheckedChanged
        If randomtop.Checked = True Then
            random1.Checked = True
            random2.Checked = True
            random3.Checked = True
            random4.Checked = True
            random5.Checked = True
            random6.Checked = True
            random7.Checked = True
            random8.Checked = True
            random9.Checked = True
            random10.Checked = True
        Else
            random1.Checked = False
            random2.Checked = False
            random3.Checked = False
            random4.Checked = False
            random5.Checked = False
            random6.Checked = False
            random7.Checked = False
            random8.Checked = False
            random9.Checked = False
            random10.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same bulk toggle as randomtop, covering skater rows 11 to 20.
    ''' </summary>
    Private Sub randombot_CheckedChanged(sender As Object, e As EventArgs) Handles randombot.CheckedChanged
        If randombot.Checked = True Then
            random11.Checked = True
            random12.Checked = True
            random13.Checked = True
            random14.Checked = True
            random15.Checked = True
            random16.Checked = True
            random17.Checked = True
            random18.Checked = True
            random19.Checked = True
            random20.Checked = True
        Else
            random11.Checked = False
            random12.Checked = False
            random13.Checked = False
            random14.Checked = False
            random15.Checked = False
            random16.Checked = False
            random17.Checked = False
            random18.Checked = False
            random19.Checked = False
            random20.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Bulk toggle for the three goalie rows.
    ''' </summary>
    Private Sub randomgs_CheckedChanged(sender As Object, e As EventArgs) Handles randomgs.CheckedChanged
        If randomgs.Checked = True Then
            randomg1.Checked = True
            randomg2.Checked = True
            randomg3.Checked = True
        Else
            randomg1.Checked = False
            randomg2.Checked = False
            randomg3.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides every randomizer control as a group. Hiding changes only visibility, so the
    ''' row checkboxes keep their Checked state and take effect again once the controls are shown.
    ''' </summary>
    Private Sub randomcheck_CheckedChanged(sender As Object, e As EventArgs) Handles randomcheck.CheckedChanged
        If randomcheck.Checked = True Then
            random1.Visible = True
            random2.Visible = True
            random3.Visible = True
            randomg1.Visible = True
            randomg2.Visible = True
            randomg3.Visible = True
            random4.Visible = True
            random5.Visible = True
            random6.Visible = True
            random7.Visible = True
            random8.Visible = True
            random9.Visible = True
            random10.Visible = True
            random11.Visible = True
            random12.Visible = True
            random13.Visible = True
            random14.Visible = True
            random15.Visible = True
            random16.Visible = True
            random17.Visible = True
            random18.Visible = True
            random19.Visible = True
            random20.Visible = True
            randomtop.Visible = True
            randombot.Visible = True
            randomgs.Visible = True
            Randomaction.Visible = True
            ' Defaults the mode to index 1, the only value for which Randomaction_Click also
            ' generates names.
            randomtype.SelectedIndex = 1
            randomtype.Visible = True
        Else
            random1.Visible = False
            random2.Visible = False
            random3.Visible = False
            random4.Visible = False
            random5.Visible = False
            random6.Visible = False
            random7.Visible = False
            random8.Visible = False
            random9.Visible = False
            random10.Visible = False
            random11.Visible = False
            random12.Visible = False
            random13.Visible = False
            random14.Visible = False
            random15.Visible = False
            random16.Visible = False
            random17.Visible = False
            random18.Visible = False
            random19.Visible = False
            random20.Visible = False
            randomtop.Visible = False
            randombot.Visible = False
            randomgs.Visible = False
            randomg1.Visible = False
            randomg2.Visible = False
            randomg3.Visible = False
            Randomaction.Visible = False
            randomtype.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs skater rows 1 to 20 first, then goalie rows 1 to 3, then names. Each checked row gets
    ''' its own call to the rating routine, so every row receives fresh values. Unchecked rows are
    ''' left exactly as they were.
    ''' </summary>
    Private Sub Randomaction_Click(sender As Object, e As EventArgs) Handles Randomaction.Click

        If random1.Checked = True Then
            ' The call must come before the four assignments because they read the class-level
            ' fields this call overwrites. Moving it would copy the previous row's numbers.
            Call randomplayerratings()
            ' The numeric fields are assigned straight to Text and rely on Visual Basic's implicit
            ' conversion to string.
            s1points.Text = randomPnumber
            s1shot.Text = randomSHnumber
            s1plus.Text = randomPMnumber
            s1pim.Text = randomPIMnumber
        End If
        If random2.Checked = True Then
            Call randomplayerratings()
            s2points.Text = randomPnumber
            s2shot.Text = randomSHnumber
            s2plus.Text = randomPMnumber
            s2pim.Text = randomPIMnumber
        End If
        If random3.Checked = True Then
            Call randomplayerratings()
            s3points.Text = randomPnumber
            s3shot.Text = randomSHnumber
            s3plus.Text = randomPMnumber
            s3pim.Text = randomPIMnumber
        End If
        If random4.Checked = True Then
            Call randomplayerratings()
            s4points.Text = randomPnumber
            s4shot.Text = randomSHnumber
            s4plus.Text = randomPMnumber
            s4pim.Text = randomPIMnumber
        End If
        If random5.Checked = True Then
            Call randomplayerratings()
            s5points.Text = randomPnumber
            s5shot.Text = randomSHnumber
            s5plus.Text = randomPMnumber
            s5pim.Text = randomPIMnumber
        End If
        If random6.Checked = True Then
            Call randomplayerratings()
            s6points.Text = randomPnumber
            s6shot.Text = randomSHnumber
            s6plus.Text = randomPMnumber
            s6pim.Text = randomPIMnumber
        End If
        If random7.Checked = True Then
            Call randomplayerratings()
            s7points.Text = randomPnumber
            s7shot.Text = randomSHnumber
            s7plus.Text = randomPMnumber
            s7pim.Text = randomPIMnumber
        End If
        If random8.Checked = True Then
            Call randomplayerratings()
            s8points.Text = randomPnumber
            s8shot.Text = randomSHnumber
            s8plus.Text = randomPMnumber
            s8pim.Text = randomPIMnumber
        End If
        If random9.Checked = True Then
            Call randomplayerratings()
            s9points.Text = randomPnumber
            s9shot.Text = randomSHnumber
            s9plus.Text = randomPMnumber
            s9pim.Text = randomPIMnumber
        End If
        If random10.Checked = True Then
            Call randomplayerratings()
            s10points.Text = randomPnumber
            s10shot.Text = randomSHnumber
            s10plus.Text = randomPMnumber
            s10pim.Text = randomPIMnumber
        End If
        If random11.Checked = True Then
            Call randomplayerratings()
            s11points.Text = randomPnumber
            s11shot.Text = randomSHnumber
            s11plus.Text = randomPMnumber
            s11pim.Text = randomPIMnumber
        End If
        If random12.Checked = True Then
            Call randomplayerratings()
            s12points.Text = randomPnumber
            s12shot.Text = randomSHnumber
            s12plus.Text = randomPMnumber
            s12pim.Text = randomPIMnumber
        End If
        If random13.Checked = True Then
            Call randomplayerratings()
            s13points.Text = randomPnumber
            s13shot.Text = randomSHnumber
            s13plus.Text = randomPMnumber
            s13pim.Text = randomPIMnumber
        End If
        If random14.Checked = True Then
            Call randomplayerratings()
            s14points.Text = randomPnumber
            s14shot.Text = randomSHnumber
            s14plus.Text = randomPMnumber
            s14pim.Text = randomPIMnumber
        End If
        If random15.Checked = True Then
            Call randomplayerratings()
            s15points.Text = randomPnumber
            s15shot.Text = randomSHnumber
            s15plus.Text = randomPMnumber
            s15pim.Text = randomPIMnumber
        End If
        If random16.Checked = True Then
            Call randomplayerratings()
            s16points.Text = randomPnumber
            s16shot.Text = randomSHnumber
            s16plus.Text = randomPMnumber
            s16pim.Text = randomPIMnumber
        End If
        If random17.Checked = True Then
            Call randomplayerratings()
            s17points.Text = randomPnumber
            s17shot.Text = randomSHnumber
            s17plus.Text = randomPMnumber
            s17pim.Text = randomPIMnumber
        End If
        If random18.Checked = True Then
            Call randomplayerratings()
            s18points.Text = randomPnumber
            s18shot.Text = randomSHnumber
            s18plus.Text = randomPMnumber
            s18pim.Text = randomPIMnumber
        End If
        If random19.Checked = True Then
            Call randomplayerratings()
            s19points.Text = randomPnumber
            s19shot.Text = randomSHnumber
            s19plus.Text = randomPMnumber
            s19pim.Text = randomPIMnumber
        End If
        If random20.Checked = True Then
            Call randomplayerratings()
            s20points.Text = randomPnumber
            s20shot.Text = randomSHnumber
            s20plus.Text = randomPMnumber
            s20pim.Text = randomPIMnumber
        End If


        ' Goalie rows use the separate routine, which fills only the save and games-played fields.
        If randomg1.Checked = True Then
            Call randomgoalieratings()
            g1save.Text = randomSVnumber
            g1gp.Text = randomGPnumber
        End If
        If randomg2.Checked = True Then
            Call randomgoalieratings()
            g2save.Text = randomSVnumber
            g2gp.Text = randomGPnumber
        End If
        If randomg3.Checked = True Then
            Call randomgoalieratings()
            g3save.Text = randomSVnumber
            g3gp.Text = randomGPnumber
        End If


        ' Names are generated only in mode index 1; any other mode changes numbers alone. Each
        ' name is two independent draws, a first name indexed against jcrew and a last name
        ' indexed against LN, joined with one space. Names can therefore repeat across rows.
        If randomtype.SelectedIndex = 1 Then
            If random1.Checked = True Then
                s1name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random2.Checked = True Then
                s2name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random3.Checked = True Then
                s3name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random4.Checked = True Then
                s4name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random5.Checked = True Then
                s5name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random6.Checked = True Then
                s6name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random7.Checked = True Then
                s7name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random8.Checked = True Then
                s8name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random9.Checked = True Then
                s9name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random10.Checked = True Then
                s10name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random11.Checked = True Then
                s11name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random12.Checked = True Then
                s12name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random13.Checked = True Then
                s13name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random14.Checked = True Then
                s14name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random15.Checked = True Then
                s15name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random16.Checked = True Then
                s16name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random17.Checked = True Then
                s17name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random18.Checked = True Then
                s18name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random19.Checked = True Then
                s19name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If random20.Checked = True Then
                s20name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If randomg1.Checked = True Then
                g1name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If randomg2.Checked = True Then
                g2name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
            If randomg3.Checked = True Then
                g3name.Text = firstname(Dice.Next(0, jcrew - 1)) & " " & lastname(Dice.Next(0, LN - 1))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds one skater's stat line in four steps (shooting, points, plus/minus, penalty minutes).
    ''' Each step takes a wide random start and then runs three correction passes. A pass nudges the
    ''' value toward a middle band and re-tests after every step, so values cluster near that band
    ''' instead of spreading evenly. countmagic must be reset to 0 before each loop. A loop ends
    ''' when it reaches exactly 3, so a loop entered with the counter still at 3 would do no passes
    ''' at all.
    ''' </summary>
    Public Sub randomplayerratings()
        ' Example with draws 4, 2 and 5 from a start of 15: 15 is above 9, so subtract 4 to get
        ' 11; 11 is still above 9, so subtract 2 to get 9; 9 is at most 9, so add 5 for a final
        ' 14.
        randomSHnumber = Dice.Next(-10, 20)
        countmagic = 0
        Do Until countmagic = 3
            If randomSHnumber <= 9 Then
                randomSHnumber = randomSHnumber + Dice.Next(0, 6)
            Else
                randomSHnumber = randomSHnumber - Dice.Next(0, 6)
            End If
            countmagic += 1
        Loop
        countmagic = 0
        ' Only negative shooting values are clamped to 0. No upper clamp is applied, and this
        ' value is never scaled for season length.
        If randomSHnumber < 0 Then
            randomSHnumber = 0
        End If

        countmagic = 0
        ' Points use three bands. Values up to 13 are raised in small steps, values above 40 are
        ' cut in larger steps, and values in between are trimmed in small steps. Example with cuts
        ' of 20, 25 and 10 from 100: 80, then 55, then 45.
        randomPnumber = Dice.Next(-10, 110)
        Do Until countmagic = 3
            If randomPnumber <= 13 Then
                randomPnumber = randomPnumber + Dice.Next(0, 11)
            ElseIf randomPnumber > 40 Then
                randomPnumber = randomPnumber - Dice.Next(0, 31)
            Else
                randomPnumber = randomPnumber - Dice.Next(0, 11)
            End If
            countmagic += 1
        Loop
        countmagic = 0
        If randomPnumber < 0 Then
            randomPnumber = 0
        End If

        ' Plus/minus moves toward zero from either side and is never clamped, so it can stay
        ' negative. Example from -30 with draws 5, 10 and 3: -25, then -15, then -12.
        randomPMnumber = Dice.Next(-41, 41)
        Do Until countmagic = 3
            If randomPMnumber <= 0 Then
                randomPMnumber = randomPMnumber + Dice.Next(0, 11)
            Else
                randomPMnumber = randomPMnumber - Dice.Next(0, 11)
            End If
            countmagic += 1
        Loop
        countmagic = 0

        ' Penalty minutes follow the points pattern: values up to 20 get small additions, values
        ' above 80 get large cuts and values in between get small cuts. Negatives are then clamped
        ' to 0.
        randomPIMnumber = Dice.Next(-20, 220)
        Do Until countmagic = 3
            If randomPIMnumber <= 20 Then
                randomPIMnumber = randomPIMnumber + Dice.Next(0, 11)
            ElseIf randomPIMnumber > 80 Then
                randomPIMnumber = randomPIMnumber - Dice.Next(0, 61)
            Else
                randomPIMnumber = randomPIMnumber - Dice.Next(0, 11)
            End If
            countmagic += 1
        Loop
        countmagic = 0
        If randomPIMnumber < 0 Then
            randomPIMnumber = 0
        End If


        ' Stats are tuned for an 82-game season. Any other selected length scales points,
        ' plus/minus and penalty minutes by (games + offset) / 82, with offsets of 3, 8 and 5. The
        ' selected item must be a numeric string for CInt to convert it. "/" here is floating
        ' division, so nothing is truncated before rounding.
        If Seasonlength.SelectedItem <> "82" Then
            Dim fixgames As Decimal = 0
            Dim fixgames2 As Decimal = 0
            Dim fixgames3 As Decimal = 0

            ' Example for a 48-game season with 100 penalty minutes: (48 + 5) / 82 * 100 is about
            ' 64.63, which rounds to 65.
            fixgames3 = ((CInt(Seasonlength.SelectedItem) + 5) / 82 * randomPIMnumber)
            fixgames2 = ((CInt(Seasonlength.SelectedItem) + 8) / 82 * randomPMnumber)
            ' Example for a 48-game season with 40 points: (48 + 3) / 82 * 40 is about 24.88,
            ' which rounds to 25.
            fixgames = ((CInt(Seasonlength.SelectedItem) + 3) / 82 * randomPnumber)

            ' AwayFromZero rounding sends a negative plus/minus of -2.5 to -3, not -2.
            randomPIMnumber = Math.Round(fixgames3, 0, MidpointRounding.AwayFromZero)
            randomPMnumber = Math.Round(fixgames2, 0, MidpointRounding.AwayFromZero)
            randomPnumber = Math.Round(fixgames, 0, MidpointRounding.AwayFromZero)
        End If

    End Sub
    ''' <summary>
    ''' Builds a goalie's save value and games played using the same start-then-correct pattern as
    ''' the skater routine. The save value gets four passes around a threshold of 92 and is neither
    ''' clamped nor scaled. Games played get three passes around 26 and are scaled for season
    ''' length.
    ''' </summary>
    Public Sub randomgoalieratings()
        ' Example with draws 3, 0, 2 and 1 from a start of 96: 96 is above 92, so it falls to 93,
        ' stays at 93, falls to 91, then rises to 92 once it is at or below the threshold.
        randomSVnumber = Dice.Next(86, 97)
        ' Resetting the shared counter matters because the skater routine leaves it at 0 only by
        ' its own final reset.
        countmagic = 0
        Do Until countmagic = 4
            If randomSVnumber <= 92 Then
                randomSVnumber += Dice.Next(0, 4)
            Else
                randomSVnumber = randomSVnumber - Dice.Next(0, 4)
            End If
            countmagic += 1
        Loop
        countmagic = 0

        ' Games played can be nudged below the starting range by the subtractions, and no lower
        ' clamp is applied here.
        randomGPnumber = Dice.Next(1, 70)
        Do Until countmagic = 3
            If randomGPnumber <= 26 Then
                randomGPnumber = randomGPnumber + Dice.Next(0, 7)
            Else
                randomGPnumber = randomGPnumber - Dice.Next(0, 7)
            End If
            countmagic += 1
        Loop
        countmagic = 0

        ' Games played scale with an offset of 1. Example for a 60-game season with 50 games: 61 /
        ' 82 * 50 is about 37.20, which rounds to 37.
        If Seasonlength.SelectedItem <> "82" Then
            Dim fixgames As Decimal = 0

            fixgames = ((CInt(Seasonlength.SelectedItem) + 1) / 82 * randomGPnumber)

            randomGPnumber = Math.Round(fixgames, 0, MidpointRounding.AwayFromZero)
        End If

    End Sub

    ''' <summary>
    ''' Index 2 can be selected only after the third item has been added, so the Add must stay
    ''' first. The selector is assumed to already hold the road and home items at indexes 0 and 1.
    ''' </summary>
    Private Sub HasThird_CheckedChanged(sender As Object, e As EventArgs) Handles HasThird.CheckedChanged
        If HasThird.Checked = True Then
            jerseySelector.Items.Add("Third jersey")
            jerseySelector.SelectedIndex = 2
            ' The swatches are filled from the third-jersey RGB text boxes through implicit
            ' string-to-integer conversion. Color.FromArgb throws if a box holds text that will
            ' not convert or a value outside 0 to 255.
            thirdaccent.BackColor = Color.FromArgb(TaccentR.Text, TaccentG.Text, TaccentB.Text)
            thirdcolors.BackColor = Color.FromArgb(TsweatR.Text, TsweatG.Text, TsweatB.Text)
            thirdcolors.ForeColor = Color.FromArgb(TcolorR.Text, TcolorG.Text, TcolorB.Text)
        Else
            ' Home is selected before the third item is removed, so the selection never points at
            ' the item being deleted and the panels switch to home.
            jerseySelector.SelectedIndex = 1
            jerseySelector.Items.Remove("Third jersey")
        End If
    End Sub


    ''' <summary>
    ''' Index 0 shows only the road panel and index 1 only the home panel. Any other index,
    ''' including 2 and the no-selection value -1, shows only the third panel, so exactly one panel
    ''' is visible after every change.
    ''' </summary>
    Private Sub jerseySelector_SelectedIndexChanged(sender As Object, e As EventArgs) Handles jerseySelector.SelectedIndexChanged
        If jerseySelector.SelectedIndex = 0 Then
            homePanel.Visible = False
            thirdPanel.Visible = False
            roadPanel.Visible = True
        ElseIf jerseySelector.SelectedIndex = 1 Then
            homePanel.Visible = True
            thirdPanel.Visible = False
            roadPanel.Visible = False
        Else
            homePanel.Visible = False
            thirdPanel.Visible = True
            roadPanel.Visible = False
        End If
    End Sub
End Class
