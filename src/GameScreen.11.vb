' Simulates what happens at a stoppage, one call per stoppage. If a delayed penalty is pending,
' the call saved in the DELPEN fields is logged and put into the offending team's box. Otherwise
' one skater per team is picked from the lineup grids, the side to penalize is chosen from their
' ratings, and a dice roll picks a minor, double minor, roughing, fight or injury. That call is
' whistled at once or saved as a delayed penalty, which the next call books because DELAYEDPENALTY
' is tested first. Each team's box is four slots of check, type, time and order fields, with "---"
' marking a free slot. At 00:00 the method frees expired slots and sets periodend.
Partial Public Class GameScreen
    Inherits Form

    ''' <summary>
    ''' Runs at a stoppage. It either resolves a pending delayed penalty, or rolls a new event: pick
    ''' one skater per team, decide who is penalized, roll the infraction, then whistle it now,
    ''' delay it, or play on.
    ''' </summary>
    Public Sub penaltyroll()

        ' A delayed penalty is being resolved. The call saved in the DELPEN fields goes into the
        ' box now.
        If DELAYEDPENALTY = True Then
            ' Clearing the flag first means the next call takes the rolling branch. The DELPEN
            ' fields are not cleared here; the booking below reads them as they stand.
            DELAYEDPENALTY = False

            ' A goalie hidden when the delay began is shown again while the button still reads
            ' "PULL". The button text must be at least four characters long for Substring.
            If vpull.Text.Substring(0, 4) = "PULL" Then
                ' Both teams are checked, not only the side whose goalie was hidden when the delay
                ' began. Making a goalie that is already visible visible again has no effect.
                vgk.Visible = True
            End If
            If hpull.Text.Substring(0, 4) = "PULL" Then
                hgk.Visible = True
            End If


            ' The whistle flag is raised before clockrollspecial runs, so the clock routine is
            ' called with play marked as stopped.
            whistle = True

            ' For each team, one of its two goalie controls is made visible. The pull button is
            ' shown when it reads "REPLACE G"; in any other state the change-goalie control is
            ' shown instead.
            If vpull.Text = "REPLACE G" Then
                vpull.Visible = True
            Else : changevgoalie.Visible = True
            End If
            If hpull.Text = "REPLACE G" Then
                hpull.Visible = True
            Else : Changehgoalie.Visible = True
            End If
            clockrollspecial()
            ' The narration uses the DELPEN fields saved when the delay began, not the current
            ' vpenname or hpenname.
            pxp.Text = "There's the touch, and the whistle... " + DELPENPLAYER + " is heading to the box for " + DELPENNAME + "..."
            touchwhistle()
            ' A faceoffline of -1 is also set on the other whistled-penalty paths below, after the
            ' whistle sound routine runs.
            faceoffline = -1

            ' A double minor calls the assign routine twice and logs "(4:00)". Every other saved
            ' type is logged with no length and runs the assign routine once. This branch uses the
            ' delayed assign routines, and the instant path below uses vassignminorpen and
            ' hassignminorpen.
            If DELPENTYPE = "dm" Then
                pxp.Text = pxp.Text + " That's a double minor!..."
                If DELPENSIDE = "v" Then
                    ' Within this method, firstpenalty is set only in this delayed branch. It
                    ' records the side of the call being booked.
                    firstpenalty = "v"
                    ' The log line reads "(period) antitime team player - infraction", with "
                    ' (4:00)" added for a double minor. The & next to period joins the number as
                    ' text; with period 2 the line starts "(2) ".
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & DELPENPLAYER & " - " & DELPENNAME & " (4:00)")
                    vassigndelminorpen()
                    vassigndelminorpen()
                Else
                    firstpenalty = "h"
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & DELPENPLAYER & " - " & DELPENNAME & " (4:00)")
                    hassigndelminorpen()
                    hassigndelminorpen()
                End If
            Else
                If DELPENSIDE = "v" Then
                    firstpenalty = "v"
                    ' A plain minor is logged with no length suffix. Only "min" or "dm" can be
                    ' saved in DELPENTYPE, because a coincidental-roughing call is always whistled
                    ' at once and never delayed.
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & DELPENPLAYER & " - " & DELPENNAME)
                    vassigndelminorpen()
                Else
                    firstpenalty = "h"
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & DELPENPLAYER & " - " & DELPENNAME)
                    hassigndelminorpen()
                End If
            End If

            ' The resolved call goes to the first free slot of the offending team's box. Anything
            ' not "dm" is booked as a 2:00 minor.
            If DELPENSIDE = "v" Then
                ' The box counter goes up by one for each booked call, whether it is a minor or a
                ' double minor.
                vboxtotal = vboxtotal + 1
                ' Slots fill in order 1 to 4. The fourth slot is written without a check; the
                ' box-full test made when the delay began drops any call that would need a fifth
                ' slot.
                If vpen1check = "---" Then
                    vpen1check = DELPENPLAYER
                    ' The If/ElseIf covers both possible types, so the slot never keeps an old
                    ' type or time. A saved "min" becomes min 2:00 and a saved "dm" becomes dm
                    ' 4:00.
                    If DELPENTYPE <> "dm" Then
                        vpen1type = "min"
                        vpen1time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        vpen1type = "dm"
                        vpen1time = "4:00"
                    End If
                    ' The box label is the time, two spaces, then the name. A double minor for a
                    ' visitor reads "4:00" followed by two spaces and the skater's name.
                    vbox1.Text = vpen1time + "  " + DELPENPLAYER
                    ' Each boxed penalty gets the next counter value, so slots can be compared by
                    ' when they were filled.
                    vpenorder = vpenorder + 1
                    vpen1order = vpenorder
                ElseIf vpen2check = "---" Then
                    ' Slot 2 is used only when slot 1 is taken. The order counter lets later code
                    ' tell which of two filled slots was filled first.
                    vpen2check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        vpen2type = "min"
                        vpen2time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        vpen2type = "dm"
                        vpen2time = "4:00"
                    End If
                    vbox2.Text = vpen2time + "  " + DELPENPLAYER
                    vpenorder = vpenorder + 1
                    vpen2order = vpenorder
                ElseIf vpen3check = "---" Then
                    vpen3check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        vpen3type = "min"
                        vpen3time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        vpen3type = "dm"
                        vpen3time = "4:00"
                    End If
                    vbox3.Text = vpen3time + "  " + DELPENPLAYER
                    vpenorder = vpenorder + 1
                    vpen3order = vpenorder
                Else
                    ' This is the same booking as slots 1 to 3, written without the free-slot
                    ' test.
                    vpen4check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        vpen4type = "min"
                        vpen4time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        vpen4type = "dm"
                        vpen4time = "4:00"
                    End If
                    vbox4.Text = vpen4time + "  " + DELPENPLAYER
                    vpenorder = vpenorder + 1
                    vpen4order = vpenorder
                End If
            ElseIf DELPENSIDE = "h" Then
                ' This home block is the same as the visitor block above, but uses the h-prefixed
                ' slot fields and labels.
                hboxtotal = hboxtotal + 1
                If hpen1check = "---" Then
                    hpen1check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        hpen1type = "min"
                        hpen1time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        hpen1type = "dm"
                        hpen1time = "4:00"
                    End If
                    hbox1.Text = hpen1time + "  " + DELPENPLAYER
                    hpenorder = hpenorder + 1
                    hpen1order = hpenorder
                ElseIf hpen2check = "---" Then
                    hpen2check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        hpen2type = "min"
                        hpen2time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        hpen2type = "dm"
                        hpen2time = "4:00"
                    End If
                    hbox2.Text = hpen2time + "  " + DELPENPLAYER
                    hpenorder = hpenorder + 1
                    hpen2order = hpenorder
                ElseIf hpen3check = "---" Then
                    hpen3check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        hpen3type = "min"
                        hpen3time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        hpen3type = "dm"
                        hpen3time = "4:00"
                    End If
                    hbox3.Text = hpen3time + "  " + DELPENPLAYER
                    hpenorder = hpenorder + 1
                    hpen3order = hpenorder
                Else
                    ' The fourth home slot is written without a check; the box-full test made when
                    ' the delay began drops any call that would need a fifth slot.
                    hpen4check = DELPENPLAYER
                    If DELPENTYPE <> "dm" Then
                        hpen4type = "min"
                        hpen4time = "2:00"
                    ElseIf DELPENTYPE = "dm" Then
                        hpen4type = "dm"
                        hpen4time = "4:00"
                    End If
                    hbox4.Text = hpen4time + "  " + DELPENPLAYER
                    hpenorder = hpenorder + 1
                    hpen4order = hpenorder
                End If
            End If
            ' penaltytwo is raised only on this path, after both the log entry and the box slot
            ' are written.
            penaltytwo = True
        Else
            ' Both names are cleared and then assigned at once from the lineup grids below. Later,
            ' an empty name marks a skater who was left out of the call because he was already
            ' boxed.
            hpenname = ""
            vpenname = ""


            ' Zones below 3 pair home offense against visitor defense. Zones 3 and up pair home
            ' defense against visitor offense. The dice give the starting row.
            If zone < 3 Then
                ' Column 0 of each grid row holds the skater's name. yellowdice picks the home row
                ' and whitedice the visitor row. The search loops below assume rows 0 to 9 and
                ' wrap at 10.
                hpenname = Homeoffense(0, yellowdice).Value
                vpenname = visitordefense(0, whitedice).Value

                ' The loop moves the shared yellowdice field itself. After this block it holds the
                ' row actually chosen, not the row that was rolled.
                If hostatus(yellowdice) = "OUT" Or hpenname.Substring(0, 1) = " " Then
                    ' Steps through rows 0 to 9, wrapping back to 0, until it finds a skater whose
                    ' status is not "OUT" and whose name does not start with a space. At least one
                    ' such row must exist or the loop never ends. Names must be non-empty for
                    ' Substring.
                    While Not (hostatus(yellowdice) <> "OUT" And hpenname.Substring(0, 1) <> " ")
                        ' Example: a roll of 8 where rows 8 and 9 are "OUT" steps 8 to 9, wraps to
                        ' 0, and stops at row 0 if that skater is active and named.
                        yellowdice += 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        hpenname = Homeoffense(0, yellowdice).Value
                    End While

                End If

                ' The visitor defense search works the same way, using vdstatus with the same row
                ' index as the grid. It moves whitedice to the row it finds.
                If vdstatus(whitedice) = "OUT" Or vpenname.Substring(0, 1) = " " Then
                    While Not (vdstatus(whitedice) <> "OUT" And vpenname.Substring(0, 1) <> " ")
                        whitedice += 1
                        If whitedice = 10 Then
                            whitedice = 0
                        End If
                        vpenname = visitordefense(0, whitedice).Value
                    End While

                End If
            Else
                ' zone is compared as a number and can hold 2.5, which is set elsewhere in this
                ' method. Since 2.5 is below 3, a zone of 2.5 pairs home offense with visitor
                ' defense in the branch above.
                hpenname = Homedefense(0, yellowdice).Value
                vpenname = visitoroffense(0, whitedice).Value

                ' The home defense search uses hdstatus and wraps yellowdice in the same way.
                If hdstatus(yellowdice) = "OUT" Or hpenname.Substring(0, 1) = " " Then
                    While Not (hdstatus(yellowdice) <> "OUT" And hpenname.Substring(0, 1) <> " ")
                        yellowdice += 1
                        If yellowdice = 10 Then
                            yellowdice = 0
                        End If
                        hpenname = Homedefense(0, yellowdice).Value
                    End While

                End If

                ' The visitor offense search uses vostatus and wraps whitedice in the same way.
                If vostatus(whitedice) = "OUT" Or vpenname.Substring(0, 1) = " " Then
                    While Not (vostatus(whitedice) <> "OUT" And vpenname.Substring(0, 1) <> " ")
                        whitedice += 1
                        If whitedice = 10 Then
                            whitedice = 0
                        End If
                        vpenname = visitoroffense(0, whitedice).Value
                    End While
                End If
            End If


            ' A rolled skater who already holds a box slot cannot take a new call. If both are
            ' boxed, there is no call. If only one is boxed, his name is cleared and the call goes
            ' to the other team without a rating comparison.
            If (vpenname = vpen1check Or vpenname = vpen2check Or vpenname = vpen3check Or vpenname = vpen4check) And (hpenname = hpen1check Or hpenname = hpen2check Or hpenname = hpen3check Or hpenname = hpen4check) Then
                ' penison holds the chosen side: "n" for no call, "v" for visitor, "h" for home,
                ' "d" for both. Clearing both names here means a later injury roll finds no one to
                ' injure.
                penison = "n"
                vpenname = ""
                hpenname = ""
            ElseIf vpenname <> vpen1check And vpenname <> vpen2check And vpenname <> vpen3check And vpenname <> vpen4check And (hpenname = hpen1check Or hpenname = hpen2check Or hpenname = hpen3check Or hpenname = hpen4check) Then
                ' The visitor skater is free and the home skater is boxed, so the call goes to the
                ' visitors. hpenname is cleared so home cannot be named later in this call.
                penison = "v"
                hpenname = ""
            ElseIf hpenname <> hpen1check And hpenname <> hpen2check And hpenname <> hpen3check And hpenname <> hpen4check And (vpenname = vpen1check Or vpenname = vpen2check Or vpenname = vpen3check Or vpenname = vpen4check) Then
                ' Example: the visitor skater matches vpen2check and the home skater matches no
                ' slot. The call goes to home and vpenname is cleared.
                penison = "h"
                vpenname = ""
            Else
                ' The rating is column 4 of the row whose name matches, searched in defense rows
                ' first and then offense rows. Example: a name in visitor defense row 3 gives
                ' visitordefense(4, 3).
                If vpenname = visitordefense(0, 0).Value Then
                    ' CInt throws if the cell text does not convert to a number. If no row matches
                    ' the name, vpenrat keeps whatever value it held before this call.
                    vpenrat = CInt(visitordefense(4, 0).Value)
                ElseIf vpenname = visitordefense(0, 1).Value Then
                    vpenrat = CInt(visitordefense(4, 1).Value)
                ElseIf vpenname = visitordefense(0, 2).Value Then
                    vpenrat = CInt(visitordefense(4, 2).Value)
                ElseIf vpenname = visitordefense(0, 3).Value Then
                    vpenrat = CInt(visitordefense(4, 3).Value)
                ElseIf vpenname = visitordefense(0, 4).Value Then
                    vpenrat = CInt(visitordefense(4, 4).Value)
                ElseIf vpenname = visitordefense(0, 5).Value Then
                    vpenrat = CInt(visitordefense(4, 5).Value)
                ElseIf vpenname = visitordefense(0, 6).Value Then
                    vpenrat = CInt(visitordefense(4, 6).Value)
                ElseIf vpenname = visitordefense(0, 7).Value Then
                    vpenrat = CInt(visitordefense(4, 7).Value)
                ElseIf vpenname = visitordefense(0, 8).Value Then
                    vpenrat = CInt(visitordefense(4, 8).Value)
                ElseIf vpenname = visitordefense(0, 9).Value Then
                    vpenrat = CInt(visitordefense(4, 9).Value)
                ElseIf vpenname = visitoroffense(0, 0).Value Then
                    vpenrat = CInt(visitoroffense(4, 0).Value)
                ElseIf vpenname = visitoroffense(0, 1).Value Then
                    vpenrat = CInt(visitoroffense(4, 1).Value)
                ElseIf vpenname = visitoroffense(0, 2).Value Then
                    vpenrat = CInt(visitoroffense(4, 2).Value)
                ElseIf vpenname = visitoroffense(0, 3).Value Then
                    vpenrat = CInt(visitoroffense(4, 3).Value)
                ElseIf vpenname = visitoroffense(0, 4).Value Then
                    vpenrat = CInt(visitoroffense(4, 4).Value)
                ElseIf vpenname = visitoroffense(0, 5).Value Then
                    vpenrat = CInt(visitoroffense(4, 5).Value)
                ElseIf vpenname = visitoroffense(0, 6).Value Then
                    vpenrat = CInt(visitoroffense(4, 6).Value)
                ElseIf vpenname = visitoroffense(0, 7).Value Then
                    vpenrat = CInt(visitoroffense(4, 7).Value)
                ElseIf vpenname = visitoroffense(0, 8).Value Then
                    vpenrat = CInt(visitoroffense(4, 8).Value)
                ElseIf vpenname = visitoroffense(0, 9).Value Then
                    vpenrat = CInt(visitoroffense(4, 9).Value)
                End If

                ' Home ratings are looked up the same way, defense rows before offense rows. An
                ' unmatched name leaves hpenrat unchanged.
                If hpenname = Homedefense(0, 0).Value Then
                    hpenrat = CInt(Homedefense(4, 0).Value)
                ElseIf hpenname = Homedefense(0, 1).Value Then
                    hpenrat = CInt(Homedefense(4, 1).Value)
                ElseIf hpenname = Homedefense(0, 2).Value Then
                    hpenrat = CInt(Homedefense(4, 2).Value)
                ElseIf hpenname = Homedefense(0, 3).Value Then
                    hpenrat = CInt(Homedefense(4, 3).Value)
                ElseIf hpenname = Homedefense(0, 4).Value Then
                    hpenrat = CInt(Homedefense(4, 4).Value)
                ElseIf hpenname = Homedefense(0, 5).Value Then
                    hpenrat = CInt(Homedefense(4, 5).Value)
                ElseIf hpenname = Homedefense(0, 6).Value Then
                    hpenrat = CInt(Homedefense(4, 6).Value)
                ElseIf hpenname = Homedefense(0, 7).Value Then
                    hpenrat = CInt(Homedefense(4, 7).Value)
                ElseIf hpenname = Homedefense(0, 8).Value Then
                    hpenrat = CInt(Homedefense(4, 8).Value)
                ElseIf hpenname = Homedefense(0, 9).Value Then
                    hpenrat = CInt(Homedefense(4, 9).Value)
                ElseIf hpenname = Homeoffense(0, 0).Value Then
                    hpenrat = CInt(Homeoffense(4, 0).Value)
                ElseIf hpenname = Homeoffense(0, 1).Value Then
                    hpenrat = CInt(Homeoffense(4, 1).Value)
                ElseIf hpenname = Homeoffense(0, 2).Value Then
                    hpenrat = CInt(Homeoffense(4, 2).Value)
                ElseIf hpenname = Homeoffense(0, 3).Value Then
                    hpenrat = CInt(Homeoffense(4, 3).Value)
                ElseIf hpenname = Homeoffense(0, 4).Value Then
                    hpenrat = CInt(Homeoffense(4, 4).Value)
                ElseIf hpenname = Homeoffense(0, 5).Value Then
                    hpenrat = CInt(Homeoffense(4, 5).Value)
                ElseIf hpenname = Homeoffense(0, 6).Value Then
                    hpenrat = CInt(Homeoffense(4, 6).Value)
                ElseIf hpenname = Homeoffense(0, 7).Value Then
                    hpenrat = CInt(Homeoffense(4, 7).Value)
                ElseIf hpenname = Homeoffense(0, 8).Value Then
                    hpenrat = CInt(Homeoffense(4, 8).Value)
                ElseIf hpenname = Homeoffense(0, 9).Value Then
                    hpenrat = CInt(Homeoffense(4, 9).Value)
                End If

                ' Ratings within ten points of each other put the call on both sides ("d").
                ' Otherwise the higher-rated skater's team is penalized. Example: visitor 85 and
                ' home 78 differ by 7, so "d"; visitor 90 and home 78 differ by 12, so "v".
                If (vpenrat <= hpenrat And (vpenrat + 10) >= hpenrat) Or (hpenrat <= vpenrat And (hpenrat + 10) >= vpenrat) Then
                    penison = "d"
                ElseIf vpenrat > hpenrat Then
                    ' Ties and gaps up to ten are taken by the first test, so "v" needs a visitor
                    ' rating more than ten above home. Example: visitor 90 and home 79 differ by
                    ' 11, so "v".
                    penison = "v"
                Else : penison = "h"
                End If
                ' The doubling happens after the side is chosen, so it only changes the later
                ' fight threshold. Example: a rating of 45 becomes 90 and clears the 82 bar in the
                ' single-team fight roll. The both-sides rolls take their ratings from HighLine
                ' instead, so the doubling does not reach them.
                If fightorinjury = True And fightcount < 4 Then
                    vpenrat = vpenrat * 2
                    hpenrat = hpenrat * 2

                End If
            End If

            Dim rolldice As Integer
            ' One roll serves whichever table applies below. It is drawn even when penison is
            ' already "n".
            rolldice = Dice.Next(0, 10)
            ' No both-sides call is rolled in any period after the third.
            If penison = "d" And period > 3 Then
                ' Only both-sides calls are removed here. Single-team calls are still rolled after
                ' the third period.
                penison = "n"
            End If

            If penison = "n" Then

            ElseIf penison = "v" Or penison = "h" Then
                ' Both fields are cleared first. A roll that gives no call, such as 9, then leaves
                ' them empty instead of keeping the previous stoppage's call.
                penaltyname = ""
                penaltytype = ""
                ' rolldice is 0 to 9, since Next(0, 10) excludes 10. A roll of 9 gives no call,
                ' and so does 5 outside zones 1 and 4. A roll of 0 injures the other team's skater
                ' instead of calling a penalty.
                Select Case rolldice
                    Case 1
                        ' Example: in zone 1 a roll of 1 gives cross-checking, a minor. In zone
                        ' 2.5 the same roll gives holding, also a minor.
                        If zone = 1 Or zone = 4 Then
                            penaltyname = "cross-checking"
                            penaltytype = "min"
                        Else
                            penaltyname = "holding"
                            penaltytype = "min"
                        End If
                    Case 2
                        penaltyname = "interference"
                        penaltytype = "min"
                    Case 3
                        penaltyname = "high sticking"
                        penaltytype = "min"
                    Case 4
                        penaltyname = "slashing"
                        penaltytype = "min"
                    Case 5
                        If zone = 1 Or zone = 4 Then
                            penaltyname = "high sticking"
                            ' A double minor can only be rolled in zones 1 and 4. In any other
                            ' zone a roll of 5 cancels the call.
                            penaltytype = "dm"
                        Else
                            penison = "n"
                        End If

                    Case 6
                        penaltyname = "tripping"
                        penaltytype = "min"
                    Case 7
                        penaltyname = "hooking"
                        penaltytype = "min"
                    Case 8
                        ' Both names are set only when neither skater was already boxed. Fighting
                        ' needs both ratings above 82 and ComboBox7 at index 0; otherwise both
                        ' skaters get coincidental roughing. With one name cleared, the lone
                        ' skater takes an ordinary roughing minor.
                        If vpenname <> "" And hpenname <> "" Then

                            ' Example: ratings 83 and 90 with ComboBox7 at index 0 give a fighting
                            ' major. Ratings 82 and 90 give coincidental roughing, because the
                            ' test is strictly above 82.
                            If vpenrat > 82 And hpenrat > 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                                penaltyname = "fighting"
                                ' A fight keeps penison "v" or "h", but it is always whistled at
                                ' once and handled by the fighting branch below, which logs both
                                ' skaters.
                                penaltytype = "maj"
                            Else
                                penaltyname = "roughing"
                                ' "cmin" on a single side skips the single-team booking below. It
                                ' reaches the final branch, which boxes both skaters.
                                penaltytype = "cmin"
                            End If

                        Else
                            penaltyname = "roughing"
                            ' The lone skater is the one whose name was not cleared. A plain "min"
                            ' type sends him through the normal single-team booking.
                            penaltytype = "min"
                        End If
                    Case 9
                        penison = "n"
                    Case 0
                        ' penaltytype stays empty for an injury. It is not a box call, so the box
                        ' checks and the booking skip it.
                        penaltyname = "injurylo"
                End Select
            Else
                ' A both-sides call keeps a separate name and type for each team, so all four
                ' fields are cleared before the roll fills them.
                vpenaltyname = ""
                vpenaltytype = ""
                hpenaltyname = ""
                hpenaltytype = ""
                ' ComboBox6 at index 1 switches off both-sides events. Otherwise rolls 1 to 6, six
                ' chances in ten, give nothing.
                If TeamSelect.ComboBox6.SelectedIndex = 1 Then
                    penison = "n"
                Else

                    Select Case rolldice
                        Case 1 To 6
                            penison = "n"
                        Case 7
                            ' A roll of 7 gives coincidental roughing to the two skaters already
                            ' rolled above. HighLine is not used.
                            hpenaltyname = "roughing"
                            hpenaltytype = "cmin"
                            vpenaltyname = "roughing"
                            vpenaltytype = "cmin"
                        Case 8
                            ' HighLine supplies the skaters and ratings for this roughing call,
                            ' replacing the names and ratings rolled above.
                            HighLine()
                            vpenname = vpennameHIGHLINE
                            hpenname = hpennameHIGHLINE
                            vpenrat = vpenratHIGHLINE
                            hpenrat = hpenratHIGHLINE
                            hpenaltyname = "roughing"
                            hpenaltytype = "cmin"
                            vpenaltyname = "roughing"
                            vpenaltytype = "cmin"
                        Case 9
                            HighLine()
                            vpenname = vpennameHIGHLINE
                            hpenname = hpennameHIGHLINE
                            vpenrat = vpenratHIGHLINE
                            hpenrat = hpenratHIGHLINE
                            ' This fight bar is 82 or more, one point lower than the above-82 bar
                            ' in the single-team roll.
                            If vpenrat >= 82 And hpenrat >= 82 And TeamSelect.ComboBox7.SelectedIndex = 0 Then
                                ' Example: ratings 82 and 85 with ComboBox7 at index 0 fight here.
                                ' The same pair would only get roughing in the single-team roll.
                                hpenaltyname = "fighting"
                                hpenaltytype = "maj"
                                vpenaltyname = "fighting"
                                vpenaltytype = "maj"
                            Else
                                hpenaltyname = "roughing"
                                hpenaltytype = "cmin"
                                vpenaltyname = "roughing"
                                vpenaltytype = "cmin"
                            End If


                        Case 0
                            ' Both teams' skaters are hurt. No penalty type is set, so no box slot
                            ' is filled for this event.
                            vpenaltyname = "injurybo"
                            hpenaltyname = "injurybo"

                    End Select
                End If

            End If




            ' No box check is needed for no call or an injury, since neither puts anyone in the
            ' box.
            If penison = "n" Or penaltyname = "injurylo" Or vpenaltyname = "injurybo" Then

            ElseIf penison = "v" Then
                If penaltyname = "fighting" Or penaltytype = "cmin" Then
                    ' A fight or coincidental roughing ("cmin") sends both skaters off, so it is
                    ' dropped when either team has all four box slots filled. Other single-team
                    ' calls check only the penalized team.
                    If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                        ' For a fight or coincidental roughing, both box tests run, so a full box
                        ' on either team drops the call.
                        penison = "n"
                    End If

                    If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                        penison = "n"
                    End If
                Else

                    ' A plain single-team call on the visitors checks only the visitors' four
                    ' slots. Home box state does not matter here.
                    If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                        penison = "n"

                    End If
                End If


            ElseIf penison = "h" Then
                If penaltyname = "fighting" Or penaltytype = "cmin" Then
                    If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                        penison = "n"
                    End If

                    If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                        penison = "n"
                    End If
                Else
                    ' A home minor or double minor is dropped only when all four home slots are
                    ' filled.
                    If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                        penison = "n"
                    End If
                End If

            Else
                ' A both-sides call is dropped when either team's box is full.
                If vpen1check <> "---" And vpen2check <> "---" And vpen3check <> "---" And vpen4check <> "---" Then
                    penison = "n"

                End If


                If hpen1check <> "---" And hpen2check <> "---" And hpen3check <> "---" And hpen4check <> "---" Then
                    penison = "n"
                End If
            End If

            ' The call is whistled at once for injuries, both-sides calls, fights, coincidental
            ' roughing, or a penalty on the team that holds the puck. A single-team penalty on the
            ' side without the puck is delayed, and play goes on.
            If penaltyname = "injurylo" Or vpenaltyname = "injurybo" Or penison = "d" Or (penaltyname = "fighting" And penison <> "n") Or (vpossession = True And penison = "v") Or (vpossession = False And penison = "h") Or penaltytype = "cmin" Then
                ' Example: with vpossession True, a "v" minor is whistled here at once, while an
                ' "h" minor goes to the delayed branch below.
                delayedorinstant = "instant"

            ElseIf penison = "n" Then
                ' No call sets no flags here. Play is restarted further down unless a fight or
                ' injury is pending.
                delayedorinstant = ""
            Else

                delayedorinstant = ""
                ' whistle stays False, so clockrollspecial runs with play still live while the
                ' delay is pending.
                whistle = False


                clockrollspecial()
                ' With the puck held by the visitors, the call is against home. The visitor goalie
                ' is hidden, and the call is saved in the DELPEN fields so that a later call to
                ' this method can book it.
                If vpossession = True Then
                    ' The narration names the home side, the team being penalized, through hraw.
                    ' The delay is always against the team without the puck.
                    pxp.Text = "Delayed penalty coming against " + hraw(129) + "..."
                    DELAYEDPENALTY = True

                    DELPENPLAYER = hpenname
                    DELPENSIDE = "h"
                    DELPENTYPE = penaltytype
                    DELPENNAME = penaltyname
                    ' vpull is hidden along with vgk while the delay lasts. At the top of this
                    ' method, when the delayed call is resolved, one of the goalie controls is
                    ' shown again.
                    vpull.Visible = False
                    vgk.Visible = False
                    ' delpengo is reset to False each time a delay starts.
                    delpengo = False
                Else
                    pxp.Text = "Delayed penalty coming against " + vraw(129) + "..."
                    DELAYEDPENALTY = True

                    DELPENPLAYER = vpenname
                    DELPENSIDE = "v"
                    DELPENTYPE = penaltytype
                    DELPENNAME = penaltyname
                    hpull.Visible = False
                    hgk.Visible = False
                    delpengo = False
                End If


                ' A shot chance follows when home holds the puck in zone 1 or the visitors in zone
                ' 4, and neither of the two named controls on the other side is visible. Otherwise
                ' an action roll follows.
                If zone = 1 And vpossession = False And vhibb.Visible = False And vlobb.Visible = False Then
                    ' Exactly one of shotchance and actiondice is raised here. Example: zone 1,
                    ' home holding the puck, and neither vhibb nor vlobb visible gives a shot
                    ' chance.
                    shotchance = True
                ElseIf zone = 4 And vpossession = True And hhibb.Visible = False And hlobb.Visible = False Then
                    shotchance = True
                Else : actiondice = True
                End If

            End If

            ' Only injuries, both-sides calls, fights, coincidental roughing and calls on the team
            ' with the puck reach this block. delayedorinstant is set to "instant" only for those
            ' cases.
            If delayedorinstant = "instant" Then
                whistle = True
                ' The whistle is raised before clockrollspecial runs, as on the delayed-resolution
                ' path.
                clockrollspecial()
                ' This branch handles single-team minors and double minors. Fights, injuries and
                ' coincidental roughing have their own branches below.
                If (penison = "v" Or penison = "h") And penaltyname <> "fighting" And penaltyname <> "injurylo" And penaltytype <> "cmin" Then
                    whistle = True
                    If vpull.Text = "REPLACE G" Then
                        vpull.Visible = True
                    Else : changevgoalie.Visible = True
                    End If
                    If hpull.Text = "REPLACE G" Then
                        hpull.Visible = True
                    Else : Changehgoalie.Visible = True
                    End If
                    ' A faceoffline of -1 is set before the booking. faceofflocation and zone are
                    ' set after the slot is filled.
                    faceoffline = -1

                    If penison = "v" Then
                        vboxtotal = vboxtotal + 1
                        ' The sound routine runs before the narration text is set. The
                        ' double-minor text is then appended to that narration.
                        longwhistle()
                        pxp.Text = "We have a whistle and a penalty on " + vraw(129) + "... " + vpenname + " is going off for " + penaltyname + "..."


                        ' A double minor runs the assign step twice and is logged as 4:00. It
                        ' still fills a single box slot, marked "dm" with 4:00.
                        If penaltytype = "dm" Then
                            pxp.Text = pxp.Text + " That's a double minor!..."
                            Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & vpenname & " - " & penaltyname & " (4:00)")
                            vassignminorpen()
                            vassignminorpen()
                        Else
                            Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & vpenname & " - " & penaltyname)
                            vassignminorpen()
                        End If
                        ' The first free slot takes the call. The box-full test above guarantees
                        ' one is free here.
                        If vpen1check = "---" Then
                            vpen1check = vpenname
                            ' The type chain runs in the same order for each slot. A "min" call is
                            ' booked as min 2:00 and a "dm" call as dm 4:00.
                            If penaltytype = "min" Then
                                vpen1type = "min"
                                vpen1time = "2:00"
                            ElseIf penaltytype = "dm" Then
                                vpen1type = "dm"
                                vpen1time = "4:00"
                            ElseIf penaltytype = "cmin" Then
                                vpen1type = "cmin"
                                vpen1time = "2:00"
                            End If
                            ' The label uses the slot time just set, so a double minor shows 4:00.
                            vbox1.Text = vpen1time + "  " + vpenname
                            vpenorder = vpenorder + 1
                            vpen1order = vpenorder
                        ElseIf vpen2check = "---" Then
                            vpen2check = vpenname
                            If penaltytype = "min" Then
                                vpen2type = "min"
                                vpen2time = "2:00"
                            ElseIf penaltytype = "dm" Then
                                vpen2type = "dm"
                                vpen2time = "4:00"
                            ElseIf penaltytype = "cmin" Then
                                vpen2type = "cmin"
                                vpen2time = "2:00"
                            End If
                            vbox2.Text = vpen2time + "  " + vpenname
                            vpenorder = vpenorder + 1
                            vpen2order = vpenorder
                        ElseIf vpen3check = "---" Then
                            vpen3check = vpenname
                            If penaltytype = "min" Then
                                vpen3type = "min"
                                vpen3time = "2:00"
                            ElseIf penaltytype = "dm" Then
                                vpen3type = "dm"
                                vpen3time = "4:00"
                            ElseIf penaltytype = "cmin" Then
                                vpen3type = "cmin"
                                vpen3time = "2:00"
                            End If
                            vbox3.Text = vpen3time + "  " + vpenname
                            vpenorder = vpenorder + 1
                            vpen3order = vpenorder
                        Else
                            vpen4check = vpenname
                            If penaltytype = "min" Then
                                vpen4type = "min"
                                vpen4time = "2:00"
                            ElseIf penaltytype = "dm" Then
                                vpen4type = "dm"
                                vpen4time = "4:00"
                            ElseIf penaltytype = "cmin" Then
                                vpen4type = "cmin"
                                vpen4time = "2:00"
                            End If
                            vbox4.Text = vpen4time + "  " + vpenname
                            vpenorder = vpenorder + 1
                            vpen4order = vpenorder
                        End If
                    Else
                        ' The home booking is the same as the visitor booking, using hraw for the
                        ' narration and the h-prefixed slots.
                        hboxtotal = hboxtotal + 1
                        longwhistle()
                        pxp.Text = "We have a whistle and a penalty on " + hraw(129) + "... " + hpenname + " is going off for " + penaltyname + "..."


                        If penaltytype = "dm" Then
                            pxp.Text = pxp.Text + " That's a double minor!..."
                            Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & hpenname & " - " & penaltyname & " (4:00)")
                            hassignminorpen()
                            hassignminorpen()
                        Else
                            Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & hpenname & " - " & penaltyname)
                            hassignminorpen()
                        End If
                        ' The box-full test above guarantees a free home slot. The first "---"
                        ' slot from 1 to 4 takes the call.
                        If hpen1check = "---" Then

                            hpen1check = hpenname
                            If penaltytype = "min" Then
                                hpen1time = "2:00"
                                hpen1type = "min"
                            ElseIf penaltytype = "dm" Then
                                hpen1time = "4:00"
                                hpen1type = "dm"
                            ElseIf penaltytype = "cmin" Then
                                hpen1type = "cmin"
                                hpen1time = "2:00"
                            End If
                            hbox1.Text = hpen1time + "  " + hpenname
                            hpenorder = hpenorder + 1
                            hpen1order = hpenorder
                        ElseIf hpen2check = "---" Then
                            hpen2check = hpenname
                            If penaltytype = "min" Then
                                hpen2type = "min"
                                hpen2time = "2:00"
                            ElseIf penaltytype = "dm" Then
                                hpen2type = "dm"
                                hpen2time = "4:00"
                            ElseIf penaltytype = "cmin" Then
                                hpen2type = "cmin"
                                hpen2time = "2:00"
                            End If
                            hbox2.Text = hpen2time + "  " + hpenname
                            hpenorder = hpenorder + 1
                            hpen2order = hpenorder
                        ElseIf hpen3check = "---" Then
                            hpen3check = hpenname
                            If penaltytype = "min" Then
                                hpen3type = "min"
                                hpen3time = "2:00"
                            ElseIf penaltytype = "dm" Then
                                hpen3time = "4:00"
                                hpen3type = "dm"
                            ElseIf penaltytype = "cmin" Then
                                hpen3type = "cmin"
                                hpen3time = "2:00"
                            End If
                            hbox3.Text = hpen3time + "  " + hpenname
                            hpenorder = hpenorder + 1
                            hpen3order = hpenorder
                        Else
                            hpen4check = hpenname
                            If penaltytype = "min" Then
                                hpen4time = "2:00"
                                hpen4type = "min"
                            ElseIf penaltytype = "dm" Then
                                hpen4type = "dm"
                                hpen4time = "4:00"
                            ElseIf penaltytype = "cmin" Then
                                hpen4type = "cmin"
                                hpen4time = "2:00"
                            End If
                            hbox4.Text = hpen4time + "  " + hpenname
                            hpenorder = hpenorder + 1
                            hpen4order = hpenorder
                        End If
                    End If
                    ' The faceoff moves to the penalized team's end: location 2 in zone 1 for a
                    ' visitor call, location 9 in zone 4 for a home call.
                    If penison = "v" Then
                        ' Example: a visitor call puts the faceoff at location 2 in zone 1, and a
                        ' home call at location 9 in zone 4.
                        faceofflocation = 2
                        zone = 1
                    ElseIf penison = "h" Then
                        faceofflocation = 9
                        zone = 4
                    Else
                        faceofflocation = 5
                        zone = 2.5
                    End If
                    ' Both box counters are zeroed before awardingPP runs.
                    vboxtotal = 0
                    hboxtotal = 0
                    ' awardingPP runs after the new slot is filled and the counters are zeroed, so
                    ' it sees the call just booked.
                    awardingPP()
                    ' faceoff is raised only after the box and the power play are set up.
                    faceoff = True
                ElseIf penaltyname = "fighting" Then
                    ' For a single-team fight, both skaters are logged at 5:00, but no box slot is
                    ' written here. fightingtwo is raised instead.
                    whistle = True
                    ' LongtextPause is raised before the narration, on both fight paths.
                    LongtextPause = True
                    pxp.Text = "We have a whistle, and the gloves have come off... " + vpenname + " and " + hpenname + "!..."
                    fightstartsound()
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & vpenname & " - " & "fighting (5:00)")
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & hpenname & " - " & "fighting (5:00)")

                    ' The fight faceoff is set at center: location 5 in zone 2.5, with faceoffline
                    ' -1.
                    fightingtwo = True
                    faceoffline = -1
                    zone = 2.5
                    faceofflocation = 5
                ElseIf penison = "d" And vpenaltyname = "fighting" Then
                    ' The both-sides fight uses the names and ratings from HighLine. It is logged
                    ' and flagged the same way as the single-team fight above.
                    whistle = True
                    LongtextPause = True
                    pxp.Text = "We have a whistle, and the gloves have come off... " + vpenname + " and " + hpenname + "!..."
                    fightstartsound()
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & vpenname & " - " & "fighting (5:00)")
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & hpenname & " - " & "fighting (5:00)")

                    fightingtwo = True
                    faceoffline = -1
                    zone = 2.5
                    faceofflocation = 5
                ElseIf penaltyname = "injurylo" Then

                    ' The injury hits the other team's skater. If that name was cleared because he
                    ' was already boxed, the event becomes no call.
                    If penison = "v" Then
                        ' Example: a visitor call rolled 0, but the home skater was already boxed,
                        ' so hpenname is empty. penison becomes "n" and the restart below runs.
                        If hpenname = "" Then
                            penison = "n"
                        Else
                            whistle = True
                            pxp.Text = "We have a whistle... " + hpenname + " is down on the ice, injured for " + hraw(129) + "..."
                            hurtwhistle()
                            ' hinjurytwo records which side is hurt. fightorinjury also stops the
                            ' no-call restart below from running.
                            hinjurytwo = True
                            fightorinjury = True
                            zone = 2.5
                            faceofflocation = 5
                        End If

                    Else
                        If vpenname = "" Then
                            penison = "n"
                        Else
                            whistle = True
                            pxp.Text = "We have a whistle... " + vpenname + " is down on the ice, injured for " + vraw(129) + "..."
                            hurtwhistle()
                            ' vinjurytwo marks a visitor injury. fightorinjury is raised as in the
                            ' home case.
                            vinjurytwo = True
                            fightorinjury = True
                            zone = 2.5
                            faceofflocation = 5
                        End If

                    End If
                ElseIf vpenaltyname = "injurybo" Then

                    ' A both-sides injury raises injuryboth. penison is still "d", so the no-call
                    ' restart below does not run.
                    whistle = True
                    pxp.Text = "We have a whistle... " + vpenname + " and " + hpenname + " have collided and are down on the ice, hurt..."
                    hurtwhistle()
                    zone = 2.5
                    faceofflocation = 5
                    injuryboth = True
                Else
                    ' This branch handles coincidental roughing, both-sides or single-team "cmin".
                    ' Both skaters are boxed at 2:00, with no power-play edge from the types.
                    zone = 2.5
                    faceofflocation = 5
                    whistle = True
                    If vpull.Text = "REPLACE G" Then
                        vpull.Visible = True
                    Else : changevgoalie.Visible = True
                    End If
                    If hpull.Text = "REPLACE G" Then
                        hpull.Visible = True
                    Else : Changehgoalie.Visible = True
                    End If
                    ' The assign routine runs once per team, for one minor each.
                    vassignminorpen()
                    hassignminorpen()
                    faceoffline = -1
                    manywhistlessound()
                    ' The narration and the two log lines name both skaters. Neither log line has
                    ' a length suffix.
                    pxp.Text = "We have a whistle... " + vpenname + " and " + hpenname + " are both being sent to the box for roughing..."
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & vraw(1) + " " & vpenname & " - " & "roughing")
                    Pensummary.AppendText(Environment.NewLine + "(" & period & ")" + " " + antitime + " " & hraw(1) + " " & hpenname & " - " & "roughing")
                    ' The visitor skater takes the first free slot as "cmin" at 2:00. The fourth
                    ' slot is written without a check, because the box-full test above dropped the
                    ' call if neither box had room.
                    If vpen1check = "---" Then
                        vpen1check = vpenname
                        vpen1time = "2:00"
                        vpen1type = "cmin"
                        vbox1.Text = vpen1time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen1order = vpenorder
                    ElseIf vpen2check = "---" Then
                        vpen2check = vpenname
                        vpen2time = "2:00"
                        vpen2type = "cmin"
                        vbox2.Text = vpen2time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen2order = vpenorder
                    ElseIf vpen3check = "---" Then
                        vpen3check = vpenname
                        vpen3time = "2:00"
                        vpen3type = "cmin"
                        vbox3.Text = vpen3time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen3order = vpenorder
                    Else
                        vpen4check = vpenname
                        vpen4time = "2:00"
                        vpen4type = "cmin"
                        vbox4.Text = vpen4time + "  " + vpenname
                        vpenorder = vpenorder + 1
                        vpen4order = vpenorder
                    End If
                    ' The home skater is boxed the same way. The home order counter advances
                    ' separately from the visitor one.
                    If hpen1check = "---" Then
                        hpen1check = hpenname
                        hpen1time = "2:00"
                        hpen1type = "cmin"
                        hbox1.Text = hpen1time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen1order = hpenorder
                    ElseIf hpen2check = "---" Then
                        hpen2check = hpenname
                        hpen2time = "2:00"
                        hpen2type = "cmin"
                        hbox2.Text = hpen2time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen2order = hpenorder
                    ElseIf hpen3check = "---" Then
                        hpen3check = hpenname
                        hpen3time = "2:00"
                        hpen3type = "cmin"
                        hbox3.Text = hpen3time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen3order = hpenorder
                    Else
                        hpen4check = hpenname
                        hpen4time = "2:00"
                        hpen4type = "cmin"
                        hbox4.Text = hpen4time + "  " + hpenname
                        hpenorder = hpenorder + 1
                        hpen4order = hpenorder
                    End If
                    vboxtotal = 0
                    hboxtotal = 0
                    ' awardingPP runs after both slots are filled and both counters are zeroed.
                    awardingPP()
                    faceoff = True

                End If
            End If

            ' With no call and no fight or injury pending, the clock restarts and play resumes
            ' through DumpthePuck.
            If penison = "n" And fightorinjury = False Then
                ' whistle is cleared before clockrollspecial, so the clock runs with play live.
                ' DumpthePuck then restarts play.
                whistle = False
                clockrollspecial()

                DumpthePuck()


            ElseIf penison = "d" Then


            End If

            ' At 00:00, with no fight or injury outstanding, slots showing 0:00 are freed. Each
            ' freed slot gets order 9999, above the counter values given to live slots, and then
            ' the period-end flags are set.
            If time = "00:00" And penaltyname <> "fighting" And penaltyname <> "injurylo" And vpenaltyname <> "fighting" And vpenaltyname <> "injurybo" Then

                ' Example: vpen2time "0:00" with a name in vpen2check frees slot 2. The label then
                ' shows "0:00", two spaces, and "---".
                If vpen1time = "0:00" And vpen1check <> "---" Then
                    vpen1check = "---"
                    vbox1.Text = vpen1time + "  " + vpen1check
                    vpen1order = 9999
                End If
                If vpen2time = "0:00" And vpen2check <> "---" Then
                    vpen2check = "---"
                    vbox2.Text = vpen2time + "  " + vpen2check
                    vpen2order = 9999
                End If
                If vpen3time = "0:00" And vpen3check <> "---" Then
                    vpen3check = "---"
                    vbox3.Text = vpen3time + "  " + vpen3check
                    vpen3order = 9999
                End If
                If vpen4time = "0:00" And vpen4check <> "---" Then
                    vpen4check = "---"
                    vbox4.Text = vpen4time + "  " + vpen4check
                    vpen4order = 9999
                End If


                If hpen1time = "0:00" And hpen1check <> "---" Then
                    hpen1check = "---"
                    hbox1.Text = hpen1time + "  " + hpen1check
                    hpen1order = 9999
                End If
                If hpen2time = "0:00" And hpen2check <> "---" Then
                    hpen2check = "---"
                    hbox2.Text = hpen2time + "  " + hpen2check
                    hpen2order = 9999
                End If
                If hpen3time = "0:00" And hpen3check <> "---" Then
                    hpen3check = "---" : hbox3.Text = hpen3time + "  " + hpen3check
                    hpen3order = 9999
                End If
                If hpen4time = "0:00" And hpen4check <> "---" Then
                    hpen4check = "---"
                    hbox4.Text = hpen4time + "  " + hpen4check
                    hpen4order = 9999
                End If
                ' The counters are zeroed and awardingPP is rerun after the slots are freed, so it
                ' sees the box as it stands after the cleanup.
                vboxtotal = 0
                hboxtotal = 0
                awardingPP()
                vpulltime = False
                hpulltime = False
                vpull.Visible = False
                hpull.Visible = False
                crunchtime = False
                faceoff = False
                faceoffaction = False
                actiondice = False
                shotchance = False
                aftershot = False
                crunchtime = False
                ' The flag reset here is the same as the general 00:00 reset below, which runs
                ' whichever branch was taken.
                periodend = True
            End If



        End If


        ' This reset runs on every call that reaches 00:00, including the delayed-penalty path and
        ' fight or injury stoppages. The period therefore still ends when the slot cleanup above
        ' was skipped.
        If time = "00:00" Then
            vpulltime = False
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            faceoff = False
            faceoffaction = False
            actiondice = False
            shotchance = False
            aftershot = False
            crunchtime = False
            ' periodend is set last, after the pull, faceoff, action and shot flags are all
            ' cleared.
            periodend = True
        End If
    End Sub
End Class
