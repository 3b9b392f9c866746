' Handlers for a form's speed trackbar, two control-mode combo boxes and an options panel toggle.
' The trackbar position sets Timer1's interval and the speed label, and saves both to My.Settings.
' Each combo box sets a CPU-control flag and enables or disables that side's buttons and tempo
' box. The options toggle stores CheckBox1's state in wasAutopilot while the panel is open and
' restores it on close.
Imports System.Threading
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the position to a label and a Timer1 interval in milliseconds; higher positions give
    ''' shorter intervals, e.g. position 5 gives "100%" and 2800 ms. simspeed is set only at
    ''' positions 0 (5) and 3 (3), so other positions keep its last value.
    ''' </summary>
    Private Sub NEWspeedbox_Scroll(sender As Object, e As EventArgs) Handles NEWspeedbox.Scroll
        Select Case NEWspeedbox.Value
            Case 0
                NEWSpeedreader.Text = "10%"
                simspeed = 5
                speeed = 8000
                Button3.Enabled = True
            Case 1
                NEWSpeedreader.Text = "20%"
                Button3.Enabled = True
                speeed = 7000

            Case 2
                NEWSpeedreader.Text = "40%"
                Button3.Enabled = True
                speeed = 6000
            Case 3
                NEWSpeedreader.Text = "60%"
                Button3.Enabled = True
                simspeed = 3
                speeed = 5000
            Case 4
                NEWSpeedreader.Text = "80%"
                Button3.Enabled = True
                speeed = 4000

            Case 5
                NEWSpeedreader.Text = "100%"
                Button3.Enabled = True
                speeed = 2800
            Case 6
                NEWSpeedreader.Text = "125%"
                Button3.Enabled = True
                speeed = 2200
            Case 7
                NEWSpeedreader.Text = "150%"
                Button3.Enabled = True
                speeed = 1600
            Case 8
                NEWSpeedreader.Text = "300%"
                Button3.Enabled = True
                speeed = 1000
            Case 9
                ' Positions 9 and 10 force Sound off and disable Button3; lower positions
                ' re-enable the button but leave Sound and the button text unchanged.
                NEWSpeedreader.Text = "600%"
                Sound = False
                Button3.Text = "SOUND: OFF"
                Button3.Enabled = False

                speeed = 200
            Case 10
                NEWSpeedreader.Text = "800%"
                Sound = False
                Button3.Text = "SOUND: OFF"
                Button3.Enabled = False

                speeed = 20
        End Select
        ' A value outside 0–10 matches no case, so the previous speeed is applied.
        Timer1.Interval = speeed
        My.Settings.TrackBarLoad = NEWspeedbox.Value
        My.Settings.SpeedTickerLoad = NEWSpeedreader.Text

    End Sub


    ''' <summary>
    ''' Index 1 sets CPU control and disables vpull, changevgoalie and vtempobox; any other index,
    ''' including -1, re-enables them.
    ''' </summary>
    Private Sub vcontrol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles vcontrol.SelectedIndexChanged
        If vcontrol.SelectedIndex = 1 Then
            vcpucontrol = True
            vpull.Enabled = False
            changevgoalie.Enabled = False
        Else
            vcpucontrol = False
            vpull.Enabled = True
            changevgoalie.Enabled = True
        End If
        If vcpucontrol Then
            vtempobox.Enabled = False
        Else
            vtempobox.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Same rule as vcontrol, for the h-side controls.
    ''' </summary>
    Private Sub hcontrol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles hcontrol.SelectedIndexChanged
        If hcontrol.SelectedIndex = 1 Then
            hcpucontrol = True
            hpull.Enabled = False
            Changehgoalie.Enabled = False
        Else
            hcpucontrol = False
            hpull.Enabled = True
            Changehgoalie.Enabled = True
        End If
        If hcpucontrol Then
            htempobox.Enabled = False
        Else
            htempobox.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Closing restores CheckBox1 from wasAutopilot. Opening must save CheckBox1's state before
    ''' unchecking it, so autopilot stays off while the panel is shown. Buttons 1, 2 and 4 are
    ''' disabled while the panel is open.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If optionpanel.Visible = True Then
            If wasAutopilot = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            optionpanel.Visible = False
            Button4.Enabled = True
            Button2.Enabled = True
            Button1.Enabled = True
        Else
            If CheckBox1.Checked = True Then
                wasAutopilot = True
            Else
                wasAutopilot = False
            End If
            CheckBox1.Checked = False


            ' The panel is moved to a fixed position each time it opens.
            optionpanel.Location = New Point(345, 309)
            Button4.Enabled = False
            Button2.Enabled = False
            Button1.Enabled = False
            optionpanel.Visible = True
        End If

    End Sub
End Class
