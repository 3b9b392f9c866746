' Plays the game's sound effects when Module1.Sound is on, and keeps in-game state up to date. It
' recounts which side has a power play from the eight penalty-slot strings and marks which goal is
' the game-winner. It also toggles pulling and returning each goalie and opens the save panel. The
' power-play flags, box totals, goalie "in" flags and play-by-play text are shared form fields,
' read and written here and elsewhere in the class. The goalie handlers rely on the saved
' vgoaliewas/hgoaliewas value from the pull click to restore the same goalie on the return click.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    Sub puckloosesound()
        If (Module1.Sound = True) Then
            My.Computer.Audio.Play(My.Resources.skatefive, AudioPlayMode.Background)
        End If
    End Sub


    Sub wideshotsound()
        'Wide shot

        If (Module1.Sound = True) Then
            My.Computer.Audio.Play(My.Resources.Shotwide, AudioPlayMode.Background)

        End If
    End Sub

    Sub touchwhistle()
        'Outstick Whistle

        If (Module1.Sound = True) Then
            My.Computer.Audio.Play(My.Resources.outstickwhistle, AudioPlayMode.Background)
        End If
    End Sub

    Sub hitsound()
        'This sub chooses 1 of 4 hitting sounds.
        Dim chit As Integer
        If (Module1.Sound = True) Then
            ' The result picks the sound. Values 1 to 3 each play a single hit, and any value from
            ' 4 to 6 plays the double hit.
            chit = Module1.Dice.Next(1, 6)
            Select Case chit
                Case 1 'Play single individual hit
                    My.Computer.Audio.Play(My.Resources.hitone, AudioPlayMode.Background)

                Case 2 'Play single individual hit
                    My.Computer.Audio.Play(My.Resources.hittwo, AudioPlayMode.Background)

                Case 3 'Play single individual hit
                    My.Computer.Audio.Play(My.Resources.hitthree, AudioPlayMode.Background)

                Case 4 To 6 'Play double hit
                    My.Computer.Audio.Play(My.Resources.hitfour, AudioPlayMode.Background)

            End Select
        End If
    End Sub

    Sub jamitsound()
        If (Module1.Sound = True) Then
            My.Computer.Audio.Play(My.Resources.jammingit, AudioPlayMode.Background)
        End If
    End Sub

    Sub fightstartsound()
        ' The fight is counted before the sound check, so the tally is kept even when sound is
        ' turned off.
        fightcount += 1
        If (Module1.Sound = True) Then
            My.Computer.Audio.Play(My.Resources.fightstart, AudioPlayMode.Background)
        End If

    End Sub

    Sub fightendsound()


        If (Module1.Sound = True) Then
            My.Computer.Audio.Play(My.Resources.fightend, AudioPlayMode.Background)
        End If

    End Sub

    Sub awardingPP()
        'This sub computes powerplays and boxing action. 
        If vpen1check <> "---" Then
            vboxtotal += 1
        End If
        If vpen2check <> "---" Then
            vboxtotal += 1
        End If
        If vpen3check <> "---" Then
            vboxtotal += 1
        End If
        If vpen4check <> "---" Then
            vboxtotal += 1
        End If
        If hpen1check <> "---" Then
            hboxtotal += 1
        End If
        If hpen2check <> "---" Then
            hboxtotal += 1
        End If
        If hpen3check <> "---" Then
            hboxtotal += 1
        End If
        If hpen4check <> "---" Then
            hboxtotal += 1
        End If

        ' The branches test the largest gap first. For example, visitor 1 and home 3 gives 1+1 <
        ' 3, so the visitor gets VPOWERPLAY2. Visitor 2 and home 3 fails that test but passes 2 <
        ' 3, so the visitor gets VPOWERPLAY. Equal totals clear all four flags.
        If vboxtotal + 1 < hboxtotal Then
            ' A power play is counted only when the visitor had neither flag before. Moving from a
            ' one-man to a two-man advantage therefore does not add a second one to vPPcount.
            If Not VPOWERPLAY And Not VPOWERPLAY2 Then
                vPPcount += 1
            End If

            VPOWERPLAY2 = True
            VPOWERPLAY = False
            HPOWERPLAY = False
            HPOWERPLAY2 = False
        ElseIf vboxtotal < hboxtotal Then
            If Not VPOWERPLAY And Not VPOWERPLAY2 Then
                vPPcount += 1
            End If
            VPOWERPLAY2 = False
            VPOWERPLAY = True
            HPOWERPLAY = False
            HPOWERPLAY2 = False
        ElseIf hboxtotal + 1 < vboxtotal Then
            ' The home count has one extra condition: it is also skipped while penaltytwo is set.
            If Not HPOWERPLAY And Not HPOWERPLAY2 And Not penaltytwo Then
                hPPcount += 1
            End If
            HPOWERPLAY2 = True
            VPOWERPLAY = False
            HPOWERPLAY = False
            VPOWERPLAY2 = False
        ElseIf hboxtotal < vboxtotal Then
            If Not HPOWERPLAY And Not HPOWERPLAY2 And Not penaltytwo Then
                hPPcount += 1
            End If
            VPOWERPLAY2 = False
            HPOWERPLAY = True
            VPOWERPLAY = False
            HPOWERPLAY2 = False
        Else
            VPOWERPLAY2 = False
            HPOWERPLAY = False
            VPOWERPLAY = False
            HPOWERPLAY2 = False
        End If

        'The singular "penaltya" boolean handshaking results in a Race Condition. I've had to break this into vclear/hclear and clear only one form(visitor/home) when a team's advantage is over.
        If vclear And Not HPOWERPLAY And Not HPOWERPLAY2 Then
            vclear = False
            actiondice = True
        ElseIf hclear And Not VPOWERPLAY And Not VPOWERPLAY2 Then
            hclear = False
            actiondice = True
        End If
    End Sub

    Sub ClearGWG()

        'This sub is used to erase "game-winning-goal" markers and mark the current game-winning goal.
        v1gwg = 0
        v2gwg = 0
        v3gwg = 0
        v4gwg = 0
        v5gwg = 0
        v6gwg = 0
        v7gwg = 0
        v8gwg = 0
        v9gwg = 0
        v10gwg = 0
        v11gwg = 0
        v12gwg = 0
        v13gwg = 0
        v14gwg = 0
        v15gwg = 0
        v16gwg = 0
        v17gwg = 0
        v18gwg = 0
        v19gwg = 0
        v20gwg = 0

        h1gwg = 0
        h2gwg = 0
        h3gwg = 0
        h4gwg = 0
        h5gwg = 0
        h6gwg = 0
        h7gwg = 0
        h8gwg = 0
        h9gwg = 0
        h10gwg = 0
        h11gwg = 0
        h12gwg = 0
        h13gwg = 0
        h14gwg = 0
        h15gwg = 0
        h16gwg = 0
        h17gwg = 0
        h18gwg = 0
        h19gwg = 0
        h20gwg = 0


        ' A tied score leaves every marker at zero.
        If vscore = hscore Then
        ElseIf vscore > hscore Then
            'Mark them with a number
            Select Case (vgoal(hscore + 1))

                Case "1"

                    v1gwg = 1
                Case "2"

                    v2gwg = 1
                Case "3"

                    v3gwg = 1
                Case "4"

                    v4gwg = 1
                Case "5"

                    v5gwg = 1
                Case "6"

                    v6gwg = 1
                Case "7"

                    v7gwg = 1
                Case "8"

                    v8gwg = 1
                Case "9"

                    v9gwg = 1
                Case "10"

                    v10gwg = 1
                Case "11"

                    v11gwg = 1
                Case "12"

                    v12gwg = 1
                Case "13"

                    v13gwg = 1
                Case "14"

                    v14gwg = 1
                Case "15"

                    v15gwg = 1
                Case "16"

                    v16gwg = 1
                Case "17"

                    v17gwg = 1
                Case "18"

                    v18gwg = 1
                Case "19"

                    v19gwg = 1
                ' The stored value is matched as text "1" to "19". Any other value, including
                ' numbers above 19, sets the twentieth marker.
                Case Else
                    v20gwg = 1
            End Select

        Else
            'Mark them with a number
            Select Case (hgoal(vscore + 1))

                Case "1"

                    h1gwg = 1
                Case "2"

                    h2gwg = 1
                Case "3"

                    h3gwg = 1
                Case "4"

                    h4gwg = 1
                Case "5"

                    h5gwg = 1
                Case "6"

                    h6gwg = 1
                Case "7"

                    h7gwg = 1
                Case "8"

                    h8gwg = 1
                Case "9"

                    h9gwg = 1
                Case "10"

                    h10gwg = 1
                Case "11"

                    h11gwg = 1
                Case "12"

                    h12gwg = 1
                Case "13"

                    h13gwg = 1
                Case "14"

                    h14gwg = 1
                Case "15"

                    h15gwg = 1
                Case "16"

                    h16gwg = 1
                Case "17"

                    h17gwg = 1
                Case "18"

                    h18gwg = 1
                Case "19"

                    h19gwg = 1
                Case Else
                    h20gwg = 1
            End Select
        End If
    End Sub


    Private Sub vpull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vpull.Click

        'This routine is called by the coach manually pulling the goaltender. It backs up our "_in" flags.

        If vpull.Text = "PULL GOALIE" Then

            pxp.Text = "The " & vraw(0) & " are pulling the goalie for the extra attacker!"
            vpull.Text = "RETURN G"
            ' The button is hidden in both branches, so each click leaves it invisible until other
            ' code shows it again.
            vpull.Visible = False

            ' This records which of the three goalies was in net, so the return click can restore
            ' the same one. If none was in, vgoaliewas keeps its earlier value.
            If vgoalie1in = True Then
                vgoaliewas = 1
            ElseIf vgoalie2in = True Then
                vgoaliewas = 2
            ElseIf vgoalie3in = True Then
                vgoaliewas = 3
            End If

            ' Clearing all three flags leaves the net empty for the extra attacker.
            vgoalie1in = False : vgoalie2in = False : vgoalie3in = False
            vgk.Visible = False
        Else
            'Return Goalie
            vpull.Visible = False
            vpull.Text = "PULL GOALIE"


            ' If vgoaliewas is not 1, 2 or 3, no goalie flag is set and pxp keeps its old text.
            ' vgk is still shown.
            If vgoaliewas = 1 Then
                ' The goalie's name comes from column 0, 1 or 2 of the first row, matching the
                ' saved slot.
                pxp.Text = visitorgoalie(0, 0).Value & " returns to the crease for " & vraw(129) & "..."
                vgoalie1in = True

            ElseIf vgoaliewas = 2 Then
                pxp.Text = visitorgoalie(0, 1).Value & " returns to the crease for " & vraw(129) & "..."
                vgoalie2in = True

            ElseIf vgoaliewas = 3 Then
                pxp.Text = visitorgoalie(0, 2).Value & " returns to the crease for " & vraw(129) & "..."
                vgoalie3in = True
            End If
            vgk.Visible = True

        End If

        ' Both branches log the message with the current period and antitime to the game summary.
        gamesummary.AppendText(System.Environment.NewLine & "(" & period & ") " & antitime & " " & pxp.Text)
    End Sub

    ''' <summary>
    ''' This mirrors vpull_Click for the home side, using hraw, Homegoalie, hgoaliewas and hgk.
    ''' </summary>
    Private Sub hpull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hpull.Click

        'This routine is called by the coach manually pulling the goaltender. It backs up our "_in" flags.
        If hpull.Text = "PULL GOALIE" Then

            pxp.Text = "The " & hraw(0) & " are pulling the goalie for the extra attacker!"
            hpull.Text = "RETURN G"
            hpull.Visible = False

            ' The first home goalie whose flag is set is saved, so the return click can put the
            ' same goalie back in.
            If hgoalie1in = True Then
                hgoaliewas = 1
            ElseIf hgoalie2in = True Then
                hgoaliewas = 2
            ElseIf hgoalie3in = True Then
                hgoaliewas = 3
            End If

            hgoalie1in = False : hgoalie2in = False : hgoalie3in = False
            hgk.Visible = False

        Else

            'Return Goalie
            hpull.Visible = False
            hpull.Text = "PULL GOALIE"

            ' Only a saved value of 1, 2 or 3 restores a goalie. hgk is shown either way.
            If hgoaliewas = 1 Then
                pxp.Text = Homegoalie(0, 0).Value & " returns to the crease for " & hraw(129) & "..."
                hgoalie1in = True

            ElseIf hgoaliewas = 2 Then
                pxp.Text = Homegoalie(0, 1).Value & " returns to the crease for " & hraw(129) & "..."
                hgoalie2in = True

            ElseIf hgoaliewas = 3 Then
                pxp.Text = Homegoalie(0, 2).Value & " returns to the crease for " & hraw(129) & "..."
                hgoalie3in = True
            End If
            hgk.Visible = True


        End If
        ' The entry uses the pxp text set above, so it records whichever action happened.
        gamesummary.AppendText(System.Environment.NewLine & "(" & period & ") " & antitime & " " & pxp.Text)
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The autopilot state is captured before the checkbox is cleared further down. Without
        ' this step that state would be lost.
        If CheckBox1.Checked = True Then
            wasAutopilot = True 'MAKE SURE THE GAMES FINISH WHEN AUTOPILOT WAS ENGAGED
        Else
            wasAutopilot = False
        End If
        Scoretab.Visible = True
        Panel1.Visible = False

        ' Stars are calculated after the score tab is shown and before the save panel appears.
        Calculatestars()

        'In case, a user expects the autopilot checkbox be visible after they save.
        CheckBox1.Checked = False

        ' The save panel is placed at a fixed position and given focus so it is ready for input.
        SavePanel.Location = New Point(345, 124)
        SavePanel.Visible = True
        SavePanel.Focus()
    End Sub

End Class
