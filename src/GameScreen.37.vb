' Finds, for the visiting and home sides, the group number of the player named in vpenname or
' hpenname by reading column 1 of the defense grid and then, if needed, the offense grid. It then
' scans all ten offense rows and then all ten defense rows for rows in that group whose status is
' not OUT and whose name is not one of the four pencheck names, and keeps the highest column-4
' rating. The chosen names and ratings are written to the four HIGHLINE fields.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    'High line calculation
    Sub HighLine()
        ' 5 is the not-found default, and it triggers the offense search below.
        Dim vpencounter As Integer = 5
        Dim check As String = ""

        Dim x10 As Integer = 0
        Do Until x10 = 10
            ' Setting x10 to 10 on a match ends the loop early, so the first matching row's column
            ' 1 value is kept.
            check = visitordefense(0, x10).Value
            If check = vpenname Then
                vpencounter = visitordefense(1, x10).Value
                x10 = 10
            Else
                x10 = x10 + 1
            End If
        Loop

        ' A value still equal to 5 means no defense row matched, or the matched group was itself
        ' 5, so the offense grid is searched.
        If vpencounter = 5 Then
            x10 = 0
            Do Until x10 = 10
                check = visitoroffense(0, x10).Value
                If check = vpenname Then
                    vpencounter = visitoroffense(1, x10).Value
                    x10 = 10
                Else
                    x10 = x10 + 1
                End If
            Loop
        End If

        Dim Homepencount As Integer = 5
        Dim hcheck As String = ""
        Dim hx10 As Integer = 0
        Do Until hx10 = 10
            hcheck = Homedefense(0, hx10).Value
            If hcheck = hpenname Then
                Homepencount = Homedefense(1, hx10).Value
                hx10 = 10
            Else
                hx10 = hx10 + 1
            End If
        Loop

        If Homepencount = 5 Then
            hx10 = 0
            Do Until hx10 = 10
                hcheck = Homeoffense(0, hx10).Value
                If hcheck = hpenname Then
                    Homepencount = Homeoffense(1, hx10).Value
                    hx10 = 10
                Else
                    hx10 = hx10 + 1
                End If
            Loop
        End If

        x10 = 0
        ' Because the comparison is >=, a later row wins a tie. If no row qualifies, the rating
        ' stays -1 and check keeps the last name read by the lookup loops.
        Dim vpenrat As Integer = -1
        Do
            If visitoroffense(4, x10).Value >= vpenrat And visitoroffense(1, x10).Value = vpencounter And vostatus(x10) <> "OUT" And visitoroffense(0, x10).Value <> vpen1check And visitoroffense(0, x10).Value <> vpen2check And visitoroffense(0, x10).Value <> vpen3check And visitoroffense(0, x10).Value <> vpen4check Then
                check = visitoroffense(0, x10).Value
                vpenrat = visitoroffense(4, x10).Value
            End If
            x10 = x10 + 1
        Loop Until x10 = 10

        ' vpenrat carries over from the offense scan, so a defense row replaces the offense pick
        ' only when its rating is at least as high.
        x10 = 0
        Do
            If visitordefense(4, x10).Value >= vpenrat And visitordefense(1, x10).Value = vpencounter And vdstatus(x10) <> "OUT" And visitordefense(0, x10).Value <> vpen1check And visitordefense(0, x10).Value <> vpen2check And visitordefense(0, x10).Value <> vpen3check And visitordefense(0, x10).Value <> vpen4check Then
                check = visitordefense(0, x10).Value
                vpenrat = visitordefense(4, x10).Value
            End If
            x10 = x10 + 1
        Loop Until x10 = 10

        x10 = 0
        hx10 = 0
        ' The home side uses the same offense-then-defense running maximum.
        Dim hpenrat As Integer = -1
        Do
            If Homeoffense(4, hx10).Value >= hpenrat And Homeoffense(1, hx10).Value = Homepencount And hostatus(hx10) <> "OUT" And Homeoffense(0, hx10).Value <> hpen1check And Homeoffense(0, hx10).Value <> hpen2check And Homeoffense(0, hx10).Value <> hpen3check And Homeoffense(0, hx10).Value <> hpen4check Then
                hcheck = Homeoffense(0, hx10).Value
                hpenrat = Homeoffense(4, hx10).Value
            End If
            hx10 = hx10 + 1
        Loop Until hx10 = 10

        hx10 = 0
        Do
            If Homedefense(4, hx10).Value >= hpenrat And Homedefense(1, hx10).Value = Homepencount And hdstatus(hx10) <> "OUT" And Homedefense(0, hx10).Value <> hpen1check And Homedefense(0, hx10).Value <> hpen2check And Homedefense(0, hx10).Value <> hpen3check And Homedefense(0, hx10).Value <> hpen4check Then
                hcheck = Homedefense(0, hx10).Value
                hpenrat = Homedefense(4, hx10).Value
            End If
            hx10 = hx10 + 1
        Loop Until hx10 = 10

        hx10 = 0

        ' The ratings are tripled only while fightcount is below 4. For example, 4 becomes 12, and
        ' the no-match -1 becomes -3.
        If fightorinjury = True And fightcount < 4 Then
            vpenrat = vpenrat * 3
            hpenrat = hpenrat * 3
        End If

        vpennameHIGHLINE = check
        hpennameHIGHLINE = hcheck
        vpenratHIGHLINE = vpenrat
        hpenratHIGHLINE = hpenrat
    End Sub
End Class
