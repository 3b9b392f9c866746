' Exports the finished game from this form to a plain-text report whose file is chosen through a
' save dialog. The click handler reads the form's counters, text controls and stat grids, pads
' each value into fixed-width text so the columns line up in a monospaced viewer, and writes each
' ticked section in turn through a single StreamWriter. The team text and the per-period tallies
' are padded once, before any section is written, because the goals-and-shots table and the team
' stats row both reuse them. Most formatting values are locals, but the fitted player names and
' the faceoff shares are not declared in this method, so the handler overwrites them on every
' export. The folder of a completed export is written back to My.Settings.InitialSave, and the
' next export opens there.
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the chosen sections to a text file in a fixed order: notes, header and locale lines,
    ''' goals and shots, three stars, scoring summary, team stats, penalty summary, box scores, then
    ''' play-by-play. Each section depends only on its own checkbox. The header and locale lines are
    ''' the exception and are always written.
    ''' </summary>
    Private Sub SAVETXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVETXT.Click
        ' Receives only the folder part of the chosen path. It is set only after every ticked
        ' section has been written, and it is the value stored back into the settings.
        Dim MyFile As String
        ' A new dialog is built on every click, so nothing from an earlier save carries over
        ' except the folder kept in My.Settings.InitialSave.
        Dim saveTXT As New SaveFileDialog
        ' Opens the dialog in the folder remembered from the last export that finished without an
        ' exception. The same setting is rewritten near the end of the Try block.
        saveTXT.InitialDirectory = My.Settings.InitialSave
        ' The suggested name is visitor, visitor score, home, home score. For example, vraw(1)
        ' "ABC", vscore 3, hraw(1) "XYZ" and hscore 2 give "ABC 3 XYZ 2". Characters that are not
        ' allowed in file names are not removed here.
        saveTXT.FileName = vraw(1) & " " & vscore.ToString & " " & hraw(1) & " " & hscore.ToString
        ' Only the text file type is listed, so the dialog shows just .txt files in the chosen
        ' folder.
        saveTXT.Filter = "Text Files (*.txt)|*.txt"
        saveTXT.Title = "Save"
        ' Cancelling returns before any file is opened. No file is created and the remembered
        ' folder stays as it was.
        If saveTXT.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        ' Any exception from here on jumps to the Catch. The export stops at that point, the
        ' error message is shown to the user, and the folder setting at 1972 is not updated.
        Try
            ' This constructor creates the file, or replaces an existing file of the same name,
            ' and writes UTF-8 text.
            Using Writer As New StreamWriter(saveTXT.FileName)
            ' With AutoFlush on, every write reaches the file at once. Lines written before a
            ' failure therefore stay in the file, which End Using closes either way.
            Writer.AutoFlush = True
            ' Only this notes block depends on TXTnotes. The header and locale lines after it are
            ' written even when the box is clear, so the notes, when chosen, always come first in
            ' the file.
            If TXTnotes.Checked = True Then 'Add notes

                ' Only an empty box or a single space counts as no notes. Two spaces or a lone
                ' line break are written after "Game Notes: " as they are.
                If UNotes.Text = "" Or UNotes.Text = " " Then
                    ' A ticked notes box with nothing typed still writes this placeholder, so a
                    ' chosen section never disappears from the file.
                    Writer.WriteLine("Game Notes: None")
                    ' Sections are separated by a line holding a single space rather than by an
                    ' empty line. The same pattern is used throughout the export, so each
                    ' separator line ends with a trailing space.
                    Writer.WriteLine(" ")

                Else
                    ' Multi-line notes keep their own line breaks, so every line after the first
                    ' starts at the left margin rather than under the text.
                    Writer.WriteLine("Game Notes: " & UNotes.Text)
                    ' Both branches write the same separator, so the header lines start at the
                    ' same point whether or not notes were typed.
                    Writer.WriteLine(" ")
                End If
            End If

            ' Written whatever boxes are ticked, so a file with no section chosen still holds
            ' these two lines.
            Writer.WriteLine(Headerline.Text)
            ' The header and locale texts are copied exactly as the labels show them. A label with
            ' its own line breaks puts those breaks into the file.
            Writer.WriteLine(LocaleLine.Text)
            Writer.WriteLine(" ")

            ' Right-aligns the team text for the score and team stats tables. Lengths 2 to 5 all
            ' come out 6 characters wide ("ABC" becomes "   ABC"), the width the headers at 170
            ' and 259 are spaced for. A single character gets six spaces and comes out 7 wide. An
            ' empty text becomes one space. Anything longer than 5 keeps one leading space and
            ' pushes the later columns right.
            Dim vtextname As String = vraw(1)
            ' Each length matches exactly one branch, so the order of the tests (3, 2, 1, 4) does
            ' not change the result. For example, "AB" takes the second branch, and four spaces
            ' plus two letters make six characters.
            If vraw(1).Length = 3 Then
                vtextname = "   " & vraw(1)
            ElseIf vraw(1).Length = 2 Then
                vtextname = "    " & vraw(1)
            ElseIf vraw(1).Length = 1 Then
                vtextname = "      " & vraw(1)
            ElseIf vraw(1).Length = 4 Then
                vtextname = "  " & vraw(1)
            Else
                ' The Else branch handles the empty text and every text of five characters or
                ' more. A seven-character text becomes eight characters wide, which pushes every
                ' later column of its row two places right.
                vtextname = " " & vraw(1)
            End If

            ' A one-digit count gets a leading space so that 0 to 99 right-align in two
            ' characters: 7 becomes " 7" and 12 stays "12". Three digits widen the row by one. The
            ' same rule applies to every *Space, *sage and *Length value down to 166.
            Dim v1pgoalsSpace As String = v1pgoals.ToString
            ' These padded strings are built before any checkbox is tested, so they are ready for
            ' both tables that use them. They are also built when neither table is ticked, which
            ' means the TeamStatBox reads below still run.
            If v1pgoals.ToString.Length = 1 Then
                ' Worked example: v1pgoals 4 gives " 4", while v1pgoals 11 is left as "11".
                v1pgoalsSpace = " " & v1pgoals.ToString
            End If

            Dim v2pgoalsSpace As String = v2pgoals.ToString
            ' Second-period visitor goals. A 0 becomes " 0", so a scoreless period still fills its
            ' two-character cell.
            If v2pgoals.ToString.Length = 1 Then
                v2pgoalsSpace = " " & v2pgoals.ToString
            End If

            Dim v3pgoalsSpace As String = v3pgoals.ToString
            ' Third-period visitor goals, padded the same way. A value of 100 or more would stay
            ' three characters wide and push TOTAL one place right.
            If v3pgoals.ToString.Length = 1 Then
                v3pgoalsSpace = " " & v3pgoals.ToString
            End If

            ' TeamStatBox(5, 2) and (5, 3) fill the fourth goals column, and TeamStatBox(5, 6) and
            ' (5, 7) fill the fourth shots column. TeamStatBox(5, 1) is printed as that column's
            ' heading at 170. Each of these Values must be set: ToString on Nothing throws, and
            ' the export then ends at the Catch.
            Dim vgoalsage As String = TeamStatBox(5, 2).Value.ToString
            ' The cell is converted to text three times. The first conversion decides whether the
            ' padded form replaces the plain one. Any exception here comes after the notes and
            ' header lines are already in the file, because AutoFlush is on.
            If TeamStatBox(5, 2).Value.ToString.Length = 1 Then
                vgoalsage = " " & TeamStatBox(5, 2).Value.ToString
            End If

            ' The goals total is vscore itself, not the sum of the four goal columns. The printed
            ' row adds up only if vscore already equals that sum.
            Dim vscoreLength As String = vscore.ToString
            ' Worked example: vscore 3 gives " 3" and vscore 10 stays "10". This padded total is
            ' used only in the goals-and-shots table.
            If vscore.ToString.Length = 1 Then
                vscoreLength = " " & vscore.ToString
            End If

            ' Same width rules as 42, applied to the home team text.
            Dim htextname As String = hraw(1)
            ' Home text fit. A four-letter text such as "HOME" takes the last ElseIf and becomes "
            ' HOME", six characters like the visitor text.
            If hraw(1).Length = 3 Then
                htextname = "   " & hraw(1)
            ElseIf hraw(1).Length = 2 Then
                htextname = "    " & hraw(1)
            ElseIf hraw(1).Length = 1 Then
                htextname = "      " & hraw(1)
            ElseIf hraw(1).Length = 4 Then
                htextname = "  " & hraw(1)
            Else
                ' An empty home text also ends here as a single space. The home row then starts
                ' its numbers five places left of the visitor row.
                htextname = " " & hraw(1)
            End If

            ' Home per-period goals mirror the visitor ones. For example, h1pgoals 2 gives " 2".
            Dim h1pgoalsSpace As String = h1pgoals.ToString
            If h1pgoals.ToString.Length = 1 Then
                h1pgoalsSpace = " " & h1pgoals.ToString
            End If

            Dim h2pgoalsSpace As String = h2pgoals.ToString
            If h2pgoals.ToString.Length = 1 Then
                h2pgoalsSpace = " " & h2pgoals.ToString
            End If

            Dim h3pgoalsSpace As String = h3pgoals.ToString
            If h3pgoals.ToString.Length = 1 Then
                h3pgoalsSpace = " " & h3pgoals.ToString
            End If

            ' The home counterpart of the visitor fourth-column goals cell. It must hold a value
            ' too, or ToString throws before either table is written.
            Dim hgoalsage As String = TeamStatBox(5, 3).Value.ToString
            If TeamStatBox(5, 3).Value.ToString.Length = 1 Then
                hgoalsage = " " & TeamStatBox(5, 3).Value.ToString
            End If

            ' The home goals total comes from hscore, not from the four period cells, just as on
            ' the visitor side.
            Dim hscoreLength As String = hscore.ToString
            If hscore.ToString.Length = 1 Then
                hscoreLength = " " & hscore.ToString
            End If

            ' Per-period shots come from voneshots to vthreeshots, not from TeamStatBox, and use
            ' the same two-character rule.
            Dim v1ptotalshotSpace As String = voneshots.ToString
            ' Worked example: voneshots 9 gives " 9", while voneshots 14 stays "14".
            If voneshots.ToString.Length = 1 Then
                v1ptotalshotSpace = " " & voneshots.ToString
            End If

            Dim v2ptotalshotSpace As String = vtwoshots.ToString
            If vtwoshots.ToString.Length = 1 Then
                v2ptotalshotSpace = " " & vtwoshots.ToString
            End If

            Dim v3ptotalshotSpace As String = vthreeshots.ToString
            If vthreeshots.ToString.Length = 1 Then
                v3ptotalshotSpace = " " & vthreeshots.ToString
            End If

            ' As with the goals cell, a Nothing here throws before the goals-and-shots table is
            ' reached. In that case the file keeps only the notes and header lines written so far.
            Dim vtotalshotsage As String = TeamStatBox(5, 6).Value.ToString
            If TeamStatBox(5, 6).Value.ToString.Length = 1 Then
                vtotalshotsage = " " & TeamStatBox(5, 6).Value.ToString
            End If

            ' The shots total adds vfourshots, while the fourth shots column prints TeamStatBox(5,
            ' 6). Keep the two in step, or the row will not add up. Example: 10 + 8 + 12 + 3 gives
            ' "33". The same total is reused as the shots cell of the team stats row at 260.
            Dim vroadshotsSpace As String = (voneshots + vtwoshots + vthreeshots + vfourshots).ToString
            ' The sum is computed up to three times. Each call gives the same number, because
            ' nothing changes in between. For example, 2 + 3 + 1 + 0 = 6 gives " 6".
            If (voneshots + vtwoshots + vthreeshots + vfourshots).ToString.Length = 1 Then
                vroadshotsSpace = " " & (voneshots + vtwoshots + vthreeshots + vfourshots).ToString
            End If

            ' Home per-period shots, padded like the visitor values at 118.
            Dim h1ptotalshotSpace As String = honeshots.ToString
            ' Home first-period shots. A 0 gives " 0".
            If honeshots.ToString.Length = 1 Then
                h1ptotalshotSpace = " " & honeshots.ToString
            End If

            Dim h2ptotalshotSpace As String = htwoshots.ToString
            If htwoshots.ToString.Length = 1 Then
                h2ptotalshotSpace = " " & htwoshots.ToString
            End If

            Dim h3ptotalshotSpace As String = hthreeshots.ToString
            If hthreeshots.ToString.Length = 1 Then
                h3ptotalshotSpace = " " & hthreeshots.ToString
            End If

            ' The home fourth shots column cell. It follows the same rule as the visitor cell: it
            ' must hold a value, or the export stops here.
            Dim htotalshotsage As String = TeamStatBox(5, 7).Value.ToString
            If TeamStatBox(5, 7).Value.ToString.Length = 1 Then
                htotalshotsage = " " & TeamStatBox(5, 7).Value.ToString
            End If


            ' Home counterpart of 138, summing hfourshots while the fourth column prints
            ' TeamStatBox(5, 7).
            Dim hhomeshotsSpace As String = (honeshots + htwoshots + hthreeshots + hfourshots).ToString
            ' Worked example: 12 + 15 + 9 + 2 = 38 stays "38", while 3 + 2 + 1 + 0 = 6 becomes "
            ' 6". The padded total is reused in the home team stats row.
            If (honeshots + htwoshots + hthreeshots + hfourshots).ToString.Length = 1 Then
                hhomeshotsSpace = " " & (honeshots + htwoshots + hthreeshots + hfourshots).ToString
            End If

            ' The table is written only when ticked, but every value it uses was already padded
            ' above. Unticking it therefore does not skip the TeamStatBox reads that can throw.
            If TXTgoalandshot.Checked = True Then 'Add goals and shots section
                ' The header positions assume a 6-character team text, two spaces, then
                ' 2-character cells separated by one space. That puts the "1" over the second
                ' character of the first cell. The heading from TeamStatBox(5, 1) needs two
                ' characters to stay over its column.
                Writer.WriteLine(" GOALS   1  2  3  " & TeamStatBox(5, 1).Value & "  TOTAL     SHOTS   1  2  3  " & TeamStatBox(5, 1).Value & "  TOTAL")

                ' Goals block, six spaces, then the team text again, so the shots block starts on
                ' the same line.
                Writer.WriteLine(vtextname & "  " & v1pgoalsSpace & " " & v2pgoalsSpace & " " & v3pgoalsSpace & " " & vgoalsage & "   " & vscoreLength & "      " & vtextname & "  " & v1ptotalshotSpace & " " & v2ptotalshotSpace & " " & v3ptotalshotSpace & " " & vtotalshotsage & "   " & vroadshotsSpace)
                ' The home row uses the same separators as the visitor row, so the two rows line
                ' up when both team texts are six characters wide. For example, "XYZ" with goals
                ' 1, 0, 1, 0 and a total of 2 starts "   XYZ   1  0  1  0    2".
                Writer.WriteLine(htextname & "  " & h1pgoalsSpace & " " & h2pgoalsSpace & " " & h3pgoalsSpace & " " & hgoalsage & "   " & hscoreLength & "      " & htextname & "  " & h1ptotalshotSpace & " " & h2ptotalshotSpace & " " & h3ptotalshotSpace & " " & htotalshotsage & "   " & hhomeshotsSpace)
            End If

            ' Each star comes from a pair of text boxes. An empty player box still produces its
            ' "#n:" line, with only the team text after it.
            If TXTStars.Checked = True Then 'Add 3 stars
                ' The separator comes before the heading, so this section is always set off from
                ' whatever was written before it.
                Writer.WriteLine(" ")
                Writer.WriteLine("----- THREE STARS OF THE GAME -----")
                ' PadRight(5) starts every player name in the same column when the team text is at
                ' most 5 characters. Longer text is not cut and shifts only that one name right.
                Writer.WriteLine("#1:  " & star1TM.Text.PadRight(5) & star1player.Text)
                Writer.WriteLine("#2:  " & star2TM.Text.PadRight(5) & star2player.Text)
                Writer.WriteLine("#3:  " & star3TM.Text.PadRight(5) & star3player.Text)
            End If

            ' The summary text is taken from the Scoresummary control as it stands. Nothing here
            ' reformats it or adds a heading.
            If TXTscoresummary.Checked = True Then 'Add score summary
                ' Write, not WriteLine, so the summary text goes out exactly as the control holds
                ' it, line breaks included. If the text has no trailing line break, the " " below
                ' lands at the end of its last line.
                Writer.Write(Scoresummary.Text)
                Writer.WriteLine(" ")
                Writer.WriteLine(" ")
            End If

            ' Faceoff win shares as percentages. Only the both-zero case needs a guard, because 0
            ' / 0 with the / operator yields NaN rather than an error. The two one-sided branches
            ' give the same 0 and 100 that the formula would.
            If vfow = 0 And hfow = 0 Then
                ' When both counts are zero, no faceoff was taken. Both shares print as 0 rather
                ' than as the NaN that 0 / 0 would give.
                vFOWperc = 0
                hFOWperc = 0
            ElseIf vfow = 0 And hfow <> 0 Then
                ' Home won every faceoff. Setting the shares directly skips the division and the
                ' rounding.
                vFOWperc = 0
                hFOWperc = 100
            ElseIf vfow <> 0 And hfow = 0 Then
                ' Visitor won every faceoff. The home share is fixed at 0 without any arithmetic.
                vFOWperc = 100
                hFOWperc = 0
            Else
                ' Example: 12 faceoffs won against 18 gives 12 / 30 * 100 = 40, so the visitor
                ' gets 40 and the home team 60.
                vFOWperc = (vfow / (vfow + hfow)) * 100
                ' The / operator divides as floating point even for whole counts, so 12 / 30 gives
                ' 0.4, not 0. Worked example: 7 won against 8 gives 46.67, which rounds to 47 and
                ' leaves 53 for the home team. AwayFromZero takes a midpoint such as 12.5 up to
                ' 13, where Math.Round's default would go to the even 12.
                vFOWperc = Math.Round(vFOWperc, 0, MidpointRounding.AwayFromZero)
                ' Deriving home as 100 minus the rounded visitor share keeps the pair summing to
                ' exactly 100. Rounding each side on its own with AwayFromZero would turn 12.5 and
                ' 87.5 into 13 and 88.
                hFOWperc = 100 - vFOWperc
            End If

            ' Fits the percentage into three characters so the FO% column holds its place: 7
            ' becomes " 7 ", 40 becomes "40 ", and 100 stays "100".
            Dim vFowPercSquareSpace As String = vFOWperc.ToString
            ' The rounding above leaves whole numbers, so the text is at most three characters and
            ' one of these branches fits it into the FO% cell.
            If vFOWperc.ToString.Length = 1 Then
                vFowPercSquareSpace = " " & vFOWperc.ToString & " "
            ElseIf vFOWperc.ToString.Length = 2 Then
                vFowPercSquareSpace = vFOWperc.ToString & " "
            Else
                vFowPercSquareSpace = vFOWperc.ToString
            End If

            ' Same three-character fit for the home share.
            Dim hFowPercSquareSpace As String = hFOWperc.ToString

            ' The home share is 100 minus the visitor share. When the visitor share is 100, the
            ' home text is "0", which takes the first branch and becomes " 0 ".
            If hFOWperc.ToString.Length = 1 Then
                hFowPercSquareSpace = " " & hFOWperc.ToString & " "
            ElseIf hFOWperc.ToString.Length = 2 Then
                hFowPercSquareSpace = hFOWperc.ToString & " "
            Else
                hFowPercSquareSpace = hFOWperc.ToString
            End If

            ' PIM cells are padded to two characters like the score cells. The cell Value is
            ' turned to text on assignment.
            Dim vPIMSpace As String = TeamStatBox(3, 10).Value
            ' The Value is turned into text again for the length test. A cell holding Nothing
            ' throws here, even though the assignment above accepted it.
            If TeamStatBox(3, 10).Value.ToString.Length = 1 Then
                vPIMSpace = " " & TeamStatBox(3, 10).Value.ToString
            End If

            Dim hPIMSpace As String = TeamStatBox(3, 11).Value
            ' Worked example: 8 home penalty minutes give " 8", while 12 stays "12".
            If TeamStatBox(3, 11).Value.ToString.Length = 1 Then
                hPIMSpace = " " & TeamStatBox(3, 11).Value.ToString
            End If

            ' Power-play goals are padded to two characters for the PPG column of the team stats
            ' row.
            Dim vppgSpace As String = vppg.ToString
            ' Worked example: vppg 1 gives " 1", and a two-digit count is used as it is.
            If vppg.ToString.Length = 1 Then
                vppgSpace = " " & vppg.ToString
            End If

            Dim hppgSpace As String = hppg.ToString
            ' Home power-play goals follow the same two-character rule.
            If hppg.ToString.Length = 1 Then
                hppgSpace = " " & hppg.ToString
            End If

            Dim vPPcountLength As String = vPPcount.ToString
            If vPPcount.ToString.Length = 1 Then
                vPPcountLength = " " & vPPcount.ToString
            End If

            Dim hPPcountLength As String = hPPcount.ToString
            If hPPcount.ToString.Length = 1 Then
                hPPcountLength = " " & hPPcount.ToString
            End If

            Dim vpowerperc As String = TeamStatBox(6, 10).Value & "%"
            Dim hpowerperc As String = TeamStatBox(6, 11).Value & "%"

            ' Row layout is team text, shots total, FO%, PIM, PPG, then shorthanded goals. vshg
            ' and hshg are written unpadded as the last column, so their width does not move
            ' anything else.
            If TXTteamstats.Checked = True Then
                ' Writes a heading, a column header, then one row per team and a separator. The
                ' header labels sit over rows whose team text is six characters wide.
                Writer.WriteLine("----- TEAM STATS -----")
                Writer.WriteLine("        SH  FO%  PIM  PPG  SHG ")
                ' Worked example: "ABC" with 33 shots, a 40 faceoff share, 8 PIM, 1 PPG and 0 SHG
                ' gives "   ABC  33  40    8    1   0". Here 33 sits under SH, "40 " under FO%, "
                ' 8" under the first two letters of PIM, " 1" under PP and 0 under S.
                Writer.WriteLine(vtextname & "  " & vroadshotsSpace & "  " & vFowPercSquareSpace & "  " & vPIMSpace & "   " & vppgSpace & "   " & vshg)
                ' The home values come from the matching h variables. The shots cell reuses the
                ' sum built for the goals-and-shots table, not TeamStatBox.
                Writer.WriteLine(htextname & "  " & hhomeshotsSpace & "  " & hFowPercSquareSpace & "  " & hPIMSpace & "   " & hppgSpace & "   " & hshg)
                Writer.WriteLine(" ")
            End If

            ' With only this box ticked, the file holds the header and locale lines followed by
            ' the penalty text.
            If TXTpenaltysum.Checked = True Then 'Add penalty summary
                ' Same verbatim Write as the scoring summary at 185.
                Writer.Write(Pensummary.Text)
                Writer.WriteLine(" ")
                Writer.WriteLine(" ")
            End If
            'Box scores

            If TXTplayerstats.Checked = True Then
                ' One table per team. The forwards grid and the defense grid are listed together
                ' under one column header, followed by that team's goalies. The visitor comes
                ' first, then the home side in the same three parts.
                Writer.WriteLine("----- TEAM BOX SCORES -----")
                ' vraw(0) heads the box score, while the score tables and the file name use
                ' vraw(1).
                Writer.WriteLine(vraw(0))
                ' With a 21-character name and two spaces, a one-digit GP lands under the P of GP.
                ' A two-character SH sits under SH, and one-digit G, A and P sit under their
                ' letters.
                Writer.WriteLine("                      GP   SH   G   A   P  +/-  PIM  PPG  SHG  GWG")

                ' Row k of the grid, visitoroffense(0, k), is paired by position with the v{k+1}
                ' counters, so row 0 goes with v1sh, v1pm and the rest. A name that is empty or a
                ' single space skips that slot. Any other name is printed with its counters, even
                ' when they are all zero.
                If visitoroffense(0, 0).Value = " " Or visitoroffense(0, 0).Value = "" Then 'Visitor offensive calculations
                Else
                    ' Fits the name to exactly 21 characters. Longer names keep their first 18
                    ' characters and gain "...", so a 25-character name shows its first 18 then
                    ' "...". Shorter names are padded with spaces, and a name of exactly 21 passes
                    ' through unchanged.
                    vp1longname = visitoroffense(0, 0).Value
                    ' Worked example: a 22-character name enters the trim loop, which drops one
                    ' character per pass until 18 remain (four passes). It then gains "..." and
                    ' ends at 21.
                    If vp1longname.Length > 21 Then
                        ' The loop stops on equality. It is entered only for names over 21, so it
                        ' always reaches 18 from above.
                        Do Until vp1longname.Length = 18
                            vp1longname = vp1longname.Substring(0, vp1longname.Length - 1)
                        Loop
                        vp1longname = vp1longname & "..."
                    Else
                        ' Do Until tests before each pass. A 10-character name takes eleven
                        ' passes, each adding one space, to reach 21. A name already 21 long takes
                        ' none.
                        Do Until vp1longname.Length = 21
                            vp1longname = vp1longname & " "
                        Loop
                    End If


                    ' Shots below 10 get a leading space to fill two characters.
                    Dim vtextsh As String = v1sh.ToString
                    ' Worked example: v1sh 7 gives " 7" and v1sh 23 gives "23". The Else branch
                    ' only repeats the starting value.
                    If v1sh < 10 Then
                        vtextsh = " " & v1sh.ToString
                    Else
                        vtextsh = v1sh.ToString
                    End If

                    ' Zero or positive plus-minus gets a leading space so the digit lines up with
                    ' negatives: 3 gives " 3", -3 stays "-3", 0 gives " 0". Values of 10 or more,
                    ' or -10 and below, come out three wide.
                    Dim vtextpm As String = v1pm.ToString
                    ' The test > -1 means zero or more. -1 is the first value left unpadded, and
                    ' it is already two characters wide.
                    If v1pm > -1 Then
                        vtextpm = " " & v1pm.ToString
                    End If

                    ' PIM below 10 is padded to two characters.
                    Dim vtextPIM As String = v1PIM.ToString
                    ' Worked example: 4 penalty minutes give " 4". Ten or more stay as they are,
                    ' and a three-digit total widens the row.
                    If v1PIM < 10 Then
                        vtextPIM = " " & v1PIM.ToString
                    End If

                    ' GP, G, A, P, PPG, SHG and GWG go out unpadded. A two-digit value in any of
                    ' them shifts every column to its right by one.
                    Writer.WriteLine(vp1longname & "  " & v1gp & "   " & vtextsh & "   " & v1g & "   " & v1a & "   " & v1p & "  " & vtextpm & "   " & vtextPIM & "    " & v1ppg & "    " & v1shg & "    " & v1gwg)
                End If

                ' Row 1 of visitoroffense, paired with the v2 counters.
                If visitoroffense(0, 1).Value = " " Or visitoroffense(0, 1).Value = "" Then
                Else
                    ' vp2longname is not declared in this method, so the fitted text stays in it
                    ' after the export ends and is overwritten on the next one.
                    vp2longname = visitoroffense(0, 1).Value
                    If vp2longname.Length > 21 Then
                        Do Until vp2longname.Length = 18
                            vp2longname = vp2longname.Substring(0, vp2longname.Length - 1)
                        Loop
                        vp2longname = vp2longname & "..."
                    Else
                        Do Until vp2longname.Length = 21
                            vp2longname = vp2longname & " "
                        Loop
                    End If

                    ' Second forward's shots. 0 becomes " 0", so a skater without a shot still
                    ' fills the SH cell.
                    Dim vtextsh As String = v2sh.ToString
                    If v2sh < 10 Then
                        vtextsh = " " & v2sh.ToString
                    Else
                        vtextsh = v2sh.ToString
                    End If

                    Dim vtextpm As String = v2pm.ToString
                    ' Worked example: v2pm 2 gives " 2", and v2pm -1 stays "-1". Both are two
                    ' characters, so the PIM column does not move.
                    If v2pm > -1 Then
                        vtextpm = " " & v2pm.ToString
                    End If

                    Dim vtextPIM As String = v2PIM.ToString
                    If v2PIM < 10 Then
                        vtextPIM = " " & v2PIM.ToString
                    End If

                    ' Worked example: GP 1, SH 4, G 0, A 2, P 2, +/- 1, PIM 2 and zeros after that
                    ' put each number under its heading, because every padded cell is two
                    ' characters and every unpadded one is a single digit.
                    Writer.WriteLine(vp2longname & "  " & v2gp & "   " & vtextsh & "   " & v2g & "   " & v2a & "   " & v2p & "  " & vtextpm & "   " & vtextPIM & "    " & v2ppg & "    " & v2shg & "    " & v2gwg)
                End If

                ' Row 2, paired with the v3 counters.
                If visitoroffense(0, 2).Value = " " Or visitoroffense(0, 2).Value = "" Then
                Else
                    vp3longname = visitoroffense(0, 2).Value
                    ' A name of exactly 21 characters takes the Else branch. The loop condition is
                    ' already true there, so no space is added.
                    If vp3longname.Length > 21 Then
                        Do Until vp3longname.Length = 18
                            vp3longname = vp3longname.Substring(0, vp3longname.Length - 1)
                        Loop
                        vp3longname = vp3longname & "..."
                    Else
                        Do Until vp3longname.Length = 21
                            vp3longname = vp3longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v3sh.ToString
                    ' v3sh of exactly 10 fails the < 10 test and stays "10", still two characters.
                    If v3sh < 10 Then
                        vtextsh = " " & v3sh.ToString
                    Else
                        vtextsh = v3sh.ToString
                    End If

                    Dim vtextpm As String = v3pm.ToString
                    If v3pm > -1 Then
                        vtextpm = " " & v3pm.ToString
                    End If

                    Dim vtextPIM As String = v3PIM.ToString
                    If v3PIM < 10 Then
                        vtextPIM = " " & v3PIM.ToString
                    End If

                    ' A two-digit goal count here, such as 10, moves A, P and every later column
                    ' of this row one place right. The header does not move.
                    Writer.WriteLine(vp3longname & "  " & v3gp & "   " & vtextsh & "   " & v3g & "   " & v3a & "   " & v3p & "  " & vtextpm & "   " & vtextPIM & "    " & v3ppg & "    " & v3shg & "    " & v3gwg)

                End If

                ' Row 3, paired with the v4 counters.
                If visitoroffense(0, 3).Value = " " Or visitoroffense(0, 3).Value = "" Then
                Else
                    vp4longname = visitoroffense(0, 3).Value
                    ' Names of 19 to 21 characters are padded, not trimmed. Only names over 21
                    ' lose characters, so a 20-character name keeps every letter and gains one
                    ' space.
                    If vp4longname.Length > 21 Then
                        Do Until vp4longname.Length = 18
                            vp4longname = vp4longname.Substring(0, vp4longname.Length - 1)
                        Loop
                        vp4longname = vp4longname & "..."
                    Else
                        Do Until vp4longname.Length = 21
                            vp4longname = vp4longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v4sh.ToString
                    If v4sh < 10 Then
                        vtextsh = " " & v4sh.ToString
                    Else
                        vtextsh = v4sh.ToString
                    End If

                    Dim vtextpm As String = v4pm.ToString
                    ' Worked example: v4pm -12 stays "-12", three characters wide, and moves PIM
                    ' and the later columns one place right.
                    If v4pm > -1 Then
                        vtextpm = " " & v4pm.ToString
                    End If

                    Dim vtextPIM As String = v4PIM.ToString
                    ' Penalty minutes of exactly 10 are not padded and already fill two
                    ' characters.
                    If v4PIM < 10 Then
                        vtextPIM = " " & v4PIM.ToString
                    End If

                    Writer.WriteLine(vp4longname & "  " & v4gp & "   " & vtextsh & "   " & v4g & "   " & v4a & "   " & v4p & "  " & vtextpm & "   " & vtextPIM & "    " & v4ppg & "    " & v4shg & "    " & v4gwg)
                End If

                ' Row 4, paired with the v5 counters.
                If visitoroffense(0, 4).Value = " " Or visitoroffense(0, 4).Value = "" Then
                Else
                    vp5longname = visitoroffense(0, 4).Value
                    ' A 30-character name loses twelve characters in the trim loop before "..." is
                    ' added. The fitted text is always 21 characters whatever the starting length.
                    If vp5longname.Length > 21 Then
                        Do Until vp5longname.Length = 18
                            vp5longname = vp5longname.Substring(0, vp5longname.Length - 1)
                        Loop
                        vp5longname = vp5longname & "..."
                    Else
                        Do Until vp5longname.Length = 21
                            vp5longname = vp5longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v5sh.ToString
                    If v5sh < 10 Then
                        vtextsh = " " & v5sh.ToString
                    Else
                        vtextsh = v5sh.ToString
                    End If

                    Dim vtextpm As String = v5pm.ToString
                    ' Worked example: v5pm 0 becomes " 0", so an even rating still lines up with a
                    ' "-1" in another row.
                    If v5pm > -1 Then
                        vtextpm = " " & v5pm.ToString
                    End If

                    Dim vtextPIM As String = v5PIM.ToString
                    If v5PIM < 10 Then
                        vtextPIM = " " & v5PIM.ToString
                    End If

                    ' The row is written only when the name slot is filled. Counters for an empty
                    ' slot are never read here, whatever they hold.
                    Writer.WriteLine(vp5longname & "  " & v5gp & "   " & vtextsh & "   " & v5g & "   " & v5a & "   " & v5p & "  " & vtextpm & "   " & vtextPIM & "    " & v5ppg & "    " & v5shg & "    " & v5gwg)
                End If

                ' Row 5, paired with the v6 counters.
                If visitoroffense(0, 5).Value = " " Or visitoroffense(0, 5).Value = "" Then
                Else
                    ' Fifth forward's name. A name holding a single space is skipped by the test
                    ' above, but two spaces count as a name and print as a padded blank.
                    vp6longname = visitoroffense(0, 5).Value
                    If vp6longname.Length > 21 Then
                        Do Until vp6longname.Length = 18
                            vp6longname = vp6longname.Substring(0, vp6longname.Length - 1)
                        Loop
                        vp6longname = vp6longname & "..."
                    Else
                        Do Until vp6longname.Length = 21
                            vp6longname = vp6longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v6sh.ToString
                    ' Worked example: v6sh 5 gives " 5".
                    If v6sh < 10 Then
                        vtextsh = " " & v6sh.ToString
                    Else
                        vtextsh = v6sh.ToString
                    End If

                    Dim vtextpm As String = v6pm.ToString
                    If v6pm > -1 Then
                        vtextpm = " " & v6pm.ToString
                    End If

                    Dim vtextPIM As String = v6PIM.ToString
                    If v6PIM < 10 Then
                        vtextPIM = " " & v6PIM.ToString
                    End If

                    ' GP is unpadded. A two-digit games-played value pushes SH and everything
                    ' after it one place right in this row only.
                    Writer.WriteLine(vp6longname & "  " & v6gp & "   " & vtextsh & "   " & v6g & "   " & v6a & "   " & v6p & "  " & vtextpm & "   " & vtextPIM & "    " & v6ppg & "    " & v6shg & "    " & v6gwg)
                End If

                ' Row 6, paired with the v7 counters.
                If visitoroffense(0, 6).Value = " " Or visitoroffense(0, 6).Value = "" Then
                Else
                    ' Seventh forward's name. The trim and pad loops run on the field itself, so
                    ' its old value from an earlier export is replaced at the start.
                    vp7longname = visitoroffense(0, 6).Value
                    If vp7longname.Length > 21 Then
                        Do Until vp7longname.Length = 18
                            vp7longname = vp7longname.Substring(0, vp7longname.Length - 1)
                        Loop
                        vp7longname = vp7longname & "..."
                    Else
                        Do Until vp7longname.Length = 21
                            vp7longname = vp7longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v7sh.ToString
                    ' Worked example: v7sh 12 takes the Else branch and stays "12".
                    If v7sh < 10 Then
                        vtextsh = " " & v7sh.ToString
                    Else
                        vtextsh = v7sh.ToString
                    End If

                    Dim vtextpm As String = v7pm.ToString
                    If v7pm > -1 Then
                        ' Worked example: v7pm 3 becomes " 3" and sits under the "+/" of the
                        ' header.
                        vtextpm = " " & v7pm.ToString
                    End If

                    Dim vtextPIM As String = v7PIM.ToString
                    If v7PIM < 10 Then
                        vtextPIM = " " & v7PIM.ToString
                    End If

                    Writer.WriteLine(vp7longname & "  " & v7gp & "   " & vtextsh & "   " & v7g & "   " & v7a & "   " & v7p & "  " & vtextpm & "   " & vtextPIM & "    " & v7ppg & "    " & v7shg & "    " & v7gwg)
                End If

                ' Row 7, paired with the v8 counters.
                If visitoroffense(0, 7).Value = " " Or visitoroffense(0, 7).Value = "" Then
                Else
                    ' Eighth forward's name, fitted to 21 characters the same way.
                    vp8longname = visitoroffense(0, 7).Value
                    If vp8longname.Length > 21 Then
                        Do Until vp8longname.Length = 18
                            vp8longname = vp8longname.Substring(0, vp8longname.Length - 1)
                        Loop
                        vp8longname = vp8longname & "..."
                    Else
                        Do Until vp8longname.Length = 21
                            vp8longname = vp8longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v8sh.ToString
                    If v8sh < 10 Then
                        vtextsh = " " & v8sh.ToString
                    Else
                        vtextsh = v8sh.ToString
                    End If

                    Dim vtextpm As String = v8pm.ToString
                    ' Worked example: v8pm -4 fails the > -1 test and stays "-4".
                    If v8pm > -1 Then
                        vtextpm = " " & v8pm.ToString
                    End If

                    Dim vtextPIM As String = v8PIM.ToString
                    If v8PIM < 10 Then
                        vtextPIM = " " & v8PIM.ToString
                    End If

                    ' A row whose counters are all zero is still written, as " 0" cells and single
                    ' 0 digits, because only the name decides whether a row appears.
                    Writer.WriteLine(vp8longname & "  " & v8gp & "   " & vtextsh & "   " & v8g & "   " & v8a & "   " & v8p & "  " & vtextpm & "   " & vtextPIM & "    " & v8ppg & "    " & v8shg & "    " & v8gwg)
                End If

                ' Row 8, paired with the v9 counters.
                If visitoroffense(0, 8).Value = " " Or visitoroffense(0, 8).Value = "" Then
                Else
                    ' Ninth forward's name, the second-to-last forward slot.
                    vp9longname = visitoroffense(0, 8).Value
                    If vp9longname.Length > 21 Then
                        Do Until vp9longname.Length = 18
                            vp9longname = vp9longname.Substring(0, vp9longname.Length - 1)
                        Loop
                        vp9longname = vp9longname & "..."
                    Else
                        Do Until vp9longname.Length = 21
                            vp9longname = vp9longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v9sh.ToString
                    If v9sh < 10 Then
                        vtextsh = " " & v9sh.ToString
                    Else
                        vtextsh = v9sh.ToString
                    End If

                    Dim vtextpm As String = v9pm.ToString
                    If v9pm > -1 Then
                        vtextpm = " " & v9pm.ToString
                    End If

                    Dim vtextPIM As String = v9PIM.ToString
                    ' Worked example: v9PIM 2 gives " 2", the value for a single minor penalty.
                    If v9PIM < 10 Then
                        vtextPIM = " " & v9PIM.ToString
                    End If

                    Writer.WriteLine(vp9longname & "  " & v9gp & "   " & vtextsh & "   " & v9g & "   " & v9a & "   " & v9p & "  " & vtextpm & "   " & vtextPIM & "    " & v9ppg & "    " & v9shg & "    " & v9gwg)
                End If

                ' Row 9, the last forward slot, paired with the v10 counters. Names beyond ten
                ' rows of the grid are not exported.
                If visitoroffense(0, 9).Value = " " Or visitoroffense(0, 9).Value = "" Then
                Else
                    ' Last forward name, fitted like the rest.
                    vp10longname = visitoroffense(0, 9).Value
                    If vp10longname.Length > 21 Then
                        Do Until vp10longname.Length = 18
                            vp10longname = vp10longname.Substring(0, vp10longname.Length - 1)
                        Loop
                        vp10longname = vp10longname & "..."
                    Else
                        Do Until vp10longname.Length = 21
                            vp10longname = vp10longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v10sh.ToString
                    If v10sh < 10 Then
                        vtextsh = " " & v10sh.ToString
                    Else
                        vtextsh = v10sh.ToString
                    End If

                    Dim vtextpm As String = v10pm.ToString
                    If v10pm > -1 Then
                        vtextpm = " " & v10pm.ToString
                    End If

                    Dim vtextPIM As String = v10PIM.ToString
                    If v10PIM < 10 Then
                        vtextPIM = " " & v10PIM.ToString
                    End If

                    ' After this row the defense rows follow directly, with no separator between
                    ' them.
                    Writer.WriteLine(vp10longname & "  " & v10gp & "   " & vtextsh & "   " & v10g & "   " & v10a & "   " & v10p & "  " & vtextpm & "   " & vtextPIM & "    " & v10ppg & "    " & v10shg & "    " & v10gwg)
                End If
                Writer.Flush()
                'Visitor defense
                If visitordefense(0, 0).Value = " " Or visitordefense(0, 0).Value = "" Then
                Else
                    ' Defense rows follow the forwards with no heading of their own.
                    ' visitordefense(0, k) pairs with the v{k+11} counters, so row 0 uses v11sh,
                    ' v11pm and so on.
                    vp11longname = visitordefense(0, 0).Value
                    ' The defense names use the same 21-character fit, so defense rows sit under
                    ' the same column header as the forwards.
                    If vp11longname.Length > 21 Then
                        Do Until vp11longname.Length = 18
                            vp11longname = vp11longname.Substring(0, vp11longname.Length - 1)
                        Loop
                        vp11longname = vp11longname & "..."
                    Else
                        Do Until vp11longname.Length = 21
                            vp11longname = vp11longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v11sh.ToString
                    ' Worked example: v11sh 3 gives " 3".
                    If v11sh < 10 Then
                        vtextsh = " " & v11sh.ToString
                    Else
                        vtextsh = v11sh.ToString
                    End If

                    Dim vtextpm As String = v11pm.ToString
                    If v11pm > -1 Then
                        ' Worked example: v11pm 1 gives " 1".
                        vtextpm = " " & v11pm.ToString
                    End If

                    Dim vtextPIM As String = v11PIM.ToString
                    If v11PIM < 10 Then
                        vtextPIM = " " & v11PIM.ToString
                    End If

                    ' The defense rows share the header printed before the forwards, so they must
                    ' keep exactly the same separators to stay in its columns.
                    Writer.WriteLine(vp11longname & "  " & v11gp & "   " & vtextsh & "   " & v11g & "   " & v11a & "   " & v11p & "  " & vtextpm & "   " & vtextPIM & "    " & v11ppg & "    " & v11shg & "    " & v11gwg)
                End If

                ' Row 1 of visitordefense, paired with the v12 counters.
                If visitordefense(0, 1).Value = " " Or visitordefense(0, 1).Value = "" Then
                Else
                    ' Second defense name, paired with the v12 counters.
                    vp12longname = visitordefense(0, 1).Value
                    If vp12longname.Length > 21 Then
                        Do Until vp12longname.Length = 18
                            vp12longname = vp12longname.Substring(0, vp12longname.Length - 1)
                        Loop
                        vp12longname = vp12longname & "..."
                    Else
                        Do Until vp12longname.Length = 21
                            vp12longname = vp12longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v12sh.ToString
                    If v12sh < 10 Then
                        vtextsh = " " & v12sh.ToString
                    Else
                        vtextsh = v12sh.ToString
                    End If

                    Dim vtextpm As String = v12pm.ToString
                    If v12pm > -1 Then
                        vtextpm = " " & v12pm.ToString
                    End If

                    Dim vtextPIM As String = v12PIM.ToString
                    ' Worked example: v12PIM 0 gives " 0".
                    If v12PIM < 10 Then
                        vtextPIM = " " & v12PIM.ToString
                    End If

                    ' A defense slot with a blank name is skipped without leaving a blank line, so
                    ' the rows close up.
                    Writer.WriteLine(vp12longname & "  " & v12gp & "   " & vtextsh & "   " & v12g & "   " & v12a & "   " & v12p & "  " & vtextpm & "   " & vtextPIM & "    " & v12ppg & "    " & v12shg & "    " & v12gwg)
                End If

                ' Row 2, paired with the v13 counters.
                If visitordefense(0, 2).Value = " " Or visitordefense(0, 2).Value = "" Then
                Else
                    ' Third defense name. An 18-character name is padded with three spaces, not
                    ' trimmed.
                    vp13longname = visitordefense(0, 2).Value
                    If vp13longname.Length > 21 Then
                        Do Until vp13longname.Length = 18
                            vp13longname = vp13longname.Substring(0, vp13longname.Length - 1)
                        Loop
                        vp13longname = vp13longname & "..."
                    Else
                        Do Until vp13longname.Length = 21
                            vp13longname = vp13longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v13sh.ToString
                    If v13sh < 10 Then
                        vtextsh = " " & v13sh.ToString
                    Else
                        vtextsh = v13sh.ToString
                    End If

                    Dim vtextpm As String = v13pm.ToString
                    If v13pm > -1 Then
                        vtextpm = " " & v13pm.ToString
                    End If

                    Dim vtextPIM As String = v13PIM.ToString
                    If v13PIM < 10 Then
                        vtextPIM = " " & v13PIM.ToString
                    End If

                    ' The same row layout as the forwards. A change to the separators here must be
                    ' made in every row to keep the table aligned.
                    Writer.WriteLine(vp13longname & "  " & v13gp & "   " & vtextsh & "   " & v13g & "   " & v13a & "   " & v13p & "  " & vtextpm & "   " & vtextPIM & "    " & v13ppg & "    " & v13shg & "    " & v13gwg)
                End If

                ' Row 3, paired with the v14 counters.
                If visitordefense(0, 3).Value = " " Or visitordefense(0, 3).Value = "" Then
                Else
                    ' Fourth defense name, paired with the v14 counters.
                    vp14longname = visitordefense(0, 3).Value
                    If vp14longname.Length > 21 Then
                        Do Until vp14longname.Length = 18
                            vp14longname = vp14longname.Substring(0, vp14longname.Length - 1)
                        Loop
                        vp14longname = vp14longname & "..."
                    Else
                        Do Until vp14longname.Length = 21
                            vp14longname = vp14longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v14sh.ToString
                    If v14sh < 10 Then
                        vtextsh = " " & v14sh.ToString
                    Else
                        vtextsh = v14sh.ToString
                    End If

                    Dim vtextpm As String = v14pm.ToString
                    If v14pm > -1 Then
                        ' Worked example: v14pm 10 becomes " 10", three characters, and shifts the
                        ' later columns one place right.
                        vtextpm = " " & v14pm.ToString
                    End If

                    Dim vtextPIM As String = v14PIM.ToString
                    If v14PIM < 10 Then
                        vtextPIM = " " & v14PIM.ToString
                    End If

                    Writer.WriteLine(vp14longname & "  " & v14gp & "   " & vtextsh & "   " & v14g & "   " & v14a & "   " & v14p & "  " & vtextpm & "   " & vtextPIM & "    " & v14ppg & "    " & v14shg & "    " & v14gwg)
                End If

                ' Row 4, paired with the v15 counters.
                If visitordefense(0, 4).Value = " " Or visitordefense(0, 4).Value = "" Then
                Else
                    ' Fifth defense name, paired with the v15 counters.
                    vp15longname = visitordefense(0, 4).Value
                    If vp15longname.Length > 21 Then
                        Do Until vp15longname.Length = 18
                            vp15longname = vp15longname.Substring(0, vp15longname.Length - 1)
                        Loop
                        vp15longname = vp15longname & "..."
                    Else
                        Do Until vp15longname.Length = 21
                            vp15longname = vp15longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v15sh.ToString
                    If v15sh < 10 Then
                        vtextsh = " " & v15sh.ToString
                    Else
                        vtextsh = v15sh.ToString
                    End If

                    Dim vtextpm As String = v15pm.ToString
                    If v15pm > -1 Then
                        vtextpm = " " & v15pm.ToString
                    End If

                    Dim vtextPIM As String = v15PIM.ToString
                    If v15PIM < 10 Then
                        ' Worked example: v15PIM 6 gives " 6".
                        vtextPIM = " " & v15PIM.ToString
                    End If

                    Writer.WriteLine(vp15longname & "  " & v15gp & "   " & vtextsh & "   " & v15g & "   " & v15a & "   " & v15p & "  " & vtextpm & "   " & vtextPIM & "    " & v15ppg & "    " & v15shg & "    " & v15gwg)
                End If

                ' Row 5, paired with the v16 counters.
                If visitordefense(0, 5).Value = " " Or visitordefense(0, 5).Value = "" Then
                Else
                    ' Sixth defense name, paired with the v16 counters.
                    vp16longname = visitordefense(0, 5).Value
                    If vp16longname.Length > 21 Then
                        Do Until vp16longname.Length = 18
                            vp16longname = vp16longname.Substring(0, vp16longname.Length - 1)
                        Loop
                        vp16longname = vp16longname & "..."
                    Else
                        Do Until vp16longname.Length = 21
                            vp16longname = vp16longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v16sh.ToString
                    If v16sh < 10 Then
                        vtextsh = " " & v16sh.ToString
                    Else
                        vtextsh = v16sh.ToString
                    End If

                    Dim vtextpm As String = v16pm.ToString
                    If v16pm > -1 Then
                        vtextpm = " " & v16pm.ToString
                    End If

                    Dim vtextPIM As String = v16PIM.ToString
                    If v16PIM < 10 Then
                        vtextPIM = " " & v16PIM.ToString
                    End If

                    ' A two-digit assist count, such as 10, moves P and the later cells of this
                    ' row one place right.
                    Writer.WriteLine(vp16longname & "  " & v16gp & "   " & vtextsh & "   " & v16g & "   " & v16a & "   " & v16p & "  " & vtextpm & "   " & vtextPIM & "    " & v16ppg & "    " & v16shg & "    " & v16gwg)
                End If

                ' Row 6, paired with the v17 counters.
                If visitordefense(0, 6).Value = " " Or visitordefense(0, 6).Value = "" Then
                Else
                    ' Seventh defense name, paired with the v17 counters.
                    vp17longname = visitordefense(0, 6).Value
                    If vp17longname.Length > 21 Then
                        Do Until vp17longname.Length = 18
                            vp17longname = vp17longname.Substring(0, vp17longname.Length - 1)
                        Loop
                        vp17longname = vp17longname & "..."
                    Else
                        Do Until vp17longname.Length = 21
                            vp17longname = vp17longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v17sh.ToString
                    If v17sh < 10 Then
                        vtextsh = " " & v17sh.ToString
                    Else
                        vtextsh = v17sh.ToString
                    End If

                    Dim vtextpm As String = v17pm.ToString
                    If v17pm > -1 Then
                        vtextpm = " " & v17pm.ToString
                    End If

                    Dim vtextPIM As String = v17PIM.ToString
                    If v17PIM < 10 Then
                        vtextPIM = " " & v17PIM.ToString
                    End If

                    Writer.WriteLine(vp17longname & "  " & v17gp & "   " & vtextsh & "   " & v17g & "   " & v17a & "   " & v17p & "  " & vtextpm & "   " & vtextPIM & "    " & v17ppg & "    " & v17shg & "    " & v17gwg)
                End If

                ' Row 7, paired with the v18 counters.
                If visitordefense(0, 7).Value = " " Or visitordefense(0, 7).Value = "" Then
                Else
                    ' Eighth defense name, paired with the v18 counters.
                    vp18longname = visitordefense(0, 7).Value
                    If vp18longname.Length > 21 Then
                        Do Until vp18longname.Length = 18
                            vp18longname = vp18longname.Substring(0, vp18longname.Length - 1)
                        Loop
                        vp18longname = vp18longname & "..."
                    Else
                        Do Until vp18longname.Length = 21
                            vp18longname = vp18longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v18sh.ToString
                    If v18sh < 10 Then
                        vtextsh = " " & v18sh.ToString
                    Else
                        vtextsh = v18sh.ToString
                    End If

                    Dim vtextpm As String = v18pm.ToString
                    If v18pm > -1 Then
                        vtextpm = " " & v18pm.ToString
                    End If

                    Dim vtextPIM As String = v18PIM.ToString
                    If v18PIM < 10 Then
                        vtextPIM = " " & v18PIM.ToString
                    End If

                    ' Written only for a filled name. Rows for empty slots leave no gap in the
                    ' table.
                    Writer.WriteLine(vp18longname & "  " & v18gp & "   " & vtextsh & "   " & v18g & "   " & v18a & "   " & v18p & "  " & vtextpm & "   " & vtextPIM & "    " & v18ppg & "    " & v18shg & "    " & v18gwg)
                End If

                ' Row 8, paired with the v19 counters.
                If visitordefense(0, 8).Value = " " Or visitordefense(0, 8).Value = "" Then
                Else
                    ' Ninth defense name, paired with the v19 counters.
                    vp19longname = visitordefense(0, 8).Value
                    If vp19longname.Length > 21 Then
                        Do Until vp19longname.Length = 18
                            vp19longname = vp19longname.Substring(0, vp19longname.Length - 1)
                        Loop
                        vp19longname = vp19longname & "..."
                    Else
                        Do Until vp19longname.Length = 21
                            vp19longname = vp19longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v19sh.ToString
                    If v19sh < 10 Then
                        vtextsh = " " & v19sh.ToString
                    Else
                        vtextsh = v19sh.ToString
                    End If

                    Dim vtextpm As String = v19pm.ToString
                    If v19pm > -1 Then
                        vtextpm = " " & v19pm.ToString
                    End If

                    Dim vtextPIM As String = v19PIM.ToString
                    If v19PIM < 10 Then
                        vtextPIM = " " & v19PIM.ToString
                    End If

                    Writer.WriteLine(vp19longname & "  " & v19gp & "   " & vtextsh & "   " & v19g & "   " & v19a & "   " & v19p & "  " & vtextpm & "   " & vtextPIM & "    " & v19ppg & "    " & v19shg & "    " & v19gwg)
                End If

                ' Row 9, the last defense slot, paired with the v20 counters.
                If visitordefense(0, 9).Value = " " Or visitordefense(0, 9).Value = "" Then
                Else
                    ' Last defense name, paired with the v20 counters.
                    vp20longname = visitordefense(0, 9).Value
                    If vp20longname.Length > 21 Then
                        Do Until vp20longname.Length = 18
                            vp20longname = vp20longname.Substring(0, vp20longname.Length - 1)
                        Loop
                        vp20longname = vp20longname & "..."
                    Else
                        Do Until vp20longname.Length = 21
                            vp20longname = vp20longname & " "
                        Loop
                    End If

                    Dim vtextsh As String = v20sh.ToString
                    If v20sh < 10 Then
                        vtextsh = " " & v20sh.ToString
                    Else
                        vtextsh = v20sh.ToString
                    End If

                    Dim vtextpm As String = v20pm.ToString
                    If v20pm > -1 Then
                        vtextpm = " " & v20pm.ToString
                    End If

                    Dim vtextPIM As String = v20PIM.ToString
                    If v20PIM < 10 Then
                        vtextPIM = " " & v20PIM.ToString
                    End If

                    Writer.WriteLine(vp20longname & "  " & v20gp & "   " & vtextsh & "   " & v20g & "   " & v20a & "   " & v20p & "  " & vtextpm & "   " & vtextPIM & "    " & v20ppg & "    " & v20shg & "    " & v20gwg)
                End If

                Writer.Flush()
                ' A separator line sets the goalie block apart from the skater rows.
                Writer.WriteLine(" ")
                ' The goalie heading starts with the padded team text from 42, so its column
                ' labels move with that text's width.
                Writer.WriteLine(vtextname & " GOALIES        GP   GA  SH  SV  SV%")

                ' visitorgoalie(0, k) pairs with the vg{k+1} counters and with vgscoresheet(3, k)
                ' for the save percentage. At most three goalies are exported.
                If visitorgoalie(0, 0).Value = " " Or visitorgoalie(0, 0).Value = "" Then
                Else
                    ' Same 21-character fit as for skaters at 279.
                    vg1longname = visitorgoalie(0, 0).Value
                    ' Goalie names use the same fit as skaters. A 25-character goalie name prints
                    ' its first 18 characters followed by "...".
                    If vg1longname.Length > 21 Then
                        Do Until vg1longname.Length = 18
                            vg1longname = vg1longname.Substring(0, vg1longname.Length - 1)
                        Loop
                        vg1longname = vg1longname & "..."
                    Else
                        Do Until vg1longname.Length = 21
                            vg1longname = vg1longname & " "
                        Loop
                    End If

                    ' A visitor goalie with zero games played gets a placeholder line instead of
                    ' numbers. The home side at 1831 tests shots against instead.
                    If vg1gp = 0 Then
                        ' A goalie who played no game keeps his name in the table but shows no
                        ' numbers.
                        Writer.WriteLine(vg1longname & "   No stats collected")
                    Else
                        Dim vtextga As String = vg1ga.ToString
                        ' Worked example: 3 goals against give " 3". The GA, SH and SV cells all
                        ' use this below-10 test.
                        If vg1ga < 10 Then
                            vtextga = " " & vg1ga.ToString
                        Else
                            vtextga = vg1ga.ToString
                        End If

                        Dim vtextsh As String = vg1sh.ToString
                        ' Worked example: 28 shots stay "28", and 8 shots become " 8".
                        If vg1sh < 10 Then
                            vtextsh = " " & vg1sh.ToString
                        Else
                            vtextsh = vg1sh.ToString
                        End If

                        Dim vtextsv As String = vg1sv.ToString
                        ' The saves come from vg1sv as stored. Nothing here derives them from
                        ' shots and goals against.
                        If vg1sv < 10 Then
                            vtextsv = " " & vg1sv.ToString
                        Else
                            vtextsv = vg1sv.ToString
                        End If

                        ' The save percentage is read as text from vgscoresheet(3, 0). CInt needs
                        ' numeric text there: an empty or non-numeric cell throws, and the export
                        ' ends at the Catch. "7" gives " 7%", "91" gives "91%", and 100 comes out
                        ' three wide.
                        Dim vtextsvp As String = vgscoresheet(3, 0).Value
                        ' CInt rounds a decimal text for this test only, while the printed text is
                        ' the cell's own. For example, "9.6" rounds to 10, takes the Else branch
                        ' and prints "9.6%".
                        If CInt(vgscoresheet(3, 0).Value) < 10 Then
                            vtextsvp = " " & vgscoresheet(3, 0).Value & "%"
                        Else
                            vtextsvp = vgscoresheet(3, 0).Value & "%"
                        End If

                        ' Games played is unpadded. GA, SH and SV are padded to two characters.
                        Writer.WriteLine(vg1longname & "  " & vg1gp & "   " & vtextga & "  " & vtextsh & "  " & vtextsv & "  " & vtextsvp)
                    End If
                End If
                ' Goalie row 1, paired with the vg2 counters and vgscoresheet(3, 1).
                If visitorgoalie(0, 1).Value = " " Or visitorgoalie(0, 1).Value = "" Then
                Else
                    vg2longname = visitorgoalie(0, 1).Value
                    If vg2longname.Length > 21 Then
                        Do Until vg2longname.Length = 18
                            vg2longname = vg2longname.Substring(0, vg2longname.Length - 1)
                        Loop
                        vg2longname = vg2longname & "..."
                    Else
                        Do Until vg2longname.Length = 21
                            vg2longname = vg2longname & " "
                        Loop
                    End If

                    ' The games-played test is made per goalie, so one goalie can print numbers
                    ' while the next gets the placeholder.
                    If vg2gp = 0 Then
                        Writer.WriteLine(vg2longname & "   No stats collected")
                    Else

                        Dim vtextga As String = vg2ga.ToString
                        ' Worked example: vg2ga 0 gives " 0".
                        If vg2ga < 10 Then
                            vtextga = " " & vg2ga.ToString
                        Else
                            vtextga = vg2ga.ToString
                        End If

                        Dim vtextsh As String = vg2sh.ToString
                        If vg2sh < 10 Then
                            vtextsh = " " & vg2sh.ToString
                        Else
                            vtextsh = vg2sh.ToString
                        End If

                        Dim vtextsv As String = vg2sv.ToString
                        If vg2sv < 10 Then
                            vtextsv = " " & vg2sv.ToString
                        Else
                            vtextsv = vg2sv.ToString
                        End If

                        ' Same numeric-text requirement as at 1002.
                        Dim vtextsvp As String = vgscoresheet(3, 1).Value
                        If CInt(vgscoresheet(3, 1).Value) < 10 Then
                            vtextsvp = " " & vgscoresheet(3, 1).Value & "%"
                        Else
                            vtextsvp = vgscoresheet(3, 1).Value & "%"
                        End If

                        ' The goalie header sits over this row only when the visitor team text is
                        ' six characters wide. The GA, SH, SV and SV% cells then fall under their
                        ' labels.
                        Writer.WriteLine(vg2longname & "  " & vg2gp & "   " & vtextga & "  " & vtextsh & "  " & vtextsv & "  " & vtextsvp)
                    End If
                End If
                ' Goalie row 2, paired with the vg3 counters and vgscoresheet(3, 2).
                If visitorgoalie(0, 2).Value = " " Or visitorgoalie(0, 2).Value = "" Then
                Else
                    vg3longname = visitorgoalie(0, 2).Value
                    If vg3longname.Length > 21 Then
                        Do Until vg3longname.Length = 18
                            vg3longname = vg3longname.Substring(0, vg3longname.Length - 1)
                        Loop
                        vg3longname = vg3longname & "..."
                    Else
                        Do Until vg3longname.Length = 21
                            vg3longname = vg3longname & " "
                        Loop
                    End If

                    ' Third visitor goalie, tested on games played like the first two.
                    If vg3gp = 0 Then
                        Writer.WriteLine(vg3longname & "   No stats collected")
                    Else
                        Dim vtextga As String = vg3ga.ToString
                        If vg3ga < 10 Then
                            vtextga = " " & vg3ga.ToString
                        Else
                            vtextga = vg3ga.ToString
                        End If

                        Dim vtextsh As String = vg3sh.ToString
                        If vg3sh < 10 Then
                            vtextsh = " " & vg3sh.ToString
                        Else
                            vtextsh = vg3sh.ToString
                        End If

                        Dim vtextsv As String = vg3sv.ToString
                        If vg3sv < 10 Then
                            vtextsv = " " & vg3sv.ToString
                        Else
                            vtextsv = vg3sv.ToString
                        End If

                        Dim vtextsvp As String = vgscoresheet(3, 2).Value
                        ' Same numeric-text requirement as at 1002.
                        If CInt(vgscoresheet(3, 2).Value) < 10 Then
                            vtextsvp = " " & vgscoresheet(3, 2).Value & "%"
                        Else
                            vtextsvp = vgscoresheet(3, 2).Value & "%"
                        End If

                        ' A two-digit games-played value shifts GA and the later cells of this row
                        ' one place right.
                        Writer.WriteLine(vg3longname & "  " & vg3gp & "   " & vtextga & "  " & vtextsh & "  " & vtextsv & "  " & vtextsvp)
                    End If
                End If
                ' A separator ends the visitor box score before the home one starts.
                Writer.WriteLine(" ")

                ' hraw(0) heads the home box score, while the score tables use hraw(1).
                Writer.WriteLine(hraw(0))
                ' The same column header as the visitor box score, so both tables use identical
                ' column positions.
                Writer.WriteLine("                      GP   SH   G   A   P  +/-  PIM  PPG  SHG  GWG")
                ' Homeoffense(0, k) pairs with the h{k+1} counters, with the same empty-name and
                ' single-space skip as the visitor rows.
                If Homeoffense(0, 0).Value = " " Or Homeoffense(0, 0).Value = "" Then
                Else
                    ' Home rows use the same 21-character fit, so the numbers of both teams start
                    ' in the same column.
                    hp1longname = Homeoffense(0, 0).Value
                    If hp1longname.Length > 21 Then
                        Do Until hp1longname.Length = 18
                            hp1longname = hp1longname.Substring(0, hp1longname.Length - 1)
                        Loop
                        hp1longname = hp1longname & "..."
                    Else
                        Do Until hp1longname.Length = 21
                            hp1longname = hp1longname & " "
                        Loop
                    End If

                    ' Worked example: h1sh 0 gives " 0".
                    Dim htextsh As String = h1sh.ToString
                    If h1sh < 10 Then
                        htextsh = " " & h1sh.ToString
                    Else
                        htextsh = h1sh.ToString
                    End If

                    Dim htextpm As String = h1pm.ToString
                    ' Worked example: h1pm 0 gives " 0", while h1pm -2 stays "-2".
                    If h1pm > -1 Then
                        htextpm = " " & h1pm.ToString
                    End If

                    Dim htextPIM As String = h1PIM.ToString
                    ' Worked example: h1PIM 4 gives " 4".
                    If h1PIM < 10 Then
                        htextPIM = " " & h1PIM.ToString
                    End If

                    Writer.WriteLine(hp1longname & "  " & h1gp & "   " & htextsh & "   " & h1g & "   " & h1a & "   " & h1p & "  " & htextpm & "   " & htextPIM & "    " & h1ppg & "    " & h1shg & "    " & h1gwg)
                End If


                ' Row 1 of Homeoffense, paired with the h2 counters.
                If Homeoffense(0, 1).Value = " " Or Homeoffense(0, 1).Value = "" Then
                Else
                    ' Second home forward's name, paired with the h2 counters.
                    hp2longname = Homeoffense(0, 1).Value
                    If hp2longname.Length > 21 Then
                        Do Until hp2longname.Length = 18
                            hp2longname = hp2longname.Substring(0, hp2longname.Length - 1)
                        Loop
                        hp2longname = hp2longname & "..."
                    Else
                        Do Until hp2longname.Length = 21
                            hp2longname = hp2longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h2sh.ToString
                    If h2sh < 10 Then
                        htextsh = " " & h2sh.ToString
                    Else
                        htextsh = h2sh.ToString
                    End If

                    Dim htextpm As String = h2pm.ToString
                    If h2pm > -1 Then
                        htextpm = " " & h2pm.ToString
                    End If

                    Dim htextPIM As String = h2PIM.ToString
                    If h2PIM < 10 Then
                        htextPIM = " " & h2PIM.ToString
                    End If

                    ' Home rows use the same separators as the visitor rows. An unpadded two-digit
                    ' value shifts this row in the same way.
                    Writer.WriteLine(hp2longname & "  " & h2gp & "   " & htextsh & "   " & h2g & "   " & h2a & "   " & h2p & "  " & htextpm & "   " & htextPIM & "    " & h2ppg & "    " & h2shg & "    " & h2gwg)
                End If


                ' Row 2, paired with the h3 counters.
                If Homeoffense(0, 2).Value = " " Or Homeoffense(0, 2).Value = "" Then
                Else
                    ' Third home forward's name, paired with the h3 counters.
                    hp3longname = Homeoffense(0, 2).Value
                    If hp3longname.Length > 21 Then
                        Do Until hp3longname.Length = 18
                            hp3longname = hp3longname.Substring(0, hp3longname.Length - 1)
                        Loop
                        hp3longname = hp3longname & "..."
                    Else
                        Do Until hp3longname.Length = 21
                            hp3longname = hp3longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h3sh.ToString
                    If h3sh < 10 Then
                        htextsh = " " & h3sh.ToString
                    Else
                        htextsh = h3sh.ToString
                    End If

                    Dim htextpm As String = h3pm.ToString
                    If h3pm > -1 Then
                        htextpm = " " & h3pm.ToString
                    End If

                    Dim htextPIM As String = h3PIM.ToString
                    If h3PIM < 10 Then
                        htextPIM = " " & h3PIM.ToString
                    End If


                    Writer.WriteLine(hp3longname & "  " & h3gp & "   " & htextsh & "   " & h3g & "   " & h3a & "   " & h3p & "  " & htextpm & "   " & htextPIM & "    " & h3ppg & "    " & h3shg & "    " & h3gwg)
                End If


                ' Row 3, paired with the h4 counters.
                If Homeoffense(0, 3).Value = " " Or Homeoffense(0, 3).Value = "" Then
                Else
                    ' Fourth home forward's name, paired with the h4 counters.
                    hp4longname = Homeoffense(0, 3).Value
                    If hp4longname.Length > 21 Then
                        Do Until hp4longname.Length = 18
                            hp4longname = hp4longname.Substring(0, hp4longname.Length - 1)
                        Loop
                        hp4longname = hp4longname & "..."
                    Else
                        Do Until hp4longname.Length = 21
                            hp4longname = hp4longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h4sh.ToString
                    If h4sh < 10 Then
                        htextsh = " " & h4sh.ToString
                    Else
                        htextsh = h4sh.ToString
                    End If

                    Dim htextpm As String = h4pm.ToString
                    ' Worked example: h4pm -1 fails the > -1 test and stays "-1".
                    If h4pm > -1 Then
                        htextpm = " " & h4pm.ToString
                    End If

                    Dim htextPIM As String = h4PIM.ToString
                    If h4PIM < 10 Then
                        htextPIM = " " & h4PIM.ToString
                    End If

                    Writer.WriteLine(hp4longname & "  " & h4gp & "   " & htextsh & "   " & h4g & "   " & h4a & "   " & h4p & "  " & htextpm & "   " & htextPIM & "    " & h4ppg & "    " & h4shg & "    " & h4gwg)
                End If


                ' Row 4, paired with the h5 counters.
                If Homeoffense(0, 4).Value = " " Or Homeoffense(0, 4).Value = "" Then
                Else
                    ' Fifth home forward's name, paired with the h5 counters.
                    hp5longname = Homeoffense(0, 4).Value
                    If hp5longname.Length > 21 Then
                        Do Until hp5longname.Length = 18
                            hp5longname = hp5longname.Substring(0, hp5longname.Length - 1)
                        Loop
                        hp5longname = hp5longname & "..."
                    Else
                        Do Until hp5longname.Length = 21
                            hp5longname = hp5longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h5sh.ToString
                    If h5sh < 10 Then
                        htextsh = " " & h5sh.ToString
                    Else
                        htextsh = h5sh.ToString
                    End If

                    Dim htextpm As String = h5pm.ToString
                    If h5pm > -1 Then
                        htextpm = " " & h5pm.ToString
                    End If

                    Dim htextPIM As String = h5PIM.ToString
                    If h5PIM < 10 Then
                        htextPIM = " " & h5PIM.ToString
                    End If

                    Writer.WriteLine(hp5longname & "  " & h5gp & "   " & htextsh & "   " & h5g & "   " & h5a & "   " & h5p & "  " & htextpm & "   " & htextPIM & "    " & h5ppg & "    " & h5shg & "    " & h5gwg)
                End If


                ' Row 5, paired with the h6 counters.
                If Homeoffense(0, 5).Value = " " Or Homeoffense(0, 5).Value = "" Then
                Else
                    ' Sixth home forward's name, paired with the h6 counters.
                    hp6longname = Homeoffense(0, 5).Value
                    If hp6longname.Length > 21 Then
                        Do Until hp6longname.Length = 18
                            hp6longname = hp6longname.Substring(0, hp6longname.Length - 1)
                        Loop
                        hp6longname = hp6longname & "..."
                    Else
                        Do Until hp6longname.Length = 21
                            hp6longname = hp6longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h6sh.ToString
                    If h6sh < 10 Then
                        htextsh = " " & h6sh.ToString
                    Else
                        htextsh = h6sh.ToString
                    End If

                    Dim htextpm As String = h6pm.ToString
                    If h6pm > -1 Then
                        htextpm = " " & h6pm.ToString
                    End If

                    Dim htextPIM As String = h6PIM.ToString
                    If h6PIM < 10 Then
                        htextPIM = " " & h6PIM.ToString
                    End If

                    Writer.WriteLine(hp6longname & "  " & h6gp & "   " & htextsh & "   " & h6g & "   " & h6a & "   " & h6p & "  " & htextpm & "   " & htextPIM & "    " & h6ppg & "    " & h6shg & "    " & h6gwg)
                End If

                ' Row 6, paired with the h7 counters.
                If Homeoffense(0, 6).Value = " " Or Homeoffense(0, 6).Value = "" Then
                Else
                    ' Seventh home forward's name, paired with the h7 counters.
                    hp7longname = Homeoffense(0, 6).Value
                    If hp7longname.Length > 21 Then
                        Do Until hp7longname.Length = 18
                            hp7longname = hp7longname.Substring(0, hp7longname.Length - 1)
                        Loop
                        hp7longname = hp7longname & "..."
                    Else
                        Do Until hp7longname.Length = 21
                            hp7longname = hp7longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h7sh.ToString
                    If h7sh < 10 Then
                        htextsh = " " & h7sh.ToString
                    Else
                        htextsh = h7sh.ToString
                    End If

                    Dim htextpm As String = h7pm.ToString
                    If h7pm > -1 Then
                        htextpm = " " & h7pm.ToString
                    End If

                    Dim htextPIM As String = h7PIM.ToString
                    If h7PIM < 10 Then
                        htextPIM = " " & h7PIM.ToString
                    End If

                    Writer.WriteLine(hp7longname & "  " & h7gp & "   " & htextsh & "   " & h7g & "   " & h7a & "   " & h7p & "  " & htextpm & "   " & htextPIM & "    " & h7ppg & "    " & h7shg & "    " & h7gwg)
                End If


                ' Row 7, paired with the h8 counters.
                If Homeoffense(0, 7).Value = " " Or Homeoffense(0, 7).Value = "" Then
                Else
                    ' Eighth home forward's name, paired with the h8 counters.
                    hp8longname = Homeoffense(0, 7).Value
                    If hp8longname.Length > 21 Then
                        Do Until hp8longname.Length = 18
                            hp8longname = hp8longname.Substring(0, hp8longname.Length - 1)
                        Loop
                        hp8longname = hp8longname & "..."
                    Else
                        Do Until hp8longname.Length = 21
                            hp8longname = hp8longname & " "
                        Loop
                    End If

                    Dim htextsh As String = h8sh.ToString
                    If h8sh < 10 Then
                        htextsh = " " & h8sh.ToString
                    Else
                        htextsh = h8sh.ToString
                    End If

                    Dim htextpm As String = h8pm.ToString
                    If h8pm > -1 Then
                        htextpm = " " & h8pm.ToString
                    End If

                    Dim htextPIM As String = h8PIM.ToString
                    If h8PIM < 10 Then
                        htextPIM = " " & h8PIM.ToString
                    End If


                    Writer.WriteLine(hp8longname & "  " & h8gp & "   " & htextsh & "   " & h8g & "   " & h8a & "   " & h8p & "  " & htextpm & "   " & htextPIM & "    " & h8ppg & "    " & h8shg & "    " & h8gwg)
                End If

                ' Row 8, paired with the h9 counters.
                If Homeoffense(0, 8).Value = " " Or Homeoffense(0, 8).Value = "" Then
                Else
                    ' Ninth home forward's name, paired with the h9 counters.
                    hp9longname = Homeoffense(0, 8).Value
                    If hp9longname.Length > 21 Then
                        Do Until hp9longname.Length = 18
                            hp9longname = hp9longname.Substring(0, hp9longname.Length - 1)
                        Loop
                        hp9longname = hp9longname & "..."
                    Else
                        Do Until hp9longname.Length = 21
                            hp9longname = hp9longname & " "
                        Loop
                    End If

                    ' This shots text has its own local name, but it is padded by the same
                    ' below-10 rule.
                    Dim htextsh9 As String = h9sh.ToString
                    If h9sh < 10 Then
                        htextsh9 = " " & h9sh.ToString
                    Else
                        htextsh9 = h9sh.ToString
                    End If

                    Dim htextpm As String = h9pm.ToString
                    If h9pm > -1 Then
                        htextpm = " " & h9pm.ToString
                    End If

                    Dim htextPIM As String = h9PIM.ToString
                    If h9PIM < 10 Then
                        htextPIM = " " & h9PIM.ToString
                    End If

                    Writer.WriteLine(hp9longname & "  " & h9gp & "   " & htextsh9 & "   " & h9g & "   " & h9a & "   " & h9p & "  " & htextpm & "   " & htextPIM & "    " & h9ppg & "    " & h9shg & "    " & h9gwg)
                End If


                ' Row 9, the last home forward slot, paired with the h10 counters.
                If Homeoffense(0, 9).Value = " " Or Homeoffense(0, 9).Value = "" Then
                Else
                    ' Last home forward's name, paired with the h10 counters.
                    hp10longname = Homeoffense(0, 9).Value
                    If hp10longname.Length > 21 Then
                        Do Until hp10longname.Length = 18
                            hp10longname = hp10longname.Substring(0, hp10longname.Length - 1)
                        Loop
                        hp10longname = hp10longname & "..."
                    Else
                        Do Until hp10longname.Length = 21
                            hp10longname = hp10longname & " "
                        Loop
                    End If

                    Dim htextsh10 As String = h10sh.ToString
                    If h10sh < 10 Then
                        htextsh10 = " " & h10sh.ToString
                    Else
                        htextsh10 = h10sh.ToString
                    End If

                    Dim htextpm As String = h10pm.ToString
                    If h10pm > -1 Then
                        htextpm = " " & h10pm.ToString
                    End If

                    Dim htextPIM As String = h10PIM.ToString
                    If h10PIM < 10 Then
                        htextPIM = " " & h10PIM.ToString
                    End If

                    Writer.WriteLine(hp10longname & "  " & h10gp & "   " & htextsh10 & "   " & h10g & "   " & h10a & "   " & h10p & "  " & htextpm & "   " & htextPIM & "    " & h10ppg & "    " & h10shg & "    " & h10gwg)
                End If
                Writer.Flush()

                'Home defense
                If Homedefense(0, 0).Value = " " Or Homedefense(0, 0).Value = "" Then
                Else
                    ' Homedefense(0, k) pairs with the h{k+11} counters and follows the home
                    ' forwards with no heading of its own.
                    hp11longname = Homedefense(0, 0).Value
                    ' Home defense names use the same fit. A 21-character name passes through
                    ' unchanged.
                    If hp11longname.Length > 21 Then
                        Do Until hp11longname.Length = 18
                            hp11longname = hp11longname.Substring(0, hp11longname.Length - 1)
                        Loop
                        hp11longname = hp11longname & "..."
                    Else
                        Do Until hp11longname.Length = 21
                            hp11longname = hp11longname & " "
                        Loop
                    End If

                    ' Worked example: h11sh 11 stays "11".
                    Dim htextsh11 As String = h11sh.ToString
                    If h11sh < 10 Then
                        htextsh11 = " " & h11sh.ToString
                    Else
                        htextsh11 = h11sh.ToString
                    End If

                    Dim htextpm11 As String = h11pm.ToString
                    If h11pm > -1 Then
                        htextpm11 = " " & h11pm.ToString
                    End If

                    Dim htextPIM11 As String = h11PIM.ToString
                    If h11PIM < 10 Then
                        htextPIM11 = " " & h11PIM.ToString
                    End If

                    Writer.WriteLine(hp11longname & "  " & h11gp & "   " & htextsh11 & "   " & h11g & "   " & h11a & "   " & h11p & "  " & htextpm11 & "   " & htextPIM11 & "    " & h11ppg & "    " & h11shg & "    " & h11gwg)
                End If


                ' Row 1 of Homedefense, paired with the h12 counters.
                If Homedefense(0, 1).Value = " " Or Homedefense(0, 1).Value = "" Then
                Else
                    ' Second home defense name, paired with the h12 counters.
                    hp12longname = Homedefense(0, 1).Value
                    If hp12longname.Length > 21 Then
                        Do Until hp12longname.Length = 18
                            hp12longname = hp12longname.Substring(0, hp12longname.Length - 1)
                        Loop
                        hp12longname = hp12longname & "..."
                    Else
                        Do Until hp12longname.Length = 21
                            hp12longname = hp12longname & " "
                        Loop
                    End If

                    Dim htextsh12 As String = h12sh.ToString
                    If h12sh < 10 Then
                        htextsh12 = " " & h12sh.ToString
                    Else
                        htextsh12 = h12sh.ToString
                    End If

                    Dim htextpm12 As String = h12pm.ToString
                    If h12pm > -1 Then
                        htextpm12 = " " & h12pm.ToString
                    End If

                    Dim htextPIM12 As String = h12PIM.ToString
                    If h12PIM < 10 Then
                        htextPIM12 = " " & h12PIM.ToString
                    End If

                    Writer.WriteLine(hp12longname & "  " & h12gp & "   " & htextsh12 & "   " & h12g & "   " & h12a & "   " & h12p & "  " & htextpm12 & "   " & htextPIM12 & "    " & h12ppg & "    " & h12shg & "    " & h12gwg)
                End If


                ' Row 2, paired with the h13 counters.
                If Homedefense(0, 2).Value = " " Or Homedefense(0, 2).Value = "" Then
                Else
                    ' Third home defense name, paired with the h13 counters.
                    hp13longname = Homedefense(0, 2).Value
                    If hp13longname.Length > 21 Then
                        Do Until hp13longname.Length = 18
                            hp13longname = hp13longname.Substring(0, hp13longname.Length - 1)
                        Loop
                        hp13longname = hp13longname & "..."
                    Else
                        Do Until hp13longname.Length = 21
                            hp13longname = hp13longname & " "
                        Loop
                    End If

                    Dim htextsh13 As String = h13sh.ToString
                    If h13sh < 10 Then
                        htextsh13 = " " & h13sh.ToString
                    Else
                        htextsh13 = h13sh.ToString
                    End If

                    Dim htextpm13 As String = h13pm.ToString
                    If h13pm > -1 Then
                        htextpm13 = " " & h13pm.ToString
                    End If

                    Dim htextPIM13 As String = h13PIM.ToString
                    If h13PIM < 10 Then
                        htextPIM13 = " " & h13PIM.ToString
                    End If

                    Writer.WriteLine(hp13longname & "  " & h13gp & "   " & htextsh13 & "   " & h13g & "   " & h13a & "   " & h13p & "  " & htextpm13 & "   " & htextPIM13 & "    " & h13ppg & "    " & h13shg & "    " & h13gwg)
                End If


                ' Row 3, paired with the h14 counters.
                If Homedefense(0, 3).Value = " " Or Homedefense(0, 3).Value = "" Then
                Else
                    ' Fourth home defense name, paired with the h14 counters.
                    hp14longname = Homedefense(0, 3).Value
                    If hp14longname.Length > 21 Then
                        Do Until hp14longname.Length = 18
                            hp14longname = hp14longname.Substring(0, hp14longname.Length - 1)
                        Loop
                        hp14longname = hp14longname & "..."
                    Else
                        Do Until hp14longname.Length = 21
                            hp14longname = hp14longname & " "
                        Loop
                    End If

                    Dim htextsh14 As String = h14sh.ToString
                    If h14sh < 10 Then
                        htextsh14 = " " & h14sh.ToString
                    Else
                        htextsh14 = h14sh.ToString
                    End If

                    Dim htextpm14 As String = h14pm.ToString
                    If h14pm > -1 Then
                        htextpm14 = " " & h14pm.ToString
                    End If

                    Dim htextPIM14 As String = h14PIM.ToString
                    If h14PIM < 10 Then
                        htextPIM14 = " " & h14PIM.ToString
                    End If

                    Writer.WriteLine(hp14longname & "  " & h14gp & "   " & htextsh14 & "   " & h14g & "   " & h14a & "   " & h14p & "  " & htextpm14 & "   " & htextPIM14 & "    " & h14ppg & "    " & h14shg & "    " & h14gwg)
                End If


                ' Row 4, paired with the h15 counters.
                If Homedefense(0, 4).Value = " " Or Homedefense(0, 4).Value = "" Then
                Else
                    ' Fifth home defense name, paired with the h15 counters.
                    hp15longname = Homedefense(0, 4).Value
                    If hp15longname.Length > 21 Then
                        Do Until hp15longname.Length = 18
                            hp15longname = hp15longname.Substring(0, hp15longname.Length - 1)
                        Loop
                        hp15longname = hp15longname & "..."
                    Else
                        Do Until hp15longname.Length = 21
                            hp15longname = hp15longname & " "
                        Loop
                    End If

                    Dim htextsh15 As String = h15sh.ToString
                    If h15sh < 10 Then
                        htextsh15 = " " & h15sh.ToString
                    Else
                        htextsh15 = h15sh.ToString
                    End If

                    Dim htextpm15 As String = h15pm.ToString
                    If h15pm > -1 Then
                        htextpm15 = " " & h15pm.ToString
                    End If

                    Dim htextPIM15 As String = h15PIM.ToString
                    If h15PIM < 10 Then
                        htextPIM15 = " " & h15PIM.ToString
                    End If

                    Writer.WriteLine(hp15longname & "  " & h15gp & "   " & htextsh15 & "   " & h15g & "   " & h15a & "   " & h15p & "  " & htextpm15 & "   " & htextPIM15 & "    " & h15ppg & "    " & h15shg & "    " & h15gwg)
                End If

                ' Row 5, paired with the h16 counters.
                If Homedefense(0, 5).Value = " " Or Homedefense(0, 5).Value = "" Then
                Else
                    ' Sixth home defense name, paired with the h16 counters.
                    hp16longname = Homedefense(0, 5).Value
                    If hp16longname.Length > 21 Then
                        Do Until hp16longname.Length = 18
                            hp16longname = hp16longname.Substring(0, hp16longname.Length - 1)
                        Loop
                        hp16longname = hp16longname & "..."
                    Else
                        Do Until hp16longname.Length = 21
                            hp16longname = hp16longname & " "
                        Loop
                    End If

                    Dim htextsh16 As String = h16sh.ToString
                    If h16sh < 10 Then
                        htextsh16 = " " & h16sh.ToString
                    Else
                        htextsh16 = h16sh.ToString
                    End If

                    Dim htextpm16 As String = h16pm.ToString
                    If h16pm > -1 Then
                        htextpm16 = " " & h16pm.ToString
                    End If

                    Dim htextPIM16 As String = h16PIM.ToString
                    If h16PIM < 10 Then
                        htextPIM16 = " " & h16PIM.ToString
                    End If

                    Writer.WriteLine(hp16longname & "  " & h16gp & "   " & htextsh16 & "   " & h16g & "   " & h16a & "   " & h16p & "  " & htextpm16 & "   " & htextPIM16 & "    " & h16ppg & "    " & h16shg & "    " & h16gwg)
                End If


                ' Row 6, paired with the h17 counters.
                If Homedefense(0, 6).Value = " " Or Homedefense(0, 6).Value = "" Then
                Else
                    ' Seventh home defense name, paired with the h17 counters.
                    hp17longname = Homedefense(0, 6).Value
                    If hp17longname.Length > 21 Then
                        Do Until hp17longname.Length = 18
                            hp17longname = hp17longname.Substring(0, hp17longname.Length - 1)
                        Loop
                        hp17longname = hp17longname & "..."
                    Else
                        Do Until hp17longname.Length = 21
                            hp17longname = hp17longname & " "
                        Loop
                    End If

                    Dim htextsh17 As String = h17sh.ToString
                    If h17sh < 10 Then
                        htextsh17 = " " & h17sh.ToString
                    Else
                        htextsh17 = h17sh.ToString
                    End If

                    Dim htextpm17 As String = h17pm.ToString
                    If h17pm > -1 Then
                        htextpm17 = " " & h17pm.ToString
                    End If

                    Dim htextPIM17 As String = h17PIM.ToString
                    If h17PIM < 10 Then
                        htextPIM17 = " " & h17PIM.ToString
                    End If

                    Writer.WriteLine(hp17longname & "  " & h17gp & "   " & htextsh17 & "   " & h17g & "   " & h17a & "   " & h17p & "  " & htextpm17 & "   " & htextPIM17 & "    " & h17ppg & "    " & h17shg & "    " & h17gwg)
                End If


                ' Row 7, paired with the h18 counters.
                If Homedefense(0, 7).Value = " " Or Homedefense(0, 7).Value = "" Then
                Else
                    ' Eighth home defense name, paired with the h18 counters.
                    hp18longname = Homedefense(0, 7).Value
                    If hp18longname.Length > 21 Then
                        Do Until hp18longname.Length = 18
                            hp18longname = hp18longname.Substring(0, hp18longname.Length - 1)
                        Loop
                        hp18longname = hp18longname & "..."
                    Else
                        Do Until hp18longname.Length = 21
                            hp18longname = hp18longname & " "
                        Loop
                    End If

                    Dim htextsh18 As String = h18sh.ToString
                    If h18sh < 10 Then
                        htextsh18 = " " & h18sh.ToString
                    Else
                        htextsh18 = h18sh.ToString
                    End If

                    Dim htextpm18 As String = h18pm.ToString
                    If h18pm > -1 Then
                        htextpm18 = " " & h18pm.ToString
                    End If

                    Dim htextPIM18 As String = h18PIM.ToString
                    If h18PIM < 10 Then
                        htextPIM18 = " " & h18PIM.ToString
                    End If

                    Writer.WriteLine(hp18longname & "  " & h18gp & "   " & htextsh18 & "   " & h18g & "   " & h18a & "   " & h18p & "  " & htextpm18 & "   " & htextPIM18 & "    " & h18ppg & "    " & h18shg & "    " & h18gwg)
                End If


                ' Row 8, paired with the h19 counters.
                If Homedefense(0, 8).Value = " " Or Homedefense(0, 8).Value = "" Then
                Else
                    ' Ninth home defense name, paired with the h19 counters.
                    hp19longname = Homedefense(0, 8).Value
                    If hp19longname.Length > 21 Then
                        Do Until hp19longname.Length = 18
                            hp19longname = hp19longname.Substring(0, hp19longname.Length - 1)
                        Loop
                        hp19longname = hp19longname & "..."
                    Else
                        Do Until hp19longname.Length = 21
                            hp19longname = hp19longname & " "
                        Loop
                    End If

                    Dim htextsh19 As String = h19sh.ToString
                    If h19sh < 10 Then
                        htextsh19 = " " & h19sh.ToString
                    Else
                        htextsh19 = h19sh.ToString
                    End If

                    Dim htextpm19 As String = h19pm.ToString
                    If h19pm > -1 Then
                        htextpm19 = " " & h19pm.ToString
                    End If

                    Dim htextPIM19 As String = h19PIM.ToString
                    If h19PIM < 10 Then
                        htextPIM19 = " " & h19PIM.ToString
                    End If

                    Writer.WriteLine(hp19longname & "  " & h19gp & "   " & htextsh19 & "   " & h19g & "   " & h19a & "   " & h19p & "  " & htextpm19 & "   " & htextPIM19 & "    " & h19ppg & "    " & h19shg & "    " & h19gwg)
                End If


                ' Row 9, the last home defense slot, paired with the h20 counters.
                If Homedefense(0, 9).Value = " " Or Homedefense(0, 9).Value = "" Then
                Else
                    ' Last home defense name, paired with the h20 counters.
                    hp20longname = Homedefense(0, 9).Value
                    If hp20longname.Length > 21 Then
                        Do Until hp20longname.Length = 18
                            hp20longname = hp20longname.Substring(0, hp20longname.Length - 1)
                        Loop
                        hp20longname = hp20longname & "..."
                    Else
                        Do Until hp20longname.Length = 21
                            hp20longname = hp20longname & " "
                        Loop
                    End If

                    Dim htextsh20 As String = h20sh.ToString
                    If h20sh < 10 Then
                        htextsh20 = " " & h20sh.ToString
                    Else
                        htextsh20 = h20sh.ToString
                    End If

                    Dim htextpm20 As String = h20pm.ToString
                    If h20pm > -1 Then
                        htextpm20 = " " & h20pm.ToString
                    End If

                    Dim htextPIM20 As String = h20PIM.ToString
                    If h20PIM < 10 Then
                        htextPIM20 = " " & h20PIM.ToString
                    End If

                    ' This is the last skater row. A separator and the home goalie block follow
                    ' it.
                    Writer.WriteLine(hp20longname & "  " & h20gp & "   " & htextsh20 & "   " & h20g & "   " & h20a & "   " & h20p & "  " & htextpm20 & "   " & htextPIM20 & "    " & h20ppg & "    " & h20shg & "    " & h20gwg)
                End If

                Writer.Flush()

                ' A separator line sets the home goalie block apart from the home skater rows.
                Writer.WriteLine(" ")
                ' Uses the padded home team text, so the labels move with its width as at 962.
                Writer.WriteLine(htextname & " GOALIES        GP   GA  SH  SV  SV%")

                ' Homegoalie(0, k) pairs with the hg{k+1} counters and with hgscoresheet(3, k).
                If Homegoalie(0, 0).Value = " " Or Homegoalie(0, 0).Value = "" Then
                Else
                    ' Home goalie names use the same 21-character fit as everyone else.
                    hg1longname = Homegoalie(0, 0).Value
                    If hg1longname.Length > 21 Then
                        Do Until hg1longname.Length = 18
                            hg1longname = hg1longname.Substring(0, hg1longname.Length - 1)
                        Loop
                        hg1longname = hg1longname & "..."
                    Else
                        Do Until hg1longname.Length = 21
                            hg1longname = hg1longname & " "
                        Loop
                    End If

                    ' Home goalies are tested on shots against, not games played. A goalie who
                    ' played but faced no shot gets the placeholder here, while the visitor rule
                    ' at 978 would print his numbers.
                    If hg1sh = 0 Then
                        ' A home goalie without a recorded shot gets this line, even if games
                        ' played is set.
                        Writer.WriteLine(hg1longname & "   No stats collected")
                    Else

                        Dim htextga As String = hg1ga.ToString
                        ' Worked example: hg1ga 2 gives " 2".
                        If hg1ga < 10 Then
                            htextga = " " & hg1ga.ToString
                        Else
                            htextga = hg1ga.ToString
                        End If

                        Dim htextsh As String = hg1sh.ToString
                        If hg1sh < 10 Then
                            htextsh = " " & hg1sh.ToString
                        Else
                            htextsh = hg1sh.ToString
                        End If

                        Dim htextsv As String = hg1sv.ToString
                        If hg1sv < 10 Then
                            htextsv = " " & hg1sv.ToString
                        Else
                            htextsv = hg1sv.ToString
                        End If

                        ' hgscoresheet(3, 0) must hold numeric text for CInt, as at 1002.
                        Dim htextsvp As String = hgscoresheet(3, 0).Value
                        ' As on the visitor side, a decimal text is rounded by CInt only for this
                        ' test, and the printed text stays the cell's own.
                        If CInt(hgscoresheet(3, 0).Value) < 10 Then
                            htextsvp = " " & hgscoresheet(3, 0).Value & "%"
                        Else
                            htextsvp = hgscoresheet(3, 0).Value & "%"
                        End If

                        Writer.WriteLine(hg1longname & "  " & hg1gp & "   " & htextga & "  " & htextsh & "  " & htextsv & "  " & htextsvp)
                    End If
                End If
                ' Goalie row 1, paired with the hg2 counters and hgscoresheet(3, 1).
                If Homegoalie(0, 1).Value = " " Or Homegoalie(0, 1).Value = "" Then
                Else
                    hg2longname = Homegoalie(0, 1).Value
                    If hg2longname.Length > 21 Then
                        Do Until hg2longname.Length = 18
                            hg2longname = hg2longname.Substring(0, hg2longname.Length - 1)
                        Loop
                        hg2longname = hg2longname & "..."
                    Else
                        Do Until hg2longname.Length = 21
                            hg2longname = hg2longname & " "
                        Loop
                    End If

                    ' Second home goalie, also tested on shots against rather than on games
                    ' played.
                    If hg2sh = 0 Then
                        Writer.WriteLine(hg2longname & "   No stats collected")
                    Else
                        Dim htextga As String = hg2ga.ToString
                        If hg2ga < 10 Then
                            htextga = " " & hg2ga.ToString
                        Else
                            htextga = hg2ga.ToString
                        End If

                        Dim htextsh As String = hg2sh.ToString
                        If hg2sh < 10 Then
                            htextsh = " " & hg2sh.ToString
                        Else
                            htextsh = hg2sh.ToString
                        End If

                        Dim htextsv As String = hg2sv.ToString
                        If hg2sv < 10 Then
                            htextsv = " " & hg2sv.ToString
                        Else
                            htextsv = hg2sv.ToString
                        End If

                        Dim htextsvp As String = hgscoresheet(3, 1).Value
                        If CInt(hgscoresheet(3, 1).Value) < 10 Then
                            htextsvp = " " & hgscoresheet(3, 1).Value & "%"
                        Else
                            htextsvp = hgscoresheet(3, 1).Value & "%"
                        End If

                        ' The home goalie header uses the home team text, so this row lines up
                        ' with it only when that text is six characters wide.
                        Writer.WriteLine(hg2longname & "  " & hg2gp & "   " & htextga & "  " & htextsh & "  " & htextsv & "  " & htextsvp)
                    End If
                End If
                ' Goalie row 2, paired with the hg3 counters and hgscoresheet(3, 2).
                If Homegoalie(0, 2).Value = " " Or Homegoalie(0, 2).Value = "" Then
                Else
                    hg3longname = Homegoalie(0, 2).Value
                    If hg3longname.Length > 21 Then
                        Do Until hg3longname.Length = 18
                            hg3longname = hg3longname.Substring(0, hg3longname.Length - 1)
                        Loop
                        hg3longname = hg3longname & "..."
                    Else
                        Do Until hg3longname.Length = 21
                            hg3longname = hg3longname & " "
                        Loop
                    End If

                    ' Third home goalie, tested on shots against like the first two.
                    If hg3sh = 0 Then
                        Writer.WriteLine(hg3longname & "   No stats collected")
                    Else

                        Dim htextga As String = hg3ga.ToString
                        If hg3ga < 10 Then
                            htextga = " " & hg3ga.ToString
                        Else
                            htextga = hg3ga.ToString
                        End If

                        Dim htextsh As String = hg3sh.ToString
                        If hg3sh < 10 Then
                            htextsh = " " & hg3sh.ToString
                        Else
                            htextsh = hg3sh.ToString
                        End If

                        Dim htextsv As String = hg3sv.ToString
                        If hg3sv < 10 Then
                            htextsv = " " & hg3sv.ToString
                        Else
                            htextsv = hg3sv.ToString
                        End If

                        Dim htextsvp As String = hgscoresheet(3, 2).Value
                        If CInt(hgscoresheet(3, 2).Value) < 10 Then
                            htextsvp = " " & hgscoresheet(3, 2).Value & "%"
                        Else
                            htextsvp = hgscoresheet(3, 2).Value & "%"
                        End If

                        Writer.WriteLine(hg3longname & "  " & hg3gp & "   " & htextga & "  " & htextsh & "  " & htextsv & "  " & htextsvp)
                    End If
                End If
                ' The separator after the home goalies ends the box-score section.
                Writer.WriteLine(" ")
            End If

            ' Play-by-play is the last section and is written verbatim with Write, so the file
            ' ends wherever that text ends.
            If TXTpxp.Checked = True Then
                ' gamesummary is written without any added heading, so the play-by-play follows
                ' directly after whatever section came before it.
                Writer.Write(gamesummary.Text)

            End If

            ' Only the folder of the confirmed path is kept. It is reached only when every chosen
            ' section was written without an exception.
            MyFile = System.IO.Path.GetDirectoryName(saveTXT.FileName)
            ' Stored only on this path. Cancelling the dialog or hitting an exception leaves the
            ' setting pointing at the previous folder.
            My.Settings.InitialSave = MyFile

            ' The folder is stored before Close, so an error raised by Close itself still leaves
            ' the new folder remembered.
            Writer.Close()
            End Using

        Catch ex As Exception
            ' Only the exception message is shown. Any lines already written stay in the file,
            ' because nothing here deletes it.
            MessageBox.Show(ex.Message, "Save")
        End Try
    End Sub

End Class
