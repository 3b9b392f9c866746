' Resets the form's per-game counters and flags, copies the setup choices left on TeamSelect into
' this screen, and fills the visitor and home roster, goalie and scoresheet grids from the vraw
' and hraw string arrays, colouring each cell in its team's colours. Once every grid holds its
' rows, two loops strike through entries marked OUT and shift skater and goalie ratings by the
' difference between the teams' field 156. The scoreboard, clock, opening text, starting goalies
' and the team stats table are then set. Finally an attendance figure is drawn from fields 154 and
' 155 plus random swings. periodlength turns the period choice on TeamSelect into the clock's
' starting text.
Partial Public Class GameScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the screen for a new game from the choices left on TeamSelect and the vraw and hraw
    ''' team arrays. Order matters throughout: counters are reset before the rows that show them are
    ''' built, grids are filled before their cells are styled or shifted, and control flags are set
    ''' before the controls that depend on them. The roster and scoresheet grids are cleared and
    ''' rebuilt on each run.
    ''' </summary>
    Private Sub GameScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every TeamSelect control read in this method is only read, never written, so that form
        ' must still hold the choices made before this screen opened.
        fightorinjury = False

        ' The sound choice is read from the exact caption "SOUND: ON" on TeamSelect, and any other
        ' caption counts as off. This must run before the speed step below, which forces Sound off
        ' at the two fastest settings.
        If TeamSelect.Button5.Text = "SOUND: ON" Then


            ' At 600% and 800% the speed step below sets Sound to False and disables Button3 but
            ' leaves this caption as written here.
            Button3.Text = "SOUND: ON"


            ' Sound is the flag the rest of the form reads; the caption and the flag are set as a
            ' pair so they agree when the load begins.
            Sound = True

        Else

            ' Any caption on TeamSelect other than the exact text "SOUND: ON", including a
            ' different letter case, lands in this branch.
            Button3.Text = "SOUND: OFF"


            Sound = False

        End If


        ' Timer1 is switched off here and nothing in this method turns it back on, so no tick runs
        ' while the counters and grids below are being reset.
        UNotes.Text = ""
        ' LongtextPause and the cleared UNotes text both start each game from a blank state.
        LongtextPause = False
        Timer1.Enabled = False
        Timer1.Interval = 3000

        ' Only element 0 of vgoal and hgoal is written, as the text "0"; other elements of these
        ' arrays are not touched in this method.
        vgoal(0) = "0"

        hgoal(0) = "0"

        ' aftershot and aftershotbb are cleared here and again just before vCPUstrategy runs near
        ' the end of the method.
        aftershot = False
        aftershotbb = False

        passISstolen = False

        ' The box value comes from the TeamSelect slider. The Select below rewrites the reader
        ' label from that value, so the copied Speedticker text survives only when the value
        ' matches no case.
        NEWspeedbox.Value = TeamSelect.TrackBar1.Value
        NEWSpeedreader.Text = TeamSelect.Speedticker.Text
        ' Both put-goalie-back flags start False for both sides.
        hputgoalieback = False
        vputgoalieback = False

        ' Both game misconduct flags start False so neither side carries one into the new game.
        vgamemisconduct = False
        hgamemisconduct = False

        ' TrackBar.Value throws ArgumentOutOfRangeException if the returned volume lies outside
        ' the trackbar's Minimum..Maximum.
        TrackBar1.Value = GetApplicationVolume()


        ' fightcount restarts at zero together with the other per-game tallies in this block.
        fightcount = 0
        ' Steps 0 to 10 map to a tick interval in milliseconds that shrinks as the shown
        ' percentage grows: 8000 ms at 10%, 2800 ms at 100%, 20 ms at 800%. A value outside 0..10
        ' matches no case and leaves speeed as it was.
        Select Case NEWspeedbox.Value
            Case 0
                NEWSpeedreader.Text = "10%"
                ' Only this case and Case 3 assign simspeed, to 5 and 3; every other speed leaves
                ' simspeed at the value it already held.
                simspeed = 5
                Button3.Enabled = True
                ' The interval drops by 1000 ms per step from here to Case 4, then by 1200, 600,
                ' 600, 600, 800 and 180, so the steps are not even.
                speeed = 8000
            Case 1
                NEWSpeedreader.Text = "20%"
                speeed = 7000
                Button3.Enabled = True

            Case 2
                NEWSpeedreader.Text = "40%"
                Button3.Enabled = True
                speeed = 6000

            Case 3
                NEWSpeedreader.Text = "60%"
                Button3.Enabled = True
                ' simspeed 3 belongs only to the 60% setting; Cases 1, 2 and 4 to 10 do not change
                ' it.
                simspeed = 3
                speeed = 5000

            Case 4
                NEWSpeedreader.Text = "80%"
                Button3.Enabled = True
                speeed = 4000

            Case 5
                NEWSpeedreader.Text = "100%"
                Button3.Enabled = True
                ' At the 100% setting a tick comes every 2800 ms. The 10% setting at 8000 ms is
                ' only about 2.9 times slower, and 800% at 20 ms is 140 times faster, so the shown
                ' percentages do not scale the interval in proportion.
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
                ' 300% gives 1000 ms, the last setting at which Button3 stays enabled.
                speeed = 1000

            Case 9
                NEWSpeedreader.Text = "600%"
                ' At 600% and 800% the sound toggle is disabled and Sound is forced off,
                ' overriding the choice read from TeamSelect above.
                Button3.Enabled = False
                Sound = False
                ' 200 ms is a tenth of the 300% interval below it, a far larger jump than any
                ' earlier step.
                speeed = 200

            Case 10
                NEWSpeedreader.Text = "800%"
                Button3.Enabled = False
                Sound = False
                ' 20 ms is the smallest interval set here; Timer.Interval rejects values below 1,
                ' so every case keeps the later assignment to Timer1.Interval valid.
                speeed = 20

        End Select

        ' This replaces the 3000 ms set earlier. Timer1 was disabled above, so this only sets the
        ' interval it uses once enabled.
        Timer1.Interval = speeed

        ' Team-level power-play counts and goal tallies restart here, separate from the numbered
        ' per-player ppg and shg counters reset further down.
        vPPcount = 0
        hPPcount = 0
        vppg = 0
        hppg = 0
        vshg = 0
        hshg = 0
        fightorinjury = False
        If Autoroll = True Then
            ' Setting Checked raises CheckBox1's CheckedChanged only when the value actually
            ' changes, so a repeated load with the same Autoroll value raises nothing.
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        ' Index 1 in the TeamSelect list means CPU control. The list here is set to the same
        ' index, and for a CPU side the pull and change-goalie buttons are disabled.
        If TeamSelect.hcontrol.SelectedIndex = 1 Then
            ' hcpucontrol is set before hcontrol.SelectedIndex, so if assigning the index raises
            ' SelectedIndexChanged, the flag already holds the new value at that moment.
            hcpucontrol = True
            hcontrol.SelectedIndex = 1
            hpull.Enabled = False
            ' A CPU side gets neither the pull-goalie button nor the change-goalie button, so only
            ' a human side can use them during the game.
            Changehgoalie.Enabled = False
        Else
            ' Any index other than 1 counts as human, including -1 when nothing is selected on
            ' TeamSelect, and this list is then set to 0.
            hcpucontrol = False
            hcontrol.SelectedIndex = 0
            hpull.Enabled = True
            Changehgoalie.Enabled = True
        End If
        If TeamSelect.vcontrol.SelectedIndex = 1 Then
            ' The visitor follows the same rule with vcontrol, vpull and changevgoalie, so the two
            ' sides can be CPU or human independently.
            vcpucontrol = True
            vcontrol.SelectedIndex = 1
            vpull.Enabled = False
            changevgoalie.Enabled = False
        Else
            vcpucontrol = False
            vpull.Enabled = True
            vcontrol.SelectedIndex = 0
            changevgoalie.Enabled = True
        End If
        ' The control labels use field 1 of each raw array, while the name boxes use field 0 and
        ' the tab captions field 129.
        vcontrollabel.Text = vraw(1) + " CONTROL"
        hcontrollabel.Text = hraw(1) + " CONTROL"
        fightorinjury = False
        ' periodend and the rebound and post-shot flags start False so the first roll opens as an
        ' ordinary play.
        periodend = False
        multirebound = False
        postfifthshot = False
        postfourthshot = False
        postthirdshot = False
        ' antitime is kept as "MM:SS" text, the same shape as the clock string from periodlength.
        antitime = "00:00"


        ' The tab backgrounds borrow TeamSelect's Label2 and Label7 colours, the same two labels
        ' Label3 and Label7 on this form copy later.
        TabPage1.BackColor = TeamSelect.Label2.BackColor
        TabPage2.BackColor = TeamSelect.Label7.BackColor

        ' Field 129 gives the tab captions, which are then uppercased in place; ToUpper follows
        ' the current culture's casing rules.
        TabPage1.Text = vraw(129)
        TabPage2.Text = hraw(129)


        TabPage1.Text = TabPage1.Text.ToUpper
        TabPage2.Text = TabPage2.Text.ToUpper

        ' Penalty box titles are field 1 followed by a fixed suffix, so a longer field 1 gives a
        ' longer title.
        vboxtitle.Text = vraw(1) + " PENALTY BOX"
        hboxtitle.Text = hraw(1) + " PENALTY BOX"


        ' The change-goalie captions embed field 1, while both pull captions are plain fixed text.
        changevgoalie.Text = "CHANGE " + vraw(1) + " G"
        Changehgoalie.Text = "CHANGE " + hraw(1) + " G"
        vpull.Text = "PULL GOALIE"
        hpull.Text = "PULL GOALIE"

        ' faceofflocation is reset to 5 together with the faceoff, zone and faceoffline values set
        ' near the end of the method.
        faceofflocation = 5
        ' The two ppper texts are copied straight from TeamSelect with no check on their content.
        vppper.Text = TeamSelect.vppper.Text
        hppper.Text = TeamSelect.hppper.Text

        ' visitorname must take TeamSelect's colours before Label17 to Label19 copy them below, or
        ' those labels would get the colours visitorname held before.
        visitorname.BackColor = TeamSelect.visitorname.BackColor
        visitorname.ForeColor = TeamSelect.visitorname.ForeColor
        ' Hot-mod eligibility starts True here and is set True again right after the hot-mod
        ' values are zeroed near the end.
        vhotmodeligible = True
        hhotmodeligible = True
        ' The running penalty order restarts at 0 while each of the four slot orders per side
        ' starts at 9999, far above any order value counted up from 0 in a single game.
        vpenorder = 0
        hpenorder = 0
        vpen1order = 9999
        vpen2order = 9999
        vpen3order = 9999
        vpen4order = 9999
        hpen1order = 9999
        hpen2order = 9999
        hpen3order = 9999
        hpen4order = 9999
        ' Each of the eight penalty slot types starts as an empty string.
        vpen1type = ""
        vpen2type = ""
        vpen3type = ""
        vpen4type = ""
        hpen1type = ""
        hpen2type = ""
        hpen3type = ""
        hpen4type = ""
        ' Every player starts at 1 game played. The status loop further down lowers a slot to 0
        ' when that player is OUT, so this block must stay ahead of that loop.
        v1gp = 1
        v2gp = 1
        v3gp = 1
        v4gp = 1
        v5gp = 1
        v6gp = 1
        v7gp = 1
        v8gp = 1
        v9gp = 1
        v10gp = 1
        v11gp = 1
        v12gp = 1
        v13gp = 1
        v14gp = 1
        v15gp = 1
        v16gp = 1
        v17gp = 1
        v18gp = 1
        v19gp = 1
        v20gp = 1

        ' The home gp block mirrors the visitor one; slots 1 to 10 pair with home offense rows 0
        ' to 9 and slots 11 to 20 with home defense rows 0 to 9.
        h1gp = 1
        h2gp = 1
        h3gp = 1
        h4gp = 1
        h5gp = 1
        h6gp = 1
        h7gp = 1
        h8gp = 1
        h9gp = 1
        h10gp = 1
        h11gp = 1
        h12gp = 1
        h13gp = 1
        h14gp = 1
        h15gp = 1
        h16gp = 1
        h17gp = 1
        h18gp = 1
        h19gp = 1
        h20gp = 1

        ' ClearGWG runs after the gp reset and before the shootout counters; nothing in the reset
        ' order here depends on its result.
        ClearGWG()

        ' Shootout goals are kept for ten skater slots per side, not twenty, and shootout saves
        ' for three goalie slots per side.
        v1shootoutG = 0
        v2shootoutG = 0
        v3shootoutG = 0
        v4shootoutG = 0
        v5shootoutG = 0
        v6shootoutG = 0
        v7shootoutG = 0
        v8shootoutG = 0
        v9shootoutG = 0
        v10shootoutG = 0

        h1shootoutG = 0
        h2shootoutG = 0
        h3shootoutG = 0
        h4shootoutG = 0
        h5shootoutG = 0
        h6shootoutG = 0
        h7shootoutG = 0
        h8shootoutG = 0
        h9shootoutG = 0
        h10shootoutG = 0


        ' Goalie shootout saves restart for the three goalie slots on each side.
        vg1shootoutSV = 0
        vg2shootoutSV = 0
        vg3shootoutSV = 0

        hg1shootoutSV = 0
        hg2shootoutSV = 0
        hg3shootoutSV = 0

        ' The pgoals counters cover four entries per side.
        v1pgoals = 0
        v2pgoals = 0
        v3pgoals = 0
        v4pgoals = 0
        h1pgoals = 0
        h2pgoals = 0
        h3pgoals = 0
        h4pgoals = 0

        ' Skater slots 1 to 10 line up with offense rows 0 to 9 and slots 11 to 20 with defense
        ' rows 0 to 9, so a counter's number minus one, or minus eleven, gives its row.
        v1sh = 0
        v2sh = 0
        v3sh = 0
        v4sh = 0
        v5sh = 0
        v6sh = 0
        v7sh = 0
        v8sh = 0
        v9sh = 0
        v10sh = 0
        v1g = 0
        v2g = 0
        v3g = 0
        v4g = 0
        v5g = 0
        v6g = 0
        v7g = 0
        v8g = 0
        v9g = 0
        v10g = 0
        v1a = 0
        v2a = 0
        v3a = 0
        v4a = 0
        v5a = 0
        v6a = 0
        v7a = 0
        v8a = 0
        v9a = 0
        v10a = 0
        v1p = 0
        v2p = 0
        v3p = 0
        v4p = 0
        v5p = 0
        v6p = 0
        v7p = 0
        v8p = 0
        v9p = 0
        v10p = 0
        v1pm = 0
        v2pm = 0
        v3pm = 0
        v4pm = 0
        v5pm = 0
        v6pm = 0
        v7pm = 0
        v8pm = 0
        v9pm = 0
        v10pm = 0
        v1PIM = 0
        v2PIM = 0
        v3PIM = 0
        v4PIM = 0
        v5PIM = 0
        v6PIM = 0
        v7PIM = 0
        v8PIM = 0
        v9PIM = 0
        v10PIM = 0
        ' Notes start as a single space rather than an empty string, and that space is what the
        ' scoresheet rows copy into their last column.
        v1notes = " "
        v2notes = " "
        v3notes = " "
        v4notes = " "
        v5notes = " "
        v6notes = " "
        v7notes = " "
        v8notes = " "
        v9notes = " "
        v10notes = " "


        ' Slots 11 to 20 get the same seven fields as slots 1 to 10 and feed vdscoresheet rather
        ' than voscoresheet.
        v11sh = 0
        v12sh = 0
        v13sh = 0
        v14sh = 0
        v15sh = 0
        v16sh = 0
        v17sh = 0
        v18sh = 0
        v19sh = 0
        v20sh = 0
        v11g = 0
        v12g = 0
        v13g = 0
        v14g = 0
        v15g = 0
        v16g = 0
        v17g = 0
        v18g = 0
        v19g = 0
        v20g = 0
        v11a = 0
        v12a = 0
        v13a = 0
        v14a = 0
        v15a = 0
        v16a = 0
        v17a = 0
        v18a = 0
        v19a = 0
        v20a = 0
        v11p = 0
        v12p = 0
        v13p = 0
        v14p = 0
        v15p = 0
        v16p = 0
        v17p = 0
        v18p = 0
        v19p = 0
        v20p = 0
        v11pm = 0
        v12pm = 0
        v13pm = 0
        v14pm = 0
        v15pm = 0
        v16pm = 0
        v17pm = 0
        v18pm = 0
        v19pm = 0
        v20pm = 0
        v11PIM = 0
        v12PIM = 0
        v13PIM = 0
        v14PIM = 0
        v15PIM = 0
        v16PIM = 0
        v17PIM = 0
        v18PIM = 0
        v19PIM = 0
        v20PIM = 0
        v11notes = " "
        v12notes = " "
        v13notes = " "
        v14notes = " "
        v15notes = " "
        v16notes = " "
        v17notes = " "
        v18notes = " "
        v19notes = " "
        v20notes = " "


        ' Three goalie slots per side match the three rows each goalie grid and goalie scoresheet
        ' receives.
        vg1ga = 0
        vg1sh = 0
        vg1sv = 0
        ' Starting svp at 100 means a goalie who has faced no shots needs no 0/0 ratio.
        vg1svp = 100
        vg2ga = 0
        vg2sh = 0
        vg2sv = 0
        vg2svp = 100
        vg3ga = 0
        vg3sh = 0
        vg3sv = 0
        vg3svp = 100
        ' Home skater counters are reset in the same order and with the same values as the visitor
        ' ones above.
        h1sh = 0
        h2sh = 0
        h3sh = 0
        h4sh = 0
        h5sh = 0
        h6sh = 0
        h7sh = 0
        h8sh = 0
        h9sh = 0
        h10sh = 0
        h1g = 0
        h2g = 0
        h3g = 0
        h4g = 0
        h5g = 0
        h6g = 0
        h7g = 0
        h8g = 0
        h9g = 0
        h10g = 0
        h1a = 0
        h2a = 0
        h3a = 0
        h4a = 0
        h5a = 0
        h6a = 0
        h7a = 0
        h8a = 0
        h9a = 0
        h10a = 0
        h1p = 0
        h2p = 0
        h3p = 0
        h4p = 0
        h5p = 0
        h6p = 0
        h7p = 0
        h8p = 0
        h9p = 0
        h10p = 0
        h1pm = 0
        h2pm = 0
        h3pm = 0
        h4pm = 0
        h5pm = 0
        h6pm = 0
        h7pm = 0
        h8pm = 0
        h9pm = 0
        h10pm = 0
        h1PIM = 0
        h2PIM = 0
        h3PIM = 0
        h4PIM = 0
        h5PIM = 0
        h6PIM = 0
        h7PIM = 0
        h8PIM = 0
        h9PIM = 0
        h10PIM = 0
        h1notes = " "
        h2notes = " "
        h3notes = " "
        h4notes = " "
        h5notes = " "
        h6notes = " "
        h7notes = " "
        h8notes = " "
        h9notes = " "
        h10notes = " "

        h11sh = 0
        h12sh = 0
        h13sh = 0
        h14sh = 0
        h15sh = 0
        h16sh = 0
        h17sh = 0
        h18sh = 0
        h19sh = 0
        h20sh = 0
        h11g = 0
        h12g = 0
        h13g = 0
        h14g = 0
        h15g = 0
        h16g = 0
        h17g = 0
        h18g = 0
        h19g = 0
        h20g = 0
        h11a = 0
        h12a = 0
        h13a = 0
        h14a = 0
        h15a = 0
        h16a = 0
        h17a = 0
        h18a = 0
        h19a = 0
        h20a = 0
        h11p = 0
        h12p = 0
        h13p = 0
        h14p = 0
        h15p = 0
        h16p = 0
        h17p = 0
        h18p = 0
        h19p = 0
        h20p = 0
        h11pm = 0
        h12pm = 0
        h13pm = 0
        h14pm = 0
        h15pm = 0
        h16pm = 0
        h17pm = 0
        h18pm = 0
        h19pm = 0
        h20pm = 0
        h11PIM = 0
        h12PIM = 0
        h13PIM = 0
        h14PIM = 0
        h15PIM = 0
        h16PIM = 0
        h17PIM = 0
        h18PIM = 0
        h19PIM = 0
        h20PIM = 0
        h11notes = " "
        h12notes = " "
        h13notes = " "
        h14notes = " "
        h15notes = " "
        h16notes = " "
        h17notes = " "
        h18notes = " "
        h19notes = " "
        h20notes = " "

        ' Home goalies start with the same zero counts and 100 save percentage as the visitor
        ' goalies.
        hg1ga = 0
        hg1sh = 0
        hg1sv = 0
        hg1svp = 100
        hg2ga = 0
        hg2sh = 0
        hg2sv = 0
        hg2svp = 100
        hg3ga = 0
        hg3sh = 0
        hg3sv = 0
        hg3svp = 100


        ' Power-play and short-handed goal counters cover all 20 skater slots per side, unlike the
        ' ten-slot shootout counters.
        v1ppg = 0
        v2ppg = 0
        v3ppg = 0
        v4ppg = 0
        v5ppg = 0
        v6ppg = 0
        v7ppg = 0
        v8ppg = 0
        v9ppg = 0
        v10ppg = 0
        v11ppg = 0
        v12ppg = 0
        v13ppg = 0
        v14ppg = 0
        v15ppg = 0
        v16ppg = 0
        v17ppg = 0
        v18ppg = 0
        v19ppg = 0
        v20ppg = 0
        v1shg = 0
        v2shg = 0
        v3shg = 0
        v4shg = 0
        v5shg = 0
        v6shg = 0
        v7shg = 0
        v8shg = 0
        v9shg = 0
        v10shg = 0
        v11shg = 0
        v12shg = 0
        v13shg = 0
        v14shg = 0
        v15shg = 0
        v16shg = 0
        v17shg = 0
        v18shg = 0
        v19shg = 0
        v20shg = 0


        h1ppg = 0
        h2ppg = 0
        h3ppg = 0
        h4ppg = 0
        h5ppg = 0
        h6ppg = 0
        h7ppg = 0
        h8ppg = 0
        h9ppg = 0
        h10ppg = 0
        h11ppg = 0
        h12ppg = 0
        h13ppg = 0
        h14ppg = 0
        h15ppg = 0
        h16ppg = 0
        h17ppg = 0
        h18ppg = 0
        h19ppg = 0
        h20ppg = 0
        h1shg = 0
        h2shg = 0
        h3shg = 0
        h4shg = 0
        h5shg = 0
        h6shg = 0
        h7shg = 0
        h8shg = 0
        h9shg = 0
        h10shg = 0
        h11shg = 0
        h12shg = 0
        h13shg = 0
        h14shg = 0
        h15shg = 0
        h16shg = 0
        h17shg = 0
        h18shg = 0
        h19shg = 0
        h20shg = 0


        ' These three labels copy visitorname's colours, so they depend on the TeamSelect copy
        ' made earlier.
        Label17.BackColor = visitorname.BackColor
        Label18.BackColor = visitorname.BackColor
        Label19.BackColor = visitorname.BackColor

        Label17.ForeColor = visitorname.ForeColor
        Label18.ForeColor = visitorname.ForeColor
        Label19.ForeColor = visitorname.ForeColor

        ' Field 0 is the visitor text shown in visitorname, the welcome line and the header.
        visitorname.Text = vraw(0)
        ' Clearing every roster and scoresheet grid lets the screen load again without stacking a
        ' second set of rows. The status loop below relies on each roster grid having exactly 10
        ' rows.
        visitoroffense.Rows.Clear()
        ' The goalie grid is emptied along with the others so its three rows are rebuilt from
        ' scratch.
        visitorgoalie.Rows.Clear()
        visitordefense.Rows.Clear()
        ' The visitor scoresheets are emptied here too, since their rows are rebuilt from the
        ' zeroed counters further down.
        voscoresheet.Rows.Clear()
        vdscoresheet.Rows.Clear()
        vgscoresheet.Rows.Clear()

        visitordefense.Rows.Clear()

        ' The same two colours are copied again before Refresh, which repaints visitorname at once
        ' instead of waiting for the next paint cycle.
        visitorname.ForeColor = TeamSelect.visitorname.ForeColor
        visitorname.BackColor = TeamSelect.visitorname.BackColor
        visitorname.Refresh()
        ' Label3 takes TeamSelect's Label2 background, the same colour TabPage1 received.
        Label3.BackColor = TeamSelect.Label2.BackColor
        Label3.Refresh()

        ' RowTemplate.Height applies only to rows added after it is set, so these settings must
        ' come before the Rows.Add calls. AutoSizeRowsMode None keeps the 15-pixel height from
        ' being recomputed from the cell content.
        visitoroffense.AllowUserToResizeRows = False
        visitoroffense.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        visitoroffense.RowTemplate.Height = 15
        ' Each grid gets the same three settings, so all visitor rows share one 15-pixel height
        ' that users cannot drag.
        voscoresheet.AllowUserToResizeRows = False
        voscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        voscoresheet.RowTemplate.Height = 15
        vdscoresheet.AllowUserToResizeRows = False
        vdscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        vdscoresheet.RowTemplate.Height = 15
        vgscoresheet.AllowUserToResizeRows = False
        vgscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        vgscoresheet.RowTemplate.Height = 15
        visitordefense.AllowUserToResizeRows = False
        visitordefense.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        visitordefense.RowTemplate.Height = 15
        visitorgoalie.AllowUserToResizeRows = False
        visitorgoalie.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        visitorgoalie.RowTemplate.Height = 15
        ' hometvvis is the visitor's value at index 156 minus the home team's, each parsed with
        ' CInt, which throws on text that is not a number. The loops after SwitchTab2 shift
        ' ratings by multiples of it. A positive difference lowers the visitor's skater columns
        ' and raises the home team's, a negative one does the reverse, and zero skips the shift
        ' entirely.
        Dim hometvvis = CInt(vraw(156)) - CInt(hraw(156))


        ' Each offense row takes five consecutive raw fields, with row k using vraw(23 + 5k) to
        ' vraw(27 + 5k). Row 3 reads 38 to 42, and the last row ends at 72. Column 2 of these rows
        ' is what the home shift later moves.
        Dim row() As String = {vraw(23), vraw(24), vraw(25), vraw(26), vraw(27)}
        ' Each Rows.Add appends one row, so the ten calls in this order give rows 0 to 9, the
        ' indexes the styling and status code address directly.
        visitoroffense.Rows.Add(row)

        row = {vraw(28), vraw(29), vraw(30), vraw(31), vraw(32)}
        ' Row 1 reads fields 28 to 32, that is 23 + 5 through 27 + 5.
        visitoroffense.Rows.Add(row)

        row = {vraw(33), vraw(34), vraw(35), vraw(36), vraw(37)}
        visitoroffense.Rows.Add(row)

        row = {vraw(38), vraw(39), vraw(40), vraw(41), vraw(42)}
        visitoroffense.Rows.Add(row)

        row = {vraw(43), vraw(44), vraw(45), vraw(46), vraw(47)}
        ' Row 4 reads fields 43 to 47, that is 23 + 20 through 27 + 20.
        visitoroffense.Rows.Add(row)

        row = {vraw(48), vraw(49), vraw(50), vraw(51), vraw(52)}
        visitoroffense.Rows.Add(row)

        row = {vraw(53), vraw(54), vraw(55), vraw(56), vraw(57)}
        visitoroffense.Rows.Add(row)

        row = {vraw(58), vraw(59), vraw(60), vraw(61), vraw(62)}
        ' Row 7 reads fields 58 to 62, that is 23 + 35 through 27 + 35.
        visitoroffense.Rows.Add(row)

        row = {vraw(63), vraw(64), vraw(65), vraw(66), vraw(67)}
        visitoroffense.Rows.Add(row)

        row = {vraw(68), vraw(69), vraw(70), vraw(71), vraw(72)}
        visitoroffense.Rows.Add(row)


        ' This pass sets BackColor on cells where column + row is even and ForeColor where it is
        ' odd. The next pass sets the other property on each cell, so after both passes every cell
        ' of the 5 x 10 grid carries both team colours. Item takes (column, row), and the rows
        ' must already exist or the call throws.
        visitoroffense.Item(0, 0).Style.BackColor = visitorname.BackColor
        ' Reading Style creates a style for the cell if it had none, so each colour set here
        ' belongs to that one cell and overrides the grid and row defaults. Column 1 of row 0 sums
        ' to 1, which is odd, so this pass gives it ForeColor.
        visitoroffense.Item(1, 0).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 0).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 0).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 0).Style.BackColor = visitorname.BackColor

        ' Row 1 starts with ForeColor at column 0 because 0 + 1 is odd, so each row begins the
        ' other way round from the row above.
        visitoroffense.Item(0, 1).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 1).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 1).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 1).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 1).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 2).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 2).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 2).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 2).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 2).Style.BackColor = visitorname.BackColor


        ' Row 3, like row 1, puts ForeColor on the even columns 0, 2 and 4.
        visitoroffense.Item(0, 3).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 3).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 3).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 3).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 3).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 4).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 4).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 4).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 4).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 4).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 5).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 5).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 5).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 5).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 5).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 6).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 6).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 6).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 6).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 6).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 7).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 7).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 7).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 7).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 7).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 8).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 8).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 8).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 8).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 8).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 9).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 9).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 9).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 9).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 9).Style.ForeColor = visitorname.ForeColor

        ' Second half of the checkerboard, setting on each cell the property the pass above left
        ' out.
        visitoroffense.Item(0, 0).Style.ForeColor = visitorname.ForeColor
        ' Column 1 of row 0 received its ForeColor in the first pass and gets its BackColor here,
        ' completing both colours for that cell.
        visitoroffense.Item(1, 0).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 0).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 0).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 0).Style.ForeColor = visitorname.ForeColor

        ' Row 1 now gets BackColor on columns 0, 2 and 4, the cells that received ForeColor in the
        ' first pass.
        visitoroffense.Item(0, 1).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 1).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 1).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 1).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 1).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 2).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 2).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 2).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 2).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 2).Style.ForeColor = visitorname.ForeColor


        visitoroffense.Item(0, 3).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 3).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 3).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 3).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 3).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 4).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 4).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 4).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 4).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 4).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 5).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 5).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 5).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 5).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 5).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 6).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 6).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 6).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 6).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 6).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 7).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 7).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 7).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 7).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 7).Style.BackColor = visitorname.BackColor

        visitoroffense.Item(0, 8).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 8).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(2, 8).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 8).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(4, 8).Style.ForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 9).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(1, 9).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 9).Style.BackColor = visitorname.BackColor
        visitoroffense.Item(3, 9).Style.ForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 9).Style.BackColor = visitorname.BackColor

        ' Selection colours repeat the normal ones, using the same two-pass checkerboard, so a
        ' selected cell looks the same as an unselected one.
        visitoroffense.Item(0, 0).Style.SelectionBackColor = visitorname.BackColor
        ' SelectionForeColor and SelectionBackColor override the grid's default highlight for each
        ' cell they are set on, so every cell needs both set to stay in team colours when
        ' selected.
        visitoroffense.Item(1, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 0).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 0).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 1).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 1).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 1).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 2).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 2).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 2).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 3).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 3).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 3).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 4).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 4).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 4).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 5).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 5).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 5).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 6).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 6).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 6).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 7).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 7).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 7).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 8).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 8).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 8).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 9).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 9).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 9).Style.SelectionForeColor = visitorname.ForeColor

        ' This second selection pass sets on each cell whichever selection colour the first one
        ' left out.
        visitoroffense.Item(0, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 0).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 0).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 0).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 1).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 1).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 1).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 2).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 2).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 2).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 3).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 3).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 3).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 4).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 4).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 4).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 5).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 5).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 5).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 6).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 6).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 6).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 7).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 7).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 7).Style.SelectionBackColor = visitorname.BackColor

        visitoroffense.Item(0, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(1, 8).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(2, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(3, 8).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(4, 8).Style.SelectionForeColor = visitorname.ForeColor

        visitoroffense.Item(0, 9).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(1, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(2, 9).Style.SelectionBackColor = visitorname.BackColor
        visitoroffense.Item(3, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitoroffense.Item(4, 9).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.ClearSelection()
        visitorgoalie.ClearSelection()

        ' Defense rows continue the layout from 73, with row k using vraw(73 + 5k) to vraw(77 +
        ' 5k) and ending at 122.
        row = {vraw(73), vraw(74), vraw(75), vraw(76), vraw(77)}
        ' Row 0 of the defense grid starts at field 73, the field right after offense row 9 ends
        ' at 72.
        visitordefense.Rows.Add(row)

        row = {vraw(78), vraw(79), vraw(80), vraw(81), vraw(82)}
        visitordefense.Rows.Add(row)

        row = {vraw(83), vraw(84), vraw(85), vraw(86), vraw(87)}
        visitordefense.Rows.Add(row)

        row = {vraw(88), vraw(89), vraw(90), vraw(91), vraw(92)}
        ' Row 3 reads fields 88 to 92, that is 73 + 15 through 77 + 15.
        visitordefense.Rows.Add(row)

        row = {vraw(93), vraw(94), vraw(95), vraw(96), vraw(97)}
        visitordefense.Rows.Add(row)

        row = {vraw(98), vraw(99), vraw(100), vraw(101), vraw(102)}
        ' Row 5 reads fields 98 to 102, that is 73 + 25 through 77 + 25.
        visitordefense.Rows.Add(row)

        row = {vraw(103), vraw(104), vraw(105), vraw(106), vraw(107)}
        visitordefense.Rows.Add(row)

        row = {vraw(108), vraw(109), vraw(110), vraw(111), vraw(112)}
        visitordefense.Rows.Add(row)

        row = {vraw(113), vraw(114), vraw(115), vraw(116), vraw(117)}
        visitordefense.Rows.Add(row)

        row = {vraw(118), vraw(119), vraw(120), vraw(121), vraw(122)}
        visitordefense.Rows.Add(row)


        ' Same two-pass scheme as the offense grid, so every defense cell ends with both team
        ' colours. The ten rows above must be added first.
        visitordefense.Item(0, 0).Style.BackColor = visitorname.BackColor
        ' Row 0 starts with BackColor at column 0 here too, so defense and offense rows share the
        ' same pattern row for row.
        visitordefense.Item(1, 0).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 0).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 0).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 0).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 1).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 1).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 1).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 1).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 1).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 2).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 2).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 2).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 2).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 2).Style.BackColor = visitorname.BackColor


        visitordefense.Item(0, 3).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 3).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 3).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 3).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 3).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 4).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 4).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 4).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 4).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 4).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 5).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 5).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 5).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 5).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 5).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 6).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 6).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 6).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 6).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 6).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 7).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 7).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 7).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 7).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 7).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 8).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 8).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 8).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 8).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 8).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 9).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 9).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 9).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 9).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 9).Style.ForeColor = visitorname.ForeColor

        ' The second defense pass mirrors the offense one: column 0 of row 0 gets ForeColor,
        ' column 1 BackColor, and so on.
        visitordefense.Item(0, 0).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 0).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 0).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 0).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 0).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 1).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 1).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 1).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 1).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 1).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 2).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 2).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 2).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 2).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 2).Style.ForeColor = visitorname.ForeColor


        visitordefense.Item(0, 3).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 3).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 3).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 3).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 3).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 4).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 4).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 4).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 4).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 4).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 5).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 5).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 5).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 5).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 5).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 6).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 6).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 6).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 6).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 6).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 7).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 7).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 7).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 7).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 7).Style.BackColor = visitorname.BackColor

        visitordefense.Item(0, 8).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(1, 8).Style.BackColor = visitorname.BackColor
        visitordefense.Item(2, 8).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(3, 8).Style.BackColor = visitorname.BackColor
        visitordefense.Item(4, 8).Style.ForeColor = visitorname.ForeColor

        visitordefense.Item(0, 9).Style.BackColor = visitorname.BackColor
        visitordefense.Item(1, 9).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(2, 9).Style.BackColor = visitorname.BackColor
        visitordefense.Item(3, 9).Style.ForeColor = visitorname.ForeColor
        visitordefense.Item(4, 9).Style.BackColor = visitorname.BackColor

        ' Defense selection colours match the normal ones, so selecting a defense cell changes
        ' nothing visible.
        visitordefense.Item(0, 0).Style.SelectionBackColor = visitorname.BackColor
        ' As with offense, every defense cell ends with both selection colours after this pass and
        ' the next.
        visitordefense.Item(1, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 0).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 0).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 1).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 1).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 1).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 2).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 2).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 2).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 3).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 3).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 3).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 4).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 4).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 4).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 5).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 5).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 5).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 6).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 6).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 6).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 7).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 7).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 7).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 8).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 8).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 8).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 9).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 9).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 9).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 0).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 0).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 0).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 1).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 1).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 1).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 2).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 2).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 2).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 3).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 3).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 3).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 3).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 4).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 4).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 4).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 4).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 5).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 5).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 5).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 5).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 6).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 6).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 6).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 6).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 7).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 7).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 7).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 7).Style.SelectionBackColor = visitorname.BackColor

        visitordefense.Item(0, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(1, 8).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(2, 8).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(3, 8).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(4, 8).Style.SelectionForeColor = visitorname.ForeColor

        visitordefense.Item(0, 9).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(1, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(2, 9).Style.SelectionBackColor = visitorname.BackColor
        visitordefense.Item(3, 9).Style.SelectionForeColor = visitorname.ForeColor
        visitordefense.Item(4, 9).Style.SelectionBackColor = visitorname.BackColor

        ' All four power-play flags, two per side, start False before the goalie grids are built.
        VPOWERPLAY2 = False
        HPOWERPLAY = False
        VPOWERPLAY = False
        HPOWERPLAY2 = False

        ' A stored goalie rating of exactly 100 is replaced by 0 in the variable itself, before
        ' the grid is filled. Both the grid and later readers of vgoalie1rating therefore see 0.
        ' Any other value is left alone.
        If vgoalie1rating = 100 Then
            ' The replacement happens only for exactly 100; a rating of 99 or 101 goes into the
            ' grid unchanged.
            vgoalie1rating = 0
        End If

        If vgoalie2rating = 100 Then
            vgoalie2rating = 0
        End If

        If vgoalie3rating = 100 Then
            vgoalie3rating = 0
        End If

        visitorgoalie.ClearSelection()


        ' Goalie names come from every other index, 123, 125 and 127. Column 1 holds the rating
        ' that the home shift later changes. Column 2 holds the hot-mod value, which is zeroed
        ' near the end of this method.
        row = {vraw(123), vgoalie1rating, vg1hotmod}
        ' The rating and hot-mod values become text as they enter the String array row, so the
        ' grid cells receive strings that the shift loop later reads back with CInt.
        visitorgoalie.Rows.Add(row)
        row = {vraw(125), vgoalie2rating, vg2hotmod}
        visitorgoalie.Rows.Add(row)
        row = {vraw(127), vgoalie3rating, vg3hotmod}
        visitorgoalie.Rows.Add(row)

        ' Every cell of the 3 x 3 goalie grid gets both selection colours here and both normal
        ' colours below, so selecting a goalie row changes nothing visible.
        visitorgoalie.Item(2, 0).Style.SelectionForeColor = visitorname.ForeColor
        ' Column 2 of all three rows gets its selection colours first, then columns 0 and 1 row by
        ' row below, so every cell of the 3 x 3 grid is covered.
        visitorgoalie.Item(2, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(2, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(2, 0).Style.SelectionBackColor = visitorname.BackColor
        visitorgoalie.Item(2, 1).Style.SelectionBackColor = visitorname.BackColor
        visitorgoalie.Item(2, 2).Style.SelectionBackColor = visitorname.BackColor

        visitorgoalie.Item(0, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(0, 0).Style.SelectionBackColor = visitorname.BackColor
        visitorgoalie.Item(1, 0).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(1, 0).Style.SelectionBackColor = visitorname.BackColor

        visitorgoalie.Item(0, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(0, 2).Style.SelectionBackColor = visitorname.BackColor
        visitorgoalie.Item(1, 2).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(1, 2).Style.SelectionBackColor = visitorname.BackColor

        visitorgoalie.Item(0, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(0, 1).Style.SelectionBackColor = visitorname.BackColor
        visitorgoalie.Item(1, 1).Style.SelectionForeColor = visitorname.ForeColor
        visitorgoalie.Item(1, 1).Style.SelectionBackColor = visitorname.BackColor

        ' The normal colours follow the same column-2-first order as the selection colours above.
        visitorgoalie.Item(2, 0).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(2, 1).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(2, 2).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(2, 0).Style.BackColor = visitorname.BackColor
        visitorgoalie.Item(2, 1).Style.BackColor = visitorname.BackColor
        visitorgoalie.Item(2, 2).Style.BackColor = visitorname.BackColor

        visitorgoalie.Item(0, 0).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(0, 0).Style.BackColor = visitorname.BackColor
        visitorgoalie.Item(1, 0).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(1, 0).Style.BackColor = visitorname.BackColor

        visitorgoalie.Item(0, 1).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(0, 1).Style.BackColor = visitorname.BackColor
        visitorgoalie.Item(1, 1).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(1, 1).Style.BackColor = visitorname.BackColor

        visitorgoalie.Item(0, 2).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(0, 2).Style.BackColor = visitorname.BackColor
        visitorgoalie.Item(1, 2).Style.ForeColor = visitorname.ForeColor
        visitorgoalie.Item(1, 2).Style.BackColor = visitorname.BackColor

        ' The four visitor controls are made visible only after every row and style is in place.
        visitorname.Visible = True
        visitordefense.Visible = True
        visitorgoalie.Visible = True
        visitoroffense.Visible = True

        Label22.BackColor = visitorname.BackColor
        Label22.ForeColor = visitorname.ForeColor
        ' Label22 takes field 129 like TabPage1 and is uppercased in place the same way.
        Label22.Text = vraw(129)


        Label22.Text = Label22.Text.ToUpper

        ' The tempo panel and its labels copy from Label22, so they need Label22's colours and
        ' uppercased text already set.
        vtempopanel.BackColor = Label22.BackColor
        vtempotext.ForeColor = Label22.ForeColor
        vnametempo.Text = Label22.Text
        vnametempo.ForeColor = Label22.ForeColor
        ' vtempobox starts at index 0 on every load; assigning SelectedIndex raises
        ' SelectedIndexChanged only when the index actually changes.
        vtempobox.SelectedIndex = 0

        ' The tempo box follows vcpucontrol, so the control choice above must be made before this
        ' point.
        If vcpucontrol = True Then
            ' A CPU-controlled visitor cannot have its tempo changed by hand, matching the
            ' disabled pull and change-goalie buttons.
            vtempobox.Enabled = False
        Else
            vtempobox.Enabled = True
        End If


        ' The strategy box is reset to "N" on black for every load, whatever it showed before.
        VSTRATEGYBOX.Text = "N"
        VSTRATEGYBOX.BackColor = Color.Black
        ToolTip1.SetToolTip(VSTRATEGYBOX, "Normal strategy")
        ' The same row settings again, still ahead of the scoresheet Rows.Add calls.
        voscoresheet.AllowUserToResizeRows = False
        ' RowTemplate.Height only affects rows added later, and the scoresheet rows are added
        ' right after this block.
        voscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        voscoresheet.RowTemplate.Height = 15
        vdscoresheet.AllowUserToResizeRows = False
        vdscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        vdscoresheet.RowTemplate.Height = 15
        vgscoresheet.AllowUserToResizeRows = False
        vgscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        vgscoresheet.RowTemplate.Height = 15

        ' Scoresheet rows are built from the counters zeroed above, so every row starts at zero
        ' with a single-space note. Players 1-10 go to voscoresheet and 11-20 to vdscoresheet, in
        ' the same slot order as the roster grids.
        row = {CStr(v1sh), CStr(v1g), CStr(v1a), v1p, v1pm, v1PIM, v1notes}
        ' v1p, v1pm and v1PIM enter the String array without CStr, while the home rows wrap every
        ' counter; either way the cells receive the same text.
        voscoresheet.Rows.Add(row)
        row = {CStr(v2sh), CStr(v2g), CStr(v2a), v2p, v2pm, v2PIM, v2notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v3sh), CStr(v3g), CStr(v3a), v3p, v3pm, v3PIM, v3notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v4sh), CStr(v4g), CStr(v4a), v4p, v4pm, v4PIM, v4notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v5sh), CStr(v5g), CStr(v5a), v5p, v5pm, v5PIM, v5notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v6sh), CStr(v6g), CStr(v6a), v6p, v6pm, v6PIM, v6notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v7sh), CStr(v7g), CStr(v7a), v7p, v7pm, v7PIM, v7notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v8sh), CStr(v8g), CStr(v8a), v8p, v8pm, v8PIM, v8notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v9sh), CStr(v9g), CStr(v9a), v9p, v9pm, v9PIM, v9notes}
        voscoresheet.Rows.Add(row)
        row = {CStr(v10sh), CStr(v10g), CStr(v10a), v10p, v10pm, v10PIM, v10notes}
        voscoresheet.Rows.Add(row)

        ' Row index in vdscoresheet is the player number minus 11, so v15's counters land in row
        ' 4.
        row = {CStr(v11sh), CStr(v11g), CStr(v11a), v11p, v11pm, v11PIM, v11notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v12sh), CStr(v12g), CStr(v12a), v12p, v12pm, v12PIM, v12notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v13sh), CStr(v13g), CStr(v13a), v13p, v13pm, v13PIM, v13notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v14sh), CStr(v14g), CStr(v14a), v14p, v14pm, v14PIM, v14notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v15sh), CStr(v15g), CStr(v15a), v15p, v15pm, v15PIM, v15notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v16sh), CStr(v16g), CStr(v16a), v16p, v16pm, v16PIM, v16notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v17sh), CStr(v17g), CStr(v17a), v17p, v17pm, v17PIM, v17notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v18sh), CStr(v18g), CStr(v18a), v18p, v18pm, v18PIM, v18notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v19sh), CStr(v19g), CStr(v19a), v19p, v19pm, v19PIM, v19notes}
        vdscoresheet.Rows.Add(row)
        row = {CStr(v20sh), CStr(v20g), CStr(v20a), v20p, v20pm, v20PIM, v20notes}
        vdscoresheet.Rows.Add(row)

        ' Goalie sheet rows take ga, sh, sv and svp in that order, for goalies 1 to 3.
        row = {CStr(vg1ga), CStr(vg1sh), CStr(vg1sv), CStr(vg1svp)}
        ' With the reset values each goalie row reads 0, 0, 0 and 100.
        vgscoresheet.Rows.Add(row)
        row = {CStr(vg2ga), CStr(vg2sh), CStr(vg2sv), CStr(vg2svp)}
        vgscoresheet.Rows.Add(row)
        row = {CStr(vg3ga), CStr(vg3sh), CStr(vg3sv), CStr(vg3svp)}
        vgscoresheet.Rows.Add(row)


        ' homename must take TeamSelect's colours before Label21, Label9 and Label1 copy them
        ' below.
        homename.BackColor = TeamSelect.homename.BackColor
        homename.ForeColor = TeamSelect.homename.ForeColor

        Label21.BackColor = homename.BackColor
        Label9.BackColor = homename.BackColor
        Label1.BackColor = homename.BackColor


        Label21.ForeColor = homename.ForeColor
        Label9.ForeColor = homename.ForeColor
        Label1.ForeColor = homename.ForeColor
        ' Field 0 of hraw is the home text shown in homename, the welcome line and the header.
        homename.Text = hraw(0)
        ' The home grids are cleared for the same reason before they are refilled.
        Homeoffense.Rows.Clear()
        ' Each home grid, including the goalie grid and the three scoresheets, is emptied before
        ' it is refilled.
        Homegoalie.Rows.Clear()
        Homedefense.Rows.Clear()
        hoscoresheet.Rows.Clear()
        hdscoresheet.Rows.Clear()
        hgscoresheet.Rows.Clear()

        Homedefense.Rows.Clear()
        ' Label7 takes TeamSelect's Label7 background, the colour TabPage2 also received, and
        ' Refresh repaints it at once.
        Label7.BackColor = TeamSelect.Label7.BackColor
        Label7.Refresh()

        ' Home grids need the same row settings before their rows are added.
        Homeoffense.AllowUserToResizeRows = False
        ' The home grids get the same 15-pixel, non-resizable rows as the visitor grids, set
        ' before any home row is added.
        Homeoffense.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        Homeoffense.RowTemplate.Height = 15
        hoscoresheet.AllowUserToResizeRows = False
        hoscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        hoscoresheet.RowTemplate.Height = 15
        hdscoresheet.AllowUserToResizeRows = False
        hdscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        hdscoresheet.RowTemplate.Height = 15
        hgscoresheet.AllowUserToResizeRows = False
        hgscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        hgscoresheet.RowTemplate.Height = 15
        Homedefense.AllowUserToResizeRows = False
        Homedefense.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        Homedefense.RowTemplate.Height = 15
        Homegoalie.AllowUserToResizeRows = False
        Homegoalie.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        Homegoalie.RowTemplate.Height = 15


        ' Home rosters read hraw with the same index layout the visitor uses in vraw.
        row = {hraw(23), hraw(24), hraw(25), hraw(26), hraw(27)}
        ' Home offense row k reads hraw(23 + 5k) to hraw(27 + 5k), so row 0 reads fields 23 to 27.
        Homeoffense.Rows.Add(row)

        row = {hraw(28), hraw(29), hraw(30), hraw(31), hraw(32)}
        Homeoffense.Rows.Add(row)

        row = {hraw(33), hraw(34), hraw(35), hraw(36), hraw(37)}
        Homeoffense.Rows.Add(row)

        row = {hraw(38), hraw(39), hraw(40), hraw(41), hraw(42)}
        Homeoffense.Rows.Add(row)

        row = {hraw(43), hraw(44), hraw(45), hraw(46), hraw(47)}
        Homeoffense.Rows.Add(row)

        row = {hraw(48), hraw(49), hraw(50), hraw(51), hraw(52)}
        Homeoffense.Rows.Add(row)

        row = {hraw(53), hraw(54), hraw(55), hraw(56), hraw(57)}
        Homeoffense.Rows.Add(row)

        row = {hraw(58), hraw(59), hraw(60), hraw(61), hraw(62)}
        Homeoffense.Rows.Add(row)

        row = {hraw(63), hraw(64), hraw(65), hraw(66), hraw(67)}
        Homeoffense.Rows.Add(row)

        row = {hraw(68), hraw(69), hraw(70), hraw(71), hraw(72)}
        Homeoffense.Rows.Add(row)


        ' Home offense uses the same two-pass checkerboard, taking its colours from homename.
        Homeoffense.Item(0, 0).Style.BackColor = homename.BackColor
        ' Home row 0 begins with BackColor at column 0, so the visitor and home grids share the
        ' same pattern.
        Homeoffense.Item(1, 0).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 0).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 0).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 0).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 1).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 1).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 1).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 1).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 1).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 2).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 2).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 2).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 2).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 2).Style.BackColor = homename.BackColor


        Homeoffense.Item(0, 3).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 3).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 3).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 3).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 3).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 4).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 4).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 4).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 4).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 4).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 5).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 5).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 5).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 5).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 5).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 6).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 6).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 6).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 6).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 6).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 7).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 7).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 7).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 7).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 7).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 8).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 8).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 8).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 8).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 8).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 9).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 9).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 9).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 9).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 9).Style.ForeColor = homename.ForeColor

        ' The second home pass sets on each cell the colour property the first home pass skipped.
        Homeoffense.Item(0, 0).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 0).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 0).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 0).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 0).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 1).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 1).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 1).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 1).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 1).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 2).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 2).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 2).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 2).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 2).Style.ForeColor = homename.ForeColor


        Homeoffense.Item(0, 3).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 3).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 3).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 3).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 3).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 4).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 4).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 4).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 4).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 4).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 5).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 5).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 5).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 5).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 5).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 6).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 6).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 6).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 6).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 6).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 7).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 7).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 7).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 7).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 7).Style.BackColor = homename.BackColor

        Homeoffense.Item(0, 8).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(1, 8).Style.BackColor = homename.BackColor
        Homeoffense.Item(2, 8).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(3, 8).Style.BackColor = homename.BackColor
        Homeoffense.Item(4, 8).Style.ForeColor = homename.ForeColor

        Homeoffense.Item(0, 9).Style.BackColor = homename.BackColor
        Homeoffense.Item(1, 9).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(2, 9).Style.BackColor = homename.BackColor
        Homeoffense.Item(3, 9).Style.ForeColor = homename.ForeColor
        Homeoffense.Item(4, 9).Style.BackColor = homename.BackColor

        ' Home offense selection colours match the normal ones.
        Homeoffense.Item(0, 0).Style.SelectionBackColor = homename.BackColor
        ' Home offense selection colours are set cell by cell, so every cell needs both selection
        ' colours.
        Homeoffense.Item(1, 0).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 0).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 0).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 0).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 1).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 1).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 1).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 1).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 1).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 2).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 2).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 2).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 2).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 2).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 3).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 3).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 3).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 3).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 3).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 4).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 4).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 4).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 4).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 4).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 5).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 5).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 5).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 5).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 5).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 6).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 6).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 6).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 6).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 6).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 7).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 7).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 7).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 7).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 7).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 8).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 8).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 8).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 8).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 8).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 9).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 9).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 9).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 9).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 9).Style.SelectionForeColor = homename.ForeColor

        ' Second selection pass for home offense, completing both selection colours on all 50
        ' cells.
        Homeoffense.Item(0, 0).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 0).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 0).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 0).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 0).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 1).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 1).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 1).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 1).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 1).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 2).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 2).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 2).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 2).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 2).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 3).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 3).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 3).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 3).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 3).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 4).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 4).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 4).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 4).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 4).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 5).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 5).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 5).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 5).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 5).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 6).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 6).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 6).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 6).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 6).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 7).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 7).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 7).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 7).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 7).Style.SelectionBackColor = homename.BackColor

        Homeoffense.Item(0, 8).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(1, 8).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(2, 8).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(3, 8).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(4, 8).Style.SelectionForeColor = homename.ForeColor

        Homeoffense.Item(0, 9).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(1, 9).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(2, 9).Style.SelectionBackColor = homename.BackColor
        Homeoffense.Item(3, 9).Style.SelectionForeColor = homename.ForeColor
        Homeoffense.Item(4, 9).Style.SelectionBackColor = homename.BackColor
        Homedefense.ClearSelection()
        Homegoalie.ClearSelection()


        row = {hraw(73), hraw(74), hraw(75), hraw(76), hraw(77)}
        ' Home defense row 0 reads hraw fields 73 to 77, continuing right after offense row 9 ends
        ' at 72.
        Homedefense.Rows.Add(row)

        row = {hraw(78), hraw(79), hraw(80), hraw(81), hraw(82)}
        Homedefense.Rows.Add(row)

        row = {hraw(83), hraw(84), hraw(85), hraw(86), hraw(87)}
        Homedefense.Rows.Add(row)

        row = {hraw(88), hraw(89), hraw(90), hraw(91), hraw(92)}
        Homedefense.Rows.Add(row)

        row = {hraw(93), hraw(94), hraw(95), hraw(96), hraw(97)}
        Homedefense.Rows.Add(row)

        row = {hraw(98), hraw(99), hraw(100), hraw(101), hraw(102)}
        Homedefense.Rows.Add(row)

        row = {hraw(103), hraw(104), hraw(105), hraw(106), hraw(107)}
        Homedefense.Rows.Add(row)

        row = {hraw(108), hraw(109), hraw(110), hraw(111), hraw(112)}
        Homedefense.Rows.Add(row)

        row = {hraw(113), hraw(114), hraw(115), hraw(116), hraw(117)}
        Homedefense.Rows.Add(row)

        row = {hraw(118), hraw(119), hraw(120), hraw(121), hraw(122)}
        Homedefense.Rows.Add(row)


        ' Home defense uses the same two-pass scheme, so every cell ends with both home colours.
        Homedefense.Item(0, 0).Style.BackColor = homename.BackColor
        ' Per-cell home defense colours come after all ten defense rows exist, since Item indexes
        ' existing cells.
        Homedefense.Item(1, 0).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 0).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 0).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 0).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 1).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 1).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 1).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 1).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 1).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 2).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 2).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 2).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 2).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 2).Style.BackColor = homename.BackColor


        Homedefense.Item(0, 3).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 3).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 3).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 3).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 3).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 4).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 4).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 4).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 4).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 4).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 5).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 5).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 5).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 5).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 5).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 6).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 6).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 6).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 6).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 6).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 7).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 7).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 7).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 7).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 7).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 8).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 8).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 8).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 8).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 8).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 9).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 9).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 9).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 9).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 9).Style.ForeColor = homename.ForeColor

        ' Second home defense pass, giving each cell the property the first pass left out.
        Homedefense.Item(0, 0).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 0).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 0).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 0).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 0).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 1).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 1).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 1).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 1).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 1).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 2).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 2).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 2).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 2).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 2).Style.ForeColor = homename.ForeColor


        Homedefense.Item(0, 3).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 3).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 3).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 3).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 3).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 4).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 4).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 4).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 4).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 4).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 5).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 5).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 5).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 5).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 5).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 6).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 6).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 6).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 6).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 6).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 7).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 7).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 7).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 7).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 7).Style.BackColor = homename.BackColor

        Homedefense.Item(0, 8).Style.ForeColor = homename.ForeColor
        Homedefense.Item(1, 8).Style.BackColor = homename.BackColor
        Homedefense.Item(2, 8).Style.ForeColor = homename.ForeColor
        Homedefense.Item(3, 8).Style.BackColor = homename.BackColor
        Homedefense.Item(4, 8).Style.ForeColor = homename.ForeColor

        Homedefense.Item(0, 9).Style.BackColor = homename.BackColor
        Homedefense.Item(1, 9).Style.ForeColor = homename.ForeColor
        Homedefense.Item(2, 9).Style.BackColor = homename.BackColor
        Homedefense.Item(3, 9).Style.ForeColor = homename.ForeColor
        Homedefense.Item(4, 9).Style.BackColor = homename.BackColor


        ' Home defense selection colours match the normal ones.
        Homedefense.Item(0, 0).Style.SelectionBackColor = homename.BackColor
        ' Home defense selection colours, first of the two passes.
        Homedefense.Item(1, 0).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 0).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 0).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 0).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 1).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 1).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 1).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 1).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 1).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 2).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 2).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 2).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 2).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 2).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 3).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 3).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 3).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 3).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 3).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 4).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 4).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 4).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 4).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 4).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 5).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 5).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 5).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 5).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 5).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 6).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 6).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 6).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 6).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 6).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 7).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 7).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 7).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 7).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 7).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 8).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 8).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 8).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 8).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 8).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 9).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 9).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 9).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 9).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 9).Style.SelectionForeColor = homename.ForeColor

        ' Second selection pass for home defense, completing both selection colours on every cell.
        Homedefense.Item(0, 0).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 0).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 0).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 0).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 0).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 1).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 1).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 1).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 1).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 1).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 2).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 2).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 2).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 2).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 2).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 3).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 3).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 3).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 3).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 3).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 4).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 4).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 4).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 4).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 4).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 5).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 5).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 5).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 5).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 5).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 6).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 6).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 6).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 6).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 6).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 7).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 7).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 7).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 7).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 7).Style.SelectionBackColor = homename.BackColor

        Homedefense.Item(0, 8).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(1, 8).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(2, 8).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(3, 8).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(4, 8).Style.SelectionForeColor = homename.ForeColor

        Homedefense.Item(0, 9).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(1, 9).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(2, 9).Style.SelectionBackColor = homename.BackColor
        Homedefense.Item(3, 9).Style.SelectionForeColor = homename.ForeColor
        Homedefense.Item(4, 9).Style.SelectionBackColor = homename.BackColor

        ' Same rule for home goalies: 100 becomes 0 in the variable before the grid is filled.
        If hgoalie1rating = 100 Then
            hgoalie1rating = 0
        End If

        If hgoalie2rating = 100 Then
            hgoalie2rating = 0
        End If

        If hgoalie3rating = 100 Then
            hgoalie3rating = 0
        End If

        ' The goalie grid is empty at this point after the Rows.Clear above, and its three rows
        ' are added next.
        Homegoalie.ClearSelection()

        ' Home goalie names come from hraw at 123, 125 and 127, as for the visitor.
        row = {hraw(123), hgoalie1rating, hg1hotmod}
        ' As on the visitor side, the rating and hot-mod values are turned into text by the String
        ' array before the row is added.
        Homegoalie.Rows.Add(row)
        row = {hraw(125), hgoalie2rating, hg2hotmod}
        Homegoalie.Rows.Add(row)
        row = {hraw(127), hgoalie3rating, hg3hotmod}
        Homegoalie.Rows.Add(row)

        ' The home goalie grid gets the same full set of normal and selection colours as the
        ' visitor's.
        Homegoalie.Item(2, 0).Style.ForeColor = homename.ForeColor
        ' The home goalie block sets normal colours on column 2 before its selection colours, the
        ' reverse of the visitor order; each property is still set once per cell, so the end
        ' result matches.
        Homegoalie.Item(2, 1).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(2, 2).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(2, 0).Style.BackColor = homename.BackColor
        Homegoalie.Item(2, 1).Style.BackColor = homename.BackColor
        Homegoalie.Item(2, 2).Style.BackColor = homename.BackColor


        ' Column 2 selection colours for all three home goalie rows.
        Homegoalie.Item(2, 0).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(2, 1).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(2, 2).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(2, 0).Style.SelectionBackColor = homename.BackColor
        Homegoalie.Item(2, 1).Style.SelectionBackColor = homename.BackColor
        Homegoalie.Item(2, 2).Style.SelectionBackColor = homename.BackColor

        Homegoalie.Item(0, 0).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(0, 0).Style.SelectionBackColor = homename.BackColor
        Homegoalie.Item(1, 0).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(1, 0).Style.SelectionBackColor = homename.BackColor

        Homegoalie.Item(0, 2).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(0, 2).Style.SelectionBackColor = homename.BackColor
        Homegoalie.Item(1, 2).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(1, 2).Style.SelectionBackColor = homename.BackColor

        Homegoalie.Item(0, 1).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(0, 1).Style.SelectionBackColor = homename.BackColor
        Homegoalie.Item(1, 1).Style.SelectionForeColor = homename.ForeColor
        Homegoalie.Item(1, 1).Style.SelectionBackColor = homename.BackColor

        ' Normal colours for columns 0 and 1, row by row, complete the home goalie grid.
        Homegoalie.Item(0, 0).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(0, 0).Style.BackColor = homename.BackColor
        Homegoalie.Item(1, 0).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(1, 0).Style.BackColor = homename.BackColor

        Homegoalie.Item(0, 1).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(0, 1).Style.BackColor = homename.BackColor
        Homegoalie.Item(1, 1).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(1, 1).Style.BackColor = homename.BackColor

        Homegoalie.Item(0, 2).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(0, 2).Style.BackColor = homename.BackColor
        Homegoalie.Item(1, 2).Style.ForeColor = homename.ForeColor
        Homegoalie.Item(1, 2).Style.BackColor = homename.BackColor

        ' The home controls are shown only once they are filled and styled, as on the visitor
        ' side.
        homename.Visible = True
        Homedefense.Visible = True
        Homegoalie.Visible = True
        Homeoffense.Visible = True
        Label23.BackColor = homename.BackColor
        Label23.ForeColor = homename.ForeColor
        Label23.Text = hraw(129)


        ' Same in-place uppercasing as Label22, before the tempo controls copy this label's text.
        Label23.Text = Label23.Text.ToUpper
        ' The home tempo panel and labels copy Label23 after it is coloured and uppercased.
        htempopanel.BackColor = Label23.BackColor
        htempotext.ForeColor = Label23.ForeColor
        hnametempo.Text = Label23.Text
        hnametempo.ForeColor = Label23.ForeColor
        ' htempobox also restarts at index 0 for every load.
        htempobox.SelectedIndex = 0

        ' Same dependency for home: hcpucontrol must be set before this point.
        If hcpucontrol = True Then
            htempobox.Enabled = False
        Else
            htempobox.Enabled = True
        End If


        ' The home strategy box resets to "N" on black with its own tooltip, independent of the
        ' visitor box.
        HSTRATEGYBOX.Text = "N"
        HSTRATEGYBOX.BackColor = Color.Black
        ToolTip1.SetToolTip(HSTRATEGYBOX, "Normal strategy")
        ' Home scoresheet row settings, again ahead of the Rows.Add calls.
        hoscoresheet.AllowUserToResizeRows = False
        ' These repeat the earlier hoscoresheet, hdscoresheet and hgscoresheet settings and still
        ' come before the rows are added.
        hoscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        hoscoresheet.RowTemplate.Height = 15
        hdscoresheet.AllowUserToResizeRows = False
        hdscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        hdscoresheet.RowTemplate.Height = 15
        hgscoresheet.AllowUserToResizeRows = False
        hgscoresheet.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        hgscoresheet.RowTemplate.Height = 15

        ' The home scoresheets follow the same split, players 1-10 to hoscoresheet and 11-20 to
        ' hdscoresheet.
        row = {CStr(h1sh), CStr(h1g), CStr(h1a), CStr(h1p), CStr(h1pm), CStr(h1PIM), h1notes}
        ' Every home counter is wrapped in CStr, including points, plus-minus and PIM.
        hoscoresheet.Rows.Add(row)
        row = {CStr(h2sh), CStr(h2g), CStr(h2a), CStr(h2p), CStr(h2pm), CStr(h2PIM), h2notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h3sh), CStr(h3g), CStr(h3a), CStr(h3p), CStr(h3pm), CStr(h3PIM), h3notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h4sh), CStr(h4g), CStr(h4a), CStr(h4p), CStr(h4pm), CStr(h4PIM), h4notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h5sh), CStr(h5g), CStr(h5a), CStr(h5p), CStr(h5pm), CStr(h5PIM), h5notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h6sh), CStr(h6g), CStr(h6a), CStr(h6p), CStr(h6pm), CStr(h6PIM), h6notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h7sh), CStr(h7g), CStr(h7a), CStr(h7p), CStr(h7pm), CStr(h7PIM), h7notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h8sh), CStr(h8g), CStr(h8a), CStr(h8p), CStr(h8pm), CStr(h8PIM), h8notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h9sh), CStr(h9g), CStr(h9a), CStr(h9p), CStr(h9pm), CStr(h9PIM), h9notes}
        hoscoresheet.Rows.Add(row)
        row = {CStr(h10sh), CStr(h10g), CStr(h10a), CStr(h10p), CStr(h10pm), CStr(h10PIM), h10notes}
        hoscoresheet.Rows.Add(row)

        ' Row index in hdscoresheet is the player number minus 11, so h17's counters land in row
        ' 6.
        row = {CStr(h11sh), CStr(h11g), CStr(h11a), CStr(h11p), CStr(h11pm), CStr(h11PIM), h11notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h12sh), CStr(h12g), CStr(h12a), CStr(h12p), CStr(h12pm), CStr(h12PIM), h12notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h13sh), CStr(h13g), CStr(h13a), CStr(h13p), CStr(h13pm), CStr(h13PIM), h13notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h14sh), CStr(h14g), CStr(h14a), CStr(h14p), CStr(h14pm), CStr(h14PIM), h14notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h15sh), CStr(h15g), CStr(h15a), CStr(h15p), CStr(h15pm), CStr(h15PIM), h15notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h16sh), CStr(h16g), CStr(h16a), CStr(h16p), CStr(h16pm), CStr(h16PIM), h16notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h17sh), CStr(h17g), CStr(h17a), CStr(h17p), CStr(h17pm), CStr(h17PIM), h17notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h18sh), CStr(h18g), CStr(h18a), CStr(h18p), CStr(h18pm), CStr(h18PIM), h18notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h19sh), CStr(h19g), CStr(h19a), CStr(h19p), CStr(h19pm), CStr(h19PIM), h19notes}
        hdscoresheet.Rows.Add(row)
        row = {CStr(h20sh), CStr(h20g), CStr(h20a), CStr(h20p), CStr(h20pm), CStr(h20PIM), h20notes}
        hdscoresheet.Rows.Add(row)

        ' Home goalie rows read 0, 0, 0 and 100 on a fresh load, matching the visitor goalie
        ' sheet.
        row = {CStr(hg1ga), CStr(hg1sh), CStr(hg1sv), CStr(hg1svp)}
        hgscoresheet.Rows.Add(row)
        row = {CStr(hg2ga), CStr(hg2sh), CStr(hg2sv), CStr(hg2svp)}
        hgscoresheet.Rows.Add(row)
        row = {CStr(hg3ga), CStr(hg3sh), CStr(hg3sv), CStr(hg3svp)}
        hgscoresheet.Rows.Add(row)

        ' SwitchTab2 is called only after all twelve grids, six per side, have their rows, and
        ' before the status and rating passes.
        SwitchTab2()
        ' i is reused as the row index of both loops below and then reset to 0.
        Dim i As Integer = 0

        ' One pass handles slot i of all four skater grids, so each grid must hold exactly 10
        ' rows, which the Rows.Clear and Rows.Add blocks above ensure. Offense slot i is player i
        ' + 1 and defense slot i is player i + 11, matching the gp counters. An OUT player has the
        ' name struck through and gp set back to 0.
        Do Until i = 10
            ' vostatus, vdstatus, hostatus and hdstatus are indexed 0 to 9 here, so each must hold
            ' at least ten entries.
            If vostatus(i) = "OUT" Then


                ' A new Font is created for each OUT cell. The FontFamily constructor throws
                ' ArgumentException when no installed family has that name; 6.75 is the size in
                ' points, and Or combines the bold and strikeout flags.
                visitoroffense.Item(0, i).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)


                ' Example: vostatus(3) = "OUT" strikes row 3 and drops v4gp from 1 to 0.
                Select Case i

                    Case 0
                        v1gp = 0
                    Case 1
                        v2gp = 0
                    Case 2
                        v3gp = 0
                    Case 3
                        v4gp = 0
                    Case 4
                        v5gp = 0
                    Case 5
                        v6gp = 0
                    Case 6
                        v7gp = 0
                    Case 7
                        v8gp = 0
                    Case 8
                        v9gp = 0
                    Case 9
                        v10gp = 0

                End Select

            End If

            ' Defense slot i resets v(i + 11)gp, so i = 4 clears v15gp.
            If vdstatus(i) = "OUT" Then


                ' The strikeout font goes on column 0 of the defense row, the same column as for
                ' offense.
                visitordefense.Item(0, i).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)


                Select Case i

                    Case 0
                        v11gp = 0
                    Case 1
                        v12gp = 0
                    Case 2
                        v13gp = 0
                    Case 3
                        v14gp = 0
                    Case 4
                        v15gp = 0
                    Case 5
                        v16gp = 0
                    Case 6
                        v17gp = 0
                    Case 7
                        v18gp = 0
                    Case 8
                        v19gp = 0
                    Case 9
                        v20gp = 0

                End Select

            End If


            ' Home offense slot i resets h(i + 1)gp, the same pairing as the visitor.
            If hostatus(i) = "OUT" Then


                Homeoffense.Item(0, i).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)


                Select Case i

                    Case 0
                        h1gp = 0
                    Case 1
                        h2gp = 0
                    Case 2
                        h3gp = 0
                    Case 3
                        h4gp = 0
                    Case 4
                        h5gp = 0
                    Case 5
                        h6gp = 0
                    Case 6
                        h7gp = 0
                    Case 7
                        h8gp = 0
                    Case 8
                        h9gp = 0
                    Case 9
                        h10gp = 0

                End Select

            End If

            ' Home defense slot i resets h(i + 11)gp, so i = 9 clears h20gp.
            If hdstatus(i) = "OUT" Then


                Homedefense.Item(0, i).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)


                Select Case i

                    Case 0
                        h11gp = 0
                    Case 1
                        h12gp = 0
                    Case 2
                        h13gp = 0
                    Case 3
                        h14gp = 0
                    Case 4
                        h15gp = 0
                    Case 5
                        h16gp = 0
                    Case 6
                        h17gp = 0
                    Case 7
                        h18gp = 0
                    Case 8
                        h19gp = 0
                    Case 9
                        h20gp = 0

                End Select

            End If

            ' The shift is mirrored, minus for the visitor and plus for home, and players marked
            ' OUT are skipped. Column 2 moves by 3 per point and is clamped to 0..19. Column 3 is
            ' then rebuilt from that clamped column 2, not from its own earlier value. Example
            ' with hometvvis = 2: a visitor column 2 of 12 becomes 6 and column 3 becomes 6 - 20 =
            ' -14. A home column 2 of 12 becomes 18 and column 3 becomes 18 + 20 = 38.
            If hometvvis <> 0 Then
                If vostatus(i) <> "OUT" Then
                    ' CInt on the cell throws if the roster text copied from vraw into this column
                    ' is not numeric.
                    visitoroffense.Item(2, i).Value = CInt(visitoroffense.Item(2, i).Value) - hometvvis * 3
                    ' CInt runs again on the value just written, which is now an Integer, so the
                    ' bounds test is exact. A fractional text in the source cell would already
                    ' have been rounded by the first CInt, with halves going to the even
                    ' neighbour.
                    If CInt(visitoroffense.Item(2, i).Value) < 0 Then
                        ' The cell briefly holds the unclamped number before this line, for
                        ' example -3 before it becomes 0.
                        visitoroffense.Item(2, i).Value = 0
                    ElseIf CInt(visitoroffense.Item(2, i).Value) > 19 Then
                        visitoroffense.Item(2, i).Value = 19

                    End If

                    ' Only column 2 is clamped, so column 3 can land outside 0..19, as the -14 and
                    ' 38 in the example above show.
                    visitoroffense.Item(3, i).Value = CInt(visitoroffense.Item(2, i).Value) - hometvvis * 10

                End If

                ' Defense example with hometvvis = 5: a visitor column 2 of 10 becomes -5, is
                ' clamped to 0, and column 3 becomes 0 - 50 = -50.
                If vdstatus(i) <> "OUT" Then

                    visitordefense.Item(2, i).Value = CInt(visitordefense.Item(2, i).Value) - hometvvis * 3
                    If CInt(visitordefense.Item(2, i).Value) < 0 Then
                        visitordefense.Item(2, i).Value = 0
                    ElseIf CInt(visitordefense.Item(2, i).Value) > 19 Then
                        visitordefense.Item(2, i).Value = 19

                    End If

                    ' Column 3 is written even when column 2 needed no clamp, so both columns
                    ' always reflect the same shift.
                    visitordefense.Item(3, i).Value = CInt(visitordefense.Item(2, i).Value) - hometvvis * 10

                End If


                ' Example with hometvvis = -1, a stronger home side: home offense column 2 of 18
                ' becomes 15 and column 3 becomes 15 - 10 = 5, while a visitor column 2 of 18
                ' becomes 21, clamps to 19, and its column 3 becomes 29.
                If hostatus(i) <> "OUT" Then
                    Homeoffense.Item(2, i).Value = CInt(Homeoffense.Item(2, i).Value) + hometvvis * 3
                    If CInt(Homeoffense.Item(2, i).Value) < 0 Then
                        Homeoffense.Item(2, i).Value = 0
                    ElseIf CInt(Homeoffense.Item(2, i).Value) > 19 Then
                        Homeoffense.Item(2, i).Value = 19

                    End If

                    Homeoffense.Item(3, i).Value = CInt(Homeoffense.Item(2, i).Value) + hometvvis * 10

                End If

                ' Home defense follows the home offense rule, skipping OUT players and clamping
                ' column 2 to 0..19.
                If hdstatus(i) <> "OUT" Then
                    Homedefense.Item(2, i).Value = CInt(Homedefense.Item(2, i).Value) + hometvvis * 3
                    If CInt(Homedefense.Item(2, i).Value) < 0 Then
                        Homedefense.Item(2, i).Value = 0
                    ElseIf CInt(Homedefense.Item(2, i).Value) > 19 Then
                        Homedefense.Item(2, i).Value = 19

                    End If

                    ' As elsewhere, column 3 is rebuilt from the clamped column 2, so a clamp at
                    ' 19 with hometvvis = 3 gives 19 + 30 = 49.
                    Homedefense.Item(3, i).Value = CInt(Homedefense.Item(2, i).Value) + hometvvis * 10

                End If
            End If

            ' Only the grid cells change; vraw and hraw keep their loaded ratings.
            i = i + 1

        Loop
        ' i returns to 0 so the goalie loop starts at row 0.
        i = 0


        ' Goalie grids have three rows each, so this pass runs i = 0 to 2. OUT goalies are struck
        ' through and skip the rating shift.
        Do Until i = 3
            ' OUT goalies get the same strikeout font as skaters, but no gp counter changes here;
            ' goalie gp is set later from the starter checkboxes.
            If vgstatus(i) = "OUT" Then
                visitorgoalie.Item(0, i).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
            End If
            If hgstatus(i) = "OUT" Then
                Homegoalie.Item(0, i).Style.Font = New Font(New FontFamily("Microsoft sans serif"), 6.75, FontStyle.Bold Or FontStyle.Strikeout)
            End If
            ' Only the grid's column 1 changes; vgoalie1rating and the other goalie rating
            ' variables keep their values from before the shift.
            If hometvvis <> 0 Then
                If vgstatus(i) <> "OUT" Then
                    ' Subtracting hometvvis * -2 adds 2 per point to a visitor goalie, the
                    ' opposite sign from the visitor skaters. The result is clamped to -8..2.
                    ' Example with hometvvis = 2: a visitor goalie at -3 becomes 1, while a home
                    ' goalie at -3 becomes -7 on the lines below.
                    visitorgoalie.Item(1, i).Value = CInt(visitorgoalie.Item(1, i).Value) - hometvvis * -2
                    ' Clamp example with hometvvis = -4: a visitor goalie at 0 becomes 0 - 8 = -8,
                    ' exactly the lower bound, so the value stays -8.
                    If CInt(visitorgoalie.Item(1, i).Value) < -8 Then
                        visitorgoalie.Item(1, i).Value = -8
                    ElseIf CInt(visitorgoalie.Item(1, i).Value) > 2 Then
                        visitorgoalie.Item(1, i).Value = 2

                    End If

                End If

                If hgstatus(i) <> "OUT" Then
                    ' Home goalies move by -2 per point, the mirror of the visitor line, with the
                    ' same -8..2 clamp. With hometvvis = 3, a home goalie at 0 ends at -6.
                    Homegoalie.Item(1, i).Value = CInt(Homegoalie.Item(1, i).Value) + hometvvis * -2
                    ' Clamp example with hometvvis = -4: a home goalie at 0 becomes 0 + 8 = 8,
                    ' above 2, so it is set to 2.
                    If CInt(Homegoalie.Item(1, i).Value) < -8 Then
                        Homegoalie.Item(1, i).Value = -8
                    ElseIf CInt(Homegoalie.Item(1, i).Value) > 2 Then
                        Homegoalie.Item(1, i).Value = 2

                    End If
                End If

            End If

            ' Three passes cover goalie rows 0 to 2 of both grids.
            i = i + 1

        Loop
        i = 0

        ' Counters are zeroed before their labels are written, so the scoreboard opens at 0 shots,
        ' 0 goals and period 1.
        vshots = 0
        ' These tallies feed the scoreboard labels just below, which show them as text through
        ' CStr.
        hshots = 0
        vscore = 0
        hscore = 0
        period = 1
        ' Each scoreboard label takes CStr of its counter, so the first roll sees "0" and period
        ' "1".
        vshotscoreboard.Text = CStr(vshots)
        hshotscoreboard.Text = CStr(hshots)
        vscoreboard.Text = CStr(vscore)
        hscoreboard.Text = CStr(hscore)
        perscoreboard.Text = CStr(period)


        ' periodlength returns ready "MM:SS" text, so the value goes straight into time without
        ' parsing.
        time = periodlength()

        ' Per-period shot counters cover four periods for each side and all restart at 0.
        voneshots = 0
        honeshots = 0
        vtwoshots = 0
        htwoshots = 0
        vthreeshots = 0
        hthreeshots = 0
        vfourshots = 0
        hfourshots = 0

        ' time must be chosen above before the clock shows it.
        clock.Text = time

        ' Index 0 of ComboBox5 is a home game: the locale comes from hraw(3), the home team is
        ' named first, and the header uses "@". Any other index is a neutral site, with the
        ' visitor named first and "vs" in the header. The attendance block below branches on the
        ' same index.
        If TeamSelect.ComboBox5.SelectedIndex = 0 Then
            ' For a home game the welcome line names the locale from field 3 and the home team
            ' first.
            pxp.Text = "Welcome to " + hraw(3) + ", where the " + hraw(0) + " face the " + vraw(0) + "! [Press roll]"
            Headerline.Text = vraw(0) + " @ " + hraw(0)
        Else
            ' Only "" or a single space counts as no name. Other whitespace is shown as typed.
            If TeamSelect.NeutralName.Text = "" Or TeamSelect.NeutralName.Text = " " Then
                ' Welcome text when no neutral site name was typed.
                pxp.Text = "Welcome to tonight's game, as the " + vraw(0) + " face the " + hraw(0) + "! [Press roll]"
            Else
                pxp.Text = "Welcome to " + TeamSelect.NeutralName.Text + ", as the " + vraw(0) + " face the " + hraw(0) + "! [Press roll]"

            End If


            ' The neutral header uses "vs" with the visitor first, the same order as the home-game
            ' header.
            Headerline.Text = vraw(0) + " vs " + hraw(0)


        End If


        ' aftershot and aftershotbb are False when vCPUstrategy runs just below.
        aftershotbb = False
        aftershot = False

        ' Runs after VSTRATEGYBOX has been reset to "N" and vtempobox to index 0.
        vCPUstrategy()

        ' The visitor tempo panel is shown once its colours, text and enabled state are set.
        vtempopanel.Visible = True
        isabreakaway = False
        ' faceoffline starts at -1 alongside faceoff = True and zone = 2.5 set later in this
        ' method.
        faceoffline = -1
        ' Refresh repaints the welcome text at once rather than waiting for the next paint cycle.
        pxp.Refresh()
        ' CheckBox7, 2 and 3 are tested in that order, and the first checked one picks the
        ' visitor's starter. The starter gets gp 1 and the others 0. vnogoalieinjury is True only
        ' when both other goalies are OUT. If none is checked, these flags and counts keep their
        ' earlier values.
        If TeamSelect.CheckBox7.Checked Then
            ' If CheckBox7 and CheckBox2 are both checked, the ElseIf chain picks goalie 1 and
            ' never looks at the others.
            vgoalie1in = True
            vg1gp = 1
            vg2gp = 0
            vg3gp = 0
            vgoalie2in = False
            vgoalie3in = False
            ' vnogoalieinjury is True only when both backups, goalies 2 and 3 here, are OUT.
            If vgstatus(1) = "OUT" And vgstatus(2) = "OUT" Then
                vnogoalieinjury = True
            Else
                vnogoalieinjury = False
            End If
        ElseIf TeamSelect.CheckBox2.Checked Then
            ' Example: CheckBox2 checked with vgstatus(0) = "OUT" but vgstatus(2) not OUT leaves
            ' vnogoalieinjury False.
            vgoalie2in = True
            vg1gp = 0
            vg2gp = 1
            vg3gp = 0
            vgoalie1in = False
            vgoalie3in = False
            If vgstatus(0) = "OUT" And vgstatus(2) = "OUT" Then
                vnogoalieinjury = True
            Else
                vnogoalieinjury = False
            End If
        ElseIf TeamSelect.CheckBox3.Checked Then
            ' Here the OUT test comes before the flags; since it reads only vgstatus, the outcome
            ' is the same as in the other branches.
            If vgstatus(0) = "OUT" And vgstatus(1) = "OUT" Then
                vnogoalieinjury = True
            Else
                vnogoalieinjury = False
            End If
            vgoalie3in = True
            vg1gp = 0
            vg2gp = 0
            vg3gp = 1
            vgoalie1in = False
            vgoalie2in = False

        End If

        ' The home starter uses CheckBox4, 5 and 6 under the same rules.
        If TeamSelect.CheckBox4.Checked Then
            ' CheckBox4 is the home goalie 1 choice, tested with its backups goalies 2 and 3.
            If hgstatus(1) = "OUT" And hgstatus(2) = "OUT" Then
                hnogoalieinjury = True
            Else
                hnogoalieinjury = False
            End If
            ' The starter flag and gp are set together, so exactly one home goalie has gp 1 after
            ' this branch.
            hgoalie1in = True
            hg1gp = 1
            hg2gp = 0
            hg3gp = 0
            hgoalie2in = False
            hgoalie3in = False
        ElseIf TeamSelect.CheckBox5.Checked Then
            If hgstatus(0) = "OUT" And hgstatus(2) = "OUT" Then
                hnogoalieinjury = True
            Else
                hnogoalieinjury = False
            End If
            hgoalie2in = True
            hg1gp = 0
            hg2gp = 1
            hg3gp = 0
            hgoalie1in = False
            hgoalie3in = False
        ElseIf TeamSelect.CheckBox6.Checked Then
            If hgstatus(0) = "OUT" And hgstatus(1) = "OUT" Then
                hnogoalieinjury = True
            Else
                hnogoalieinjury = False
            End If
            hgoalie3in = True
            hg1gp = 0
            hg2gp = 0
            hg3gp = 1
            hgoalie1in = False
            hgoalie2in = False
        End If

        ' Column 2 of the goalie grids was filled from the hot-mod values held before this load.
        ' Zeroing the variables and writing them back keeps grid and variables in step for the new
        ' game.
        vg1hotmod = 0
        vg2hotmod = 0
        vg3hotmod = 0
        visitorgoalie.Item(2, 0).Value = vg1hotmod
        visitorgoalie.Item(2, 1).Value = vg2hotmod
        visitorgoalie.Item(2, 2).Value = vg3hotmod
        vhotmodeligible = True

        ' The home hot-mod values are zeroed and written back to column 2 of the home goalie grid,
        ' as for the visitor.
        hg1hotmod = 0
        hg2hotmod = 0
        hg3hotmod = 0
        ' The grid cells now hold Integer 0 values rather than the text loaded earlier.
        Homegoalie.Item(2, 0).Value = hg1hotmod
        Homegoalie.Item(2, 1).Value = hg2hotmod
        Homegoalie.Item(2, 2).Value = hg3hotmod
        hhotmodeligible = True
        ' faceoff, zone and the faceoff win counts below are set before the first roll.
        faceoff = True
        zone = 2.5
        ' hgk and vgk show field 1 in each team's name colours.
        hgk.Text = hraw(1)
        hgk.BackColor = homename.BackColor
        hgk.ForeColor = homename.ForeColor
        vgk.Text = vraw(1)
        vgk.BackColor = visitorname.BackColor
        vgk.ForeColor = visitorname.ForeColor
        ' ROLLBUTTON and CheckBox1 are enabled here, and ROLLBUTTON gets focus as the last step.
        ROLLBUTTON.Enabled = True
        CheckBox1.Enabled = True
        ' All eight penalty check strings start as "---".
        vpen1check = "---"
        vpen2check = "---"
        vpen3check = "---"
        vpen4check = "---"
        hpen1check = "---"
        hpen2check = "---"
        hpen3check = "---"
        hpen4check = "---"
        ' The center label starts as "." in light grey on black and is visible.
        center.Text = "."
        center.BackColor = Color.Black
        center.ForeColor = Color.LightGray
        center.Visible = True
        ' These 28 controls, 14 with a v prefix and 14 with h, all start hidden.
        vhibb.Visible = False
        vlobb.Visible = False
        vcrease.Visible = False
        vmid.Visible = False
        vhicircle.Visible = False
        vlocircle.Visible = False
        v2hibb.Visible = False
        v2lobb.Visible = False
        v2circlehi.Visible = False
        v2circlelo.Visible = False
        vhiwin.Visible = False
        vlowin.Visible = False
        v2cwinhi.Visible = False
        v2cwinlo.Visible = False
        hhibb.Visible = False
        hlobb.Visible = False
        hcrease.Visible = False
        hmid.Visible = False
        hhicircle.Visible = False
        hlocircle.Visible = False
        h3hibb.Visible = False
        h3lobb.Visible = False
        h3circlehi.Visible = False
        h3circlelo.Visible = False
        hhiwin.Visible = False
        hlowin.Visible = False
        h3cwinhi.Visible = False
        h3cwinlo.Visible = False
        ' Faceoff wins restart at 0, which matches the "0" the FO% row shows below.
        hfow = 0
        vfow = 0

        ' Rows here are later addressed by index: 0, 4 and 8 are thin spacers, 1, 5 and 9 are
        ' headers, and 2-3, 6-7 and 10-11 hold the visitor and home lines. These indexes assume
        ' these twelve rows are the first in TeamStatBox.
        row = {" ", " ", " ", " ", " ", " ", " "}
        ' Row 0 is the first spacer, later set to 1 pixel high.
        TeamStatBox.Rows.Add(row)
        row = {" ", "GOALS", "1", "2", "3", "O", "T"}
        ' Row 1 heads the goals block with period labels 1, 2, 3, "O" and "T".
        TeamStatBox.Rows.Add(row)
        ' Columns 2 to 4 are periods 1 to 3, column 5 is "O" and column 6 the total. Periods not
        ' yet played show "-".
        row = {"  ", vraw(1), "0", "-", "-", "-", "0"}
        ' Goals rows 2 and 3 carry field 1 of each side in column 1.
        TeamStatBox.Rows.Add(row)
        row = {"  ", hraw(1), "0", "-", "-", "-", "0"}
        TeamStatBox.Rows.Add(row)
        ' Row 4 is the spacer between the goals and shots blocks.
        row = {"  ", " ", " ", " ", " ", " ", " "}
        TeamStatBox.Rows.Add(row)
        ' Row 5 heads the shots block with the same column labels as row 1.
        row = {"  ", "SHOTS", "1", "2", "3", "O", "T"}
        TeamStatBox.Rows.Add(row)
        row = {"  ", vraw(1), "0", "-", "-", "-", "0"}
        TeamStatBox.Rows.Add(row)
        row = {"  ", hraw(1), "0", "-", "-", "-", "0"}
        TeamStatBox.Rows.Add(row)
        row = {" ", " ", " ", " ", " ", " "}
        TeamStatBox.Rows.Add(row)
        ' The third block uses columns 2 to 4 for FO%, PIM and PPG and leaves columns 5 and 6
        ' empty.
        row = {"  ", "  ", "FO%", "PIM", "PPG", "", ""}
        TeamStatBox.Rows.Add(row)
        row = {"  ", vraw(1), "0", "0", "0", "", ""}
        TeamStatBox.Rows.Add(row)
        row = {"  ", hraw(1), "0", "0", "0", "", ""}
        TeamStatBox.Rows.Add(row)

        ' Unlike RowTemplate.Height, AutoSizeRowsMode acts on rows already added, so setting it
        ' after the Rows.Add calls still works.
        TeamStatBox.AllowUserToResizeRows = False
        TeamStatBox.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

        ' Khaki marks only the total cell of the two goals rows. The shots totals keep the default
        ' colour.
        TeamStatBox.Item(6, 2).Style.ForeColor = Color.Khaki
        ' These cell-level colours override the row and grid defaults for those two cells only.
        TeamStatBox.Item(6, 3).Style.ForeColor = Color.Khaki
        ' A row's DefaultCellStyle colours every cell in that row unless a cell sets its own
        ' style; the header rows here set none.
        TeamStatBox.Rows(1).DefaultCellStyle.ForeColor = Color.Gold
        TeamStatBox.Rows(5).DefaultCellStyle.ForeColor = Color.Silver
        ' The spacer heights rely on AutoSizeRowsMode being None, set just above, or the rows
        ' would be resized to fit their content.
        TeamStatBox.Rows(0).Height = 1
        ' Rows 4 and 8 are 5 pixels high, thicker than row 0 at 1 pixel.
        TeamStatBox.Rows(4).Height = 5
        TeamStatBox.Rows(8).Height = 5
        ' Row 9 heads the third block in silver, like row 5.
        TeamStatBox.Rows(9).DefaultCellStyle.ForeColor = Color.Silver

        ' hometvhh holds the capacity for whichever branch runs below, tempatt the raw draw, and
        ' strattendance the shown text.
        Dim hometvhh As Integer = 0
        Dim tempatt As Integer = 0
        Dim attendance As Integer = 0
        Dim strattendance As String = ""




        ' The visitor's value at 155 is raised only when it is at least the value at 154. The
        ' amount depends on the band 154 falls in: 0-1500 adds 1500, 1501-3000 adds 2000,
        ' 3001-9999 adds 2500, and anything else, negative or 10000 and up, adds 3000. Example:
        ' 155 = 6000 with 154 = 5000 gives 8500. The sum is written back into vraw(155) as text,
        ' so anything reading vraw(155) afterwards sees the raised figure.
        If CInt(vraw(155)) >= CInt(vraw(154)) Then
            Select Case CInt(vraw(154))
                ' Band edges: 154 = 1500 adds 1500 but 1501 adds 2000, and 154 = 3000 adds 2000
                ' while 3001 adds 2500.
                Case 0 To 1500
                    vraw(155) = CStr(CInt(vraw(155)) + 1500)
                ' If 155 is below 154, for example 4000 against 5000, the Select is skipped and
                ' vraw(155) stays as loaded.
                Case 1501 To 3000
                    vraw(155) = CStr(CInt(vraw(155)) + 2000)
                Case 3001 To 9999
                    vraw(155) = CStr(CInt(vraw(155)) + 2500)
                ' Case Else also catches a negative field 154, since Case 0 To 1500 starts at 0.
                Case Else
                    vraw(155) = CStr(CInt(vraw(155)) + 3000)
            End Select


        End If
        ' The home side gets a flat 1500 under the same condition, with no banding, and it is also
        ' written back into hraw(155).
        If CInt(hraw(155)) >= CInt(hraw(154)) Then

            ' Example: 155 = 9000 with 154 = 9000 passes the test and becomes 10500.
            hraw(155) = CStr(CInt(hraw(155)) + 1500)

        End If

        ' Index 0 is the home-game branch, the same test used for the welcome text.
        If TeamSelect.ComboBox5.SelectedIndex = 0 Then

            ' For a home game the home team's field 154 is the capacity the clamp below tests
            ' against.
            hometvhh = CInt(hraw(154))
            ' For a home game the crowd base weights the home value three times as heavily as the
            ' visitor's, and Int truncates the result. Example: visitor 8000 and home 12000 give
            ' (8000 + 36000) / 4 = 11000.
            tempatt = Int((CInt(vraw(155)) + 3 * CInt(hraw(155))) / 4)

            ' The random swing depends on capacity. Under 5000 it is 1-500 minus 1-150, so -149 to
            ' +499. Otherwise it is 1-2000 minus 1-1000, so -999 to +1999, given Next's exclusive
            ' upper bound.
            If hometvhh < 5000 Then
                ' A capacity of exactly 5000 fails the test and gets the wider swing in the Else
                ' branch.
                tempatt = tempatt + Dice.Next(1, 501) - Dice.Next(1, 151)
            Else
                ' With home and visitor field 155 at 8001 and 12000, the base is Int(44001 / 4) =
                ' 11000, since Int drops the .25.
                tempatt = tempatt + Dice.Next(1, 2001) - Dice.Next(1, 1001)
            End If
            If TeamSelect.ComboBox6.SelectedIndex = 1 Then
                ' The 2000 is added before the clamp, so it can push the crowd to a sellout but
                ' never past capacity.
                tempatt = tempatt + 2000
            End If
            ' Capacity is tested before the 300 floor. With a capacity under 300, a draw above
            ' capacity gives the capacity, but a draw below 300 gives 300.
            If tempatt > hometvhh Then
                ' With a base of 11000 and a capacity of 10000, even the lowest swing of -999
                ' leaves 10001, so this branch always gives a sellout for those numbers.
                attendance = hometvhh
            ElseIf tempatt < 300 Then
                attendance = 300
            Else
                ' Any draw from 300 up to the capacity is shown unchanged.
                attendance = tempatt
            End If
            ' SELLOUT is shown whenever the draw reached or passed capacity, since both cases
            ' leave attendance equal to it.
            If attendance = hometvhh Then
                ' Integer.ToString uses the general format, so 12000 appears as "12000" with no
                ' group separators.
                strattendance = attendance.ToString & " *SELLOUT*"
            Else
                strattendance = attendance.ToString

            End If
            ' For a home game the locale line uses field 3, the same locale named in the welcome
            ' text.
            LocaleLine.Text = hraw(3) + " - Attendance: " + strattendance
        Else
            'neutral site game


            If TeamSelect.NeutralCapacity.Text = "" Or TeamSelect.NeutralCapacity.Text = " " Then
                ' An empty box or a single space means no capacity was entered, and 15000 is used.
                hometvhh = 15000
            Else
                ' Any other text goes through CInt, which throws if it is not a number.
                hometvhh = CInt(TeamSelect.NeutralCapacity.Text)
            End If

            ' At a neutral site both teams count equally. Example: 8000 and 12000 give 10000.
            tempatt = Int((CInt(vraw(155)) + CInt(hraw(155))) / 2)

            ' Example: a default 15000 capacity with a base of 10000 gives a draw between 9001 and
            ' 12199 before the optional 2000 is added.
            If hometvhh < 5000 Then
                tempatt = tempatt + Dice.Next(1, 501) - Dice.Next(1, 151)
            Else
                ' The neutral upper draw is 1-2200 against 1-1000, so -999 to +2199, slightly
                ' wider than for a home game.
                tempatt = tempatt + Dice.Next(1, 2201) - Dice.Next(1, 1001)
            End If
            ' Index 1 of ComboBox6 adds 2000 here too; any other index, including -1, adds
            ' nothing.
            If TeamSelect.ComboBox6.SelectedIndex = 1 Then
                tempatt = tempatt + 2000
            End If
            ' Same clamp order and sellout rule as the home branch.
            If tempatt > hometvhh Then
                ' A neutral draw above the typed or default capacity is cut to that capacity, as
                ' in the home branch.
                attendance = hometvhh
            ElseIf tempatt < 300 Then
                attendance = 300
            Else
                attendance = tempatt
            End If
            If attendance = hometvhh Then
                ' A typed capacity of 300 or less makes 300 a possible result, and a result equal
                ' to the capacity still shows SELLOUT.
                strattendance = attendance.ToString & " *SELLOUT*"
            Else
                strattendance = attendance.ToString

            End If
            ' Only "" or a single space falls back to "Neutral Site". Other whitespace is shown as
            ' typed.
            If TeamSelect.NeutralName.Text = "" Or TeamSelect.NeutralName.Text = " " Then
                ' The fallback name here matches the welcome-text test, so both use the same "" or
                ' single-space rule.
                LocaleLine.Text = "Neutral Site" + " - Attendance: " + strattendance
            Else
                ' A typed name appears exactly as entered, with no trimming or case change.
                LocaleLine.Text = TeamSelect.NeutralName.Text + " - Attendance: " + strattendance

            End If

        End If

        ' The two CSV captions embed field 1 of each side.
        CSVvis.Text = "Player Stats (" + vraw(1) + ")"
        CSVhome.Text = "Player Stats (" + hraw(1) + ")"


        ' Both goalie-hurt flags start False for the new game.
        vgoalieishurt = False
        hgoalieishurt = False


        ' Both checkboxes start from the saved user settings. The ComboBox1 check below can still
        ' force TabchangerDISABLE on for this game.
        StopAutoPeriod.Checked = My.Settings.StopAutoLoad
        TabchangerDISABLE.Checked = My.Settings.StopTabLoad

        ' With the saved setting on, the score tabs open on TabPage3.
        If TabchangerDISABLE.Checked Then
            ' SelectedTab must be a page of Scoretab; TabPage3 is chosen in both cases that select
            ' a tab here.
            Scoretab.SelectedTab = TabPage3
        End If
        ' Index 1 forces the tab switcher off and shows TabPage3 whatever the saved setting is.
        If TeamSelect.ComboBox1.SelectedIndex = 1 Then
            ' This can only turn the checkbox on; with any other ComboBox1 index the saved value
            ' read above is kept.
            TabchangerDISABLE.Checked = True
            Scoretab.SelectedTab = TabPage3
        End If

        ' ROLLBUTTON was enabled above, and focus is given last so no later step moves it.
        ROLLBUTTON.Focus()

    End Sub




    ' Period length comes from ComboBox3: indexes 0, 1 and 2 give 20, 15 and 12 minutes. Any
    ' other index, including -1 for no selection, gives 5 minutes.
    Function periodlength() As String
        ' Each branch returns at once, so exactly one string comes back for any index.
        If TeamSelect.ComboBox3.SelectedIndex = 0 Then
            Return "20:00"
        ElseIf TeamSelect.ComboBox3.SelectedIndex = 1 Then
            Return "15:00"
        ElseIf TeamSelect.ComboBox3.SelectedIndex = 2 Then
            Return "12:00"
        Else
            ' All four results are five-character "MM:SS" texts; the leading zero in "05:00" keeps
            ' this one the same length as the others.
            Return "05:00"
        End If
    End Function

End Class
