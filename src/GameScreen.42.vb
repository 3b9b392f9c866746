Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the game sounds on or off. The caption is the exact text GameScreen_Load reads
    ''' from TeamSelect, "SOUND: ON" or "SOUND: OFF".
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Button3.Text = "SOUND: ON" Then
            Button3.Text = "SOUND: OFF"
            Sound = False
        Else
            Button3.Text = "SOUND: ON"
            Sound = True
        End If
    End Sub

    ''' <summary>
    ''' Puts the next visiting goalie in net. He gets his game played, so the stars and the text
    ''' summary count him, and the shot and goal code charges him through vgoalie1in..3in. The
    ''' change is logged as vpull_Click logs a pull, after the play it replaces. With no other
    ''' goalie to send in nothing changes.
    ''' </summary>
    Private Sub changevgoalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changevgoalie.Click
        Dim g As Integer = nextgoalie(False, vgoaliewas, vgstatus, visitorgoalie)
        If g = 0 Then Exit Sub
        vgoalie1in = (g = 1) : vgoalie2in = (g = 2) : vgoalie3in = (g = 3)
        Select Case g
            Case 1 : vg1gp = 1
            Case 2 : vg2gp = 1
            Case 3 : vg3gp = 1
        End Select
        vgoalieishurt = False
        ' A pulled net is filled again, so the pull button offers a pull.
        vgk.Visible = True
        vpull.Text = "PULL GOALIE"
        logplay()
        pxp.Text = visitorgoalie(0, g - 1).Value & " takes over in goal for " & vraw(129) & "..."
        logplay()
    End Sub

    Private Sub Changehgoalie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Changehgoalie.Click
        ' Same as the visitor side, with the home flags, counters and grid.
        Dim g As Integer = nextgoalie(True, hgoaliewas, hgstatus, Homegoalie)
        If g = 0 Then Exit Sub
        hgoalie1in = (g = 1) : hgoalie2in = (g = 2) : hgoalie3in = (g = 3)
        Select Case g
            Case 1 : hg1gp = 1
            Case 2 : hg2gp = 1
            Case 3 : hg3gp = 1
        End Select
        hgoalieishurt = False
        hgk.Visible = True
        hpull.Text = "PULL GOALIE"
        logplay()
        pxp.Text = Homegoalie(0, g - 1).Value & " takes over in goal for " & hraw(129) & "..."
        logplay()
    End Sub

    ''' <summary>
    ''' The goalie (1 to 3) that follows the one in net, or the one pulled when the net is empty,
    ''' skipping goalies marked OUT and blank names; 0 when there is none.
    ''' </summary>
    Private Function nextgoalie(ByVal home As Boolean, ByVal was As Integer, ByVal status() As String, ByVal grid As DataGridView) As Integer
        Dim cur As Integer = goalierow(home) + 1
        If cur = 0 Then cur = was
        For k As Integer = 1 To 3
            Dim g As Integer = (cur + k - 1) Mod 3 + 1
            If g <> cur And status(g - 1) <> "OUT" And Trim(CStr(grid(0, g - 1).Value)) <> "" Then Return g
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Writes the player stats of the visitor, the home team or both (CSVvis, CSVhome, CSVboth)
    ''' as CSV: the skaters with the box-score columns of SAVETXT_Click, then the goalies. Dialog,
    ''' file name and remembered folder work as in SAVETXT_Click.
    ''' </summary>
    Private Sub SAVECSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVECSV.Click
        Dim saveCSV As New SaveFileDialog
        saveCSV.InitialDirectory = My.Settings.InitialSave
        saveCSV.FileName = vraw(1) & " " & vscore.ToString & " " & hraw(1) & " " & hscore.ToString
        saveCSV.Filter = "CSV Files (*.csv)|*.csv"
        saveCSV.Title = "Save"
        If saveCSV.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        ' "v" and "h" lead the names of the Module1 counters, v1g .. h20PIM and vg1sh .. hg3sv.
        Dim sides As String() = {"v", "h"}
        If CSVvis.Checked Then sides = {"v"}
        If CSVhome.Checked Then sides = {"h"}
        Try
            Using Writer As New IO.StreamWriter(saveCSV.FileName)
            ' Rows 0-9 of the forwards grid go with counters 1-10, rows 0-9 of the defense grid
            ' with 11-20. A blank name skips its slot, as in the text summary.
            Writer.WriteLine("TEAM,PLAYER,GP,SH,G,A,P,+/-,PIM,PPG,SHG,GWG")
            For Each s As String In sides
                For i As Integer = 1 To 20
                    Dim grid As DataGridView = If(s = "v", If(i <= 10, visitoroffense, visitordefense), If(i <= 10, Homeoffense, Homedefense))
                    Dim name As String = CStr(grid(0, (i - 1) Mod 10).Value)
                    If Trim(name) <> "" Then
                        Writer.WriteLine(If(s = "v", vraw(1), hraw(1)) & "," & name & csvstats(s & i, "gp", "sh", "g", "a", "p", "pm", "PIM", "ppg", "shg", "gwg"))
                    End If
                Next
            Next
            ' The save percentage is the goalie scoresheet's column 3, as the text summary reads it.
            Writer.WriteLine("TEAM,GOALIE,GP,GA,SH,SV,SV%")
            For Each s As String In sides
                Dim grid As DataGridView = If(s = "v", visitorgoalie, Homegoalie)
                Dim sheet As DataGridView = If(s = "v", vgscoresheet, hgscoresheet)
                For i As Integer = 1 To 3
                    Dim name As String = CStr(grid(0, i - 1).Value)
                    If Trim(name) <> "" Then
                        Writer.WriteLine(If(s = "v", vraw(1), hraw(1)) & "," & name & csvstats(s & "g" & i, "gp", "ga", "sh", "sv") & "," & sheet(3, i - 1).Value)
                    End If
                Next
            Next
            My.Settings.InitialSave = System.IO.Path.GetDirectoryName(saveCSV.FileName)
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save")
        End Try
    End Sub

    ''' <summary>
    ''' ",value" for each named counter of one player, e.g. player "v3" and "g" read v3g.
    ''' </summary>
    Private Function csvstats(ByVal player As String, ByVal ParamArray stats As String()) As String
        Dim line As String = ""
        For Each stat As String In stats
            line = line & "," & GetType(Module1).GetField(player & stat).GetValue(Nothing)
        Next
        Return line
    End Function

    Private Sub SAVEback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVEback.Click
        ' Leaves the save screen with the autopilot as Button4 found it.
        SavePanel.Visible = False
        If wasAutopilot = True Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
    End Sub

End Class
