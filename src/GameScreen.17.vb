' Resolves what follows a fight in which a visitor and a home player both take penalties, as one
' part of the GameScreen form. fightingtwoaction rolls three dice into form fields and calls
' assignfightingpenalties, then writes fight narration to pxp based on the red die and the two
' fighters' ratings. If either side's game-misconduct flag is set, that player is logged in
' Pensummary, marked OUT in the status arrays and struck through in the roster grid, and a
' teammate with the same grid value is picked to serve the major in their place. Each side's name
' then goes into the first free of four penalty-box slots as a five-minute major, and expired
' slots are cleared. The form is then set up for a faceoff, or for period end when the clock
' string reads 00:00.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing, so every effect lands in shared fields and controls:
    ''' the dice, the penalty names, the status arrays, the box slots and the play flags. The
    ''' narration, roster lookups and box entries read vpenname, hpenname, vpenrat and hpenrat as
    ''' they stand once assignfightingpenalties returns. The steps must stay in this order, because
    ''' the misconduct block can replace vpenname or hpenname before the box slots are filled.
    ''' </summary>
    Public Sub fightingtwoaction()
        ' With Random.Next the upper bound 10 is exclusive, so each die lands on 0 through 9 with
        ' equal chance. Of the three dice, only reddice is read again in this method, to pick the
        ' narration.
        reddice = Dice.Next(0, 10)
        reddiceshow.Text = reddice
        ' whitedice and yellowdice are rolled and displayed the same way but take no part in the
        ' branches below.
        whitedice = Dice.Next(0, 10)
        whitediceshow.Text = whitedice
        yellowdice = Dice.Next(0, 10)
        yellowdiceshow.Text = yellowdice

        ' Runs before any narration, so whatever fighter names and ratings are in the shared
        ' fields when it returns are the ones used from here on.
        assignfightingpenalties()

        ' Decides who counts as the stronger fighter. The strict greater-than sends ties to the
        ' Else branch, where the home player takes the stronger role. For example, vpenrat 3 and
        ' hpenrat 3 are narrated as if home were higher rated.
        If vpenrat > hpenrat Then
            ' Faces 0 to 5, six chances in ten, end the fight with no winner named. The text is
            ' identical in both rating branches.
            If reddice < 6 Then
                pxp.Text = "The linesmen step in and bring the fight to an end... " & vpenname & " and " & hpenname & " head to the box..."
            ElseIf reddice = 6 Then
                pxp.Text = "...and " & hpenname & " is getting the upper hand on " & vpenname & " as the linesmen break things up..."
            Else
                pxp.Text = "...and " & vpenname & " is really working over " & hpenname & " as the linesmen break things up..."
            End If
        Else
            ' This branch covers vpenrat less than or equal to hpenrat, so the home player is
            ' treated as the stronger fighter here.
            If reddice < 6 Then
                pxp.Text = "The linesmen step in and bring the fight to an end... " & vpenname & " and " & hpenname & " head to the box..."
            ElseIf reddice = 6 Then
                pxp.Text = "...and " & vpenname & " is getting the upper hand on " & hpenname & " as the linesmen break things up..."
            Else
                pxp.Text = "...and " & hpenname & " is really working over " & vpenname & " as the linesmen break things up..."
            End If
        End If

        ' Called after pxp holds the fight text and before any misconduct sentence is appended, so
        ' the sound plays for every fight whatever follows.
        fightendsound()


        ' Holds the value from index 1 of the misconducted visitor's grid row, and the replacement
        ' search below matches against it. It stays at 5 if no row matches vpenname. In that case
        ' the search first looks for 5 and, after one full pass, wraps to 1.
        Dim vdefguy As Integer = 5
        ' Plays the same role for the home side, with the same fallback of 5.
        Dim hdefguy As Integer = 5


        'MISCONDUCT MISCONDUCT MISCONDUCT - IN FIGHTING
        '------------------------------------------------------
        '------------------------------------------------------
        If vgamemisconduct = True And hgamemisconduct = True Then
            '------------------------------------------------------
            '****************** DOUBLE MISCONDUCTS****************
            '------------------------------------------------------
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - misconduct (10:00)")
            ' The home entry uses the same format as the visitor line above it: period, antitime
            ' and the side's hraw(1) before the name, followed by a fixed ten-minute length.
            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - misconduct (10:00)")
            ' Appended with &= so the fight narration chosen above stays in front of the
            ' misconduct sentence.
            pxp.Text &= " Well, they're both getting misconducts and are done for the night..."


            ' Looks for vpenname in the name cell at index 0 of rows 0 to 9 of the defense grid,
            ' then of the offense grid. The ElseIf chain stops at the first match, so if a name
            ' appears in two rows only the first is marked. When nothing matches, no status
            ' changes and vdefguy keeps 5.
            If vpenname = visitordefense(0, 0).Value Then
                ' Setting OUT here also keeps this player out of the replacement search, which
                ' skips OUT rows.
                vdstatus(0) = "OUT"
                vdINJstatus(0) = "Left game - Misconduct"
                ' Each call builds a new bold, struck-through 6.75 point font for the cell, so the
                ' roster shows the player as gone.
                visitordefense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                ' The row's index-1 value becomes the value the replacement must share. An offense
                ' match also writes into vdefguy, so the search starts from that value even though
                ' it scans the defense grid first.
                vdefguy = visitordefense(1, 0).Value
            ElseIf vpenname = visitordefense(0, 1).Value Then
                vdstatus(1) = "OUT"
                vdINJstatus(1) = "Left game - Misconduct"
                visitordefense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 1).Value
            ElseIf vpenname = visitordefense(0, 2).Value Then
                vdstatus(2) = "OUT"
                vdINJstatus(2) = "Left game - Misconduct"
                visitordefense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 2).Value
            ElseIf vpenname = visitordefense(0, 3).Value Then
                vdstatus(3) = "OUT"
                vdINJstatus(3) = "Left game - Misconduct"
                visitordefense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 3).Value
            ElseIf vpenname = visitordefense(0, 4).Value Then
                vdstatus(4) = "OUT"
                vdINJstatus(4) = "Left game - Misconduct"
                visitordefense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 4).Value
            ElseIf vpenname = visitordefense(0, 5).Value Then
                vdstatus(5) = "OUT"
                vdINJstatus(5) = "Left game - Misconduct"
                visitordefense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 5).Value
            ElseIf vpenname = visitordefense(0, 6).Value Then
                vdstatus(6) = "OUT"
                vdINJstatus(6) = "Left game - Misconduct"
                visitordefense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 6).Value
            ElseIf vpenname = visitordefense(0, 7).Value Then
                vdstatus(7) = "OUT"
                vdINJstatus(7) = "Left game - Misconduct"
                visitordefense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 7).Value
            ElseIf vpenname = visitordefense(0, 8).Value Then
                vdstatus(8) = "OUT"
                vdINJstatus(8) = "Left game - Misconduct"
                visitordefense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 8).Value
            ElseIf vpenname = visitordefense(0, 9).Value Then
                vdstatus(9) = "OUT"
                vdINJstatus(9) = "Left game - Misconduct"
                visitordefense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 9).Value
            ElseIf vpenname = visitoroffense(0, 0).Value Then
                vostatus(0) = "OUT"
                voINJstatus(0) = "Left game - Misconduct"
                visitoroffense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 0).Value
            ElseIf vpenname = visitoroffense(0, 1).Value Then
                vostatus(1) = "OUT"
                voINJstatus(1) = "Left game - Misconduct"
                visitoroffense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 1).Value
            ElseIf vpenname = visitoroffense(0, 2).Value Then
                vostatus(2) = "OUT"
                voINJstatus(2) = "Left game - Misconduct"
                visitoroffense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 2).Value
            ElseIf vpenname = visitoroffense(0, 3).Value Then
                vostatus(3) = "OUT"
                voINJstatus(3) = "Left game - Misconduct"
                visitoroffense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 3).Value
            ElseIf vpenname = visitoroffense(0, 4).Value Then
                vostatus(4) = "OUT"
                voINJstatus(4) = "Left game - Misconduct"
                visitoroffense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 4).Value
            ElseIf vpenname = visitoroffense(0, 5).Value Then
                vostatus(5) = "OUT"
                voINJstatus(5) = "Left game - Misconduct"
                visitoroffense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 5).Value
            ElseIf vpenname = visitoroffense(0, 6).Value Then
                vostatus(6) = "OUT"
                voINJstatus(6) = "Left game - Misconduct"
                visitoroffense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 6).Value
            ElseIf vpenname = visitoroffense(0, 7).Value Then
                vostatus(7) = "OUT"
                voINJstatus(7) = "Left game - Misconduct"
                visitoroffense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 7).Value
            ElseIf vpenname = visitoroffense(0, 8).Value Then
                vostatus(8) = "OUT"
                voINJstatus(8) = "Left game - Misconduct"
                visitoroffense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 8).Value
            ElseIf vpenname = visitoroffense(0, 9).Value Then
                vostatus(9) = "OUT"
                voINJstatus(9) = "Left game - Misconduct"
                visitoroffense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 9).Value
            End If


            ' The home lookup runs independently of the visitor one and in the same order:
            ' Homedefense rows 0 to 9, then Homeoffense rows 0 to 9. The matched row's index-1
            ' value is stored in hdefguy.
            If hpenname = Homedefense(0, 0).Value Then
                hdstatus(0) = "OUT"
                hdINJstatus(0) = "Left game - Misconduct"
                Homedefense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 0).Value
            ElseIf hpenname = Homedefense(0, 1).Value Then
                hdstatus(1) = "OUT"
                hdINJstatus(1) = "Left game - Misconduct"
                Homedefense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 1).Value
            ElseIf hpenname = Homedefense(0, 2).Value Then
                hdstatus(2) = "OUT"
                hdINJstatus(2) = "Left game - Misconduct"
                Homedefense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 2).Value
            ElseIf hpenname = Homedefense(0, 3).Value Then
                hdstatus(3) = "OUT"
                hdINJstatus(3) = "Left game - Misconduct"
                Homedefense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 3).Value
            ElseIf hpenname = Homedefense(0, 4).Value Then
                hdstatus(4) = "OUT"
                hdINJstatus(4) = "Left game - Misconduct"
                Homedefense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 4).Value
            ElseIf hpenname = Homedefense(0, 5).Value Then
                hdstatus(5) = "OUT"
                hdINJstatus(5) = "Left game - Misconduct"
                Homedefense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 5).Value
            ElseIf hpenname = Homedefense(0, 6).Value Then
                hdstatus(6) = "OUT"
                hdINJstatus(6) = "Left game - Misconduct"
                Homedefense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 6).Value
            ElseIf hpenname = Homedefense(0, 7).Value Then
                hdstatus(7) = "OUT"
                hdINJstatus(7) = "Left game - Misconduct"
                Homedefense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 7).Value
            ElseIf hpenname = Homedefense(0, 8).Value Then
                hdstatus(8) = "OUT"
                hdINJstatus(8) = "Left game - Misconduct"
                Homedefense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 8).Value
            ElseIf hpenname = Homedefense(0, 9).Value Then
                hdstatus(9) = "OUT"
                hdINJstatus(9) = "Left game - Misconduct"
                Homedefense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 9).Value
            ElseIf hpenname = Homeoffense(0, 0).Value Then
                hostatus(0) = "OUT"
                hoINJstatus(0) = "Left game - Misconduct"
                Homeoffense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 0).Value
            ElseIf hpenname = Homeoffense(0, 1).Value Then
                hostatus(1) = "OUT"
                hoINJstatus(1) = "Left game - Misconduct"
                Homeoffense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 1).Value
            ElseIf hpenname = Homeoffense(0, 2).Value Then
                hostatus(2) = "OUT"
                hoINJstatus(2) = "Left game - Misconduct"
                Homeoffense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 2).Value
            ElseIf hpenname = Homeoffense(0, 3).Value Then
                hostatus(3) = "OUT"
                hoINJstatus(3) = "Left game - Misconduct"
                Homeoffense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 3).Value
            ElseIf hpenname = Homeoffense(0, 4).Value Then
                hostatus(4) = "OUT"
                hoINJstatus(4) = "Left game - Misconduct"
                Homeoffense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 4).Value
            ElseIf hpenname = Homeoffense(0, 5).Value Then
                hostatus(5) = "OUT"
                hoINJstatus(5) = "Left game - Misconduct"
                Homeoffense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 5).Value
            ElseIf hpenname = Homeoffense(0, 6).Value Then
                hostatus(6) = "OUT"
                hoINJstatus(6) = "Left game - Misconduct"
                Homeoffense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 6).Value
            ElseIf hpenname = Homeoffense(0, 7).Value Then
                hostatus(7) = "OUT"
                hoINJstatus(7) = "Left game - Misconduct"
                Homeoffense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 7).Value
            ElseIf hpenname = Homeoffense(0, 8).Value Then
                hostatus(8) = "OUT"
                hoINJstatus(8) = "Left game - Misconduct"
                Homeoffense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 8).Value
            ElseIf hpenname = Homeoffense(0, 9).Value Then
                hostatus(9) = "OUT"
                hoINJstatus(9) = "Left game - Misconduct"
                Homeoffense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 9).Value
            End If

        ElseIf vgamemisconduct = True Then
            '------------------------------------------------------
            '*************** VISITOR WAS MISCONDUCTED ************
            '------------------------------------------------------

            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & vraw(1) & " " & vpenname & " - misconduct (10:00)")
            ' This text names only the visitor. The roster handling below is the same as in the
            ' double branch, and the home roster is left untouched, so the home fighter still gets
            ' the major but stays in the game.
            pxp.Text &= " " & vpenname & " is also getting a misconduct, and is done for the night..."


            ' Same first-match scan as the double branch: defense rows 0 to 9, then offense rows 0
            ' to 9, with vdefguy taken from the matched row.
            If vpenname = visitordefense(0, 0).Value Then
                vdstatus(0) = "OUT"
                vdINJstatus(0) = "Left game - Misconduct"
                visitordefense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 0).Value
            ElseIf vpenname = visitordefense(0, 1).Value Then
                vdstatus(1) = "OUT"
                vdINJstatus(1) = "Left game - Misconduct"
                visitordefense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 1).Value
            ElseIf vpenname = visitordefense(0, 2).Value Then
                vdstatus(2) = "OUT"
                vdINJstatus(2) = "Left game - Misconduct"
                visitordefense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 2).Value
            ElseIf vpenname = visitordefense(0, 3).Value Then
                vdstatus(3) = "OUT"
                vdINJstatus(3) = "Left game - Misconduct"
                visitordefense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 3).Value
            ElseIf vpenname = visitordefense(0, 4).Value Then
                vdstatus(4) = "OUT"
                vdINJstatus(4) = "Left game - Misconduct"
                visitordefense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 4).Value
            ElseIf vpenname = visitordefense(0, 5).Value Then
                vdstatus(5) = "OUT"
                vdINJstatus(5) = "Left game - Misconduct"
                visitordefense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 5).Value
            ElseIf vpenname = visitordefense(0, 6).Value Then
                vdstatus(6) = "OUT"
                vdINJstatus(6) = "Left game - Misconduct"
                visitordefense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 6).Value
            ElseIf vpenname = visitordefense(0, 7).Value Then
                vdstatus(7) = "OUT"
                vdINJstatus(7) = "Left game - Misconduct"
                visitordefense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 7).Value
            ElseIf vpenname = visitordefense(0, 8).Value Then
                vdstatus(8) = "OUT"
                vdINJstatus(8) = "Left game - Misconduct"
                visitordefense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 8).Value
            ElseIf vpenname = visitordefense(0, 9).Value Then
                vdstatus(9) = "OUT"
                vdINJstatus(9) = "Left game - Misconduct"
                visitordefense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitordefense(1, 9).Value
            ElseIf vpenname = visitoroffense(0, 0).Value Then
                vostatus(0) = "OUT"
                voINJstatus(0) = "Left game - Misconduct"
                visitoroffense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 0).Value
            ElseIf vpenname = visitoroffense(0, 1).Value Then
                vostatus(1) = "OUT"
                voINJstatus(1) = "Left game - Misconduct"
                visitoroffense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 1).Value
            ElseIf vpenname = visitoroffense(0, 2).Value Then
                vostatus(2) = "OUT"
                voINJstatus(2) = "Left game - Misconduct"
                visitoroffense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 2).Value
            ElseIf vpenname = visitoroffense(0, 3).Value Then
                vostatus(3) = "OUT"
                voINJstatus(3) = "Left game - Misconduct"
                visitoroffense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 3).Value
            ElseIf vpenname = visitoroffense(0, 4).Value Then
                vostatus(4) = "OUT"
                voINJstatus(4) = "Left game - Misconduct"
                visitoroffense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 4).Value
            ElseIf vpenname = visitoroffense(0, 5).Value Then
                vostatus(5) = "OUT"
                voINJstatus(5) = "Left game - Misconduct"
                visitoroffense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 5).Value
            ElseIf vpenname = visitoroffense(0, 6).Value Then
                vostatus(6) = "OUT"
                voINJstatus(6) = "Left game - Misconduct"
                visitoroffense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 6).Value
            ElseIf vpenname = visitoroffense(0, 7).Value Then
                vostatus(7) = "OUT"
                voINJstatus(7) = "Left game - Misconduct"
                visitoroffense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 7).Value
            ElseIf vpenname = visitoroffense(0, 8).Value Then
                vostatus(8) = "OUT"
                voINJstatus(8) = "Left game - Misconduct"
                visitoroffense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 8).Value
            ElseIf vpenname = visitoroffense(0, 9).Value Then
                vostatus(9) = "OUT"
                voINJstatus(9) = "Left game - Misconduct"
                visitoroffense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                vdefguy = visitoroffense(1, 9).Value
            End If

        ElseIf hgamemisconduct = True Then
            '------------------------------------------------------
            '*************** HOME WAS MISCONDUCTED ****************
            '------------------------------------------------------

            Pensummary.AppendText(Environment.NewLine & "(" & period & ") " & antitime & " " & hraw(1) & " " & hpenname & " - misconduct (10:00)")
            ' Home-only misconduct is logged and narrated like the visitor case, then matched
            ' against Homedefense and Homeoffense just as in the double branch. Because the
            ' branches are joined by ElseIf, at most one of the three misconduct blocks runs per
            ' call.
            pxp.Text &= " " & hpenname & " is also getting a misconduct, and is done for the night..."

            If hpenname = Homedefense(0, 0).Value Then
                hdstatus(0) = "OUT"
                hdINJstatus(0) = "Left game - Misconduct"
                Homedefense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 0).Value
            ElseIf hpenname = Homedefense(0, 1).Value Then
                hdstatus(1) = "OUT"
                hdINJstatus(1) = "Left game - Misconduct"
                Homedefense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 1).Value
            ElseIf hpenname = Homedefense(0, 2).Value Then
                hdstatus(2) = "OUT"
                hdINJstatus(2) = "Left game - Misconduct"
                Homedefense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 2).Value
            ElseIf hpenname = Homedefense(0, 3).Value Then
                hdstatus(3) = "OUT"
                hdINJstatus(3) = "Left game - Misconduct"
                Homedefense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 3).Value
            ElseIf hpenname = Homedefense(0, 4).Value Then
                hdstatus(4) = "OUT"
                hdINJstatus(4) = "Left game - Misconduct"
                Homedefense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 4).Value
            ElseIf hpenname = Homedefense(0, 5).Value Then
                hdstatus(5) = "OUT"
                hdINJstatus(5) = "Left game - Misconduct"
                Homedefense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 5).Value
            ElseIf hpenname = Homedefense(0, 6).Value Then
                hdstatus(6) = "OUT"
                hdINJstatus(6) = "Left game - Misconduct"
                Homedefense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 6).Value
            ElseIf hpenname = Homedefense(0, 7).Value Then
                hdstatus(7) = "OUT"
                hdINJstatus(7) = "Left game - Misconduct"
                Homedefense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 7).Value
            ElseIf hpenname = Homedefense(0, 8).Value Then
                hdstatus(8) = "OUT"
                hdINJstatus(8) = "Left game - Misconduct"
                Homedefense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 8).Value
            ElseIf hpenname = Homedefense(0, 9).Value Then
                hdstatus(9) = "OUT"
                hdINJstatus(9) = "Left game - Misconduct"
                Homedefense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homedefense(1, 9).Value
            ElseIf hpenname = Homeoffense(0, 0).Value Then
                hostatus(0) = "OUT"
                hoINJstatus(0) = "Left game - Misconduct"
                Homeoffense(0, 0).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 0).Value
            ElseIf hpenname = Homeoffense(0, 1).Value Then
                hostatus(1) = "OUT"
                hoINJstatus(1) = "Left game - Misconduct"
                Homeoffense(0, 1).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 1).Value
            ElseIf hpenname = Homeoffense(0, 2).Value Then
                hostatus(2) = "OUT"
                hoINJstatus(2) = "Left game - Misconduct"
                Homeoffense(0, 2).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 2).Value
            ElseIf hpenname = Homeoffense(0, 3).Value Then
                hostatus(3) = "OUT"
                hoINJstatus(3) = "Left game - Misconduct"
                Homeoffense(0, 3).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 3).Value
            ElseIf hpenname = Homeoffense(0, 4).Value Then
                hostatus(4) = "OUT"
                hoINJstatus(4) = "Left game - Misconduct"
                Homeoffense(0, 4).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 4).Value
            ElseIf hpenname = Homeoffense(0, 5).Value Then
                hostatus(5) = "OUT"
                hoINJstatus(5) = "Left game - Misconduct"
                Homeoffense(0, 5).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 5).Value
            ElseIf hpenname = Homeoffense(0, 6).Value Then
                hostatus(6) = "OUT"
                hoINJstatus(6) = "Left game - Misconduct"
                Homeoffense(0, 6).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 6).Value
            ElseIf hpenname = Homeoffense(0, 7).Value Then
                hostatus(7) = "OUT"
                hoINJstatus(7) = "Left game - Misconduct"
                Homeoffense(0, 7).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 7).Value
            ElseIf hpenname = Homeoffense(0, 8).Value Then
                hostatus(8) = "OUT"
                hoINJstatus(8) = "Left game - Misconduct"
                Homeoffense(0, 8).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 8).Value
            ElseIf hpenname = Homeoffense(0, 9).Value Then
                hostatus(9) = "OUT"
                hoINJstatus(9) = "Left game - Misconduct"
                Homeoffense(0, 9).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
                hdefguy = Homeoffense(1, 9).Value
            End If

        End If

        'MISCONDUCT PLAY CHECK START
        '-------------------------------------------------------

        If vgamemisconduct = True Then 'visitor player removed from game because of a misconduct during a fight. Important primarily to bring in the next defenseman as penalty guy
            '-----------------------------------------------------
            'translates as visitor got the major or double
            '----------------------------------------------------
            vgamemisconduct = False


            ' vgamemisconduct was cleared just above, so a later fight starts without a misconduct
            ' unless one is assigned again. level turns True once a replacement is found, and that
            ' ends the loop.
            Dim level As Boolean = False
            ' The scan runs from row 9 down to row 0, so when several players qualify, the one in
            ' the highest-numbered row is taken.
            Dim vdefcheck As Integer = 9
            ' Starts in the defense grid. The string switches to offense after defense row 0 and
            ' back to defense after offense row 0.
            Dim vdefoff As String = "defense"
            While level = False
                If vdefoff = "defense" Then
                    ' A row qualifies only if the player is not OUT, has the same index-1 value as
                    ' vdefguy, is not the current vpenname, and is not already in any of the four
                    ' visitor box slots. For example, with vdefguy 2, a dressed defenseman in row
                    ' 7 holding 2 who is not in the box is chosen before one in row 3.
                    If vdstatus(vdefcheck) <> "OUT" And visitordefense(1, vdefcheck).Value = vdefguy And _
                    visitordefense(0, vdefcheck).Value <> vpenname And vpen1check <> visitordefense(0, vdefcheck).Value And _
                        vpen2check <> visitordefense(0, vdefcheck).Value And vpen3check <> visitordefense(0, vdefcheck).Value And _
                        vpen4check <> visitordefense(0, vdefcheck).Value Then
                        level = True
                        ' vpenname now names the substitute, so the box entry below records the
                        ' substitute serving the major rather than the player who left the game.
                        vpenname = visitordefense(0, vdefcheck).Value
                    Else
                        ' On a miss, the scan steps to the next lower row. After row 0 it moves to
                        ' the offense grid at row 9, with the same wanted value.
                        vdefcheck -= 1
                        If vdefcheck = -1 Then
                            vdefcheck = 9
                            vdefoff = "offense"
                        End If
                    End If
                Else
                    ' Same qualifying test, applied to the offense grid and vostatus.
                    If vostatus(vdefcheck) <> "OUT" And visitoroffense(1, vdefcheck).Value = vdefguy And _
                        visitoroffense(0, vdefcheck).Value <> vpenname And vpen1check <> visitoroffense(0, vdefcheck).Value And _
                        vpen2check <> visitoroffense(0, vdefcheck).Value And vpen3check <> visitoroffense(0, vdefcheck).Value And _
                        vpen4check <> visitoroffense(0, vdefcheck).Value Then
                        level = True
                        vpenname = visitoroffense(0, vdefcheck).Value
                    Else
                        vdefcheck -= 1
                        If vdefcheck = -1 Then
                            vdefcheck = 9
                            vdefoff = "defense"
                            ' The wanted value changes only after both grids miss. It rises by one
                            ' and wraps from 4 back to 1. For example, starting at 3 with no
                            ' match, the search tries 4, then 1, then 2, then 3 again, with one
                            ' full defense and offense pass for each value.
                            vdefguy += 1
                            If vdefguy > 4 Then
                                vdefguy = 1
                            End If
                        End If
                    End If
                End If
            End While

        End If

        ' Home replacement search, built the same way as the visitor one, using hdefguy, hdstatus,
        ' hostatus and hpen1check to hpen4check. It is a separate If, so after a double misconduct
        ' both sides get a substitute.
        If hgamemisconduct = True Then
            hgamemisconduct = False


            Dim hlevel As Boolean = False
            Dim hdefcheck As Integer = 9
            Dim hdefoff As String = "defense"
            While hlevel = False
                If hdefoff = "defense" Then
                    ' A home row qualifies under the same rules: not OUT, index-1 value equal to
                    ' hdefguy, not hpenname, and not already in a home box slot.
                    If hdstatus(hdefcheck) <> "OUT" And Homedefense(1, hdefcheck).Value = hdefguy And _
                    Homedefense(0, hdefcheck).Value <> hpenname And hpen1check <> Homedefense(0, hdefcheck).Value And _
                        hpen2check <> Homedefense(0, hdefcheck).Value And hpen3check <> Homedefense(0, hdefcheck).Value And _
                        hpen4check <> Homedefense(0, hdefcheck).Value Then
                        hlevel = True
                        ' hpenname is replaced by the substitute, and that is the name placed in
                        ' the home box below.
                        hpenname = Homedefense(0, hdefcheck).Value
                    Else
                        hdefcheck -= 1
                        If hdefcheck = -1 Then
                            hdefcheck = 9
                            hdefoff = "offense"
                        End If
                    End If
                Else
                    If hostatus(hdefcheck) <> "OUT" And Homeoffense(1, hdefcheck).Value = hdefguy And _
                        Homeoffense(0, hdefcheck).Value <> hpenname And hpen1check <> Homeoffense(0, hdefcheck).Value And _
                        hpen2check <> Homeoffense(0, hdefcheck).Value And hpen3check <> Homeoffense(0, hdefcheck).Value And _
                        hpen4check <> Homeoffense(0, hdefcheck).Value Then
                        hlevel = True
                        hpenname = Homeoffense(0, hdefcheck).Value
                    Else
                        hdefcheck -= 1
                        If hdefcheck = -1 Then
                            hdefcheck = 9
                            hdefoff = "defense"
                            ' Wraps from 4 back to 1 after a full defense and offense pass, as on
                            ' the visitor side. A starting value of 5 becomes 6, which is over 4,
                            ' so it turns into 1 after the first pass.
                            hdefguy += 1
                            If hdefguy > 4 Then
                                hdefguy = 1
                            End If
                        End If
                    End If
                End If
            End While
        End If
        '-------------------------------------------
        '--------------------------------------------
        '--------------------------------------------
        'MISCONDUCT PLAY CHECK END

        'NOW SEE IF THERE ARE ANY BOX PASSENGERS
        'visitor box
        If vpen1check = "---" Then
            ' The major goes into the first slot whose name is ---, checked from 1 to 4. The slot
            ' gets a 5:00 time string and type maj, and its label shows the time, two spaces, then
            ' the name.
            vpen1check = vpenname
            vpen1time = "5:00"
            vpen1type = "maj"
            vbox1.Text = vpen1time & "  " & vpenname
        ElseIf vpen2check = "---" Then
            vpen2check = vpenname
            vpen2time = "5:00"
            vpen2type = "maj"
            vbox2.Text = vpen2time & "  " & vpenname
        ElseIf vpen3check = "---" Then
            vpen3check = vpenname
            vpen3time = "5:00"
            vpen3type = "maj"
            vbox3.Text = vpen3time & "  " & vpenname
        Else
            ' Reached only when slots 1 to 3 are all occupied. Slot 4 is then written regardless
            ' of what it held.
            vpen4check = vpenname
            vpen4time = "5:00"
            vpen4type = "maj"
            vbox4.Text = vpen4time & "  " & vpenname
        End If

        'home box

        If hpen1check = "---" Then
            ' The home side uses its own four slots, in the same order and with the same values.
            hpen1check = hpenname
            hpen1time = "5:00"
            hpen1type = "maj"
            hbox1.Text = hpen1time & "  " & hpenname
        ElseIf hpen2check = "---" Then
            hpen2check = hpenname
            hpen2time = "5:00"
            hpen2type = "maj"
            hbox2.Text = hpen2time & "  " & hpenname
        ElseIf hpen3check = "---" Then
            hpen3check = hpenname
            hpen3time = "5:00"
            hpen3type = "maj"
            hbox3.Text = hpen3time & "  " & hpenname
        Else
            ' As on the visitor side, slot 4 is filled whenever slots 1 to 3 are taken.
            hpen4check = hpenname
            hpen4time = "5:00"
            hpen4type = "maj"
            hbox4.Text = hpen4time & "  " & hpenname
        End If

        'FIRST COPY ALL OF THE PERIOD CLEAR PLAY STUFF FROM BELOW
        If vpen1time = "0:00" And vpen1check <> "---" Then
            ' A slot is freed when its time string is exactly 0:00 and it still holds a name.
            ' Running this after the insertions cannot free the new majors, because they were just
            ' given 5:00. The label then reads 0:00 followed by ---.
            vpen1check = "---"
            vbox1.Text = vpen1time & "  " & vpen1check
            vpen1order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If
        ' Each slot is tested on its own rather than through ElseIf, so any number of expired
        ' slots can be freed in one call.
        If vpen2time = "0:00" And vpen2check <> "---" Then
            vpen2check = "---"
            vbox2.Text = vpen2time & "  " & vpen2check
            vpen2order = 9999

        End If
        If vpen3time = "0:00" And vpen3check <> "---" Then
            vpen3check = "---"
            vbox3.Text = vpen3time & "  " & vpen3check
            vpen3order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If
        If vpen4time = "0:00" And vpen4check <> "---" Then
            vpen4check = "---"
            vbox4.Text = vpen4time & "  " & vpen4check
            vpen4order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If


        ' Home slots are cleared under the same rule as the visitor slots.
        If hpen1time = "0:00" And hpen1check <> "---" Then
            hpen1check = "---"
            hbox1.Text = hpen1time & "  " & hpen1check
            hpen1order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If
        If hpen2time = "0:00" And hpen2check <> "---" Then
            hpen2check = "---"
            hbox2.Text = hpen2time & "  " & hpen2check
            hpen2order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If
        If hpen3time = "0:00" And hpen3check <> "---" Then
            hpen3check = "---"
            hbox3.Text = hpen3time & "  " & hpen3check
            hpen3order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If
        If hpen4time = "0:00" And hpen4check <> "---" Then
            hpen4check = "---"
            hbox4.Text = hpen4time & "  " & hpen4check
            hpen4order = 9999 'sort of like a soft push back to body. won't change them manually until a)game is over or b)period begins

        End If


        'DONE WITH BOXES 

        'FACE OFF CHECK
        '-------------------------------
        '-------------------------------
        vboxtotal = 0 'reset this counter that records how many players are in the box
        ' Both box counters are zeroed right before awardingPP is called, so anything that routine
        ' accumulates in them starts from zero.
        hboxtotal = 0 'reset this counter that records how many players are in the box
        ' Called only after the boxes are filled and expired slots are freed, so any box state it
        ' reads already includes both new majors.
        awardingPP() 'with both teams taking at least one penalty, a power play will result unless this is the last minute of a period. time clock will rest here. 
        ' The next play is set up as a faceoff, with fixed values for faceofflocation and zone and
        ' the faceoff flag set True.
        faceofflocation = 5
        zone = 2.5
        faceoff = True

        ' For each side, one of the two goalie controls is made visible: vpull when its caption
        ' reads REPLACE G, otherwise changevgoalie. Neither control is hidden here, so one that is
        ' already visible stays visible.
        If vpull.Text = "REPLACE G" Then
            vpull.Visible = True
        Else
            changevgoalie.Visible = True
        End If
        ' The home goalie controls follow the same rule, using hpull and Changehgoalie.
        If hpull.Text = "REPLACE G" Then
            hpull.Visible = True
        Else
            Changehgoalie.Visible = True
        End If

        ' The clock string is compared exactly with 00:00, a two-digit-minute form unlike the 0:00
        ' used for box times. The period is wound up only on an exact match.
        If time = "00:00" Then
            '--------------------------------------------
            vpulltime = False
            ' This runs after the goalie buttons were shown, so at period end vpull and hpull
            ' finish hidden while changevgoalie and Changehgoalie keep the visibility just given.
            ' Every play-stage flag is cleared, including the faceoff set a few lines above, so no
            ' follow-up play starts.
            hpulltime = False
            vpull.Visible = False
            hpull.Visible = False
            crunchtime = False
            vinjurytwo = False
            faceoff = False
            faceoffaction = False
            actiondice = False
            hinjurytwo = False
            injuryboth = False
            fightingtwo = False
            shotchance = False
            aftershot = False
            crunchtime = False
            ' periodend is the only flag set True in this block, so the end of the period is
            ' signalled only through it.
            periodend = True
        End If

    End Sub


End Class
