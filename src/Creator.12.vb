' Validates the team editor's fields when the save button is clicked, writes them to a
' comma-separated team file, and then reads that file straight back into the same controls. Input
' passes through three stages. First, blank or out-of-range text boxes are rewritten in place.
' Next, a chain of checks stops at the first problem with a message box. Only when every check
' passes are the skaters copied into the hidden grid, sorted, and converted alongside the goalie
' ratings. The reload joins all lines and splits on commas, so it depends on the exact field order
' the writer uses, and any change to the written lines must be mirrored in the parsing indexes.
Imports System.IO

Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in one pass. It rewrites the form's boxes before validating, so even a
    ''' save that fails a check leaves blanks replaced by "0" or a space and large numbers capped.
    ''' Nothing is written unless every check in the If/ElseIf chain passes and the user confirms
    ''' the file dialog.
    ''' </summary>
    Private Sub savebutton_Click(sender As Object, e As EventArgs) Handles savebutton.Click
        'save the file.
        'first we'll fix all the errors that give us blank entries when parsing entries.
        If RsweatR.Text = "" Or RsweatR.Text = " " Then
            ' Each colour channel box follows the same rule: empty text or a single space becomes
            ' 0, and any number above 255 is capped at 255, keeping the value inside the 0 to 255
            ' range of an RGB component. The CInt in the ElseIf only runs when the box holds
            ' something other than those two blank forms.
            RsweatR.Text = "0"
        ElseIf CInt(RsweatR.Text) > 255 Then
            ' For example, 300 typed here is saved as 255, while 200 is left as typed.
            RsweatR.Text = "255"
        End If
        If RsweatG.Text = "" Or RsweatG.Text = " " Then
            RsweatG.Text = "0"
        ElseIf CInt(RsweatG.Text) > 255 Then
            RsweatG.Text = "255"
        End If
        If RsweatB.Text = "" Or RsweatB.Text = " " Then
            RsweatB.Text = "0"
        ElseIf CInt(RsweatB.Text) > 255 Then
            RsweatB.Text = "255"
        End If
        ' The colour boxes are cleaned before the sweater and accent boxes of the same set, but
        ' they are written to the file in the order colour, sweater, accent.
        If RcolorR.Text = "" Or RcolorR.Text = " " Then
            RcolorR.Text = "0"
        ElseIf CInt(RcolorR.Text) > 255 Then
            RcolorR.Text = "255"
        End If
        If RcolorG.Text = "" Or RcolorG.Text = " " Then
            RcolorG.Text = "0"
        ElseIf CInt(RcolorG.Text) > 255 Then
            RcolorG.Text = "255"
        End If
        If RcolorB.Text = "" Or RcolorB.Text = " " Then
            RcolorB.Text = "0"
        ElseIf CInt(RcolorB.Text) > 255 Then
            RcolorB.Text = "255"
        End If
        If RaccentR.Text = "" Or RaccentR.Text = " " Then
            RaccentR.Text = "0"
        ElseIf CInt(RaccentR.Text) > 255 Then
            RaccentR.Text = "255"
        End If
        If RaccentG.Text = "" Or RaccentG.Text = " " Then
            RaccentG.Text = "0"
        ElseIf CInt(RaccentG.Text) > 255 Then
            RaccentG.Text = "255"
        End If
        If RaccentB.Text = "" Or RaccentB.Text = " " Then
            RaccentB.Text = "0"
        ElseIf CInt(RaccentB.Text) > 255 Then
            RaccentB.Text = "255"
        End If
        'Third
        If TsweatR.Text = "" Or TsweatR.Text = " " Then
            ' The third colour set is cleaned by the same 0 to 255 rule as the road and home sets,
            ' even though it only reaches the file when the third-jersey box is checked.
            TsweatR.Text = "0"
        ElseIf CInt(TsweatR.Text) > 255 Then
            TsweatR.Text = "255"
        End If
        If TsweatG.Text = "" Or TsweatG.Text = " " Then
            TsweatG.Text = "0"
        ElseIf CInt(TsweatG.Text) > 255 Then
            TsweatG.Text = "255"
        End If
        If TsweatB.Text = "" Or TsweatB.Text = " " Then
            TsweatB.Text = "0"
        ElseIf CInt(TsweatB.Text) > 255 Then
            TsweatB.Text = "255"
        End If
        If TcolorR.Text = "" Or TcolorR.Text = " " Then
            TcolorR.Text = "0"
        ElseIf CInt(TcolorR.Text) > 255 Then
            TcolorR.Text = "255"
        End If
        If TcolorG.Text = "" Or TcolorG.Text = " " Then
            TcolorG.Text = "0"
        ElseIf CInt(TcolorG.Text) > 255 Then
            TcolorG.Text = "255"
        End If
        If TcolorB.Text = "" Or TcolorB.Text = " " Then
            TcolorB.Text = "0"
        ElseIf CInt(TcolorB.Text) > 255 Then
            TcolorB.Text = "255"
        End If
        If TaccentR.Text = "" Or TaccentR.Text = " " Then
            TaccentR.Text = "0"
        ElseIf CInt(TaccentR.Text) > 255 Then
            TaccentR.Text = "255"
        End If
        If TaccentG.Text = "" Or TaccentG.Text = " " Then
            TaccentG.Text = "0"
        ElseIf CInt(TaccentG.Text) > 255 Then
            TaccentG.Text = "255"
        End If
        If TaccentB.Text = "" Or TaccentB.Text = " " Then
            TaccentB.Text = "0"
        ElseIf CInt(TaccentB.Text) > 255 Then
            TaccentB.Text = "255"
        End If
        'Home
        If HsweatR.Text = "" Or HsweatR.Text = " " Then
            ' The home colour, sweater and accent channels use the same rule. These nine values
            ' and the nine road values are always written, unlike the third set.
            HsweatR.Text = "0"
        ElseIf CInt(HsweatR.Text) > 255 Then
            HsweatR.Text = "255"
        End If
        If HsweatG.Text = "" Or HsweatG.Text = " " Then
            HsweatG.Text = "0"
        ElseIf CInt(HsweatG.Text) > 255 Then
            HsweatG.Text = "255"
        End If
        If HsweatB.Text = "" Or HsweatB.Text = " " Then
            HsweatB.Text = "0"
        ElseIf CInt(HsweatB.Text) > 255 Then
            HsweatB.Text = "255"
        End If
        If HcolorR.Text = "" Or HcolorR.Text = " " Then
            HcolorR.Text = "0"
        ElseIf CInt(HcolorR.Text) > 255 Then
            HcolorR.Text = "255"
        End If
        If HcolorG.Text = "" Or HcolorG.Text = " " Then
            HcolorG.Text = "0"
        ElseIf CInt(HcolorG.Text) > 255 Then
            HcolorG.Text = "255"
        End If
        If HcolorB.Text = "" Or HcolorB.Text = " " Then
            HcolorB.Text = "0"
        ElseIf CInt(HcolorB.Text) > 255 Then
            HcolorB.Text = "255"
        End If
        If HaccentR.Text = "" Or HaccentR.Text = " " Then
            HaccentR.Text = "0"
        ElseIf CInt(HaccentR.Text) > 255 Then
            HaccentR.Text = "255"
        End If
        If HaccentG.Text = "" Or HaccentG.Text = " " Then
            HaccentG.Text = "0"
        ElseIf CInt(HaccentG.Text) > 255 Then
            HaccentG.Text = "255"
        End If
        If HaccentB.Text = "" Or HaccentB.Text = " " Then
            HaccentB.Text = "0"
        ElseIf CInt(HaccentB.Text) > 255 Then
            HaccentB.Text = "255"
        End If
        'Skaters
        If s1points.Text = "" Or s1points.Text = " " Then
            ' Points, plus/minus and penalty-minute boxes for all twenty skaters only have blanks
            ' turned into 0, with no upper cap. The zeros matter later because points and shots go
            ' through CInt when the grid is built, and CInt cannot convert an empty string.
            s1points.Text = "0"
        End If
        If s2points.Text = "" Or s2points.Text = " " Then
            s2points.Text = "0"
        End If
        If s3points.Text = "" Or s3points.Text = " " Then
            s3points.Text = "0"
        End If
        If s4points.Text = "" Or s4points.Text = " " Then
            s4points.Text = "0"
        End If
        If s5points.Text = "" Or s5points.Text = " " Then
            ' The same blank-to-zero rule repeats for every points box up to the twentieth skater,
            ' whether or not that slot has a name.
            s5points.Text = "0"
        End If
        If s6points.Text = "" Or s6points.Text = " " Then
            s6points.Text = "0"
        End If
        If s7points.Text = "" Or s7points.Text = " " Then
            s7points.Text = "0"
        End If
        If s8points.Text = "" Or s8points.Text = " " Then
            s8points.Text = "0"
        End If
        If s9points.Text = "" Or s9points.Text = " " Then
            s9points.Text = "0"
        End If
        If s10points.Text = "" Or s10points.Text = " " Then
            s10points.Text = "0"
        End If
        If s11points.Text = "" Or s11points.Text = " " Then
            s11points.Text = "0"
        End If
        If s12points.Text = "" Or s12points.Text = " " Then
            s12points.Text = "0"
        End If
        If s13points.Text = "" Or s13points.Text = " " Then
            s13points.Text = "0"
        End If
        If s14points.Text = "" Or s14points.Text = " " Then
            s14points.Text = "0"
        End If
        If s15points.Text = "" Or s15points.Text = " " Then
            s15points.Text = "0"
        End If
        If s16points.Text = "" Or s16points.Text = " " Then
            s16points.Text = "0"
        End If
        If s17points.Text = "" Or s17points.Text = " " Then
            s17points.Text = "0"
        End If
        If s18points.Text = "" Or s18points.Text = " " Then
            s18points.Text = "0"
        End If
        If s19points.Text = "" Or s19points.Text = " " Then
            s19points.Text = "0"
        End If
        If s20points.Text = "" Or s20points.Text = " " Then
            s20points.Text = "0"
        End If
        ' Plus/minus blanks become 0 here. Any other text is left alone and judged by the
        ' IsNumeric checks in the validation chain, which accept a leading minus such as -10.
        If s1plus.Text = "" Or s1plus.Text = " " Then
            s1plus.Text = "0"
        End If
        If s2plus.Text = "" Or s2plus.Text = " " Then
            s2plus.Text = "0"
        End If
        If s3plus.Text = "" Or s3plus.Text = " " Then
            s3plus.Text = "0"
        End If
        If s4plus.Text = "" Or s4plus.Text = " " Then
            s4plus.Text = "0"
        End If
        If s5plus.Text = "" Or s5plus.Text = " " Then
            s5plus.Text = "0"
        End If
        If s6plus.Text = "" Or s6plus.Text = " " Then
            s6plus.Text = "0"
        End If
        If s7plus.Text = "" Or s7plus.Text = " " Then
            s7plus.Text = "0"
        End If
        If s8plus.Text = "" Or s8plus.Text = " " Then
            s8plus.Text = "0"
        End If
        If s9plus.Text = "" Or s9plus.Text = " " Then
            s9plus.Text = "0"
        End If
        If s10plus.Text = "" Or s10plus.Text = " " Then
            s10plus.Text = "0"
        End If
        If s11plus.Text = "" Or s11plus.Text = " " Then
            s11plus.Text = "0"
        End If
        If s12plus.Text = "" Or s12plus.Text = " " Then
            s12plus.Text = "0"
        End If
        If s13plus.Text = "" Or s13plus.Text = " " Then
            s13plus.Text = "0"
        End If
        If s14plus.Text = "" Or s14plus.Text = " " Then
            s14plus.Text = "0"
        End If
        If s15plus.Text = "" Or s15plus.Text = " " Then
            s15plus.Text = "0"
        End If
        If s16plus.Text = "" Or s16plus.Text = " " Then
            s16plus.Text = "0"
        End If
        If s17plus.Text = "" Or s17plus.Text = " " Then
            s17plus.Text = "0"
        End If
        If s18plus.Text = "" Or s18plus.Text = " " Then
            s18plus.Text = "0"
        End If
        If s19plus.Text = "" Or s19plus.Text = " " Then
            s19plus.Text = "0"
        End If
        If s20plus.Text = "" Or s20plus.Text = " " Then
            s20plus.Text = "0"
        End If
        ' Penalty-minute blanks become 0. A value of "0" is also one of the texts the later
        ' 82-game scaling leaves untouched.
        If s1pim.Text = "" Or s1pim.Text = " " Then
            s1pim.Text = "0"
        End If
        If s2pim.Text = "" Or s2pim.Text = " " Then
            s2pim.Text = "0"
        End If
        If s3pim.Text = "" Or s3pim.Text = " " Then
            s3pim.Text = "0"
        End If
        If s4pim.Text = "" Or s4pim.Text = " " Then
            s4pim.Text = "0"
        End If
        If s5pim.Text = "" Or s5pim.Text = " " Then
            s5pim.Text = "0"
        End If
        If s6pim.Text = "" Or s6pim.Text = " " Then
            s6pim.Text = "0"
        End If
        If s7pim.Text = "" Or s7pim.Text = " " Then
            s7pim.Text = "0"
        End If
        If s8pim.Text = "" Or s8pim.Text = " " Then
            s8pim.Text = "0"
        End If
        If s9pim.Text = "" Or s9pim.Text = " " Then
            s9pim.Text = "0"
        End If
        If s10pim.Text = "" Or s10pim.Text = " " Then
            s10pim.Text = "0"
        End If
        If s11pim.Text = "" Or s11pim.Text = " " Then
            s11pim.Text = "0"
        End If
        If s12pim.Text = "" Or s12pim.Text = " " Then
            s12pim.Text = "0"
        End If
        If s13pim.Text = "" Or s13pim.Text = " " Then
            s13pim.Text = "0"
        End If
        If s14pim.Text = "" Or s14pim.Text = " " Then
            s14pim.Text = "0"
        End If
        If s15pim.Text = "" Or s15pim.Text = " " Then
            s15pim.Text = "0"
        End If
        If s16pim.Text = "" Or s16pim.Text = " " Then
            s16pim.Text = "0"
        End If
        If s17pim.Text = "" Or s17pim.Text = " " Then
            s17pim.Text = "0"
        End If
        If s18pim.Text = "" Or s18pim.Text = " " Then
            s18pim.Text = "0"
        End If
        If s19pim.Text = "" Or s19pim.Text = " " Then
            s19pim.Text = "0"
        End If
        If s20pim.Text = "" Or s20pim.Text = " " Then
            s20pim.Text = "0"
        End If
        'goalies
        If teampp.Text = "" Or teampp.Text = " " Then
            ' The team value is capped at 39 here. The file later stores it minus 9, clamped to 0
            ' through 17, so any entry from 26 up is saved as 17 anyway.
            teampp.Text = "0"
        ElseIf CInt(teampp.Text) > 39 Then
            teampp.Text = "39"
        End If
        ' Goalie games-played boxes default to 0. They feed the share-of-starts calculation, where
        ' a "0" skips the division.
        If g1gp.Text = "" Or g1gp.Text = " " Then
            g1gp.Text = "0"
        End If
        If g2gp.Text = "" Or g2gp.Text = " " Then
            g2gp.Text = "0"
        End If
        If g3gp.Text = "" Or g3gp.Text = " " Then
            g3gp.Text = "0"
        End If
        ' Save values are capped at 100. The rating mapping further down gives the same lowest
        ' rating to everything from 96 up, so the cap does not change the result.
        If g1save.Text = "" Or g1save.Text = " " Then
            g1save.Text = "0"
        ElseIf CInt(g1save.Text) > 100 Then
            g1save.Text = "100"
        End If
        If g2save.Text = "" Or g2save.Text = " " Then
            g2save.Text = "0"
        ElseIf CInt(g2save.Text) > 100 Then
            g2save.Text = "100"
        End If
        If g3save.Text = "" Or g3save.Text = " " Then
            g3save.Text = "0"
        ElseIf CInt(g3save.Text) > 100 Then
            g3save.Text = "100"
        End If
        ' Shot values are capped at 19 and later added to points × 1000 in the sort key. Kept this
        ' small, they only break ties between equal point totals and never reach the thousands.
        If s1shot.Text = "" Or s1shot.Text = " " Then
            s1shot.Text = "0"
        ElseIf CInt(s1shot.Text) > 19 Then
            s1shot.Text = "19"
        End If
        If s2shot.Text = "" Or s2shot.Text = " " Then
            s2shot.Text = "0"
        ElseIf CInt(s2shot.Text) > 19 Then
            s2shot.Text = "19"
        End If
        If s3shot.Text = "" Or s3shot.Text = " " Then
            s3shot.Text = "0"
        ElseIf CInt(s3shot.Text) > 19 Then
            s3shot.Text = "19"
        End If
        If s4shot.Text = "" Or s4shot.Text = " " Then
            s4shot.Text = "0"
        ElseIf CInt(s4shot.Text) > 19 Then
            s4shot.Text = "19"
        End If
        If s5shot.Text = "" Or s5shot.Text = " " Then
            s5shot.Text = "0"
        ElseIf CInt(s5shot.Text) > 19 Then
            s5shot.Text = "19"
        End If
        If s6shot.Text = "" Or s6shot.Text = " " Then
            s6shot.Text = "0"
        ElseIf CInt(s6shot.Text) > 19 Then
            s6shot.Text = "19"
        End If
        If s7shot.Text = "" Or s7shot.Text = " " Then
            s7shot.Text = "0"
        ElseIf CInt(s7shot.Text) > 19 Then
            s7shot.Text = "19"
        End If
        If s8shot.Text = "" Or s8shot.Text = " " Then
            s8shot.Text = "0"
        ElseIf CInt(s8shot.Text) > 19 Then
            s8shot.Text = "19"
        End If
        If s9shot.Text = "" Or s9shot.Text = " " Then
            s9shot.Text = "0"
        ElseIf CInt(s9shot.Text) > 19 Then
            s9shot.Text = "19"
        End If
        If s10shot.Text = "" Or s10shot.Text = " " Then
            s10shot.Text = "0"
        ElseIf CInt(s10shot.Text) > 19 Then
            s10shot.Text = "19"
        End If
        If s11shot.Text = "" Or s11shot.Text = " " Then
            s11shot.Text = "0"
        ElseIf CInt(s11shot.Text) > 19 Then
            s11shot.Text = "19"
        End If
        If s12shot.Text = "" Or s12shot.Text = " " Then
            s12shot.Text = "0"
        ElseIf CInt(s12shot.Text) > 19 Then
            s12shot.Text = "19"
        End If
        If s13shot.Text = "" Or s13shot.Text = " " Then
            s13shot.Text = "0"
        ElseIf CInt(s13shot.Text) > 19 Then
            s13shot.Text = "19"
        End If
        If s14shot.Text = "" Or s14shot.Text = " " Then
            s14shot.Text = "0"
        ElseIf CInt(s14shot.Text) > 19 Then
            s14shot.Text = "19"
        End If
        If s15shot.Text = "" Or s15shot.Text = " " Then
            s15shot.Text = "0"
        ElseIf CInt(s15shot.Text) > 19 Then
            s15shot.Text = "19"
        End If
        If s16shot.Text = "" Or s16shot.Text = " " Then
            s16shot.Text = "0"
        ElseIf CInt(s16shot.Text) > 19 Then
            s16shot.Text = "19"
        End If
        If s17shot.Text = "" Or s17shot.Text = " " Then
            s17shot.Text = "0"
        ElseIf CInt(s17shot.Text) > 19 Then
            s17shot.Text = "19"
        End If
        If s18shot.Text = "" Or s18shot.Text = " " Then
            s18shot.Text = "0"
        ElseIf CInt(s18shot.Text) > 19 Then
            s18shot.Text = "19"
        End If
        If s19shot.Text = "" Or s19shot.Text = " " Then
            s19shot.Text = "0"
        ElseIf CInt(s19shot.Text) > 19 Then
            s19shot.Text = "19"
        End If
        If s20shot.Text = "" Or s20shot.Text = " " Then
            s20shot.Text = "0"
        ElseIf CInt(s20shot.Text) > 19 Then
            s20shot.Text = "19"
        End If
        ' Empty skater and goalie names become a single space. That single space is then the
        ' marker for an unused slot in the blank count, in the goalie check, in the goalie rating
        ' output, and in the name written to the file. Unlike the numeric boxes, only "" is tested
        ' here, because a single space is already the marker.
        If s1name.Text = "" Then
            s1name.Text = " "
        End If
        If s2name.Text = "" Then
            s2name.Text = " "
        End If
        If s3name.Text = "" Then
            s3name.Text = " "
        End If
        If s4name.Text = "" Then
            s4name.Text = " "
        End If
        If s5name.Text = "" Then
            s5name.Text = " "
        End If
        If s6name.Text = "" Then
            s6name.Text = " "
        End If
        If s7name.Text = "" Then
            s7name.Text = " "
        End If
        If s8name.Text = "" Then
            s8name.Text = " "
        End If
        If s9name.Text = "" Then
            s9name.Text = " "
        End If
        If s10name.Text = "" Then
            s10name.Text = " "
        End If
        If s11name.Text = "" Then
            s11name.Text = " "
        End If
        If s12name.Text = "" Then
            s12name.Text = " "
        End If
        If s13name.Text = "" Then
            s13name.Text = " "
        End If
        If s14name.Text = "" Then
            s14name.Text = " "
        End If
        If s15name.Text = "" Then
            s15name.Text = " "
        End If
        If s16name.Text = "" Then
            s16name.Text = " "
        End If
        If s17name.Text = "" Then
            s17name.Text = " "
        End If
        If s18name.Text = "" Then
            s18name.Text = " "
        End If
        If s19name.Text = "" Then
            s19name.Text = " "
        End If
        If s20name.Text = "" Then
            s20name.Text = " "
        End If
        ' Goalie names get the same treatment. The validation chain later requires that not all
        ' three are the single-space marker.
        If g2name.Text = "" Then
            g2name.Text = " "
        End If
        If g1name.Text = "" Then
            g1name.Text = " "
        End If
        If g3name.Text = "" Then
            g3name.Text = " "
        End If
        'then count the blank skater entries.
        Dim blankgoalies As Integer = 0
        ' The counter tallies skater name boxes that hold the single-space marker. With twenty
        ' slots, a count above 5 means fewer than 15 named skaters, which the validation chain
        ' rejects.
        If s1name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s2name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s3name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s4name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s5name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s6name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s7name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s8name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s9name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s10name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s11name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s12name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s13name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s14name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s15name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s16name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s17name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s18name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s19name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        If s20name.Text = " " Then
            blankgoalies = blankgoalies + 1
        End If
        ' The checks run in a fixed order and only the first failing one shows a message, so a
        ' user with several problems sees them one at a time over repeated saves. Text fields
        ' count as missing when empty or a single space, each of the four line counters must equal
        ' 5, the plus/minus fields of all twenty skaters must be numeric, and attendance and
        ' capacity must be filled in.
        If Teamname.Text = "" Or Teamname.Text = " " Then
            'check team name
            MsgBox("Please name the team.", 0, "PELNORIX Hockey")
        ElseIf Teamabb.Text = "" Or Teamabb.Text = " " Then
            'check team abb
            MsgBox("Please add a team abbreviation.", 0, "PELNORIX Hockey")
        ElseIf Leagueabb.Text = "" Or Leagueabb.Text = " " Then
            'check league abb
            MsgBox("Please add a league (NHL/CCHL/etc).", 0, "PELNORIX Hockey")
        ElseIf arenaname.Text = "" Or arenaname.Text = " " Then
            'check arena name
            MsgBox("Please name the arena.", 0, "PELNORIX Hockey")
        ElseIf pxpname.Text = "" Or pxpname.Text = " " Then
            'check for pxpname
            MsgBox("Please add a play-by-play name for your team. Here's an example of usage: 'Penalty coming on Colorado...'", 0, "PELNORIX Hockey")
        ElseIf blankgoalies > 5 Then
            'check for the minimum number of skaters
            MsgBox("Please add more skaters. The minimum is 15.", 0, "PELNORIX Hockey")
        ElseIf g1name.Text = " " And g2name.Text = " " And g3name.Text = " " Then
            'check for the goalies
            MsgBox("Please add at least one goalie.", 0, "PELNORIX Hockey")
        ElseIf line1builder <> 5 Or line2builder <> 5 Or line3builder <> 5 Or line4builder <> 5 Then
            'check for the lines on a per-line basis
            MsgBox("There is a problem with your lines.  See the red text for help.", 0, "PELNORIX Hockey")
        ElseIf Not IsNumeric(s1plus.Text) Or Not IsNumeric(s2plus.Text) Or Not IsNumeric(s3plus.Text) Or Not IsNumeric(s4plus.Text) Or Not IsNumeric(s5plus.Text) Or Not IsNumeric(s6plus.Text) Or Not IsNumeric(s7plus.Text) Or Not IsNumeric(s8plus.Text) Or Not IsNumeric(s9plus.Text) Or Not IsNumeric(s10plus.Text) Then
            'check for plus/minus data
            MsgBox("Check your +/- data. Something isn't right in one of those fields. Remember negative +/- has the - on the left, like -10", 0, "PELNORIX Hockey")
        ElseIf Not IsNumeric(s11plus.Text) Or Not IsNumeric(s12plus.Text) Or Not IsNumeric(s13plus.Text) Or Not IsNumeric(s14plus.Text) Or Not IsNumeric(s15plus.Text) Or Not IsNumeric(s16plus.Text) Or Not IsNumeric(s17plus.Text) Or Not IsNumeric(s18plus.Text) Or Not IsNumeric(s19plus.Text) Or Not IsNumeric(s20plus.Text) Then
            'check for plus/minus data
            MsgBox("Check your +/- data. Something isn't right in one of those fields. Remember negative +/- has the - on the left, like -10", 0, "PELNORIX Hockey")
        ElseIf ArenaAttendance.Text = "" Or ArenaAttendance.Text = " " Then
            'check for team attendance
            MsgBox("Please add the team's average attendance.", 0, "PELNORIX Hockey")
        ElseIf ArenaCapacity.Text = "" Or ArenaCapacity.Text = " " Then
            'check for arena capacity for hockey
            MsgBox("Please add the arena's hockey capacity.", 0, "PELNORIX Hockey")
        Else
            '-------------------------------------------------------------------------------
            '-------------------  'ALL THE ERROR CHECKING IS DONE    ----------------------
            '-------------------------------------------------------------------------------
            Hiddendatagrid.Rows.Clear()
            ' Each skater becomes one row of the hidden grid with the column order name, points,
            ' line, shot, plus/minus, penalty minutes and sort key, and the sort key starts as 0.
            ' Because the row is a String array, the CInt result and the 0 are stored as text. The
            ' grid is cleared just before this, so repeated saves keep exactly twenty rows, and
            ' every later index from 0 to 19 relies on that.
            Dim row As String() = New String() {s1name.Text, CInt(s1points.Text), s1line.SelectedItem, s1shot.Text, s1plus.Text, s1pim.Text, 0}
            ' Rows are added in slot order 1 to 20, so row i holds skater i + 1 until the sort
            ' reorders them.
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s2name.Text, CInt(s2points.Text), s2line.SelectedItem, s2shot.Text, s2plus.Text, s2pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s3name.Text, CInt(s3points.Text), s3line.SelectedItem, s3shot.Text, s3plus.Text, s3pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s4name.Text, CInt(s4points.Text), s4line.SelectedItem, s4shot.Text, s4plus.Text, s4pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s5name.Text, CInt(s5points.Text), s5line.SelectedItem, s5shot.Text, s5plus.Text, s5pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s6name.Text, CInt(s6points.Text), s6line.SelectedItem, s6shot.Text, s6plus.Text, s6pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s7name.Text, CInt(s7points.Text), s7line.SelectedItem, s7shot.Text, s7plus.Text, s7pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s8name.Text, CInt(s8points.Text), s8line.SelectedItem, s8shot.Text, s8plus.Text, s8pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s9name.Text, CInt(s9points.Text), s9line.SelectedItem, s9shot.Text, s9plus.Text, s9pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s10name.Text, CInt(s10points.Text), s10line.SelectedItem, s10shot.Text, s10plus.Text, s10pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s11name.Text, CInt(s11points.Text), s11line.SelectedItem, s11shot.Text, s11plus.Text, s11pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s12name.Text, CInt(s12points.Text), s12line.SelectedItem, s12shot.Text, s12plus.Text, s12pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s13name.Text, CInt(s13points.Text), s13line.SelectedItem, s13shot.Text, s13plus.Text, s13pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s14name.Text, CInt(s14points.Text), s14line.SelectedItem, s14shot.Text, s14plus.Text, s14pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s15name.Text, CInt(s15points.Text), s15line.SelectedItem, s15shot.Text, s15plus.Text, s15pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s16name.Text, CInt(s16points.Text), s16line.SelectedItem, s16shot.Text, s16plus.Text, s16pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s17name.Text, CInt(s17points.Text), s17line.SelectedItem, s17shot.Text, s17plus.Text, s17pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s18name.Text, CInt(s18points.Text), s18line.SelectedItem, s18shot.Text, s18plus.Text, s18pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s19name.Text, CInt(s19points.Text), s19line.SelectedItem, s19shot.Text, s19plus.Text, s19pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            row = New String() {s20name.Text, CInt(s20points.Text), s20line.SelectedItem, s20shot.Text, s20plus.Text, s20pim.Text, 0}
            Hiddendatagrid.Rows.Add(row)
            'update the pts column because Micro$oft can't handle three column concatenated sort
            Hiddendatagrid.Item(1, 0).Value = CInt(s1points.Text)
            ' These assignments replace the text copies of points in column 1 with integer values,
            ' starting with row 0 just above. Column 1 is only read again when the points lines
            ' are written after the sort, so those values come out in sorted row order.
            Hiddendatagrid.Item(1, 1).Value = CInt(s2points.Text)
            Hiddendatagrid.Item(1, 2).Value = CInt(s3points.Text)
            Hiddendatagrid.Item(1, 3).Value = CInt(s4points.Text)
            Hiddendatagrid.Item(1, 4).Value = CInt(s5points.Text)
            Hiddendatagrid.Item(1, 5).Value = CInt(s6points.Text)
            Hiddendatagrid.Item(1, 6).Value = CInt(s7points.Text)
            Hiddendatagrid.Item(1, 7).Value = CInt(s8points.Text)
            Hiddendatagrid.Item(1, 8).Value = CInt(s9points.Text)
            Hiddendatagrid.Item(1, 9).Value = CInt(s10points.Text)
            Hiddendatagrid.Item(1, 10).Value = CInt(s11points.Text)
            Hiddendatagrid.Item(1, 11).Value = CInt(s12points.Text)
            Hiddendatagrid.Item(1, 12).Value = CInt(s13points.Text)
            Hiddendatagrid.Item(1, 13).Value = CInt(s14points.Text)
            Hiddendatagrid.Item(1, 14).Value = CInt(s15points.Text)
            Hiddendatagrid.Item(1, 15).Value = CInt(s16points.Text)
            Hiddendatagrid.Item(1, 16).Value = CInt(s17points.Text)
            Hiddendatagrid.Item(1, 17).Value = CInt(s18points.Text)
            Hiddendatagrid.Item(1, 18).Value = CInt(s19points.Text)
            Hiddendatagrid.Item(1, 19).Value = CInt(s20points.Text)
            ' Column 6 gets the sort key points × 1000 + shot, so points decide the order and the
            ' shot value only breaks ties. For example, 45 points with shot 12 gives 45012 and 45
            ' points with shot 3 gives 45003, so the first ranks higher; a 46-point skater at
            ' 46000 outranks both.
            Hiddendatagrid.Item(6, 0).Value = (CInt(s1points.Text) * 1000) + CInt(s1shot.Text)
            Hiddendatagrid.Item(6, 1).Value = (CInt(s2points.Text) * 1000) + CInt(s2shot.Text)
            Hiddendatagrid.Item(6, 2).Value = (CInt(s3points.Text) * 1000) + CInt(s3shot.Text)
            Hiddendatagrid.Item(6, 3).Value = (CInt(s4points.Text) * 1000) + CInt(s4shot.Text)
            Hiddendatagrid.Item(6, 4).Value = (CInt(s5points.Text) * 1000) + CInt(s5shot.Text)
            Hiddendatagrid.Item(6, 5).Value = (CInt(s6points.Text) * 1000) + CInt(s6shot.Text)
            Hiddendatagrid.Item(6, 6).Value = (CInt(s7points.Text) * 1000) + CInt(s7shot.Text)
            Hiddendatagrid.Item(6, 7).Value = (CInt(s8points.Text) * 1000) + CInt(s8shot.Text)
            Hiddendatagrid.Item(6, 8).Value = (CInt(s9points.Text) * 1000) + CInt(s9shot.Text)
            Hiddendatagrid.Item(6, 9).Value = (CInt(s10points.Text) * 1000) + CInt(s10shot.Text)
            Hiddendatagrid.Item(6, 10).Value = (CInt(s11points.Text) * 1000) + CInt(s11shot.Text)
            Hiddendatagrid.Item(6, 11).Value = (CInt(s12points.Text) * 1000) + CInt(s12shot.Text)
            Hiddendatagrid.Item(6, 12).Value = (CInt(s13points.Text) * 1000) + CInt(s13shot.Text)
            Hiddendatagrid.Item(6, 13).Value = (CInt(s14points.Text) * 1000) + CInt(s14shot.Text)
            Hiddendatagrid.Item(6, 14).Value = (CInt(s15points.Text) * 1000) + CInt(s15shot.Text)
            Hiddendatagrid.Item(6, 15).Value = (CInt(s16points.Text) * 1000) + CInt(s16shot.Text)
            Hiddendatagrid.Item(6, 16).Value = (CInt(s17points.Text) * 1000) + CInt(s17shot.Text)
            Hiddendatagrid.Item(6, 17).Value = (CInt(s18points.Text) * 1000) + CInt(s18shot.Text)
            Hiddendatagrid.Item(6, 18).Value = (CInt(s19points.Text) * 1000) + CInt(s19shot.Text)
            Hiddendatagrid.Item(6, 19).Value = (CInt(s20points.Text) * 1000) + CInt(s20shot.Text)
            ' The sort is descending on the integer key, so afterwards row 0 holds the top-ranked
            ' skater. Every later read by row index, including the penalty-minute scaling, the
            ' skater lines and the points lines, follows this sorted order rather than the order
            ' of the form's boxes.
            Hiddendatagrid.Sort(Hiddendatagrid.Columns(6), System.ComponentModel.ListSortDirection.Descending)

            'write goalie raw data to normalized values, doesn't work perfectly, but it's as good as it'll be. 
            Dim g1sv As Integer
            ' Each save value maps onto a scale from 2 down to -8. A value of 86 or lower gives 2,
            ' 88 gives 0, and each step above 88 subtracts one, so 92 gives -4. The plain Case 95
            ' is matched before the range case, so the range only takes 96 and up, which all give
            ' -8.
            Select Case CInt(g1save.Text)
                Case -9999 To 86
                    g1sv = 2
                Case 87
                    g1sv = 1
                Case 88
                    g1sv = 0
                Case 89
                    g1sv = -1
                Case 90
                    g1sv = -2
                Case 91
                    g1sv = -3
                Case 92
                    g1sv = -4
                Case 93
                    g1sv = -5
                Case 94
                    g1sv = -6
                Case 95
                    g1sv = -7
                Case 95 To 9999
                    g1sv = -8
            End Select
            Dim g2sv As Integer
            ' The second goalie uses the same mapping. The reload turns these ratings back into 86
            ' through 96, so a save value of 80 comes back as 86.
            Select Case CInt(g2save.Text)
                Case -9999 To 86
                    g2sv = 2
                Case 87
                    g2sv = 1
                Case 88
                    g2sv = 0
                Case 89
                    g2sv = -1
                Case 90
                    g2sv = -2
                Case 91
                    g2sv = -3
                Case 92
                    g2sv = -4
                Case 93
                    g2sv = -5
                Case 94
                    g2sv = -6
                Case 95
                    g2sv = -7
                Case 95 To 9999
                    g2sv = -8
            End Select
            Dim g3sv As Integer
            ' The third goalie uses the same mapping. A goalie slot with no name still gets a
            ' rating here, but a space replaces it before writing.
            Select Case CInt(g3save.Text)
                Case -9999 To 86
                    g3sv = 2
                Case 87
                    g3sv = 1
                Case 88
                    g3sv = 0
                Case 89
                    g3sv = -1
                Case 90
                    g3sv = -2
                Case 91
                    g3sv = -3
                Case 92
                    g3sv = -4
                Case 93
                    g3sv = -5
                Case 94
                    g3sv = -6
                Case 95
                    g3sv = -7
                Case 95 To 9999
                    g3sv = -8
            End Select

            'now we choose the goalies based on their starts. the minimum GP is 13% of the games played for that team. 
            Dim gtot As Integer = CInt(g1gp.Text) + CInt(g2gp.Text) + CInt(g3gp.Text)
            ' Each goalie's share is that goalie's games played divided by the sum for all three.
            ' For example, 60, 15 and 7 games give a total of 82 and shares of about 0.732, 0.183
            ' and 0.085. A games text of exactly "0" skips the division and gives a share of 0, so
            ' three zero boxes never divide by the zero total.
            Dim g1pct As Decimal
            If g1gp.Text = "0" Then
                g1pct = 0
            Else
                g1pct = CInt(g1gp.Text) / gtot
            End If
            Dim g2pct As Decimal
            If g2gp.Text = "0" Then
                g2pct = 0
            Else
                g2pct = CInt(g2gp.Text) / gtot
            End If
            Dim g3pct As Decimal
            If g3gp.Text = "0" Then
                g3pct = 0
            Else
                g3pct = CInt(g3gp.Text) / gtot
            End If

            'we need to run a check here to see if any of our goalies meet minimum requirement of BrasaDex. the minimum is 13% of games played.
            Dim newg1sv As Integer
            ' A goalie with at least 13% of the starts keeps the mapped rating. Otherwise the
            ' rating is compared with that of the goalie who has the larger share of the other
            ' two: the third, if named and ahead of the second, or else the second, if named. If
            ' that goalie's rating is equal or higher, this one is set one above it. Since the
            ' mapping gives higher ratings to lower save values, this places a rarely used goalie
            ' at least one step further toward the low-save end than the more used one.
            If g1pct >= 0.13 Then
                newg1sv = g1sv
            ElseIf g2pct < g3pct And g3name.Text <> " " Then
                'in this case, goalie 3 has played more than goalie 2
                If g3sv >= g1sv Then
                    ' With goalie 3 rated -2 and goalie 1 rated -4, goalie 1 becomes -1; if goalie
                    ' 1 were already -1, it would stay -1.
                    newg1sv = g3sv + 1
                Else
                    newg1sv = g1sv
                End If
            Else
                If g2sv >= g1sv And g2name.Text <> " " Then
                    newg1sv = g2sv + 1
                Else
                    newg1sv = g1sv
                End If
            End If
            Dim newg2sv As Integer
            ' The second goalie follows the same pattern. When goalie 3 is not the comparison,
            ' goalie 1's rating is used without testing goalie 1's name.
            If g2pct >= 0.13 Then
                newg2sv = g2sv
            ElseIf g1pct < g3pct And g3name.Text <> " " Then
                'in this case, goalie 3 has played more than goalie 1
                If g3sv >= g2sv Then
                    newg2sv = g3sv + 1
                Else
                    newg2sv = g2sv
                End If
            Else
                If g1sv >= g2sv Then
                    newg2sv = g1sv + 1
                Else
                    newg2sv = g2sv
                End If
            End If
            Dim newg3sv As Integer
            ' Traced with 60, 15 and 7 games and mapped ratings 0, -2 and -3 for goalies 1, 2 and
            ' 3: goalie 3's share of 0.085 is under 0.13, and goalie 1's share is not below goalie
            ' 2's, so the Else branch compares with goalie 1. Since 0 >= -3, goalie 3 becomes 1.
            If g3pct >= 0.13 Then
                newg3sv = g3sv
            ElseIf g1pct < g2pct And g2name.Text <> " " Then
                'in this case, goalie 2 has played more than goalie 1
                If g2sv >= g3sv Then
                    newg3sv = g2sv + 1
                Else
                    newg3sv = g3sv
                End If
            Else
                If g1sv >= g3sv Then
                    newg3sv = g1sv + 1
                Else
                    newg3sv = g3sv
                End If
            End If
            'now regulate goalie SV ratings if they are too good or too bad
            If newg1sv > 2 Then
                newg1sv = 2
            ElseIf newg1sv < -8 Then
                newg1sv = -8
            End If
            If newg2sv > 2 Then
                newg2sv = 2
            ElseIf newg2sv < -8 Then
                newg2sv = -8
            End If
            If newg3sv > 2 Then
                newg3sv = 2
            ElseIf newg3sv < -8 Then
                newg3sv = -8
            End If
            'now send these goalie SV values to the output for BrasaDex
            Dim g1svtext As String = newg1sv.ToString
            Dim g2svtext As String = newg2sv.ToString
            Dim g3svtext As String = newg3sv.ToString
            ' A goalie slot with no name writes a single space as its rating, and the reload
            ' recognises that space and puts a space back into the save box.
            If g1name.Text = "" Or g1name.Text = " " Then
                'this prevents empty goalie names from flowing into output
                g1svtext = " "
            End If
            If g2name.Text = "" Or g2name.Text = " " Then
                g2svtext = " "
            End If
            If g3name.Text = "" Or g3name.Text = " " Then
                g3svtext = " "
            End If

            'now we normalize the skater stats. These should be normalized to 82 games every time.
            Const NORMAL As Integer = 82
            ' The penalty-minute texts are read from column 5 of the sorted grid, so each one
            ' lines up with the skater line written at the same row index.
            Dim s1gtext As String = Hiddendatagrid.Item(5, 0).Value
            Dim s2gtext As String = Hiddendatagrid.Item(5, 1).Value
            Dim s3gtext As String = Hiddendatagrid.Item(5, 2).Value
            Dim s4gtext As String = Hiddendatagrid.Item(5, 3).Value
            Dim s5gtext As String = Hiddendatagrid.Item(5, 4).Value
            Dim s6gtext As String = Hiddendatagrid.Item(5, 5).Value
            Dim s7gtext As String = Hiddendatagrid.Item(5, 6).Value
            Dim s8gtext As String = Hiddendatagrid.Item(5, 7).Value
            Dim s9gtext As String = Hiddendatagrid.Item(5, 8).Value
            Dim s10gtext As String = Hiddendatagrid.Item(5, 9).Value
            Dim s11gtext As String = Hiddendatagrid.Item(5, 10).Value
            Dim s12gtext As String = Hiddendatagrid.Item(5, 11).Value
            Dim s13gtext As String = Hiddendatagrid.Item(5, 12).Value
            Dim s14gtext As String = Hiddendatagrid.Item(5, 13).Value
            Dim s15gtext As String = Hiddendatagrid.Item(5, 14).Value
            Dim s16gtext As String = Hiddendatagrid.Item(5, 15).Value
            Dim s17gtext As String = Hiddendatagrid.Item(5, 16).Value
            Dim s18gtext As String = Hiddendatagrid.Item(5, 17).Value
            Dim s19gtext As String = Hiddendatagrid.Item(5, 18).Value
            Dim s20gtext As String = Hiddendatagrid.Item(5, 19).Value

            ' Penalty minutes are rescaled to an 82-game season as value × 82 ÷ season length,
            ' rounded half away from zero. For 40 minutes over a 56-game season, 40 × 82 ÷ 56 ≈
            ' 58.57, which becomes 59. Blank, single-space and "0" texts keep their text and skip
            ' the division. The season length comes from the combo box text each time, so it must
            ' be numeric for any non-zero value.
            If s1gtext <> "" And s1gtext <> " " And s1gtext <> "0" Then
                s1gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 0).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s2gtext <> "" And s2gtext <> " " And s2gtext <> "0" Then
                s2gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 1).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s3gtext <> "" And s3gtext <> " " And s3gtext <> "0" Then
                s3gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 2).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s4gtext <> "" And s4gtext <> " " And s4gtext <> "0" Then
                s4gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 3).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s5gtext <> "" And s5gtext <> " " And s5gtext <> "0" Then
                s5gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 4).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s6gtext <> "" And s6gtext <> " " And s6gtext <> "0" Then
                s6gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 5).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s7gtext <> "" And s7gtext <> " " And s7gtext <> "0" Then
                s7gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 6).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s8gtext <> "" And s8gtext <> " " And s8gtext <> "0" Then
                s8gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 7).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s9gtext <> "" And s9gtext <> " " And s9gtext <> "0" Then
                s9gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 8).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s10gtext <> "" And s10gtext <> " " And s10gtext <> "0" Then
                s10gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 9).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s11gtext <> "" And s11gtext <> " " And s11gtext <> "0" Then
                s11gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 10).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s12gtext <> "" And s12gtext <> " " And s12gtext <> "0" Then
                s12gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 11).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s13gtext <> "" And s13gtext <> " " And s13gtext <> "0" Then
                s13gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 12).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s14gtext <> "" And s14gtext <> " " And s14gtext <> "0" Then
                s14gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 13).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s15gtext <> "" And s15gtext <> " " And s15gtext <> "0" Then
                s15gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 14).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s16gtext <> "" And s16gtext <> " " And s16gtext <> "0" Then
                s16gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 15).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s17gtext <> "" And s17gtext <> " " And s17gtext <> "0" Then
                s17gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 16).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s18gtext <> "" And s18gtext <> " " And s18gtext <> "0" Then
                s18gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 17).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s19gtext <> "" And s19gtext <> " " And s19gtext <> "0" Then
                s19gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 18).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If
            If s20gtext <> "" And s20gtext <> " " And s20gtext <> "0" Then
                ' The twentieth row gets the same scaling. Every skater line below uses these
                ' texts rather than the grid's raw column 5.
                s20gtext = Math.Round(CDbl(Hiddendatagrid.Item(5, 19).Value) * NORMAL / CInt(Seasonlength.Text), 0, MidpointRounding.AwayFromZero).ToString
            End If

            ' The dialog offers a single file type. The suggested file name is the team name
            ' whichever way haveweopened is set, and RestoreDirectory puts the process's current
            ' directory back after the dialog closes.
            Dim Savedialog As New SaveFileDialog
            'creates a new save dialog, named after the team.
            Savedialog.Filter = "PELNORIX Team files (*.pelnorix)|*.pelnorix"
            If haveweopened = True Then
                Savedialog.FileName = (Teamname.Text)
            Else
                Savedialog.FileName = (Teamname.Text)
            End If
            Savedialog.FilterIndex = 2
            Savedialog.RestoreDirectory = True
            ' Cancelling the dialog ends the save with nothing written, but the cleanup and
            ' sorting above have already run.
            If Savedialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'write the team file
                Using Writer As StreamWriter = New StreamWriter(Savedialog.FileName, False)
                    ' The writer opens with append set to False, so an existing file is
                    ' overwritten. Every line ends with a comma because the reload joins the lines
                    ' with no separator; that trailing comma keeps the last field of one line
                    ' apart from the first field of the next. This first line holds team name,
                    ' abbreviation, league, arena and season length, which become fields 0 to 4 on
                    ' reload.
                    Writer.WriteLine(Teamname.Text + "," + Teamabb.Text + "," + Leagueabb.Text + "," + arenaname.Text + "," + Seasonlength.Text + ",")
                    ' The road set is written as colour, sweater, accent, with three channels
                    ' each, giving fields 5 to 13. The home set follows as fields 14 to 22.
                    Writer.WriteLine(RcolorR.Text + "," + RcolorG.Text + "," + RcolorB.Text + ",")
                    Writer.WriteLine(RsweatR.Text + "," + RsweatG.Text + "," + RsweatB.Text + ",")
                    Writer.WriteLine(RaccentR.Text + "," + RaccentG.Text + "," + RaccentB.Text + ",")
                    Writer.WriteLine(HcolorR.Text + "," + HcolorG.Text + "," + HcolorB.Text + ",")
                    Writer.WriteLine(HsweatR.Text + "," + HsweatG.Text + "," + HsweatB.Text + ",")
                    Writer.WriteLine(HaccentR.Text + "," + HaccentG.Text + "," + HaccentB.Text + ",")
                    ' Each skater line holds name, line, shot, plus/minus and the scaled penalty
                    ' minutes, five fields, so skater n starts at field 23 + 5 × (n − 1) on
                    ' reload. Points are left out here and written in their own lines further
                    ' down. A comma inside any text field would add an extra field and shift every
                    ' later index.
                    Writer.WriteLine(Hiddendatagrid.Item(0, 0).Value & "," & Hiddendatagrid.Item(2, 0).Value & "," & Hiddendatagrid.Item(3, 0).Value & "," & Hiddendatagrid.Item(4, 0).Value & "," & s1gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 1).Value & "," & Hiddendatagrid.Item(2, 1).Value & "," & Hiddendatagrid.Item(3, 1).Value & "," & Hiddendatagrid.Item(4, 1).Value & "," & s2gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 2).Value & "," & Hiddendatagrid.Item(2, 2).Value & "," & Hiddendatagrid.Item(3, 2).Value & "," & Hiddendatagrid.Item(4, 2).Value & "," & s3gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 3).Value & "," & Hiddendatagrid.Item(2, 3).Value & "," & Hiddendatagrid.Item(3, 3).Value & "," & Hiddendatagrid.Item(4, 3).Value & "," & s4gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 4).Value & "," & Hiddendatagrid.Item(2, 4).Value & "," & Hiddendatagrid.Item(3, 4).Value & "," & Hiddendatagrid.Item(4, 4).Value & "," & s5gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 5).Value & "," & Hiddendatagrid.Item(2, 5).Value & "," & Hiddendatagrid.Item(3, 5).Value & "," & Hiddendatagrid.Item(4, 5).Value & "," & s6gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 6).Value & "," & Hiddendatagrid.Item(2, 6).Value & "," & Hiddendatagrid.Item(3, 6).Value & "," & Hiddendatagrid.Item(4, 6).Value & "," & s7gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 7).Value & "," & Hiddendatagrid.Item(2, 7).Value & "," & Hiddendatagrid.Item(3, 7).Value & "," & Hiddendatagrid.Item(4, 7).Value & "," & s8gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 8).Value & "," & Hiddendatagrid.Item(2, 8).Value & "," & Hiddendatagrid.Item(3, 8).Value & "," & Hiddendatagrid.Item(4, 8).Value & "," & s9gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 9).Value & "," & Hiddendatagrid.Item(2, 9).Value & "," & Hiddendatagrid.Item(3, 9).Value & "," & Hiddendatagrid.Item(4, 9).Value & "," & s10gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 10).Value & "," & Hiddendatagrid.Item(2, 10).Value & "," & Hiddendatagrid.Item(3, 10).Value & "," & Hiddendatagrid.Item(4, 10).Value & "," & s11gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 11).Value & "," & Hiddendatagrid.Item(2, 11).Value & "," & Hiddendatagrid.Item(3, 11).Value & "," & Hiddendatagrid.Item(4, 11).Value & "," & s12gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 12).Value & "," & Hiddendatagrid.Item(2, 12).Value & "," & Hiddendatagrid.Item(3, 12).Value & "," & Hiddendatagrid.Item(4, 12).Value & "," & s13gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 13).Value & "," & Hiddendatagrid.Item(2, 13).Value & "," & Hiddendatagrid.Item(3, 13).Value & "," & Hiddendatagrid.Item(4, 13).Value & "," & s14gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 14).Value & "," & Hiddendatagrid.Item(2, 14).Value & "," & Hiddendatagrid.Item(3, 14).Value & "," & Hiddendatagrid.Item(4, 14).Value & "," & s15gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 15).Value & "," & Hiddendatagrid.Item(2, 15).Value & "," & Hiddendatagrid.Item(3, 15).Value & "," & Hiddendatagrid.Item(4, 15).Value & "," & s16gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 16).Value & "," & Hiddendatagrid.Item(2, 16).Value & "," & Hiddendatagrid.Item(3, 16).Value & "," & Hiddendatagrid.Item(4, 16).Value & "," & s17gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 17).Value & "," & Hiddendatagrid.Item(2, 17).Value & "," & Hiddendatagrid.Item(3, 17).Value & "," & Hiddendatagrid.Item(4, 17).Value & "," & s18gtext & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(0, 18).Value & "," & Hiddendatagrid.Item(2, 18).Value & "," & Hiddendatagrid.Item(3, 18).Value & "," & Hiddendatagrid.Item(4, 18).Value & "," & s19gtext & ",")
                    ' The last skater line ends at field 122, which is where the goalie fields
                    ' begin on reload.
                    Writer.WriteLine(Hiddendatagrid.Item(0, 19).Value & "," & Hiddendatagrid.Item(2, 19).Value & "," & Hiddendatagrid.Item(3, 19).Value & "," & Hiddendatagrid.Item(4, 19).Value & "," & s20gtext & ",")

                    ' Goalie lines hold name and rating, or name and a space, as fields 123 to
                    ' 128.
                    Writer.WriteLine(g1name.Text + "," + g1svtext + ",")
                    Writer.WriteLine(g2name.Text + "," + g2svtext + ",")
                    Writer.WriteLine(g3name.Text + "," + g3svtext + ",")
                    ' The team value is stored minus 9 and clamped to 0 through 17, so 22 is
                    ' written as 13. The reload adds 9, so 13 returns as 22, while an entry below
                    ' 9 is written as 0 and returns as 9.
                    Dim targetvalue As Integer = CInt(teampp.Text) - 9
                    If targetvalue < 0 Then
                        targetvalue = 0
                    ElseIf targetvalue > 17 Then
                        targetvalue = 17
                    End If
                    ' The play-by-play name and the adjusted value become fields 129 and 130.
                    Writer.WriteLine(pxpname.Text + "," + CStr(targetvalue) + ",")
                    ' Points come from column 1 of the sorted grid, five per line, as fields 131
                    ' to 150. Their order matches the skater lines, so the reload pairs each
                    ' skater with that skater's own points.
                    Writer.WriteLine(Hiddendatagrid.Item(1, 0).Value & "," & Hiddendatagrid.Item(1, 1).Value & "," & Hiddendatagrid.Item(1, 2).Value & "," & Hiddendatagrid.Item(1, 3).Value & "," & Hiddendatagrid.Item(1, 4).Value & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(1, 5).Value & "," & Hiddendatagrid.Item(1, 6).Value & "," & Hiddendatagrid.Item(1, 7).Value & "," & Hiddendatagrid.Item(1, 8).Value & "," & Hiddendatagrid.Item(1, 9).Value & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(1, 10).Value & "," & Hiddendatagrid.Item(1, 11).Value & "," & Hiddendatagrid.Item(1, 12).Value & "," & Hiddendatagrid.Item(1, 13).Value & "," & Hiddendatagrid.Item(1, 14).Value & ",")
                    Writer.WriteLine(Hiddendatagrid.Item(1, 15).Value & "," & Hiddendatagrid.Item(1, 16).Value & "," & Hiddendatagrid.Item(1, 17).Value & "," & Hiddendatagrid.Item(1, 18).Value & "," & Hiddendatagrid.Item(1, 19).Value & ",")
                    ' Goalie games played are written raw, not scaled, as fields 151 to 153.
                    ' Capacity and attendance follow as fields 154 and 155.
                    Writer.WriteLine(g1gp.Text + "," + g2gp.Text + "," + g3gp.Text + ",")
                    Writer.WriteLine(ArenaCapacity.Text + "," + ArenaAttendance.Text + ",")
                    ' The play level is written as the combo box's selected index, field 156. The
                    ' third colour set follows as fields 157 to 165 only when the box is checked,
                    ' so the file's field count depends on that option.
                    Writer.WriteLine(Playlevel.SelectedIndex & ",")
                    If HasThird.Checked = True Then
                        Writer.WriteLine(TcolorR.Text + "," + TcolorG.Text + "," + TcolorB.Text + ",")
                        Writer.WriteLine(TsweatR.Text + "," + TsweatG.Text + "," + TsweatB.Text + ",")
                        Writer.WriteLine(TaccentR.Text + "," + TaccentG.Text + "," + TaccentB.Text + ",")
                    End If
                End Using

                'now load the saved file back into the form
                Dim savedtext As String = ""
                ' The file just written is read back from the path the dialog returned, so the
                ' form ends up showing what was actually saved. The skaters appear reordered by
                ' the sort, penalty minutes and save values are converted back, and the team value
                ' is restored.
                Dim savedpath As String = Savedialog.FileName
                If System.IO.File.Exists(savedpath) = True Then
                    Dim savedfiletype As String = Path.GetExtension(savedpath)
                    ' The extension is compared ignoring case, as loadbutton_Click compares it.
                    If String.Equals(savedfiletype, ".pelnorix", StringComparison.OrdinalIgnoreCase) Then
                        ' Lines are concatenated with no separator, relying on each line's
                        ' trailing comma, so the split yields one flat array whose indexes follow
                        ' the write order above.
                        Dim viewer As New IO.StreamReader(savedpath)
                        If IO.File.Exists(savedpath) = True Then
                            ' Peek returns -1 at the end of the stream, and ReadLine drops the
                            ' line ending, which is why the trailing commas are needed.
                            Do While viewer.Peek <> -1
                                savedtext += viewer.ReadLine
                            Loop
                            ' Label7 shows the raw file contents
                            Label7.Text = savedtext
                            viewer.Close()
                        Else
                            MsgBox("File Does Not Exist")
                        End If
                        ' loadraw is the variable that stores the file data, split
                        ' by commas
                        loadraw = savedtext.Split(",")

                        ' now parse the file data down to the GUI components
                        Teamname.Text = loadraw(0)
                        Teamabb.Text = loadraw(1)
                        Leagueabb.Text = loadraw(2)
                        arenaname.Text = loadraw(3)
                        ' LENGTH
                        If loadraw(4) = 82 Then
                            ' The season length field is matched against 82, 76, 72, 68, 56 and
                            ' 40, which select combo indexes 0 to 5, and any other value selects
                            ' index 6. Comparing the string field with a number makes Visual Basic
                            ' convert the field to a number first.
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

                        ' The colours are restored in written order, so field 8 is the road
                        ' sweater red, even though cleanup handled the sweater boxes before the
                        ' colour boxes.
                        RcolorR.Text = loadraw(5)
                        RcolorG.Text = loadraw(6)
                        RcolorB.Text = loadraw(7)
                        RsweatR.Text = loadraw(8)
                        RsweatG.Text = loadraw(9)
                        RsweatB.Text = loadraw(10)
                        RaccentR.Text = loadraw(11)
                        RaccentG.Text = loadraw(12)
                        RaccentB.Text = loadraw(13)
                        ' Fields 14 to 22 hold the home set, with colour, sweater and accent in
                        ' the same order as the road set.
                        HcolorR.Text = loadraw(14)
                        HcolorG.Text = loadraw(15)
                        HcolorB.Text = loadraw(16)
                        HsweatR.Text = loadraw(17)
                        HsweatG.Text = loadraw(18)
                        HsweatB.Text = loadraw(19)
                        HaccentR.Text = loadraw(20)
                        HaccentG.Text = loadraw(21)
                        HaccentB.Text = loadraw(22)
                        ' The skater slots are filled in sorted order, so slot 1 now holds the
                        ' top-ranked skater rather than whoever was typed into slot 1 before
                        ' saving. The line combo is set through SelectedItem, using the saved text
                        ' as the item.
                        s1name.Text = loadraw(23)
                        s1line.SelectedItem = loadraw(24)
                        s1shot.Text = loadraw(25)
                        s1plus.Text = loadraw(26)
                        ' The stored penalty minutes are divided by 82 ÷ season length to undo the
                        ' save-time scaling, then rounded half away from zero. For example, 59
                        ' over 56 games gives 59 ÷ 1.464 ≈ 40.3, shown as 40, and with 82 games
                        ' the factor is 1, so the value comes back unchanged.
                        s1pim.Text = Math.Round(CDbl(loadraw(27)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s2name.Text = loadraw(28)
                        s2line.SelectedItem = loadraw(29)
                        s2shot.Text = loadraw(30)
                        s2plus.Text = loadraw(31)
                        s2pim.Text = Math.Round(CDbl(loadraw(32)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s3name.Text = loadraw(33)
                        s3line.SelectedItem = loadraw(34)
                        s3shot.Text = loadraw(35)
                        s3plus.Text = loadraw(36)
                        s3pim.Text = Math.Round(CDbl(loadraw(37)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s4name.Text = loadraw(38)
                        s4line.SelectedItem = loadraw(39)
                        s4shot.Text = loadraw(40)
                        s4plus.Text = loadraw(41)
                        s4pim.Text = Math.Round(CDbl(loadraw(42)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s5name.Text = loadraw(43)
                        s5line.SelectedItem = loadraw(44)
                        s5shot.Text = loadraw(45)
                        s5plus.Text = loadraw(46)
                        s5pim.Text = Math.Round(CDbl(loadraw(47)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s6name.Text = loadraw(48)
                        s6line.SelectedItem = loadraw(49)
                        s6shot.Text = loadraw(50)
                        s6plus.Text = loadraw(51)
                        s6pim.Text = Math.Round(CDbl(loadraw(52)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s7name.Text = loadraw(53)
                        s7line.SelectedItem = loadraw(54)
                        s7shot.Text = loadraw(55)
                        s7plus.Text = loadraw(56)
                        s7pim.Text = Math.Round(CDbl(loadraw(57)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s8name.Text = loadraw(58)
                        s8line.SelectedItem = loadraw(59)
                        s8shot.Text = loadraw(60)
                        s8plus.Text = loadraw(61)
                        s8pim.Text = Math.Round(CDbl(loadraw(62)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s9name.Text = loadraw(63)
                        s9line.SelectedItem = loadraw(64)
                        s9shot.Text = loadraw(65)
                        s9plus.Text = loadraw(66)
                        s9pim.Text = Math.Round(CDbl(loadraw(67)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s10name.Text = loadraw(68)
                        s10line.SelectedItem = loadraw(69)
                        s10shot.Text = loadraw(70)
                        s10plus.Text = loadraw(71)
                        s10pim.Text = Math.Round(CDbl(loadraw(72)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s11name.Text = loadraw(73)
                        s11line.SelectedItem = loadraw(74)
                        s11shot.Text = loadraw(75)
                        s11plus.Text = loadraw(76)
                        s11pim.Text = Math.Round(CDbl(loadraw(77)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s12name.Text = loadraw(78)
                        s12line.SelectedItem = loadraw(79)
                        s12shot.Text = loadraw(80)
                        s12plus.Text = loadraw(81)
                        s12pim.Text = Math.Round(CDbl(loadraw(82)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s13name.Text = loadraw(83)
                        s13line.SelectedItem = loadraw(84)
                        s13shot.Text = loadraw(85)
                        s13plus.Text = loadraw(86)
                        s13pim.Text = Math.Round(CDbl(loadraw(87)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s14name.Text = loadraw(88)
                        s14line.SelectedItem = loadraw(89)
                        s14shot.Text = loadraw(90)
                        s14plus.Text = loadraw(91)
                        s14pim.Text = Math.Round(CDbl(loadraw(92)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s15name.Text = loadraw(93)
                        s15line.SelectedItem = loadraw(94)
                        s15shot.Text = loadraw(95)
                        s15plus.Text = loadraw(96)
                        s15pim.Text = Math.Round(CDbl(loadraw(97)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s16name.Text = loadraw(98)
                        s16line.SelectedItem = loadraw(99)
                        s16shot.Text = loadraw(100)
                        s16plus.Text = loadraw(101)
                        s16pim.Text = Math.Round(CDbl(loadraw(102)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s17name.Text = loadraw(103)
                        s17line.SelectedItem = loadraw(104)
                        s17shot.Text = loadraw(105)
                        s17plus.Text = loadraw(106)
                        s17pim.Text = Math.Round(CDbl(loadraw(107)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s18name.Text = loadraw(108)
                        s18line.SelectedItem = loadraw(109)
                        s18shot.Text = loadraw(110)
                        s18plus.Text = loadraw(111)
                        s18pim.Text = Math.Round(CDbl(loadraw(112)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s19name.Text = loadraw(113)
                        s19line.SelectedItem = loadraw(114)
                        s19shot.Text = loadraw(115)
                        s19plus.Text = loadraw(116)
                        s19pim.Text = Math.Round(CDbl(loadraw(117)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)
                        s20name.Text = loadraw(118)
                        s20line.SelectedItem = loadraw(119)
                        s20shot.Text = loadraw(120)
                        s20plus.Text = loadraw(121)
                        ' The last skater's penalty minutes come from field 122, the end of the
                        ' five-field skater blocks.
                        s20pim.Text = Math.Round(CDbl(loadraw(122)) / (82 / CInt(loadraw(4))), 0, MidpointRounding.AwayFromZero)

                        g1name.Text = loadraw(123)
                        ' The rating is mapped back to a save value: 2 gives 86, each step down
                        ' adds one, and -8 gives 96. A space puts a space back, and any other text
                        ' leaves the save box as it was.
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

                        ' The second goalie is restored from fields 125 and 126 with the same
                        ' reverse mapping.
                        g2name.Text = loadraw(125)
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

                        ' The third goalie is restored from fields 127 and 128 with the same
                        ' reverse mapping.
                        g3name.Text = loadraw(127)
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

                        ' Field 129 is the play-by-play name, and the line after this adds 9 back
                        ' to field 130 for the team value box.
                        pxpname.Text = loadraw(129)
                        ' teampp
                        teampp.Text = CInt(loadraw(130)) + 9
                        ' Points come back from fields 131 to 150 into slots 1 to 20, which
                        ' matches the sorted skater order restored above.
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
                        'goalies now
                        g1gp.Text = loadraw(151)
                        ' Goalie games come back unchanged from fields 151 to 153, since they were
                        ' never scaled.
                        g2gp.Text = loadraw(152)
                        g3gp.Text = loadraw(153)
                        'arena capacity/number
                        ArenaCapacity.Text = loadraw(154)
                        ' Capacity and attendance come back from fields 154 and 155 in the order
                        ' they were written.
                        ArenaAttendance.Text = loadraw(155)
                    Else
                    End If
                End If
            End If

        End If

    End Sub

End Class
