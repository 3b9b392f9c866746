' Team files as Creator writes them (every line ends with ",", 158 fields once joined), and a game
' started through Team Select with two of them.
Public Module Teams

    ' Abbreviation: the name's first 3 letters. Road: colour yellow, sweater navy, accent red. Home:
    ' colour navy, sweater white, accent blue. Skaters "<name> 0".."<name> 19"; goalies "<name> G1"..
    ' "G3" rated -3, 0, 2, slot blankGoalie (1-3) left blank; bonus 12 (power play 21%).
    Public Function TeamFile(name As String, Optional blankGoalie As Integer = 0) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name & ".pelnorix")
        IO.File.WriteAllLines(path, {
            name & "," & Left(name, 3) & ",LG,Arena,82,",
            "255,255,0,0,0,128,255,0,0,0,0,128,255,255,255,0,0,255,",
            String.Concat(Enumerable.Range(0, 20).Select(Function(i) name & " " & i & "," & (i Mod 4 + 1) & ",10,0,10,")),
            String.Concat({-3, 0, 2}.Select(Function(r, g) If(g + 1 = blankGoalie, " , ,", name & " G" & g + 1 & "," & r & ","))),
            name & ",12," & String.Concat(Enumerable.Repeat("1,", 23)) & "15000,12000,0,"})
        Return path
    End Function

    ' Team Select with the Rovers (road, slot blankGoalie blank) and the Hosts, set by setup, then Start.
    Public Function StartGame(Optional setup As Action(Of BrasaDex.TeamSelect) = Nothing, Optional blankGoalie As Integer = 0) As BrasaDex.GameScreen
        Dim ts = BrasaDex.My.Forms.TeamSelect
        ts.Show()
        Dialogs.Answer(Sub() ts.Button1.PerformClick(), TeamFile("Rovers", blankGoalie))
        Dialogs.Answer(Sub() ts.Button2.PerformClick(), TeamFile("Hosts"))
        setup?.Invoke(ts)
        ts.Button3.PerformClick()
        Return BrasaDex.My.Forms.GameScreen
    End Function

End Module
