' Drives a team-creation form. On load it resets shared builder state, sets default line choices
' and input length limits, paints the jersey previews from the RGB text boxes, and reads the
' first- and last-name lists from embedded resources. Each color button opens its own ColorDialog,
' copies the picked red, green and blue into three text boxes and repaints one preview label,
' which keeps the text boxes and the previews in step for the road, home and third jerseys. The
' preview labels also echo the name typed in pxpname in upper case. Key filters limit pxpname and
' Teamabb to a small character set, and the return button hands control back to Intro.
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents is what lets Taccent_Click bind to this button through its Handles clause.
    ''' </summary>
    Friend WithEvents Taccent As System.Windows.Forms.Button
    Friend WithEvents thirdcolors As System.Windows.Forms.Label
    Friend WithEvents thirdaccent As System.Windows.Forms.Label
    ''' <summary>
    ''' The nine T*R/G/B boxes hold the third jersey's sweater, number and accent components as
    ''' decimal text, written by the Tsweat, Tnumber and Taccent handlers.
    ''' </summary>
    Friend WithEvents TsweatR As System.Windows.Forms.TextBox
    Friend WithEvents TaccentR As System.Windows.Forms.TextBox
    Friend WithEvents TaccentG As System.Windows.Forms.TextBox
    Friend WithEvents TaccentB As System.Windows.Forms.TextBox
    Friend WithEvents TsweatG As System.Windows.Forms.TextBox
    Friend WithEvents TsweatB As System.Windows.Forms.TextBox
    Friend WithEvents TcolorR As System.Windows.Forms.TextBox
    Friend WithEvents TcolorG As System.Windows.Forms.TextBox
    Friend WithEvents TcolorB As System.Windows.Forms.TextBox
    Friend WithEvents HasThird As System.Windows.Forms.CheckBox
    Friend WithEvents jerseySelector As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each third-jersey button has its own dialog, so each one remembers and reopens on its own
    ''' last choice, apart from ColorDialog1 to 6.
    ''' </summary>
    Friend WithEvents ColorDialog7 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog8 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog9 As System.Windows.Forms.ColorDialog

    ''' <summary>
    ''' Asks for confirmation before leaving. On Yes it clears haveweopened, shows Intro and
    ''' disposes this form; on No the form stays up.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim result As Integer
        ' MsgBox returns a MsgBoxResult, stored here as its Integer value and compared with
        ' MsgBoxResult.Yes below.
        result = MsgBox("Are you sure you want to return to the main menu?", MsgBoxStyle.YesNo, "PELNORIX Hockey")
        If result = MsgBoxResult.Yes Then
            haveweopened = False
            Intro.Show()
            ' Intro is shown before Dispose, so the menu is already up when this form's controls
            ' are released.
            Me.Dispose()
        Else
            Me.Show()
        End If
    End Sub

    ''' <summary>
    ''' Seeds every input before the user sees the form: the shared builder counters and
    ''' haveweopened, default combo choices, color previews built from the RGB text boxes, MaxLength
    ''' limits and the two name lists.
    ''' </summary>
    Private Sub Creator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The four builder values and haveweopened live outside this form and are reset on every
        ' load, so each creator session starts from the same values.
        line1builder = 5
        line2builder = 5
        line3builder = 5
        line4builder = 5
        haveweopened = False
        Playlevel.SelectedIndex = 0

        Seasonlength.SelectedIndex = 0

        ' The 20 line pickers get fixed starting indexes from 0 to 3, and each index is used
        ' exactly five times (s1, s3, s5, s7 and s9 start at 0). Each of these combos therefore
        ' needs at least four items, or the assignment throws ArgumentOutOfRangeException.
        s1line.SelectedIndex = 0
        s2line.SelectedIndex = 1
        s3line.SelectedIndex = 0
        s4line.SelectedIndex = 1
        s5line.SelectedIndex = 0
        s6line.SelectedIndex = 2
        s7line.SelectedIndex = 0
        s8line.SelectedIndex = 2
        s9line.SelectedIndex = 0
        s10line.SelectedIndex = 1
        s11line.SelectedIndex = 3
        s12line.SelectedIndex = 3
        s13line.SelectedIndex = 1
        s14line.SelectedIndex = 2
        s15line.SelectedIndex = 2
        s16line.SelectedIndex = 1
        s17line.SelectedIndex = 2
        s18line.SelectedIndex = 3
        s19line.SelectedIndex = 3
        s20line.SelectedIndex = 3
        ' Each Text is converted implicitly to Integer, so Option Strict is off. A non-numeric box
        ' throws InvalidCastException, and a value above 255 makes FromArgb throw
        ' ArgumentException.
        roadcolors.BackColor = Color.FromArgb(RsweatR.Text, RsweatG.Text, RsweatB.Text)
        roadcolors.ForeColor = Color.FromArgb(RcolorR.Text, RcolorG.Text, RcolorB.Text)
        roadaccent.BackColor = Color.FromArgb(RaccentR.Text, RaccentG.Text, RaccentB.Text)
        homecolors.BackColor = Color.FromArgb(HsweatR.Text, HsweatG.Text, HsweatB.Text)
        homecolors.ForeColor = Color.FromArgb(HcolorR.Text, HcolorG.Text, HcolorB.Text)
        homeaccent.BackColor = Color.FromArgb(HaccentR.Text, HaccentG.Text, HaccentB.Text)

        ' The third-jersey preview starts as a copy of the home colors, not of the T* boxes.
        ' Tsweat, Tnumber and Taccent later repaint it from their own dialogs.
        thirdcolors.BackColor = Color.FromArgb(HsweatR.Text, HsweatG.Text, HsweatB.Text)
        thirdcolors.ForeColor = Color.FromArgb(HcolorR.Text, HcolorG.Text, HcolorB.Text)
        thirdaccent.BackColor = Color.FromArgb(HaccentR.Text, HaccentG.Text, HaccentB.Text)


        ' MaxLength limits only what the user types. Text assigned from code, such as the R, G and
        ' B values written by the color handlers, is not cut.
        Teamabb.MaxLength = 4
        Leagueabb.MaxLength = 5
        Teamname.MaxLength = 30
        arenaname.MaxLength = 30
        pxpname.MaxLength = 16

        ' Three digits fit any component from 0 to 255, but they also admit 256 to 999, for which
        ' Color.FromArgb throws.
        RsweatR.MaxLength = 3
        RsweatG.MaxLength = 3
        RsweatB.MaxLength = 3

        HsweatR.MaxLength = 3
        HsweatG.MaxLength = 3
        HsweatB.MaxLength = 3

        TsweatR.MaxLength = 3
        TsweatG.MaxLength = 3
        TsweatB.MaxLength = 3

        RcolorR.MaxLength = 3
        RcolorG.MaxLength = 3
        RcolorB.MaxLength = 3

        HcolorR.MaxLength = 3
        HcolorG.MaxLength = 3
        HcolorB.MaxLength = 3

        TcolorR.MaxLength = 3
        TcolorG.MaxLength = 3
        TcolorB.MaxLength = 3

        RaccentR.MaxLength = 3
        RaccentG.MaxLength = 3
        RaccentB.MaxLength = 3

        HaccentR.MaxLength = 3
        HaccentG.MaxLength = 3
        HaccentB.MaxLength = 3

        TaccentR.MaxLength = 3
        TaccentG.MaxLength = 3
        TaccentB.MaxLength = 3

        s1name.MaxLength = 25
        s2name.MaxLength = 25
        s3name.MaxLength = 25
        g1name.MaxLength = 25
        g2name.MaxLength = 25
        g3name.MaxLength = 25
        s4name.MaxLength = 25
        s5name.MaxLength = 25
        s6name.MaxLength = 25
        s7name.MaxLength = 25
        s8name.MaxLength = 25
        s9name.MaxLength = 25
        s10name.MaxLength = 25
        s11name.MaxLength = 25
        s12name.MaxLength = 25
        s13name.MaxLength = 25
        s14name.MaxLength = 25
        s15name.MaxLength = 25
        s16name.MaxLength = 25
        s17name.MaxLength = 25
        s18name.MaxLength = 25
        s19name.MaxLength = 25
        s20name.MaxLength = 25

        s1points.MaxLength = 4
        s2points.MaxLength = 4
        s3points.MaxLength = 4
        s4points.MaxLength = 4
        s5points.MaxLength = 4
        s6points.MaxLength = 4
        s7points.MaxLength = 4
        s8points.MaxLength = 4
        s9points.MaxLength = 4
        s10points.MaxLength = 4
        s11points.MaxLength = 4
        s12points.MaxLength = 4
        s13points.MaxLength = 4
        s14points.MaxLength = 4
        s15points.MaxLength = 4
        s16points.MaxLength = 4
        s17points.MaxLength = 4
        s18points.MaxLength = 4
        s19points.MaxLength = 4
        s20points.MaxLength = 4

        s1shot.MaxLength = 3
        s2shot.MaxLength = 3
        s3shot.MaxLength = 3
        s4shot.MaxLength = 3
        s5shot.MaxLength = 3
        s6shot.MaxLength = 3
        s7shot.MaxLength = 3
        s8shot.MaxLength = 3
        s9shot.MaxLength = 3
        s10shot.MaxLength = 3
        s11shot.MaxLength = 3
        s12shot.MaxLength = 3
        s13shot.MaxLength = 3
        s14shot.MaxLength = 3
        s15shot.MaxLength = 3
        s16shot.MaxLength = 3
        s17shot.MaxLength = 3
        s18shot.MaxLength = 3
        s19shot.MaxLength = 3
        s20shot.MaxLength = 3

        s1plus.MaxLength = 5
        s2plus.MaxLength = 5
        s3plus.MaxLength = 5
        s4plus.MaxLength = 5
        s5plus.MaxLength = 5
        s6plus.MaxLength = 5
        s7plus.MaxLength = 5
        s8plus.MaxLength = 5
        s9plus.MaxLength = 5
        s10plus.MaxLength = 5
        s11plus.MaxLength = 5
        s12plus.MaxLength = 5
        s13plus.MaxLength = 5
        s14plus.MaxLength = 5
        s15plus.MaxLength = 5
        s16plus.MaxLength = 5
        s17plus.MaxLength = 5
        s18plus.MaxLength = 5
        s19plus.MaxLength = 5
        s20plus.MaxLength = 5

        s1pim.MaxLength = 4
        s2pim.MaxLength = 4
        s3pim.MaxLength = 4
        s4pim.MaxLength = 4
        s5pim.MaxLength = 4
        s6pim.MaxLength = 4
        s7pim.MaxLength = 4
        s8pim.MaxLength = 4
        s9pim.MaxLength = 4
        s10pim.MaxLength = 4
        s11pim.MaxLength = 4
        s12pim.MaxLength = 4
        s13pim.MaxLength = 4
        s14pim.MaxLength = 4
        s15pim.MaxLength = 4
        s16pim.MaxLength = 4
        s17pim.MaxLength = 4
        s18pim.MaxLength = 4
        s19pim.MaxLength = 4
        s20pim.MaxLength = 4

        teampp.MaxLength = 3

        g1gp.MaxLength = 2
        g2gp.MaxLength = 2
        g3gp.MaxLength = 2

        g1save.MaxLength = 3
        g2save.MaxLength = 3
        g3save.MaxLength = 3

        Dim strFile As String
        strFile = My.Resources.malefirstnames
        jcrew = 0
        ' Splitting on Environment.NewLine with StringSplitOptions.None keeps empty entries. A
        ' trailing line break in the resource therefore adds an empty last element, and a resource
        ' whose lines end with another separator stays one element.
        firstname = strFile.Split(New String() {Environment.NewLine}, StringSplitOptions.None)

        ' When a For loop finishes, its counter is one past the end. jcrew therefore leaves this
        ' loop equal to the number of first names: 300 entries give UBound 299 and a final jcrew
        ' of 300.
        For jcrew = 0 To UBound(firstname)
        Next

        Dim strFile2 As String
        strFile2 = My.Resources.Lastnames
        LN = 0
        lastname = strFile2.Split(New String() {Environment.NewLine}, StringSplitOptions.None)

        ' LN likewise ends as the count of last names, UBound(lastname) + 1.
        For LN = 0 To UBound(lastname)
        Next
        ' Clearing first keeps the list at exactly two entries: index 0 is the road jersey and
        ' index 1 the home jersey.
        jerseySelector.Items.Clear()
        jerseySelector.Items.Add("Road jersey")
        jerseySelector.Items.Add("Home jersey")
        jerseySelector.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Filters typed characters. Backspace, space, ASCII letters, digits, hyphen and apostrophe
    ''' pass, and any other key is swallowed.
    ''' </summary>
    Private Sub pxpname_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pxpname.KeyPress
        ' Keys.Back and Keys.Space equal 8 and 32, the character codes of backspace and space,
        ' which is why Asc can be compared with them.
        If Asc(e.KeyChar) = Keys.Back Then
            'allow
        ElseIf Asc(e.KeyChar) = Keys.Space Then
            'allow
        ElseIf (Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z")) Or (Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z")) Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Or Asc(e.KeyChar) = Asc("-") Or Asc(e.KeyChar) = Asc("'") Then
            'valid character
        Else
            'invalid character
            e.KeyChar = ChrW(0)
            ' Handled = True stops the TextBox from inserting the key, so typing "!" leaves the
            ' name unchanged.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the name onto all three preview labels in upper case, so "Smith" shows as SMITH on
    ''' the road, home and third jerseys. ToUpper uses the current culture.
    ''' </summary>
    Private Sub pxpname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pxpname.TextChanged
        roadcolors.Text = pxpname.Text
        homecolors.Text = pxpname.Text
        roadcolors.Text = roadcolors.Text.ToUpper
        homecolors.Text = homecolors.Text.ToUpper
        thirdcolors.Text = pxpname.Text
        thirdcolors.Text = thirdcolors.Text.ToUpper
    End Sub

    ''' <summary>
    ''' Every color handler takes the same steps: open its own dialog, copy R, G and B into three
    ''' text boxes, then repaint one preview. The dialog result is not checked, so after Cancel the
    ''' dialog's Color still holds its previous value, and that value is written again.
    ''' </summary>
    Private Sub Vsweat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vsweat.Click
        ColorDialog1.ShowDialog()
        Dim X As Integer = ColorDialog1.Color.R
        Dim Y As Integer = ColorDialog1.Color.G
        Dim Z As Integer = ColorDialog1.Color.B
        ' Assigning an Integer to Text converts it to decimal text, so 200 becomes "200". Color.R
        ' is a Byte, so the text never exceeds three characters.
        RsweatR.Text = X
        RsweatG.Text = Y
        RsweatB.Text = Z

        ' Rebuilding the color from X, Y and Z gives alpha 255, so the preview is always opaque.
        roadcolors.BackColor = Color.FromArgb(X, Y, Z)
    End Sub

    ''' <summary>
    ''' The number color goes to ForeColor, the color of the label's text, while the sweater color
    ''' is its BackColor.
    ''' </summary>
    Private Sub Vnumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vnumber.Click
        ColorDialog2.ShowDialog()
        Dim X As Integer = ColorDialog2.Color.R
        Dim Y As Integer = ColorDialog2.Color.G
        Dim Z As Integer = ColorDialog2.Color.B
        RcolorR.Text = X
        RcolorG.Text = Y
        RcolorB.Text = Z

        roadcolors.ForeColor = Color.FromArgb(X, Y, Z)
    End Sub

    ''' <summary>
    ''' The accent has its own label, roadaccent, instead of a color on roadcolors.
    ''' </summary>
    Private Sub Vaccent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vaccent.Click
        ColorDialog3.ShowDialog()
        Dim X As Integer = ColorDialog3.Color.R
        Dim Y As Integer = ColorDialog3.Color.G
        Dim Z As Integer = ColorDialog3.Color.B
        RaccentR.Text = X
        RaccentG.Text = Y
        RaccentB.Text = Z

        roadaccent.BackColor = Color.FromArgb(X, Y, Z)
    End Sub
    ''' <summary>
    ''' Home-jersey counterpart of Vsweat_Click; it writes HsweatR/G/B and homecolors.BackColor.
    ''' </summary>
    Private Sub Hsweat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hsweat.Click
        ColorDialog4.ShowDialog()
        Dim X As Integer = ColorDialog4.Color.R
        Dim Y As Integer = ColorDialog4.Color.G
        Dim Z As Integer = ColorDialog4.Color.B
        HsweatR.Text = X
        HsweatG.Text = Y
        HsweatB.Text = Z

        homecolors.BackColor = Color.FromArgb(X, Y, Z)
    End Sub
    Private Sub Hnumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hnumber.Click
        ColorDialog5.ShowDialog()
        Dim X As Integer = ColorDialog5.Color.R
        Dim Y As Integer = ColorDialog5.Color.G
        Dim Z As Integer = ColorDialog5.Color.B
        HcolorR.Text = X
        HcolorG.Text = Y
        HcolorB.Text = Z

        homecolors.ForeColor = Color.FromArgb(X, Y, Z)
    End Sub

    Private Sub Haccent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Haccent.Click
        ColorDialog6.ShowDialog()
        Dim X As Integer = ColorDialog6.Color.R
        Dim Y As Integer = ColorDialog6.Color.G
        Dim Z As Integer = ColorDialog6.Color.B
        HaccentR.Text = X
        HaccentG.Text = Y
        HaccentB.Text = Z

        homeaccent.BackColor = Color.FromArgb(X, Y, Z)
    End Sub

    ''' <summary>
    ''' The third-jersey handlers write the T* boxes and repaint thirdcolors and thirdaccent,
    ''' replacing the home colors copied into them at load.
    ''' </summary>
    Private Sub Tsweat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsweat.Click
        ColorDialog7.ShowDialog()
        Dim X As Integer = ColorDialog7.Color.R
        Dim Y As Integer = ColorDialog7.Color.G
        Dim Z As Integer = ColorDialog7.Color.B
        TsweatR.Text = X
        TsweatG.Text = Y
        TsweatB.Text = Z

        thirdcolors.BackColor = Color.FromArgb(X, Y, Z)
    End Sub

    Private Sub Tnumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tnumber.Click
        ColorDialog8.ShowDialog()
        Dim X As Integer = ColorDialog8.Color.R
        Dim Y As Integer = ColorDialog8.Color.G
        Dim Z As Integer = ColorDialog8.Color.B
        TcolorR.Text = X
        TcolorG.Text = Y
        TcolorB.Text = Z

        thirdcolors.ForeColor = Color.FromArgb(X, Y, Z)
    End Sub

    ''' <summary>
    ''' Pairs ColorDialog9 with thirdaccent, the third jersey's accent preview.
    ''' </summary>
    Private Sub Taccent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Taccent.Click
        ColorDialog9.ShowDialog()
        Dim X As Integer = ColorDialog9.Color.R
        Dim Y As Integer = ColorDialog9.Color.G
        Dim Z As Integer = ColorDialog9.Color.B
        TaccentR.Text = X
        TaccentG.Text = Y
        TaccentB.Text = Z

        thirdaccent.BackColor = Color.FromArgb(X, Y, Z)
    End Sub

    ''' <summary>
    ''' Same filter as pxpname_KeyPress, except that the apostrophe is rejected. The abbreviation
    ''' allows letters, digits, space and hyphen, up to the four characters set in Creator_Load.
    ''' </summary>
    Private Sub Teamabb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teamabb.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            'allow
        ElseIf Asc(e.KeyChar) = Keys.Space Then
            'allow
        ElseIf (Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z")) Or (Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z")) Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Or Asc(e.KeyChar) = Asc("-") Then
            'valid character
        Else
            'invalid character
            e.KeyChar = ChrW(0)
            ' Marking the event handled discards the key, so typing "." leaves Teamabb unchanged.
            e.Handled = True
        End If
    End Sub

End Class
