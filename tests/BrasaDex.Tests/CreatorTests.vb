''' <summary>
''' xUnit tests that drive the Creator form through its own controls. Opened fills a shown form with
''' a complete team. Fields takes a snapshot of every TextBox and ComboBox text, keyed by control
''' name, so a saved form can be compared with a reloaded one. File dialogs and message boxes are
''' answered through Dialogs.Answer. The tests cover a save and load round trip, including a copy of
''' the file under an upper-case name, refusing to save without a team name, line counters, colour
''' previews, and randomising ticked slots.
''' </summary>
Public Class CreatorTests

    Private Shared Function Opened() As Creator
        ' The form is shown before any box is filled, so anything it sets while loading happens
        ' before the values below are typed in.
        Dim f As New Creator
        f.Show()
        f.Teamname.Text = "Harbour Gulls"
        f.Teamabb.Text = "HGU"
        f.Leagueabb.Text = "MARL"
        f.arenaname.Text = "Pier Arena"
        f.pxpname.Text = "Harbour"
        f.ArenaCapacity.Text = "9800"
        f.ArenaAttendance.Text = "8400"
        f.teampp.Text = "21"
        For n = 1 To 18
            ' The search goes through nested containers and takes the first match; n runs from 1
            ' to 18, giving names "Player A" to "Player R", points 99 down to 82, plus-minus -8 to
            ' 9 and PIM 2 to 36.
            f.Controls.Find("s" & n & "name", True)(0).Text = "Player " & ChrW(64 + n)
            f.Controls.Find("s" & n & "points", True)(0).Text = CStr(100 - n)
            f.Controls.Find("s" & n & "plus", True)(0).Text = CStr(n - 9)
            f.Controls.Find("s" & n & "pim", True)(0).Text = CStr(n * 2)
        Next
        f.g1name.Text = "Sam Goalie"
        f.g1save.Text = "91"
        f.g1gp.Text = "50"
        f.RsweatG.Text = "64"
        f.HasThird.Checked = True
        f.TcolorR.Text = "250"
        Return f
    End Function

    Private Shared Function Fields(f As Form) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        ' The lambda calls itself through the captured variable; a name found twice keeps the text
        ' of the control visited last.
        Dim walk As Action(Of Control) = Sub(c)
                                             If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox Then d(c.Name) = c.Text
                                             For Each k As Control In c.Controls : walk(k) : Next
                                         End Sub
        walk(f)
        Return d
    End Function

    <Fact>
    Public Sub SavedTeamLoadsBackIntoANewForm()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "creatortest.pelnorix")
        ' Any file left by an earlier run is removed, so the assertions read only what this save
        ' writes.
        IO.File.Delete(path)
        Dim f = Opened()
        f.Playlevel.SelectedIndex = 2
        f.g1gp.Text = "" ' the only goalie, games left blank: his save rating stays
        Dialogs.Answer(Sub() f.savebutton.PerformClick(), path)
        Dim saved = Fields(f)
        f.Dispose()
        ' The saved file must split into exactly 167 comma-separated fields.
        Assert.Equal(158 + 9, IO.File.ReadAllText(path).Split(","c).Length)
        Dim g As New Creator
        g.Show()
        Dialogs.Answer(Sub() g.loadbutton.PerformClick(), path)
        ' The dictionaries must match entry for entry, so every box typed into or left blank must
        ' come back the same.
        Assert.Equal(saved, Fields(g))
        Assert.Equal("Player A", g.s1name.Text)
        Assert.Equal("91", g.g1save.Text)
        g.Dispose()
        ' An upper-case copy of the file checks that loading accepts the same file under
        ' differently cased names.
        Dim upper = IO.Path.Combine(IO.Path.GetTempPath(), "CREATORTEST.PELNORIX")
        IO.File.Copy(path, upper, True)
        Dim h As New Creator
        h.Show()
        Dialogs.Answer(Sub() h.loadbutton.PerformClick(), upper)
        Assert.Equal("Harbour Gulls", h.Teamname.Text)
        h.Dispose()
    End Sub

    <Fact>
    Public Sub MissingTeamNameShowsTheMessageAndWritesNothing()
        Dim f = Opened()
        f.Teamname.Text = ""
        ' Only the OK answer is given: a save dialog opening would fail the test.
        Assert.Equal({"Please name the team."}, Dialogs.Answer(Sub() f.savebutton.PerformClick(), "OK"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LineCountersAndColourPreviewsFollowTheBoxes()
        Dim f As New Creator
        f.Show()
        Assert.Equal(Drawing.Color.Black, f.Label38.ForeColor)
        f.s1line.SelectedIndex = 1
        Assert.Equal("LINE 1: 4 PLAYERS (REQ 5)", f.Label38.Text)
        Assert.Equal(Drawing.Color.Red, f.Label38.ForeColor)
        Assert.Equal("LINE 2: 6 PLAYERS (REQ 5)", f.Label39.Text)
        f.HsweatR.Text = "10"
        ' The preview clamps 300 to 255 and treats the blank G box as 0, giving the colour
        ' 10,0,255.
        f.HsweatB.Text = "300"
        Assert.Equal(Drawing.Color.FromArgb(10, 0, 255).ToArgb(), f.homecolors.BackColor.ToArgb())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RandomiseFillsTickedSlotsWithRatingsAndListedNames()
        Dim f = Opened()
        ' Only skater slot 1 and goalie slot 2 are ticked, so skater 2 must keep "Player B".
        f.randomcheck.Checked = True
        f.random1.Checked = True
        f.randomg2.Checked = True
        f.Randomaction.PerformClick()
        Dim first = f.s1name.Text.Split(" "c)(0).Trim()
        ' The first word of the new name must appear in the male first-name resource, split on
        ' CRLF.
        Assert.Contains(first, Global.BrasaDex.My.Resources.malefirstnames.Split({vbCrLf}, StringSplitOptions.None))
        Assert.True(CInt(f.s1points.Text) >= 0 AndAlso CInt(f.s1shot.Text) >= 0)
        ' A randomised save rating must fall between 86 and 96 inclusive.
        Assert.InRange(CInt(f.g2save.Text), 86, 96)
        Assert.NotEqual("", f.g2name.Text)
        Assert.Equal("Player B", f.s2name.Text)
        f.Dispose()
    End Sub

End Class
