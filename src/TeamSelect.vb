' Lets the player load a visitor team file and a home team file, shows each team's name, jersey
' colours, power-play figure and goalie names, and leaves the parsed fields and goalie ratings in
' variables outside this form that GameScreen reads. A side counts as loaded only once its path is
' set from a file that exists. Start refuses until both paths are set, then reads both files again
' before showing GameScreen and hiding this form. The speed slider's position and caption are
' saved in My.Settings on every scroll and restored on Load.
Partial Public Class TeamSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty path means that side has not been loaded yet; it is set only after the chosen file
    ''' is found to exist.
    ''' </summary>
    Private vpath As String = ""
    Private hpath As String = ""

    Private Sub TeamSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every box starts on its first entry, so none begins with no selection.
        ComboBox1.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedIndex = 0
        ComboBox7.SelectedIndex = 0
        vcontrol.SelectedIndex = 0
        hcontrol.SelectedIndex = 0
        ' Load restores the caption saved with the slider position rather than recomputing it; the
        ' two stay in step because the scroll handler saves both together.
        TrackBar1.Value = My.Settings.TrackBarLoad
        Speedticker.Text = My.Settings.SpeedTickerLoad
    End Sub

    ' Read as Creator reads a team: the lines joined with nothing between them, then split on ",".
    Private Function readteam(ByVal openpath As String) As String()
        ' Line breaks are not field separators: lines "Gulls,HGU" and ",MARL" give
        ' {"Gulls","HGU","MARL"}, but "Gulls" and "HGU" on separate lines with no comma give one
        ' field "GullsHGU".
        Return String.Join("", System.IO.File.ReadAllLines(openpath)).Split(","c)
    End Function

    ' jersey is the first field of the jersey's colours: colour, sweater and accent, each R,G,B.
    Private Sub showteam(ByVal raw() As String, ByVal jersey As Integer, ByVal name As Label, ByVal accent As Label, ByVal pp As Label, ByVal g1 As CheckBox, ByVal g2 As CheckBox, ByVal g3 As CheckBox)
        name.Text = raw(0)
        ' The string fields convert to Integer implicitly, and FromArgb throws for any part
        ' outside 0-255. With jersey 5 the text colour comes from fields 5-7, the background from
        ' 8-10 and the accent from 11-13.
        name.ForeColor = Color.FromArgb(raw(jersey), raw(jersey + 1), raw(jersey + 2))
        name.BackColor = Color.FromArgb(raw(jersey + 3), raw(jersey + 4), raw(jersey + 5))
        accent.BackColor = Color.FromArgb(raw(jersey + 6), raw(jersey + 7), raw(jersey + 8))
        ' The addition happens before the concatenation, so a field of "12" shows "21%".
        pp.Text = CInt(raw(130)) + 9 & "%"
        ' The goalie names are fields 123, 125 and 127; each rating is the field that follows the
        ' name.
        g1.Text = raw(123)
        g2.Text = raw(125)
        g3.Text = raw(127)
        ' Each load resets the ticks so that goalie 1 is the only one chosen.
        g1.Checked = True
        g2.Checked = False
        g3.Checked = False
    End Sub

    ' A goalie without a name has a blank rating; GameScreen turns the 100 into 0 (which it
    ' would keep for the next game too).
    Private Function goalierating(ByVal rating As String) As Integer
        If Trim(rating) = "" Then Return 100
        ' A non-numeric rating makes CInt throw; "91" gives 91.
        Return CInt(rating)
    End Function

    ' The visitor wears the road jersey (fields 5-13).
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the name first means a cancelled dialog leaves an empty FileName, which
        ' File.Exists rejects, so the team already loaded stays in place.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If System.IO.File.Exists(OpenFileDialog1.FileName) Then
            vpath = OpenFileDialog1.FileName
            vraw = readteam(vpath)
            showteam(vraw, 5, visitorname, Label2, vppper, CheckBox7, CheckBox2, CheckBox3)
            vgoalie1rating = goalierating(vraw(124))
            vgoalie2rating = goalierating(vraw(126))
            vgoalie3rating = goalierating(vraw(128))
        End If
    End Sub

    ' The home team wears the home jersey (fields 14-22).
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        If System.IO.File.Exists(OpenFileDialog1.FileName) Then
            hpath = OpenFileDialog1.FileName
            hraw = readteam(hpath)
            showteam(hraw, 14, homename, Label7, hppper, CheckBox4, CheckBox5, CheckBox6)
            hgoalie1rating = goalierating(hraw(124))
            hgoalie2rating = goalierating(hraw(126))
            hgoalie3rating = goalierating(hraw(128))
        End If
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Eleven captions are indexed by the slider value, so its range must stay 0-10; a value of
        ' 9 shows "600%".
        Speedticker.Text = Split("10%,20%,40%,60%,80%,100%,125%,150%,300%,600%,800%", ",")(TrackBar1.Value)
        My.Settings.TrackBarLoad = TrackBar1.Value
        My.Settings.SpeedTickerLoad = Speedticker.Text
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The caption itself is the only state this toggle keeps.
        If Button5.Text = "SOUND: ON" Then
            Button5.Text = "SOUND: OFF"
        Else
            Button5.Text = "SOUND: ON"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Both sides are required; a missing side shows the message and nothing starts.
        If vpath = "" Or hpath = "" Then
            MsgBox("Please load a visitor team and a home team.", 0, "PELNORIX Hockey")
            Exit Sub
        End If
        ' Read again for every game: GameScreen changes field 155 (attendance) in place.
        vraw = readteam(vpath)
        hraw = readteam(hpath)
        GameScreen.Show()
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' This form is only hidden, so its loaded paths are still there when it is shown again.
        Intro.Show()
        Me.Hide()
    End Sub
End Class
