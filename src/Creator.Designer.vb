<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Creator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Teamname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Teamabb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Leagueabb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.arenaname = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ArenaCapacity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ArenaAttendance = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pxpname = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Seasonlength = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Playlevel = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.teampp = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.randomtop = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.random1 = New System.Windows.Forms.CheckBox()
        Me.s1name = New System.Windows.Forms.TextBox()
        Me.s1line = New System.Windows.Forms.ComboBox()
        Me.s1points = New System.Windows.Forms.TextBox()
        Me.s1shot = New System.Windows.Forms.TextBox()
        Me.s1plus = New System.Windows.Forms.TextBox()
        Me.s1pim = New System.Windows.Forms.TextBox()
        Me.random2 = New System.Windows.Forms.CheckBox()
        Me.s2name = New System.Windows.Forms.TextBox()
        Me.s2line = New System.Windows.Forms.ComboBox()
        Me.s2points = New System.Windows.Forms.TextBox()
        Me.s2shot = New System.Windows.Forms.TextBox()
        Me.s2plus = New System.Windows.Forms.TextBox()
        Me.s2pim = New System.Windows.Forms.TextBox()
        Me.random3 = New System.Windows.Forms.CheckBox()
        Me.s3name = New System.Windows.Forms.TextBox()
        Me.s3line = New System.Windows.Forms.ComboBox()
        Me.s3points = New System.Windows.Forms.TextBox()
        Me.s3shot = New System.Windows.Forms.TextBox()
        Me.s3plus = New System.Windows.Forms.TextBox()
        Me.s3pim = New System.Windows.Forms.TextBox()
        Me.random4 = New System.Windows.Forms.CheckBox()
        Me.s4name = New System.Windows.Forms.TextBox()
        Me.s4line = New System.Windows.Forms.ComboBox()
        Me.s4points = New System.Windows.Forms.TextBox()
        Me.s4shot = New System.Windows.Forms.TextBox()
        Me.s4plus = New System.Windows.Forms.TextBox()
        Me.s4pim = New System.Windows.Forms.TextBox()
        Me.random5 = New System.Windows.Forms.CheckBox()
        Me.s5name = New System.Windows.Forms.TextBox()
        Me.s5line = New System.Windows.Forms.ComboBox()
        Me.s5points = New System.Windows.Forms.TextBox()
        Me.s5shot = New System.Windows.Forms.TextBox()
        Me.s5plus = New System.Windows.Forms.TextBox()
        Me.s5pim = New System.Windows.Forms.TextBox()
        Me.random6 = New System.Windows.Forms.CheckBox()
        Me.s6name = New System.Windows.Forms.TextBox()
        Me.s6line = New System.Windows.Forms.ComboBox()
        Me.s6points = New System.Windows.Forms.TextBox()
        Me.s6shot = New System.Windows.Forms.TextBox()
        Me.s6plus = New System.Windows.Forms.TextBox()
        Me.s6pim = New System.Windows.Forms.TextBox()
        Me.random7 = New System.Windows.Forms.CheckBox()
        Me.s7name = New System.Windows.Forms.TextBox()
        Me.s7line = New System.Windows.Forms.ComboBox()
        Me.s7points = New System.Windows.Forms.TextBox()
        Me.s7shot = New System.Windows.Forms.TextBox()
        Me.s7plus = New System.Windows.Forms.TextBox()
        Me.s7pim = New System.Windows.Forms.TextBox()
        Me.random8 = New System.Windows.Forms.CheckBox()
        Me.s8name = New System.Windows.Forms.TextBox()
        Me.s8line = New System.Windows.Forms.ComboBox()
        Me.s8points = New System.Windows.Forms.TextBox()
        Me.s8shot = New System.Windows.Forms.TextBox()
        Me.s8plus = New System.Windows.Forms.TextBox()
        Me.s8pim = New System.Windows.Forms.TextBox()
        Me.random9 = New System.Windows.Forms.CheckBox()
        Me.s9name = New System.Windows.Forms.TextBox()
        Me.s9line = New System.Windows.Forms.ComboBox()
        Me.s9points = New System.Windows.Forms.TextBox()
        Me.s9shot = New System.Windows.Forms.TextBox()
        Me.s9plus = New System.Windows.Forms.TextBox()
        Me.s9pim = New System.Windows.Forms.TextBox()
        Me.random10 = New System.Windows.Forms.CheckBox()
        Me.s10name = New System.Windows.Forms.TextBox()
        Me.s10line = New System.Windows.Forms.ComboBox()
        Me.s10points = New System.Windows.Forms.TextBox()
        Me.s10shot = New System.Windows.Forms.TextBox()
        Me.s10plus = New System.Windows.Forms.TextBox()
        Me.s10pim = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.randombot = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.random11 = New System.Windows.Forms.CheckBox()
        Me.s11name = New System.Windows.Forms.TextBox()
        Me.s11line = New System.Windows.Forms.ComboBox()
        Me.s11points = New System.Windows.Forms.TextBox()
        Me.s11shot = New System.Windows.Forms.TextBox()
        Me.s11plus = New System.Windows.Forms.TextBox()
        Me.s11pim = New System.Windows.Forms.TextBox()
        Me.random12 = New System.Windows.Forms.CheckBox()
        Me.s12name = New System.Windows.Forms.TextBox()
        Me.s12line = New System.Windows.Forms.ComboBox()
        Me.s12points = New System.Windows.Forms.TextBox()
        Me.s12shot = New System.Windows.Forms.TextBox()
        Me.s12plus = New System.Windows.Forms.TextBox()
        Me.s12pim = New System.Windows.Forms.TextBox()
        Me.random13 = New System.Windows.Forms.CheckBox()
        Me.s13name = New System.Windows.Forms.TextBox()
        Me.s13line = New System.Windows.Forms.ComboBox()
        Me.s13points = New System.Windows.Forms.TextBox()
        Me.s13shot = New System.Windows.Forms.TextBox()
        Me.s13plus = New System.Windows.Forms.TextBox()
        Me.s13pim = New System.Windows.Forms.TextBox()
        Me.random14 = New System.Windows.Forms.CheckBox()
        Me.s14name = New System.Windows.Forms.TextBox()
        Me.s14line = New System.Windows.Forms.ComboBox()
        Me.s14points = New System.Windows.Forms.TextBox()
        Me.s14shot = New System.Windows.Forms.TextBox()
        Me.s14plus = New System.Windows.Forms.TextBox()
        Me.s14pim = New System.Windows.Forms.TextBox()
        Me.random15 = New System.Windows.Forms.CheckBox()
        Me.s15name = New System.Windows.Forms.TextBox()
        Me.s15line = New System.Windows.Forms.ComboBox()
        Me.s15points = New System.Windows.Forms.TextBox()
        Me.s15shot = New System.Windows.Forms.TextBox()
        Me.s15plus = New System.Windows.Forms.TextBox()
        Me.s15pim = New System.Windows.Forms.TextBox()
        Me.random16 = New System.Windows.Forms.CheckBox()
        Me.s16name = New System.Windows.Forms.TextBox()
        Me.s16line = New System.Windows.Forms.ComboBox()
        Me.s16points = New System.Windows.Forms.TextBox()
        Me.s16shot = New System.Windows.Forms.TextBox()
        Me.s16plus = New System.Windows.Forms.TextBox()
        Me.s16pim = New System.Windows.Forms.TextBox()
        Me.random17 = New System.Windows.Forms.CheckBox()
        Me.s17name = New System.Windows.Forms.TextBox()
        Me.s17line = New System.Windows.Forms.ComboBox()
        Me.s17points = New System.Windows.Forms.TextBox()
        Me.s17shot = New System.Windows.Forms.TextBox()
        Me.s17plus = New System.Windows.Forms.TextBox()
        Me.s17pim = New System.Windows.Forms.TextBox()
        Me.random18 = New System.Windows.Forms.CheckBox()
        Me.s18name = New System.Windows.Forms.TextBox()
        Me.s18line = New System.Windows.Forms.ComboBox()
        Me.s18points = New System.Windows.Forms.TextBox()
        Me.s18shot = New System.Windows.Forms.TextBox()
        Me.s18plus = New System.Windows.Forms.TextBox()
        Me.s18pim = New System.Windows.Forms.TextBox()
        Me.random19 = New System.Windows.Forms.CheckBox()
        Me.s19name = New System.Windows.Forms.TextBox()
        Me.s19line = New System.Windows.Forms.ComboBox()
        Me.s19points = New System.Windows.Forms.TextBox()
        Me.s19shot = New System.Windows.Forms.TextBox()
        Me.s19plus = New System.Windows.Forms.TextBox()
        Me.s19pim = New System.Windows.Forms.TextBox()
        Me.random20 = New System.Windows.Forms.CheckBox()
        Me.s20name = New System.Windows.Forms.TextBox()
        Me.s20line = New System.Windows.Forms.ComboBox()
        Me.s20points = New System.Windows.Forms.TextBox()
        Me.s20shot = New System.Windows.Forms.TextBox()
        Me.s20plus = New System.Windows.Forms.TextBox()
        Me.s20pim = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.randomgs = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.randomg1 = New System.Windows.Forms.CheckBox()
        Me.g1name = New System.Windows.Forms.TextBox()
        Me.g1save = New System.Windows.Forms.TextBox()
        Me.g1gp = New System.Windows.Forms.TextBox()
        Me.randomg2 = New System.Windows.Forms.CheckBox()
        Me.g2name = New System.Windows.Forms.TextBox()
        Me.g2save = New System.Windows.Forms.TextBox()
        Me.g2gp = New System.Windows.Forms.TextBox()
        Me.randomg3 = New System.Windows.Forms.CheckBox()
        Me.g3name = New System.Windows.Forms.TextBox()
        Me.g3save = New System.Windows.Forms.TextBox()
        Me.g3gp = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.jerseySelector = New System.Windows.Forms.ComboBox()
        Me.HasThird = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.roadcolors = New System.Windows.Forms.Label()
        Me.roadaccent = New System.Windows.Forms.Label()
        Me.Vsweat = New System.Windows.Forms.Button()
        Me.RsweatR = New System.Windows.Forms.TextBox()
        Me.RsweatG = New System.Windows.Forms.TextBox()
        Me.RsweatB = New System.Windows.Forms.TextBox()
        Me.Vnumber = New System.Windows.Forms.Button()
        Me.RcolorR = New System.Windows.Forms.TextBox()
        Me.RcolorG = New System.Windows.Forms.TextBox()
        Me.RcolorB = New System.Windows.Forms.TextBox()
        Me.Vaccent = New System.Windows.Forms.Button()
        Me.RaccentR = New System.Windows.Forms.TextBox()
        Me.RaccentG = New System.Windows.Forms.TextBox()
        Me.RaccentB = New System.Windows.Forms.TextBox()
        Me.roadPanel = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.homecolors = New System.Windows.Forms.Label()
        Me.homeaccent = New System.Windows.Forms.Label()
        Me.Hsweat = New System.Windows.Forms.Button()
        Me.HsweatR = New System.Windows.Forms.TextBox()
        Me.HsweatG = New System.Windows.Forms.TextBox()
        Me.HsweatB = New System.Windows.Forms.TextBox()
        Me.Hnumber = New System.Windows.Forms.Button()
        Me.HcolorR = New System.Windows.Forms.TextBox()
        Me.HcolorG = New System.Windows.Forms.TextBox()
        Me.HcolorB = New System.Windows.Forms.TextBox()
        Me.Haccent = New System.Windows.Forms.Button()
        Me.HaccentR = New System.Windows.Forms.TextBox()
        Me.HaccentG = New System.Windows.Forms.TextBox()
        Me.HaccentB = New System.Windows.Forms.TextBox()
        Me.homePanel = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.thirdcolors = New System.Windows.Forms.Label()
        Me.thirdaccent = New System.Windows.Forms.Label()
        Me.Tsweat = New System.Windows.Forms.Button()
        Me.TsweatR = New System.Windows.Forms.TextBox()
        Me.TsweatG = New System.Windows.Forms.TextBox()
        Me.TsweatB = New System.Windows.Forms.TextBox()
        Me.Tnumber = New System.Windows.Forms.Button()
        Me.TcolorR = New System.Windows.Forms.TextBox()
        Me.TcolorG = New System.Windows.Forms.TextBox()
        Me.TcolorB = New System.Windows.Forms.TextBox()
        Me.Taccent = New System.Windows.Forms.Button()
        Me.TaccentR = New System.Windows.Forms.TextBox()
        Me.TaccentG = New System.Windows.Forms.TextBox()
        Me.TaccentB = New System.Windows.Forms.TextBox()
        Me.thirdPanel = New System.Windows.Forms.Panel()
        Me.randomcheck = New System.Windows.Forms.CheckBox()
        Me.randomtype = New System.Windows.Forms.ComboBox()
        Me.Randomaction = New System.Windows.Forms.Button()
        Me.loadbutton = New System.Windows.Forms.Button()
        Me.savebutton = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hiddendatagrid = New System.Windows.Forms.DataGridView()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog3 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog4 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog5 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog6 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog7 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog8 = New System.Windows.Forms.ColorDialog()
        Me.ColorDialog9 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.roadPanel.SuspendLayout()
        Me.homePanel.SuspendLayout()
        Me.thirdPanel.SuspendLayout()
        CType(Me.Hiddendatagrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(420, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Team"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(420, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Team name"
        '
        'Teamname
        '
        Me.Teamname.Location = New System.Drawing.Point(540, 24)
        Me.Teamname.Name = "Teamname"
        Me.Teamname.Size = New System.Drawing.Size(150, 20)
        Me.Teamname.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(420, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Abbreviation"
        '
        'Teamabb
        '
        Me.Teamabb.Location = New System.Drawing.Point(540, 50)
        Me.Teamabb.Name = "Teamabb"
        Me.Teamabb.Size = New System.Drawing.Size(60, 20)
        Me.Teamabb.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(420, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "League"
        '
        'Leagueabb
        '
        Me.Leagueabb.Location = New System.Drawing.Point(540, 76)
        Me.Leagueabb.Name = "Leagueabb"
        Me.Leagueabb.Size = New System.Drawing.Size(70, 20)
        Me.Leagueabb.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(420, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Arena"
        '
        'arenaname
        '
        Me.arenaname.Location = New System.Drawing.Point(540, 102)
        Me.arenaname.Name = "arenaname"
        Me.arenaname.Size = New System.Drawing.Size(150, 20)
        Me.arenaname.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(420, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Arena capacity"
        '
        'ArenaCapacity
        '
        Me.ArenaCapacity.Location = New System.Drawing.Point(540, 128)
        Me.ArenaCapacity.Name = "ArenaCapacity"
        Me.ArenaCapacity.Size = New System.Drawing.Size(80, 20)
        Me.ArenaCapacity.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(420, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Average attendance"
        '
        'ArenaAttendance
        '
        Me.ArenaAttendance.Location = New System.Drawing.Point(540, 154)
        Me.ArenaAttendance.Name = "ArenaAttendance"
        Me.ArenaAttendance.Size = New System.Drawing.Size(80, 20)
        Me.ArenaAttendance.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(420, 183)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Play-by-play name"
        '
        'pxpname
        '
        Me.pxpname.Location = New System.Drawing.Point(540, 180)
        Me.pxpname.Name = "pxpname"
        Me.pxpname.Size = New System.Drawing.Size(150, 20)
        Me.pxpname.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(420, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Season length (games)"
        '
        'Seasonlength
        '
        Me.Seasonlength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Seasonlength.FormattingEnabled = True
        Me.Seasonlength.Items.AddRange(New Object() {"82", "76", "72", "68", "56", "40", "20"})
        Me.Seasonlength.Location = New System.Drawing.Point(540, 206)
        Me.Seasonlength.Name = "Seasonlength"
        Me.Seasonlength.Size = New System.Drawing.Size(60, 21)
        Me.Seasonlength.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(420, 235)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Level of play"
        '
        'Playlevel
        '
        Me.Playlevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Playlevel.FormattingEnabled = True
        Me.Playlevel.Items.AddRange(New Object() {"Pro", "Minor pro", "Junior", "Amateur"})
        Me.Playlevel.Location = New System.Drawing.Point(540, 232)
        Me.Playlevel.Name = "Playlevel"
        Me.Playlevel.Size = New System.Drawing.Size(110, 21)
        Me.Playlevel.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(420, 261)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Power play %"
        '
        'teampp
        '
        Me.teampp.Location = New System.Drawing.Point(540, 258)
        Me.teampp.Name = "teampp"
        Me.teampp.Size = New System.Drawing.Size(40, 20)
        Me.teampp.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(26, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Skaters 1-10"
        '
        'randomtop
        '
        Me.randomtop.AutoSize = True
        Me.randomtop.Location = New System.Drawing.Point(219, 4)
        Me.randomtop.Name = "randomtop"
        Me.randomtop.TabIndex = 10
        Me.randomtop.Text = "Tick all 1-10"
        Me.randomtop.UseVisualStyleBackColor = True
        Me.randomtop.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(170, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Line"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(219, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Points"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(268, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Shot %"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(312, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "+/-"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(361, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "PIM"
        '
        'random1
        '
        Me.random1.Location = New System.Drawing.Point(8, 49)
        Me.random1.Name = "random1"
        Me.random1.Size = New System.Drawing.Size(15, 17)
        Me.random1.TabIndex = 11
        Me.random1.Text = ""
        Me.random1.UseVisualStyleBackColor = True
        Me.random1.Visible = False
        '
        's1name
        '
        Me.s1name.Location = New System.Drawing.Point(26, 46)
        Me.s1name.Name = "s1name"
        Me.s1name.Size = New System.Drawing.Size(140, 20)
        Me.s1name.TabIndex = 12
        '
        's1line
        '
        Me.s1line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s1line.FormattingEnabled = True
        Me.s1line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s1line.Location = New System.Drawing.Point(170, 46)
        Me.s1line.Name = "s1line"
        Me.s1line.Size = New System.Drawing.Size(45, 21)
        Me.s1line.TabIndex = 13
        '
        's1points
        '
        Me.s1points.Location = New System.Drawing.Point(219, 46)
        Me.s1points.Name = "s1points"
        Me.s1points.Size = New System.Drawing.Size(45, 20)
        Me.s1points.TabIndex = 14
        '
        's1shot
        '
        Me.s1shot.Location = New System.Drawing.Point(268, 46)
        Me.s1shot.Name = "s1shot"
        Me.s1shot.Size = New System.Drawing.Size(40, 20)
        Me.s1shot.TabIndex = 15
        '
        's1plus
        '
        Me.s1plus.Location = New System.Drawing.Point(312, 46)
        Me.s1plus.Name = "s1plus"
        Me.s1plus.Size = New System.Drawing.Size(45, 20)
        Me.s1plus.TabIndex = 16
        '
        's1pim
        '
        Me.s1pim.Location = New System.Drawing.Point(361, 46)
        Me.s1pim.Name = "s1pim"
        Me.s1pim.Size = New System.Drawing.Size(45, 20)
        Me.s1pim.TabIndex = 17
        '
        'random2
        '
        Me.random2.Location = New System.Drawing.Point(8, 75)
        Me.random2.Name = "random2"
        Me.random2.Size = New System.Drawing.Size(15, 17)
        Me.random2.TabIndex = 18
        Me.random2.Text = ""
        Me.random2.UseVisualStyleBackColor = True
        Me.random2.Visible = False
        '
        's2name
        '
        Me.s2name.Location = New System.Drawing.Point(26, 72)
        Me.s2name.Name = "s2name"
        Me.s2name.Size = New System.Drawing.Size(140, 20)
        Me.s2name.TabIndex = 19
        '
        's2line
        '
        Me.s2line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s2line.FormattingEnabled = True
        Me.s2line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s2line.Location = New System.Drawing.Point(170, 72)
        Me.s2line.Name = "s2line"
        Me.s2line.Size = New System.Drawing.Size(45, 21)
        Me.s2line.TabIndex = 20
        '
        's2points
        '
        Me.s2points.Location = New System.Drawing.Point(219, 72)
        Me.s2points.Name = "s2points"
        Me.s2points.Size = New System.Drawing.Size(45, 20)
        Me.s2points.TabIndex = 21
        '
        's2shot
        '
        Me.s2shot.Location = New System.Drawing.Point(268, 72)
        Me.s2shot.Name = "s2shot"
        Me.s2shot.Size = New System.Drawing.Size(40, 20)
        Me.s2shot.TabIndex = 22
        '
        's2plus
        '
        Me.s2plus.Location = New System.Drawing.Point(312, 72)
        Me.s2plus.Name = "s2plus"
        Me.s2plus.Size = New System.Drawing.Size(45, 20)
        Me.s2plus.TabIndex = 23
        '
        's2pim
        '
        Me.s2pim.Location = New System.Drawing.Point(361, 72)
        Me.s2pim.Name = "s2pim"
        Me.s2pim.Size = New System.Drawing.Size(45, 20)
        Me.s2pim.TabIndex = 24
        '
        'random3
        '
        Me.random3.Location = New System.Drawing.Point(8, 101)
        Me.random3.Name = "random3"
        Me.random3.Size = New System.Drawing.Size(15, 17)
        Me.random3.TabIndex = 25
        Me.random3.Text = ""
        Me.random3.UseVisualStyleBackColor = True
        Me.random3.Visible = False
        '
        's3name
        '
        Me.s3name.Location = New System.Drawing.Point(26, 98)
        Me.s3name.Name = "s3name"
        Me.s3name.Size = New System.Drawing.Size(140, 20)
        Me.s3name.TabIndex = 26
        '
        's3line
        '
        Me.s3line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s3line.FormattingEnabled = True
        Me.s3line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s3line.Location = New System.Drawing.Point(170, 98)
        Me.s3line.Name = "s3line"
        Me.s3line.Size = New System.Drawing.Size(45, 21)
        Me.s3line.TabIndex = 27
        '
        's3points
        '
        Me.s3points.Location = New System.Drawing.Point(219, 98)
        Me.s3points.Name = "s3points"
        Me.s3points.Size = New System.Drawing.Size(45, 20)
        Me.s3points.TabIndex = 28
        '
        's3shot
        '
        Me.s3shot.Location = New System.Drawing.Point(268, 98)
        Me.s3shot.Name = "s3shot"
        Me.s3shot.Size = New System.Drawing.Size(40, 20)
        Me.s3shot.TabIndex = 29
        '
        's3plus
        '
        Me.s3plus.Location = New System.Drawing.Point(312, 98)
        Me.s3plus.Name = "s3plus"
        Me.s3plus.Size = New System.Drawing.Size(45, 20)
        Me.s3plus.TabIndex = 30
        '
        's3pim
        '
        Me.s3pim.Location = New System.Drawing.Point(361, 98)
        Me.s3pim.Name = "s3pim"
        Me.s3pim.Size = New System.Drawing.Size(45, 20)
        Me.s3pim.TabIndex = 31
        '
        'random4
        '
        Me.random4.Location = New System.Drawing.Point(8, 127)
        Me.random4.Name = "random4"
        Me.random4.Size = New System.Drawing.Size(15, 17)
        Me.random4.TabIndex = 32
        Me.random4.Text = ""
        Me.random4.UseVisualStyleBackColor = True
        Me.random4.Visible = False
        '
        's4name
        '
        Me.s4name.Location = New System.Drawing.Point(26, 124)
        Me.s4name.Name = "s4name"
        Me.s4name.Size = New System.Drawing.Size(140, 20)
        Me.s4name.TabIndex = 33
        '
        's4line
        '
        Me.s4line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s4line.FormattingEnabled = True
        Me.s4line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s4line.Location = New System.Drawing.Point(170, 124)
        Me.s4line.Name = "s4line"
        Me.s4line.Size = New System.Drawing.Size(45, 21)
        Me.s4line.TabIndex = 34
        '
        's4points
        '
        Me.s4points.Location = New System.Drawing.Point(219, 124)
        Me.s4points.Name = "s4points"
        Me.s4points.Size = New System.Drawing.Size(45, 20)
        Me.s4points.TabIndex = 35
        '
        's4shot
        '
        Me.s4shot.Location = New System.Drawing.Point(268, 124)
        Me.s4shot.Name = "s4shot"
        Me.s4shot.Size = New System.Drawing.Size(40, 20)
        Me.s4shot.TabIndex = 36
        '
        's4plus
        '
        Me.s4plus.Location = New System.Drawing.Point(312, 124)
        Me.s4plus.Name = "s4plus"
        Me.s4plus.Size = New System.Drawing.Size(45, 20)
        Me.s4plus.TabIndex = 37
        '
        's4pim
        '
        Me.s4pim.Location = New System.Drawing.Point(361, 124)
        Me.s4pim.Name = "s4pim"
        Me.s4pim.Size = New System.Drawing.Size(45, 20)
        Me.s4pim.TabIndex = 38
        '
        'random5
        '
        Me.random5.Location = New System.Drawing.Point(8, 153)
        Me.random5.Name = "random5"
        Me.random5.Size = New System.Drawing.Size(15, 17)
        Me.random5.TabIndex = 39
        Me.random5.Text = ""
        Me.random5.UseVisualStyleBackColor = True
        Me.random5.Visible = False
        '
        's5name
        '
        Me.s5name.Location = New System.Drawing.Point(26, 150)
        Me.s5name.Name = "s5name"
        Me.s5name.Size = New System.Drawing.Size(140, 20)
        Me.s5name.TabIndex = 40
        '
        's5line
        '
        Me.s5line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s5line.FormattingEnabled = True
        Me.s5line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s5line.Location = New System.Drawing.Point(170, 150)
        Me.s5line.Name = "s5line"
        Me.s5line.Size = New System.Drawing.Size(45, 21)
        Me.s5line.TabIndex = 41
        '
        's5points
        '
        Me.s5points.Location = New System.Drawing.Point(219, 150)
        Me.s5points.Name = "s5points"
        Me.s5points.Size = New System.Drawing.Size(45, 20)
        Me.s5points.TabIndex = 42
        '
        's5shot
        '
        Me.s5shot.Location = New System.Drawing.Point(268, 150)
        Me.s5shot.Name = "s5shot"
        Me.s5shot.Size = New System.Drawing.Size(40, 20)
        Me.s5shot.TabIndex = 43
        '
        's5plus
        '
        Me.s5plus.Location = New System.Drawing.Point(312, 150)
        Me.s5plus.Name = "s5plus"
        Me.s5plus.Size = New System.Drawing.Size(45, 20)
        Me.s5plus.TabIndex = 44
        '
        's5pim
        '
        Me.s5pim.Location = New System.Drawing.Point(361, 150)
        Me.s5pim.Name = "s5pim"
        Me.s5pim.Size = New System.Drawing.Size(45, 20)
        Me.s5pim.TabIndex = 45
        '
        'random6
        '
        Me.random6.Location = New System.Drawing.Point(8, 179)
        Me.random6.Name = "random6"
        Me.random6.Size = New System.Drawing.Size(15, 17)
        Me.random6.TabIndex = 46
        Me.random6.Text = ""
        Me.random6.UseVisualStyleBackColor = True
        Me.random6.Visible = False
        '
        's6name
        '
        Me.s6name.Location = New System.Drawing.Point(26, 176)
        Me.s6name.Name = "s6name"
        Me.s6name.Size = New System.Drawing.Size(140, 20)
        Me.s6name.TabIndex = 47
        '
        's6line
        '
        Me.s6line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s6line.FormattingEnabled = True
        Me.s6line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s6line.Location = New System.Drawing.Point(170, 176)
        Me.s6line.Name = "s6line"
        Me.s6line.Size = New System.Drawing.Size(45, 21)
        Me.s6line.TabIndex = 48
        '
        's6points
        '
        Me.s6points.Location = New System.Drawing.Point(219, 176)
        Me.s6points.Name = "s6points"
        Me.s6points.Size = New System.Drawing.Size(45, 20)
        Me.s6points.TabIndex = 49
        '
        's6shot
        '
        Me.s6shot.Location = New System.Drawing.Point(268, 176)
        Me.s6shot.Name = "s6shot"
        Me.s6shot.Size = New System.Drawing.Size(40, 20)
        Me.s6shot.TabIndex = 50
        '
        's6plus
        '
        Me.s6plus.Location = New System.Drawing.Point(312, 176)
        Me.s6plus.Name = "s6plus"
        Me.s6plus.Size = New System.Drawing.Size(45, 20)
        Me.s6plus.TabIndex = 51
        '
        's6pim
        '
        Me.s6pim.Location = New System.Drawing.Point(361, 176)
        Me.s6pim.Name = "s6pim"
        Me.s6pim.Size = New System.Drawing.Size(45, 20)
        Me.s6pim.TabIndex = 52
        '
        'random7
        '
        Me.random7.Location = New System.Drawing.Point(8, 205)
        Me.random7.Name = "random7"
        Me.random7.Size = New System.Drawing.Size(15, 17)
        Me.random7.TabIndex = 53
        Me.random7.Text = ""
        Me.random7.UseVisualStyleBackColor = True
        Me.random7.Visible = False
        '
        's7name
        '
        Me.s7name.Location = New System.Drawing.Point(26, 202)
        Me.s7name.Name = "s7name"
        Me.s7name.Size = New System.Drawing.Size(140, 20)
        Me.s7name.TabIndex = 54
        '
        's7line
        '
        Me.s7line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s7line.FormattingEnabled = True
        Me.s7line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s7line.Location = New System.Drawing.Point(170, 202)
        Me.s7line.Name = "s7line"
        Me.s7line.Size = New System.Drawing.Size(45, 21)
        Me.s7line.TabIndex = 55
        '
        's7points
        '
        Me.s7points.Location = New System.Drawing.Point(219, 202)
        Me.s7points.Name = "s7points"
        Me.s7points.Size = New System.Drawing.Size(45, 20)
        Me.s7points.TabIndex = 56
        '
        's7shot
        '
        Me.s7shot.Location = New System.Drawing.Point(268, 202)
        Me.s7shot.Name = "s7shot"
        Me.s7shot.Size = New System.Drawing.Size(40, 20)
        Me.s7shot.TabIndex = 57
        '
        's7plus
        '
        Me.s7plus.Location = New System.Drawing.Point(312, 202)
        Me.s7plus.Name = "s7plus"
        Me.s7plus.Size = New System.Drawing.Size(45, 20)
        Me.s7plus.TabIndex = 58
        '
        's7pim
        '
        Me.s7pim.Location = New System.Drawing.Point(361, 202)
        Me.s7pim.Name = "s7pim"
        Me.s7pim.Size = New System.Drawing.Size(45, 20)
        Me.s7pim.TabIndex = 59
        '
        'random8
        '
        Me.random8.Location = New System.Drawing.Point(8, 231)
        Me.random8.Name = "random8"
        Me.random8.Size = New System.Drawing.Size(15, 17)
        Me.random8.TabIndex = 60
        Me.random8.Text = ""
        Me.random8.UseVisualStyleBackColor = True
        Me.random8.Visible = False
        '
        's8name
        '
        Me.s8name.Location = New System.Drawing.Point(26, 228)
        Me.s8name.Name = "s8name"
        Me.s8name.Size = New System.Drawing.Size(140, 20)
        Me.s8name.TabIndex = 61
        '
        's8line
        '
        Me.s8line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s8line.FormattingEnabled = True
        Me.s8line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s8line.Location = New System.Drawing.Point(170, 228)
        Me.s8line.Name = "s8line"
        Me.s8line.Size = New System.Drawing.Size(45, 21)
        Me.s8line.TabIndex = 62
        '
        's8points
        '
        Me.s8points.Location = New System.Drawing.Point(219, 228)
        Me.s8points.Name = "s8points"
        Me.s8points.Size = New System.Drawing.Size(45, 20)
        Me.s8points.TabIndex = 63
        '
        's8shot
        '
        Me.s8shot.Location = New System.Drawing.Point(268, 228)
        Me.s8shot.Name = "s8shot"
        Me.s8shot.Size = New System.Drawing.Size(40, 20)
        Me.s8shot.TabIndex = 64
        '
        's8plus
        '
        Me.s8plus.Location = New System.Drawing.Point(312, 228)
        Me.s8plus.Name = "s8plus"
        Me.s8plus.Size = New System.Drawing.Size(45, 20)
        Me.s8plus.TabIndex = 65
        '
        's8pim
        '
        Me.s8pim.Location = New System.Drawing.Point(361, 228)
        Me.s8pim.Name = "s8pim"
        Me.s8pim.Size = New System.Drawing.Size(45, 20)
        Me.s8pim.TabIndex = 66
        '
        'random9
        '
        Me.random9.Location = New System.Drawing.Point(8, 257)
        Me.random9.Name = "random9"
        Me.random9.Size = New System.Drawing.Size(15, 17)
        Me.random9.TabIndex = 67
        Me.random9.Text = ""
        Me.random9.UseVisualStyleBackColor = True
        Me.random9.Visible = False
        '
        's9name
        '
        Me.s9name.Location = New System.Drawing.Point(26, 254)
        Me.s9name.Name = "s9name"
        Me.s9name.Size = New System.Drawing.Size(140, 20)
        Me.s9name.TabIndex = 68
        '
        's9line
        '
        Me.s9line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s9line.FormattingEnabled = True
        Me.s9line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s9line.Location = New System.Drawing.Point(170, 254)
        Me.s9line.Name = "s9line"
        Me.s9line.Size = New System.Drawing.Size(45, 21)
        Me.s9line.TabIndex = 69
        '
        's9points
        '
        Me.s9points.Location = New System.Drawing.Point(219, 254)
        Me.s9points.Name = "s9points"
        Me.s9points.Size = New System.Drawing.Size(45, 20)
        Me.s9points.TabIndex = 70
        '
        's9shot
        '
        Me.s9shot.Location = New System.Drawing.Point(268, 254)
        Me.s9shot.Name = "s9shot"
        Me.s9shot.Size = New System.Drawing.Size(40, 20)
        Me.s9shot.TabIndex = 71
        '
        's9plus
        '
        Me.s9plus.Location = New System.Drawing.Point(312, 254)
        Me.s9plus.Name = "s9plus"
        Me.s9plus.Size = New System.Drawing.Size(45, 20)
        Me.s9plus.TabIndex = 72
        '
        's9pim
        '
        Me.s9pim.Location = New System.Drawing.Point(361, 254)
        Me.s9pim.Name = "s9pim"
        Me.s9pim.Size = New System.Drawing.Size(45, 20)
        Me.s9pim.TabIndex = 73
        '
        'random10
        '
        Me.random10.Location = New System.Drawing.Point(8, 283)
        Me.random10.Name = "random10"
        Me.random10.Size = New System.Drawing.Size(15, 17)
        Me.random10.TabIndex = 74
        Me.random10.Text = ""
        Me.random10.UseVisualStyleBackColor = True
        Me.random10.Visible = False
        '
        's10name
        '
        Me.s10name.Location = New System.Drawing.Point(26, 280)
        Me.s10name.Name = "s10name"
        Me.s10name.Size = New System.Drawing.Size(140, 20)
        Me.s10name.TabIndex = 75
        '
        's10line
        '
        Me.s10line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s10line.FormattingEnabled = True
        Me.s10line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s10line.Location = New System.Drawing.Point(170, 280)
        Me.s10line.Name = "s10line"
        Me.s10line.Size = New System.Drawing.Size(45, 21)
        Me.s10line.TabIndex = 76
        '
        's10points
        '
        Me.s10points.Location = New System.Drawing.Point(219, 280)
        Me.s10points.Name = "s10points"
        Me.s10points.Size = New System.Drawing.Size(45, 20)
        Me.s10points.TabIndex = 77
        '
        's10shot
        '
        Me.s10shot.Location = New System.Drawing.Point(268, 280)
        Me.s10shot.Name = "s10shot"
        Me.s10shot.Size = New System.Drawing.Size(40, 20)
        Me.s10shot.TabIndex = 78
        '
        's10plus
        '
        Me.s10plus.Location = New System.Drawing.Point(312, 280)
        Me.s10plus.Name = "s10plus"
        Me.s10plus.Size = New System.Drawing.Size(45, 20)
        Me.s10plus.TabIndex = 79
        '
        's10pim
        '
        Me.s10pim.Location = New System.Drawing.Point(361, 280)
        Me.s10pim.Name = "s10pim"
        Me.s10pim.Size = New System.Drawing.Size(45, 20)
        Me.s10pim.TabIndex = 80
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(26, 312)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Skaters 11-20"
        '
        'randombot
        '
        Me.randombot.AutoSize = True
        Me.randombot.Location = New System.Drawing.Point(219, 310)
        Me.randombot.Name = "randombot"
        Me.randombot.TabIndex = 81
        Me.randombot.Text = "Tick all 11-20"
        Me.randombot.UseVisualStyleBackColor = True
        Me.randombot.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(26, 332)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Name"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(170, 332)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Line"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(219, 332)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Points"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(268, 332)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Shot %"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(312, 332)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "+/-"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(361, 332)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "PIM"
        '
        'random11
        '
        Me.random11.Location = New System.Drawing.Point(8, 355)
        Me.random11.Name = "random11"
        Me.random11.Size = New System.Drawing.Size(15, 17)
        Me.random11.TabIndex = 82
        Me.random11.Text = ""
        Me.random11.UseVisualStyleBackColor = True
        Me.random11.Visible = False
        '
        's11name
        '
        Me.s11name.Location = New System.Drawing.Point(26, 352)
        Me.s11name.Name = "s11name"
        Me.s11name.Size = New System.Drawing.Size(140, 20)
        Me.s11name.TabIndex = 83
        '
        's11line
        '
        Me.s11line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s11line.FormattingEnabled = True
        Me.s11line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s11line.Location = New System.Drawing.Point(170, 352)
        Me.s11line.Name = "s11line"
        Me.s11line.Size = New System.Drawing.Size(45, 21)
        Me.s11line.TabIndex = 84
        '
        's11points
        '
        Me.s11points.Location = New System.Drawing.Point(219, 352)
        Me.s11points.Name = "s11points"
        Me.s11points.Size = New System.Drawing.Size(45, 20)
        Me.s11points.TabIndex = 85
        '
        's11shot
        '
        Me.s11shot.Location = New System.Drawing.Point(268, 352)
        Me.s11shot.Name = "s11shot"
        Me.s11shot.Size = New System.Drawing.Size(40, 20)
        Me.s11shot.TabIndex = 86
        '
        's11plus
        '
        Me.s11plus.Location = New System.Drawing.Point(312, 352)
        Me.s11plus.Name = "s11plus"
        Me.s11plus.Size = New System.Drawing.Size(45, 20)
        Me.s11plus.TabIndex = 87
        '
        's11pim
        '
        Me.s11pim.Location = New System.Drawing.Point(361, 352)
        Me.s11pim.Name = "s11pim"
        Me.s11pim.Size = New System.Drawing.Size(45, 20)
        Me.s11pim.TabIndex = 88
        '
        'random12
        '
        Me.random12.Location = New System.Drawing.Point(8, 381)
        Me.random12.Name = "random12"
        Me.random12.Size = New System.Drawing.Size(15, 17)
        Me.random12.TabIndex = 89
        Me.random12.Text = ""
        Me.random12.UseVisualStyleBackColor = True
        Me.random12.Visible = False
        '
        's12name
        '
        Me.s12name.Location = New System.Drawing.Point(26, 378)
        Me.s12name.Name = "s12name"
        Me.s12name.Size = New System.Drawing.Size(140, 20)
        Me.s12name.TabIndex = 90
        '
        's12line
        '
        Me.s12line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s12line.FormattingEnabled = True
        Me.s12line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s12line.Location = New System.Drawing.Point(170, 378)
        Me.s12line.Name = "s12line"
        Me.s12line.Size = New System.Drawing.Size(45, 21)
        Me.s12line.TabIndex = 91
        '
        's12points
        '
        Me.s12points.Location = New System.Drawing.Point(219, 378)
        Me.s12points.Name = "s12points"
        Me.s12points.Size = New System.Drawing.Size(45, 20)
        Me.s12points.TabIndex = 92
        '
        's12shot
        '
        Me.s12shot.Location = New System.Drawing.Point(268, 378)
        Me.s12shot.Name = "s12shot"
        Me.s12shot.Size = New System.Drawing.Size(40, 20)
        Me.s12shot.TabIndex = 93
        '
        's12plus
        '
        Me.s12plus.Location = New System.Drawing.Point(312, 378)
        Me.s12plus.Name = "s12plus"
        Me.s12plus.Size = New System.Drawing.Size(45, 20)
        Me.s12plus.TabIndex = 94
        '
        's12pim
        '
        Me.s12pim.Location = New System.Drawing.Point(361, 378)
        Me.s12pim.Name = "s12pim"
        Me.s12pim.Size = New System.Drawing.Size(45, 20)
        Me.s12pim.TabIndex = 95
        '
        'random13
        '
        Me.random13.Location = New System.Drawing.Point(8, 407)
        Me.random13.Name = "random13"
        Me.random13.Size = New System.Drawing.Size(15, 17)
        Me.random13.TabIndex = 96
        Me.random13.Text = ""
        Me.random13.UseVisualStyleBackColor = True
        Me.random13.Visible = False
        '
        's13name
        '
        Me.s13name.Location = New System.Drawing.Point(26, 404)
        Me.s13name.Name = "s13name"
        Me.s13name.Size = New System.Drawing.Size(140, 20)
        Me.s13name.TabIndex = 97
        '
        's13line
        '
        Me.s13line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s13line.FormattingEnabled = True
        Me.s13line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s13line.Location = New System.Drawing.Point(170, 404)
        Me.s13line.Name = "s13line"
        Me.s13line.Size = New System.Drawing.Size(45, 21)
        Me.s13line.TabIndex = 98
        '
        's13points
        '
        Me.s13points.Location = New System.Drawing.Point(219, 404)
        Me.s13points.Name = "s13points"
        Me.s13points.Size = New System.Drawing.Size(45, 20)
        Me.s13points.TabIndex = 99
        '
        's13shot
        '
        Me.s13shot.Location = New System.Drawing.Point(268, 404)
        Me.s13shot.Name = "s13shot"
        Me.s13shot.Size = New System.Drawing.Size(40, 20)
        Me.s13shot.TabIndex = 100
        '
        's13plus
        '
        Me.s13plus.Location = New System.Drawing.Point(312, 404)
        Me.s13plus.Name = "s13plus"
        Me.s13plus.Size = New System.Drawing.Size(45, 20)
        Me.s13plus.TabIndex = 101
        '
        's13pim
        '
        Me.s13pim.Location = New System.Drawing.Point(361, 404)
        Me.s13pim.Name = "s13pim"
        Me.s13pim.Size = New System.Drawing.Size(45, 20)
        Me.s13pim.TabIndex = 102
        '
        'random14
        '
        Me.random14.Location = New System.Drawing.Point(8, 433)
        Me.random14.Name = "random14"
        Me.random14.Size = New System.Drawing.Size(15, 17)
        Me.random14.TabIndex = 103
        Me.random14.Text = ""
        Me.random14.UseVisualStyleBackColor = True
        Me.random14.Visible = False
        '
        's14name
        '
        Me.s14name.Location = New System.Drawing.Point(26, 430)
        Me.s14name.Name = "s14name"
        Me.s14name.Size = New System.Drawing.Size(140, 20)
        Me.s14name.TabIndex = 104
        '
        's14line
        '
        Me.s14line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s14line.FormattingEnabled = True
        Me.s14line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s14line.Location = New System.Drawing.Point(170, 430)
        Me.s14line.Name = "s14line"
        Me.s14line.Size = New System.Drawing.Size(45, 21)
        Me.s14line.TabIndex = 105
        '
        's14points
        '
        Me.s14points.Location = New System.Drawing.Point(219, 430)
        Me.s14points.Name = "s14points"
        Me.s14points.Size = New System.Drawing.Size(45, 20)
        Me.s14points.TabIndex = 106
        '
        's14shot
        '
        Me.s14shot.Location = New System.Drawing.Point(268, 430)
        Me.s14shot.Name = "s14shot"
        Me.s14shot.Size = New System.Drawing.Size(40, 20)
        Me.s14shot.TabIndex = 107
        '
        's14plus
        '
        Me.s14plus.Location = New System.Drawing.Point(312, 430)
        Me.s14plus.Name = "s14plus"
        Me.s14plus.Size = New System.Drawing.Size(45, 20)
        Me.s14plus.TabIndex = 108
        '
        's14pim
        '
        Me.s14pim.Location = New System.Drawing.Point(361, 430)
        Me.s14pim.Name = "s14pim"
        Me.s14pim.Size = New System.Drawing.Size(45, 20)
        Me.s14pim.TabIndex = 109
        '
        'random15
        '
        Me.random15.Location = New System.Drawing.Point(8, 459)
        Me.random15.Name = "random15"
        Me.random15.Size = New System.Drawing.Size(15, 17)
        Me.random15.TabIndex = 110
        Me.random15.Text = ""
        Me.random15.UseVisualStyleBackColor = True
        Me.random15.Visible = False
        '
        's15name
        '
        Me.s15name.Location = New System.Drawing.Point(26, 456)
        Me.s15name.Name = "s15name"
        Me.s15name.Size = New System.Drawing.Size(140, 20)
        Me.s15name.TabIndex = 111
        '
        's15line
        '
        Me.s15line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s15line.FormattingEnabled = True
        Me.s15line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s15line.Location = New System.Drawing.Point(170, 456)
        Me.s15line.Name = "s15line"
        Me.s15line.Size = New System.Drawing.Size(45, 21)
        Me.s15line.TabIndex = 112
        '
        's15points
        '
        Me.s15points.Location = New System.Drawing.Point(219, 456)
        Me.s15points.Name = "s15points"
        Me.s15points.Size = New System.Drawing.Size(45, 20)
        Me.s15points.TabIndex = 113
        '
        's15shot
        '
        Me.s15shot.Location = New System.Drawing.Point(268, 456)
        Me.s15shot.Name = "s15shot"
        Me.s15shot.Size = New System.Drawing.Size(40, 20)
        Me.s15shot.TabIndex = 114
        '
        's15plus
        '
        Me.s15plus.Location = New System.Drawing.Point(312, 456)
        Me.s15plus.Name = "s15plus"
        Me.s15plus.Size = New System.Drawing.Size(45, 20)
        Me.s15plus.TabIndex = 115
        '
        's15pim
        '
        Me.s15pim.Location = New System.Drawing.Point(361, 456)
        Me.s15pim.Name = "s15pim"
        Me.s15pim.Size = New System.Drawing.Size(45, 20)
        Me.s15pim.TabIndex = 116
        '
        'random16
        '
        Me.random16.Location = New System.Drawing.Point(8, 485)
        Me.random16.Name = "random16"
        Me.random16.Size = New System.Drawing.Size(15, 17)
        Me.random16.TabIndex = 117
        Me.random16.Text = ""
        Me.random16.UseVisualStyleBackColor = True
        Me.random16.Visible = False
        '
        's16name
        '
        Me.s16name.Location = New System.Drawing.Point(26, 482)
        Me.s16name.Name = "s16name"
        Me.s16name.Size = New System.Drawing.Size(140, 20)
        Me.s16name.TabIndex = 118
        '
        's16line
        '
        Me.s16line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s16line.FormattingEnabled = True
        Me.s16line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s16line.Location = New System.Drawing.Point(170, 482)
        Me.s16line.Name = "s16line"
        Me.s16line.Size = New System.Drawing.Size(45, 21)
        Me.s16line.TabIndex = 119
        '
        's16points
        '
        Me.s16points.Location = New System.Drawing.Point(219, 482)
        Me.s16points.Name = "s16points"
        Me.s16points.Size = New System.Drawing.Size(45, 20)
        Me.s16points.TabIndex = 120
        '
        's16shot
        '
        Me.s16shot.Location = New System.Drawing.Point(268, 482)
        Me.s16shot.Name = "s16shot"
        Me.s16shot.Size = New System.Drawing.Size(40, 20)
        Me.s16shot.TabIndex = 121
        '
        's16plus
        '
        Me.s16plus.Location = New System.Drawing.Point(312, 482)
        Me.s16plus.Name = "s16plus"
        Me.s16plus.Size = New System.Drawing.Size(45, 20)
        Me.s16plus.TabIndex = 122
        '
        's16pim
        '
        Me.s16pim.Location = New System.Drawing.Point(361, 482)
        Me.s16pim.Name = "s16pim"
        Me.s16pim.Size = New System.Drawing.Size(45, 20)
        Me.s16pim.TabIndex = 123
        '
        'random17
        '
        Me.random17.Location = New System.Drawing.Point(8, 511)
        Me.random17.Name = "random17"
        Me.random17.Size = New System.Drawing.Size(15, 17)
        Me.random17.TabIndex = 124
        Me.random17.Text = ""
        Me.random17.UseVisualStyleBackColor = True
        Me.random17.Visible = False
        '
        's17name
        '
        Me.s17name.Location = New System.Drawing.Point(26, 508)
        Me.s17name.Name = "s17name"
        Me.s17name.Size = New System.Drawing.Size(140, 20)
        Me.s17name.TabIndex = 125
        '
        's17line
        '
        Me.s17line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s17line.FormattingEnabled = True
        Me.s17line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s17line.Location = New System.Drawing.Point(170, 508)
        Me.s17line.Name = "s17line"
        Me.s17line.Size = New System.Drawing.Size(45, 21)
        Me.s17line.TabIndex = 126
        '
        's17points
        '
        Me.s17points.Location = New System.Drawing.Point(219, 508)
        Me.s17points.Name = "s17points"
        Me.s17points.Size = New System.Drawing.Size(45, 20)
        Me.s17points.TabIndex = 127
        '
        's17shot
        '
        Me.s17shot.Location = New System.Drawing.Point(268, 508)
        Me.s17shot.Name = "s17shot"
        Me.s17shot.Size = New System.Drawing.Size(40, 20)
        Me.s17shot.TabIndex = 128
        '
        's17plus
        '
        Me.s17plus.Location = New System.Drawing.Point(312, 508)
        Me.s17plus.Name = "s17plus"
        Me.s17plus.Size = New System.Drawing.Size(45, 20)
        Me.s17plus.TabIndex = 129
        '
        's17pim
        '
        Me.s17pim.Location = New System.Drawing.Point(361, 508)
        Me.s17pim.Name = "s17pim"
        Me.s17pim.Size = New System.Drawing.Size(45, 20)
        Me.s17pim.TabIndex = 130
        '
        'random18
        '
        Me.random18.Location = New System.Drawing.Point(8, 537)
        Me.random18.Name = "random18"
        Me.random18.Size = New System.Drawing.Size(15, 17)
        Me.random18.TabIndex = 131
        Me.random18.Text = ""
        Me.random18.UseVisualStyleBackColor = True
        Me.random18.Visible = False
        '
        's18name
        '
        Me.s18name.Location = New System.Drawing.Point(26, 534)
        Me.s18name.Name = "s18name"
        Me.s18name.Size = New System.Drawing.Size(140, 20)
        Me.s18name.TabIndex = 132
        '
        's18line
        '
        Me.s18line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s18line.FormattingEnabled = True
        Me.s18line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s18line.Location = New System.Drawing.Point(170, 534)
        Me.s18line.Name = "s18line"
        Me.s18line.Size = New System.Drawing.Size(45, 21)
        Me.s18line.TabIndex = 133
        '
        's18points
        '
        Me.s18points.Location = New System.Drawing.Point(219, 534)
        Me.s18points.Name = "s18points"
        Me.s18points.Size = New System.Drawing.Size(45, 20)
        Me.s18points.TabIndex = 134
        '
        's18shot
        '
        Me.s18shot.Location = New System.Drawing.Point(268, 534)
        Me.s18shot.Name = "s18shot"
        Me.s18shot.Size = New System.Drawing.Size(40, 20)
        Me.s18shot.TabIndex = 135
        '
        's18plus
        '
        Me.s18plus.Location = New System.Drawing.Point(312, 534)
        Me.s18plus.Name = "s18plus"
        Me.s18plus.Size = New System.Drawing.Size(45, 20)
        Me.s18plus.TabIndex = 136
        '
        's18pim
        '
        Me.s18pim.Location = New System.Drawing.Point(361, 534)
        Me.s18pim.Name = "s18pim"
        Me.s18pim.Size = New System.Drawing.Size(45, 20)
        Me.s18pim.TabIndex = 137
        '
        'random19
        '
        Me.random19.Location = New System.Drawing.Point(8, 563)
        Me.random19.Name = "random19"
        Me.random19.Size = New System.Drawing.Size(15, 17)
        Me.random19.TabIndex = 138
        Me.random19.Text = ""
        Me.random19.UseVisualStyleBackColor = True
        Me.random19.Visible = False
        '
        's19name
        '
        Me.s19name.Location = New System.Drawing.Point(26, 560)
        Me.s19name.Name = "s19name"
        Me.s19name.Size = New System.Drawing.Size(140, 20)
        Me.s19name.TabIndex = 139
        '
        's19line
        '
        Me.s19line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s19line.FormattingEnabled = True
        Me.s19line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s19line.Location = New System.Drawing.Point(170, 560)
        Me.s19line.Name = "s19line"
        Me.s19line.Size = New System.Drawing.Size(45, 21)
        Me.s19line.TabIndex = 140
        '
        's19points
        '
        Me.s19points.Location = New System.Drawing.Point(219, 560)
        Me.s19points.Name = "s19points"
        Me.s19points.Size = New System.Drawing.Size(45, 20)
        Me.s19points.TabIndex = 141
        '
        's19shot
        '
        Me.s19shot.Location = New System.Drawing.Point(268, 560)
        Me.s19shot.Name = "s19shot"
        Me.s19shot.Size = New System.Drawing.Size(40, 20)
        Me.s19shot.TabIndex = 142
        '
        's19plus
        '
        Me.s19plus.Location = New System.Drawing.Point(312, 560)
        Me.s19plus.Name = "s19plus"
        Me.s19plus.Size = New System.Drawing.Size(45, 20)
        Me.s19plus.TabIndex = 143
        '
        's19pim
        '
        Me.s19pim.Location = New System.Drawing.Point(361, 560)
        Me.s19pim.Name = "s19pim"
        Me.s19pim.Size = New System.Drawing.Size(45, 20)
        Me.s19pim.TabIndex = 144
        '
        'random20
        '
        Me.random20.Location = New System.Drawing.Point(8, 589)
        Me.random20.Name = "random20"
        Me.random20.Size = New System.Drawing.Size(15, 17)
        Me.random20.TabIndex = 145
        Me.random20.Text = ""
        Me.random20.UseVisualStyleBackColor = True
        Me.random20.Visible = False
        '
        's20name
        '
        Me.s20name.Location = New System.Drawing.Point(26, 586)
        Me.s20name.Name = "s20name"
        Me.s20name.Size = New System.Drawing.Size(140, 20)
        Me.s20name.TabIndex = 146
        '
        's20line
        '
        Me.s20line.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.s20line.FormattingEnabled = True
        Me.s20line.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.s20line.Location = New System.Drawing.Point(170, 586)
        Me.s20line.Name = "s20line"
        Me.s20line.Size = New System.Drawing.Size(45, 21)
        Me.s20line.TabIndex = 147
        '
        's20points
        '
        Me.s20points.Location = New System.Drawing.Point(219, 586)
        Me.s20points.Name = "s20points"
        Me.s20points.Size = New System.Drawing.Size(45, 20)
        Me.s20points.TabIndex = 148
        '
        's20shot
        '
        Me.s20shot.Location = New System.Drawing.Point(268, 586)
        Me.s20shot.Name = "s20shot"
        Me.s20shot.Size = New System.Drawing.Size(40, 20)
        Me.s20shot.TabIndex = 149
        '
        's20plus
        '
        Me.s20plus.Location = New System.Drawing.Point(312, 586)
        Me.s20plus.Name = "s20plus"
        Me.s20plus.Size = New System.Drawing.Size(45, 20)
        Me.s20plus.TabIndex = 150
        '
        's20pim
        '
        Me.s20pim.Location = New System.Drawing.Point(361, 586)
        Me.s20pim.Name = "s20pim"
        Me.s20pim.Size = New System.Drawing.Size(45, 20)
        Me.s20pim.TabIndex = 151
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(440, 296)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Goalies"
        '
        'randomgs
        '
        Me.randomgs.AutoSize = True
        Me.randomgs.Location = New System.Drawing.Point(530, 294)
        Me.randomgs.Name = "randomgs"
        Me.randomgs.TabIndex = 152
        Me.randomgs.Text = "Tick all goalies"
        Me.randomgs.UseVisualStyleBackColor = True
        Me.randomgs.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(440, 316)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(590, 316)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Save %"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(645, 316)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "GP"
        '
        'randomg1
        '
        Me.randomg1.Location = New System.Drawing.Point(420, 339)
        Me.randomg1.Name = "randomg1"
        Me.randomg1.Size = New System.Drawing.Size(15, 17)
        Me.randomg1.TabIndex = 153
        Me.randomg1.Text = ""
        Me.randomg1.UseVisualStyleBackColor = True
        Me.randomg1.Visible = False
        '
        'g1name
        '
        Me.g1name.Location = New System.Drawing.Point(440, 336)
        Me.g1name.Name = "g1name"
        Me.g1name.Size = New System.Drawing.Size(140, 20)
        Me.g1name.TabIndex = 154
        '
        'g1save
        '
        Me.g1save.Location = New System.Drawing.Point(590, 336)
        Me.g1save.Name = "g1save"
        Me.g1save.Size = New System.Drawing.Size(45, 20)
        Me.g1save.TabIndex = 155
        '
        'g1gp
        '
        Me.g1gp.Location = New System.Drawing.Point(645, 336)
        Me.g1gp.Name = "g1gp"
        Me.g1gp.Size = New System.Drawing.Size(40, 20)
        Me.g1gp.TabIndex = 156
        '
        'randomg2
        '
        Me.randomg2.Location = New System.Drawing.Point(420, 365)
        Me.randomg2.Name = "randomg2"
        Me.randomg2.Size = New System.Drawing.Size(15, 17)
        Me.randomg2.TabIndex = 157
        Me.randomg2.Text = ""
        Me.randomg2.UseVisualStyleBackColor = True
        Me.randomg2.Visible = False
        '
        'g2name
        '
        Me.g2name.Location = New System.Drawing.Point(440, 362)
        Me.g2name.Name = "g2name"
        Me.g2name.Size = New System.Drawing.Size(140, 20)
        Me.g2name.TabIndex = 158
        '
        'g2save
        '
        Me.g2save.Location = New System.Drawing.Point(590, 362)
        Me.g2save.Name = "g2save"
        Me.g2save.Size = New System.Drawing.Size(45, 20)
        Me.g2save.TabIndex = 159
        '
        'g2gp
        '
        Me.g2gp.Location = New System.Drawing.Point(645, 362)
        Me.g2gp.Name = "g2gp"
        Me.g2gp.Size = New System.Drawing.Size(40, 20)
        Me.g2gp.TabIndex = 160
        '
        'randomg3
        '
        Me.randomg3.Location = New System.Drawing.Point(420, 391)
        Me.randomg3.Name = "randomg3"
        Me.randomg3.Size = New System.Drawing.Size(15, 17)
        Me.randomg3.TabIndex = 161
        Me.randomg3.Text = ""
        Me.randomg3.UseVisualStyleBackColor = True
        Me.randomg3.Visible = False
        '
        'g3name
        '
        Me.g3name.Location = New System.Drawing.Point(440, 388)
        Me.g3name.Name = "g3name"
        Me.g3name.Size = New System.Drawing.Size(140, 20)
        Me.g3name.TabIndex = 162
        '
        'g3save
        '
        Me.g3save.Location = New System.Drawing.Point(590, 388)
        Me.g3save.Name = "g3save"
        Me.g3save.Size = New System.Drawing.Size(45, 20)
        Me.g3save.TabIndex = 163
        '
        'g3gp
        '
        Me.g3gp.Location = New System.Drawing.Point(645, 388)
        Me.g3gp.Name = "g3gp"
        Me.g3gp.Size = New System.Drawing.Size(40, 20)
        Me.g3gp.TabIndex = 164
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.Point(420, 426)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "LINE 1"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.Point(590, 426)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "LINE 2"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label41.Location = New System.Drawing.Point(420, 446)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "LINE 3"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label40.Location = New System.Drawing.Point(590, 446)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "LINE 4"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(700, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Jersey"
        '
        'jerseySelector
        '
        Me.jerseySelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.jerseySelector.FormattingEnabled = True
        Me.jerseySelector.Location = New System.Drawing.Point(750, 4)
        Me.jerseySelector.Name = "jerseySelector"
        Me.jerseySelector.Size = New System.Drawing.Size(110, 21)
        Me.jerseySelector.TabIndex = 165
        '
        'HasThird
        '
        Me.HasThird.AutoSize = True
        Me.HasThird.Location = New System.Drawing.Point(870, 6)
        Me.HasThird.Name = "HasThird"
        Me.HasThird.TabIndex = 166
        Me.HasThird.Text = "Third jersey"
        Me.HasThird.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(125, 122)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Red"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(165, 122)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Green"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(205, 122)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Blue"
        '
        'roadcolors
        '
        Me.roadcolors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.roadcolors.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold)
        Me.roadcolors.Location = New System.Drawing.Point(5, 8)
        Me.roadcolors.Name = "roadcolors"
        Me.roadcolors.Size = New System.Drawing.Size(240, 86)
        Me.roadcolors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'roadaccent
        '
        Me.roadaccent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.roadaccent.Location = New System.Drawing.Point(5, 94)
        Me.roadaccent.Name = "roadaccent"
        Me.roadaccent.Size = New System.Drawing.Size(240, 18)
        '
        'Vsweat
        '
        Me.Vsweat.Location = New System.Drawing.Point(5, 138)
        Me.Vsweat.Name = "Vsweat"
        Me.Vsweat.Size = New System.Drawing.Size(110, 25)
        Me.Vsweat.TabIndex = 167
        Me.Vsweat.Text = "Sweater colour..."
        Me.Vsweat.UseVisualStyleBackColor = True
        '
        'RsweatR
        '
        Me.RsweatR.Location = New System.Drawing.Point(125, 140)
        Me.RsweatR.Name = "RsweatR"
        Me.RsweatR.Size = New System.Drawing.Size(36, 20)
        Me.RsweatR.TabIndex = 168
        Me.RsweatR.Text = "255"
        '
        'RsweatG
        '
        Me.RsweatG.Location = New System.Drawing.Point(165, 140)
        Me.RsweatG.Name = "RsweatG"
        Me.RsweatG.Size = New System.Drawing.Size(36, 20)
        Me.RsweatG.TabIndex = 169
        Me.RsweatG.Text = "255"
        '
        'RsweatB
        '
        Me.RsweatB.Location = New System.Drawing.Point(205, 140)
        Me.RsweatB.Name = "RsweatB"
        Me.RsweatB.Size = New System.Drawing.Size(36, 20)
        Me.RsweatB.TabIndex = 170
        Me.RsweatB.Text = "255"
        '
        'Vnumber
        '
        Me.Vnumber.Location = New System.Drawing.Point(5, 168)
        Me.Vnumber.Name = "Vnumber"
        Me.Vnumber.Size = New System.Drawing.Size(110, 25)
        Me.Vnumber.TabIndex = 171
        Me.Vnumber.Text = "Number colour..."
        Me.Vnumber.UseVisualStyleBackColor = True
        '
        'RcolorR
        '
        Me.RcolorR.Location = New System.Drawing.Point(125, 170)
        Me.RcolorR.Name = "RcolorR"
        Me.RcolorR.Size = New System.Drawing.Size(36, 20)
        Me.RcolorR.TabIndex = 172
        Me.RcolorR.Text = "0"
        '
        'RcolorG
        '
        Me.RcolorG.Location = New System.Drawing.Point(165, 170)
        Me.RcolorG.Name = "RcolorG"
        Me.RcolorG.Size = New System.Drawing.Size(36, 20)
        Me.RcolorG.TabIndex = 173
        Me.RcolorG.Text = "0"
        '
        'RcolorB
        '
        Me.RcolorB.Location = New System.Drawing.Point(205, 170)
        Me.RcolorB.Name = "RcolorB"
        Me.RcolorB.Size = New System.Drawing.Size(36, 20)
        Me.RcolorB.TabIndex = 174
        Me.RcolorB.Text = "128"
        '
        'Vaccent
        '
        Me.Vaccent.Location = New System.Drawing.Point(5, 198)
        Me.Vaccent.Name = "Vaccent"
        Me.Vaccent.Size = New System.Drawing.Size(110, 25)
        Me.Vaccent.TabIndex = 175
        Me.Vaccent.Text = "Accent colour..."
        Me.Vaccent.UseVisualStyleBackColor = True
        '
        'RaccentR
        '
        Me.RaccentR.Location = New System.Drawing.Point(125, 200)
        Me.RaccentR.Name = "RaccentR"
        Me.RaccentR.Size = New System.Drawing.Size(36, 20)
        Me.RaccentR.TabIndex = 176
        Me.RaccentR.Text = "200"
        '
        'RaccentG
        '
        Me.RaccentG.Location = New System.Drawing.Point(165, 200)
        Me.RaccentG.Name = "RaccentG"
        Me.RaccentG.Size = New System.Drawing.Size(36, 20)
        Me.RaccentG.TabIndex = 177
        Me.RaccentG.Text = "16"
        '
        'RaccentB
        '
        Me.RaccentB.Location = New System.Drawing.Point(205, 200)
        Me.RaccentB.Name = "RaccentB"
        Me.RaccentB.Size = New System.Drawing.Size(36, 20)
        Me.RaccentB.TabIndex = 178
        Me.RaccentB.Text = "46"
        '
        'roadPanel
        '
        Me.roadPanel.Controls.Add(Me.Label28)
        Me.roadPanel.Controls.Add(Me.Label30)
        Me.roadPanel.Controls.Add(Me.Label32)
        Me.roadPanel.Controls.Add(Me.roadcolors)
        Me.roadPanel.Controls.Add(Me.roadaccent)
        Me.roadPanel.Controls.Add(Me.Vsweat)
        Me.roadPanel.Controls.Add(Me.RsweatR)
        Me.roadPanel.Controls.Add(Me.RsweatG)
        Me.roadPanel.Controls.Add(Me.RsweatB)
        Me.roadPanel.Controls.Add(Me.Vnumber)
        Me.roadPanel.Controls.Add(Me.RcolorR)
        Me.roadPanel.Controls.Add(Me.RcolorG)
        Me.roadPanel.Controls.Add(Me.RcolorB)
        Me.roadPanel.Controls.Add(Me.Vaccent)
        Me.roadPanel.Controls.Add(Me.RaccentR)
        Me.roadPanel.Controls.Add(Me.RaccentG)
        Me.roadPanel.Controls.Add(Me.RaccentB)
        Me.roadPanel.Location = New System.Drawing.Point(700, 34)
        Me.roadPanel.Name = "roadPanel"
        Me.roadPanel.Size = New System.Drawing.Size(255, 232)
        Me.roadPanel.TabIndex = 179
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(125, 122)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Red"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(165, 122)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Green"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(205, 122)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Blue"
        '
        'homecolors
        '
        Me.homecolors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.homecolors.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold)
        Me.homecolors.Location = New System.Drawing.Point(5, 8)
        Me.homecolors.Name = "homecolors"
        Me.homecolors.Size = New System.Drawing.Size(240, 86)
        Me.homecolors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'homeaccent
        '
        Me.homeaccent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.homeaccent.Location = New System.Drawing.Point(5, 94)
        Me.homeaccent.Name = "homeaccent"
        Me.homeaccent.Size = New System.Drawing.Size(240, 18)
        '
        'Hsweat
        '
        Me.Hsweat.Location = New System.Drawing.Point(5, 138)
        Me.Hsweat.Name = "Hsweat"
        Me.Hsweat.Size = New System.Drawing.Size(110, 25)
        Me.Hsweat.TabIndex = 180
        Me.Hsweat.Text = "Sweater colour..."
        Me.Hsweat.UseVisualStyleBackColor = True
        '
        'HsweatR
        '
        Me.HsweatR.Location = New System.Drawing.Point(125, 140)
        Me.HsweatR.Name = "HsweatR"
        Me.HsweatR.Size = New System.Drawing.Size(36, 20)
        Me.HsweatR.TabIndex = 181
        Me.HsweatR.Text = "0"
        '
        'HsweatG
        '
        Me.HsweatG.Location = New System.Drawing.Point(165, 140)
        Me.HsweatG.Name = "HsweatG"
        Me.HsweatG.Size = New System.Drawing.Size(36, 20)
        Me.HsweatG.TabIndex = 182
        Me.HsweatG.Text = "0"
        '
        'HsweatB
        '
        Me.HsweatB.Location = New System.Drawing.Point(205, 140)
        Me.HsweatB.Name = "HsweatB"
        Me.HsweatB.Size = New System.Drawing.Size(36, 20)
        Me.HsweatB.TabIndex = 183
        Me.HsweatB.Text = "128"
        '
        'Hnumber
        '
        Me.Hnumber.Location = New System.Drawing.Point(5, 168)
        Me.Hnumber.Name = "Hnumber"
        Me.Hnumber.Size = New System.Drawing.Size(110, 25)
        Me.Hnumber.TabIndex = 184
        Me.Hnumber.Text = "Number colour..."
        Me.Hnumber.UseVisualStyleBackColor = True
        '
        'HcolorR
        '
        Me.HcolorR.Location = New System.Drawing.Point(125, 170)
        Me.HcolorR.Name = "HcolorR"
        Me.HcolorR.Size = New System.Drawing.Size(36, 20)
        Me.HcolorR.TabIndex = 185
        Me.HcolorR.Text = "255"
        '
        'HcolorG
        '
        Me.HcolorG.Location = New System.Drawing.Point(165, 170)
        Me.HcolorG.Name = "HcolorG"
        Me.HcolorG.Size = New System.Drawing.Size(36, 20)
        Me.HcolorG.TabIndex = 186
        Me.HcolorG.Text = "255"
        '
        'HcolorB
        '
        Me.HcolorB.Location = New System.Drawing.Point(205, 170)
        Me.HcolorB.Name = "HcolorB"
        Me.HcolorB.Size = New System.Drawing.Size(36, 20)
        Me.HcolorB.TabIndex = 187
        Me.HcolorB.Text = "255"
        '
        'Haccent
        '
        Me.Haccent.Location = New System.Drawing.Point(5, 198)
        Me.Haccent.Name = "Haccent"
        Me.Haccent.Size = New System.Drawing.Size(110, 25)
        Me.Haccent.TabIndex = 188
        Me.Haccent.Text = "Accent colour..."
        Me.Haccent.UseVisualStyleBackColor = True
        '
        'HaccentR
        '
        Me.HaccentR.Location = New System.Drawing.Point(125, 200)
        Me.HaccentR.Name = "HaccentR"
        Me.HaccentR.Size = New System.Drawing.Size(36, 20)
        Me.HaccentR.TabIndex = 189
        Me.HaccentR.Text = "200"
        '
        'HaccentG
        '
        Me.HaccentG.Location = New System.Drawing.Point(165, 200)
        Me.HaccentG.Name = "HaccentG"
        Me.HaccentG.Size = New System.Drawing.Size(36, 20)
        Me.HaccentG.TabIndex = 190
        Me.HaccentG.Text = "16"
        '
        'HaccentB
        '
        Me.HaccentB.Location = New System.Drawing.Point(205, 200)
        Me.HaccentB.Name = "HaccentB"
        Me.HaccentB.Size = New System.Drawing.Size(36, 20)
        Me.HaccentB.TabIndex = 191
        Me.HaccentB.Text = "46"
        '
        'homePanel
        '
        Me.homePanel.Controls.Add(Me.Label33)
        Me.homePanel.Controls.Add(Me.Label34)
        Me.homePanel.Controls.Add(Me.Label36)
        Me.homePanel.Controls.Add(Me.homecolors)
        Me.homePanel.Controls.Add(Me.homeaccent)
        Me.homePanel.Controls.Add(Me.Hsweat)
        Me.homePanel.Controls.Add(Me.HsweatR)
        Me.homePanel.Controls.Add(Me.HsweatG)
        Me.homePanel.Controls.Add(Me.HsweatB)
        Me.homePanel.Controls.Add(Me.Hnumber)
        Me.homePanel.Controls.Add(Me.HcolorR)
        Me.homePanel.Controls.Add(Me.HcolorG)
        Me.homePanel.Controls.Add(Me.HcolorB)
        Me.homePanel.Controls.Add(Me.Haccent)
        Me.homePanel.Controls.Add(Me.HaccentR)
        Me.homePanel.Controls.Add(Me.HaccentG)
        Me.homePanel.Controls.Add(Me.HaccentB)
        Me.homePanel.Location = New System.Drawing.Point(700, 34)
        Me.homePanel.Name = "homePanel"
        Me.homePanel.Size = New System.Drawing.Size(255, 232)
        Me.homePanel.TabIndex = 192
        Me.homePanel.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(125, 122)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Red"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(165, 122)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Green"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(205, 122)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Blue"
        '
        'thirdcolors
        '
        Me.thirdcolors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.thirdcolors.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold)
        Me.thirdcolors.Location = New System.Drawing.Point(5, 8)
        Me.thirdcolors.Name = "thirdcolors"
        Me.thirdcolors.Size = New System.Drawing.Size(240, 86)
        Me.thirdcolors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'thirdaccent
        '
        Me.thirdaccent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.thirdaccent.Location = New System.Drawing.Point(5, 94)
        Me.thirdaccent.Name = "thirdaccent"
        Me.thirdaccent.Size = New System.Drawing.Size(240, 18)
        '
        'Tsweat
        '
        Me.Tsweat.Location = New System.Drawing.Point(5, 138)
        Me.Tsweat.Name = "Tsweat"
        Me.Tsweat.Size = New System.Drawing.Size(110, 25)
        Me.Tsweat.TabIndex = 193
        Me.Tsweat.Text = "Sweater colour..."
        Me.Tsweat.UseVisualStyleBackColor = True
        '
        'TsweatR
        '
        Me.TsweatR.Location = New System.Drawing.Point(125, 140)
        Me.TsweatR.Name = "TsweatR"
        Me.TsweatR.Size = New System.Drawing.Size(36, 20)
        Me.TsweatR.TabIndex = 194
        Me.TsweatR.Text = "0"
        '
        'TsweatG
        '
        Me.TsweatG.Location = New System.Drawing.Point(165, 140)
        Me.TsweatG.Name = "TsweatG"
        Me.TsweatG.Size = New System.Drawing.Size(36, 20)
        Me.TsweatG.TabIndex = 195
        Me.TsweatG.Text = "0"
        '
        'TsweatB
        '
        Me.TsweatB.Location = New System.Drawing.Point(205, 140)
        Me.TsweatB.Name = "TsweatB"
        Me.TsweatB.Size = New System.Drawing.Size(36, 20)
        Me.TsweatB.TabIndex = 196
        Me.TsweatB.Text = "0"
        '
        'Tnumber
        '
        Me.Tnumber.Location = New System.Drawing.Point(5, 168)
        Me.Tnumber.Name = "Tnumber"
        Me.Tnumber.Size = New System.Drawing.Size(110, 25)
        Me.Tnumber.TabIndex = 197
        Me.Tnumber.Text = "Number colour..."
        Me.Tnumber.UseVisualStyleBackColor = True
        '
        'TcolorR
        '
        Me.TcolorR.Location = New System.Drawing.Point(125, 170)
        Me.TcolorR.Name = "TcolorR"
        Me.TcolorR.Size = New System.Drawing.Size(36, 20)
        Me.TcolorR.TabIndex = 198
        Me.TcolorR.Text = "255"
        '
        'TcolorG
        '
        Me.TcolorG.Location = New System.Drawing.Point(165, 170)
        Me.TcolorG.Name = "TcolorG"
        Me.TcolorG.Size = New System.Drawing.Size(36, 20)
        Me.TcolorG.TabIndex = 199
        Me.TcolorG.Text = "215"
        '
        'TcolorB
        '
        Me.TcolorB.Location = New System.Drawing.Point(205, 170)
        Me.TcolorB.Name = "TcolorB"
        Me.TcolorB.Size = New System.Drawing.Size(36, 20)
        Me.TcolorB.TabIndex = 200
        Me.TcolorB.Text = "0"
        '
        'Taccent
        '
        Me.Taccent.Location = New System.Drawing.Point(5, 198)
        Me.Taccent.Name = "Taccent"
        Me.Taccent.Size = New System.Drawing.Size(110, 25)
        Me.Taccent.TabIndex = 201
        Me.Taccent.Text = "Accent colour..."
        Me.Taccent.UseVisualStyleBackColor = True
        '
        'TaccentR
        '
        Me.TaccentR.Location = New System.Drawing.Point(125, 200)
        Me.TaccentR.Name = "TaccentR"
        Me.TaccentR.Size = New System.Drawing.Size(36, 20)
        Me.TaccentR.TabIndex = 202
        Me.TaccentR.Text = "255"
        '
        'TaccentG
        '
        Me.TaccentG.Location = New System.Drawing.Point(165, 200)
        Me.TaccentG.Name = "TaccentG"
        Me.TaccentG.Size = New System.Drawing.Size(36, 20)
        Me.TaccentG.TabIndex = 203
        Me.TaccentG.Text = "255"
        '
        'TaccentB
        '
        Me.TaccentB.Location = New System.Drawing.Point(205, 200)
        Me.TaccentB.Name = "TaccentB"
        Me.TaccentB.Size = New System.Drawing.Size(36, 20)
        Me.TaccentB.TabIndex = 204
        Me.TaccentB.Text = "255"
        '
        'thirdPanel
        '
        Me.thirdPanel.Controls.Add(Me.Label42)
        Me.thirdPanel.Controls.Add(Me.Label43)
        Me.thirdPanel.Controls.Add(Me.Label44)
        Me.thirdPanel.Controls.Add(Me.thirdcolors)
        Me.thirdPanel.Controls.Add(Me.thirdaccent)
        Me.thirdPanel.Controls.Add(Me.Tsweat)
        Me.thirdPanel.Controls.Add(Me.TsweatR)
        Me.thirdPanel.Controls.Add(Me.TsweatG)
        Me.thirdPanel.Controls.Add(Me.TsweatB)
        Me.thirdPanel.Controls.Add(Me.Tnumber)
        Me.thirdPanel.Controls.Add(Me.TcolorR)
        Me.thirdPanel.Controls.Add(Me.TcolorG)
        Me.thirdPanel.Controls.Add(Me.TcolorB)
        Me.thirdPanel.Controls.Add(Me.Taccent)
        Me.thirdPanel.Controls.Add(Me.TaccentR)
        Me.thirdPanel.Controls.Add(Me.TaccentG)
        Me.thirdPanel.Controls.Add(Me.TaccentB)
        Me.thirdPanel.Location = New System.Drawing.Point(700, 34)
        Me.thirdPanel.Name = "thirdPanel"
        Me.thirdPanel.Size = New System.Drawing.Size(255, 232)
        Me.thirdPanel.TabIndex = 205
        Me.thirdPanel.Visible = False
        '
        'randomcheck
        '
        Me.randomcheck.AutoSize = True
        Me.randomcheck.Location = New System.Drawing.Point(700, 290)
        Me.randomcheck.Name = "randomcheck"
        Me.randomcheck.TabIndex = 206
        Me.randomcheck.Text = "Make random players"
        Me.randomcheck.UseVisualStyleBackColor = True
        '
        'randomtype
        '
        Me.randomtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.randomtype.FormattingEnabled = True
        Me.randomtype.Items.AddRange(New Object() {"Keep names", "Random names"})
        Me.randomtype.Location = New System.Drawing.Point(700, 314)
        Me.randomtype.Name = "randomtype"
        Me.randomtype.Size = New System.Drawing.Size(120, 21)
        Me.randomtype.TabIndex = 207
        Me.randomtype.Visible = False
        '
        'Randomaction
        '
        Me.Randomaction.Location = New System.Drawing.Point(825, 312)
        Me.Randomaction.Name = "Randomaction"
        Me.Randomaction.Size = New System.Drawing.Size(125, 25)
        Me.Randomaction.TabIndex = 208
        Me.Randomaction.Text = "Randomize ticked"
        Me.Randomaction.UseVisualStyleBackColor = True
        Me.Randomaction.Visible = False
        '
        'loadbutton
        '
        Me.loadbutton.Location = New System.Drawing.Point(700, 480)
        Me.loadbutton.Name = "loadbutton"
        Me.loadbutton.Size = New System.Drawing.Size(120, 25)
        Me.loadbutton.TabIndex = 209
        Me.loadbutton.Text = "Load team..."
        Me.loadbutton.UseVisualStyleBackColor = True
        '
        'savebutton
        '
        Me.savebutton.Location = New System.Drawing.Point(830, 480)
        Me.savebutton.Name = "savebutton"
        Me.savebutton.Size = New System.Drawing.Size(120, 25)
        Me.savebutton.TabIndex = 210
        Me.savebutton.Text = "Save team..."
        Me.savebutton.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(830, 580)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 25)
        Me.Button4.TabIndex = 211
        Me.Button4.Text = "Main menu"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(700, 520)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(250, 40)
        Me.Label7.Text = ""
        Me.Label7.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Name"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Points"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Line"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Shot"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Plus"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "PIM"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Sort"
        Me.Column7.Name = "Column7"
        '
        'Hiddendatagrid
        '
        Me.Hiddendatagrid.AllowUserToAddRows = False
        Me.Hiddendatagrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Hiddendatagrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.Hiddendatagrid.Location = New System.Drawing.Point(700, 620)
        Me.Hiddendatagrid.Name = "Hiddendatagrid"
        Me.Hiddendatagrid.Size = New System.Drawing.Size(100, 20)
        Me.Hiddendatagrid.Visible = False
        '
        'Creator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(965, 620)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Teamname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Teamabb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Leagueabb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.arenaname)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ArenaCapacity)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ArenaAttendance)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.pxpname)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Seasonlength)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Playlevel)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.teampp)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.randomtop)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.random1)
        Me.Controls.Add(Me.s1name)
        Me.Controls.Add(Me.s1line)
        Me.Controls.Add(Me.s1points)
        Me.Controls.Add(Me.s1shot)
        Me.Controls.Add(Me.s1plus)
        Me.Controls.Add(Me.s1pim)
        Me.Controls.Add(Me.random2)
        Me.Controls.Add(Me.s2name)
        Me.Controls.Add(Me.s2line)
        Me.Controls.Add(Me.s2points)
        Me.Controls.Add(Me.s2shot)
        Me.Controls.Add(Me.s2plus)
        Me.Controls.Add(Me.s2pim)
        Me.Controls.Add(Me.random3)
        Me.Controls.Add(Me.s3name)
        Me.Controls.Add(Me.s3line)
        Me.Controls.Add(Me.s3points)
        Me.Controls.Add(Me.s3shot)
        Me.Controls.Add(Me.s3plus)
        Me.Controls.Add(Me.s3pim)
        Me.Controls.Add(Me.random4)
        Me.Controls.Add(Me.s4name)
        Me.Controls.Add(Me.s4line)
        Me.Controls.Add(Me.s4points)
        Me.Controls.Add(Me.s4shot)
        Me.Controls.Add(Me.s4plus)
        Me.Controls.Add(Me.s4pim)
        Me.Controls.Add(Me.random5)
        Me.Controls.Add(Me.s5name)
        Me.Controls.Add(Me.s5line)
        Me.Controls.Add(Me.s5points)
        Me.Controls.Add(Me.s5shot)
        Me.Controls.Add(Me.s5plus)
        Me.Controls.Add(Me.s5pim)
        Me.Controls.Add(Me.random6)
        Me.Controls.Add(Me.s6name)
        Me.Controls.Add(Me.s6line)
        Me.Controls.Add(Me.s6points)
        Me.Controls.Add(Me.s6shot)
        Me.Controls.Add(Me.s6plus)
        Me.Controls.Add(Me.s6pim)
        Me.Controls.Add(Me.random7)
        Me.Controls.Add(Me.s7name)
        Me.Controls.Add(Me.s7line)
        Me.Controls.Add(Me.s7points)
        Me.Controls.Add(Me.s7shot)
        Me.Controls.Add(Me.s7plus)
        Me.Controls.Add(Me.s7pim)
        Me.Controls.Add(Me.random8)
        Me.Controls.Add(Me.s8name)
        Me.Controls.Add(Me.s8line)
        Me.Controls.Add(Me.s8points)
        Me.Controls.Add(Me.s8shot)
        Me.Controls.Add(Me.s8plus)
        Me.Controls.Add(Me.s8pim)
        Me.Controls.Add(Me.random9)
        Me.Controls.Add(Me.s9name)
        Me.Controls.Add(Me.s9line)
        Me.Controls.Add(Me.s9points)
        Me.Controls.Add(Me.s9shot)
        Me.Controls.Add(Me.s9plus)
        Me.Controls.Add(Me.s9pim)
        Me.Controls.Add(Me.random10)
        Me.Controls.Add(Me.s10name)
        Me.Controls.Add(Me.s10line)
        Me.Controls.Add(Me.s10points)
        Me.Controls.Add(Me.s10shot)
        Me.Controls.Add(Me.s10plus)
        Me.Controls.Add(Me.s10pim)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.randombot)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.random11)
        Me.Controls.Add(Me.s11name)
        Me.Controls.Add(Me.s11line)
        Me.Controls.Add(Me.s11points)
        Me.Controls.Add(Me.s11shot)
        Me.Controls.Add(Me.s11plus)
        Me.Controls.Add(Me.s11pim)
        Me.Controls.Add(Me.random12)
        Me.Controls.Add(Me.s12name)
        Me.Controls.Add(Me.s12line)
        Me.Controls.Add(Me.s12points)
        Me.Controls.Add(Me.s12shot)
        Me.Controls.Add(Me.s12plus)
        Me.Controls.Add(Me.s12pim)
        Me.Controls.Add(Me.random13)
        Me.Controls.Add(Me.s13name)
        Me.Controls.Add(Me.s13line)
        Me.Controls.Add(Me.s13points)
        Me.Controls.Add(Me.s13shot)
        Me.Controls.Add(Me.s13plus)
        Me.Controls.Add(Me.s13pim)
        Me.Controls.Add(Me.random14)
        Me.Controls.Add(Me.s14name)
        Me.Controls.Add(Me.s14line)
        Me.Controls.Add(Me.s14points)
        Me.Controls.Add(Me.s14shot)
        Me.Controls.Add(Me.s14plus)
        Me.Controls.Add(Me.s14pim)
        Me.Controls.Add(Me.random15)
        Me.Controls.Add(Me.s15name)
        Me.Controls.Add(Me.s15line)
        Me.Controls.Add(Me.s15points)
        Me.Controls.Add(Me.s15shot)
        Me.Controls.Add(Me.s15plus)
        Me.Controls.Add(Me.s15pim)
        Me.Controls.Add(Me.random16)
        Me.Controls.Add(Me.s16name)
        Me.Controls.Add(Me.s16line)
        Me.Controls.Add(Me.s16points)
        Me.Controls.Add(Me.s16shot)
        Me.Controls.Add(Me.s16plus)
        Me.Controls.Add(Me.s16pim)
        Me.Controls.Add(Me.random17)
        Me.Controls.Add(Me.s17name)
        Me.Controls.Add(Me.s17line)
        Me.Controls.Add(Me.s17points)
        Me.Controls.Add(Me.s17shot)
        Me.Controls.Add(Me.s17plus)
        Me.Controls.Add(Me.s17pim)
        Me.Controls.Add(Me.random18)
        Me.Controls.Add(Me.s18name)
        Me.Controls.Add(Me.s18line)
        Me.Controls.Add(Me.s18points)
        Me.Controls.Add(Me.s18shot)
        Me.Controls.Add(Me.s18plus)
        Me.Controls.Add(Me.s18pim)
        Me.Controls.Add(Me.random19)
        Me.Controls.Add(Me.s19name)
        Me.Controls.Add(Me.s19line)
        Me.Controls.Add(Me.s19points)
        Me.Controls.Add(Me.s19shot)
        Me.Controls.Add(Me.s19plus)
        Me.Controls.Add(Me.s19pim)
        Me.Controls.Add(Me.random20)
        Me.Controls.Add(Me.s20name)
        Me.Controls.Add(Me.s20line)
        Me.Controls.Add(Me.s20points)
        Me.Controls.Add(Me.s20shot)
        Me.Controls.Add(Me.s20plus)
        Me.Controls.Add(Me.s20pim)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.randomgs)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.randomg1)
        Me.Controls.Add(Me.g1name)
        Me.Controls.Add(Me.g1save)
        Me.Controls.Add(Me.g1gp)
        Me.Controls.Add(Me.randomg2)
        Me.Controls.Add(Me.g2name)
        Me.Controls.Add(Me.g2save)
        Me.Controls.Add(Me.g2gp)
        Me.Controls.Add(Me.randomg3)
        Me.Controls.Add(Me.g3name)
        Me.Controls.Add(Me.g3save)
        Me.Controls.Add(Me.g3gp)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.jerseySelector)
        Me.Controls.Add(Me.HasThird)
        Me.Controls.Add(Me.roadPanel)
        Me.Controls.Add(Me.homePanel)
        Me.Controls.Add(Me.thirdPanel)
        Me.Controls.Add(Me.randomcheck)
        Me.Controls.Add(Me.randomtype)
        Me.Controls.Add(Me.Randomaction)
        Me.Controls.Add(Me.loadbutton)
        Me.Controls.Add(Me.savebutton)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Hiddendatagrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Creator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Team Creator"
        Me.roadPanel.ResumeLayout(False)
        Me.roadPanel.PerformLayout()
        Me.homePanel.ResumeLayout(False)
        Me.homePanel.PerformLayout()
        Me.thirdPanel.ResumeLayout(False)
        Me.thirdPanel.PerformLayout()
        CType(Me.Hiddendatagrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Teamname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Teamabb As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Leagueabb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents arenaname As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ArenaCapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ArenaAttendance As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pxpname As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Seasonlength As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Playlevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents teampp As System.Windows.Forms.TextBox
    Friend WithEvents randomtop As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents random1 As System.Windows.Forms.CheckBox
    Friend WithEvents s1name As System.Windows.Forms.TextBox
    Friend WithEvents s1points As System.Windows.Forms.TextBox
    Friend WithEvents s1shot As System.Windows.Forms.TextBox
    Friend WithEvents s1plus As System.Windows.Forms.TextBox
    Friend WithEvents s1pim As System.Windows.Forms.TextBox
    Friend WithEvents random2 As System.Windows.Forms.CheckBox
    Friend WithEvents s2name As System.Windows.Forms.TextBox
    Friend WithEvents s2points As System.Windows.Forms.TextBox
    Friend WithEvents s2shot As System.Windows.Forms.TextBox
    Friend WithEvents s2plus As System.Windows.Forms.TextBox
    Friend WithEvents s2pim As System.Windows.Forms.TextBox
    Friend WithEvents random3 As System.Windows.Forms.CheckBox
    Friend WithEvents s3name As System.Windows.Forms.TextBox
    Friend WithEvents s3points As System.Windows.Forms.TextBox
    Friend WithEvents s3shot As System.Windows.Forms.TextBox
    Friend WithEvents s3plus As System.Windows.Forms.TextBox
    Friend WithEvents s3pim As System.Windows.Forms.TextBox
    Friend WithEvents random4 As System.Windows.Forms.CheckBox
    Friend WithEvents s4name As System.Windows.Forms.TextBox
    Friend WithEvents s4points As System.Windows.Forms.TextBox
    Friend WithEvents s4shot As System.Windows.Forms.TextBox
    Friend WithEvents s4plus As System.Windows.Forms.TextBox
    Friend WithEvents s4pim As System.Windows.Forms.TextBox
    Friend WithEvents random5 As System.Windows.Forms.CheckBox
    Friend WithEvents s5name As System.Windows.Forms.TextBox
    Friend WithEvents s5points As System.Windows.Forms.TextBox
    Friend WithEvents s5shot As System.Windows.Forms.TextBox
    Friend WithEvents s5plus As System.Windows.Forms.TextBox
    Friend WithEvents s5pim As System.Windows.Forms.TextBox
    Friend WithEvents random6 As System.Windows.Forms.CheckBox
    Friend WithEvents s6name As System.Windows.Forms.TextBox
    Friend WithEvents s6points As System.Windows.Forms.TextBox
    Friend WithEvents s6shot As System.Windows.Forms.TextBox
    Friend WithEvents s6plus As System.Windows.Forms.TextBox
    Friend WithEvents s6pim As System.Windows.Forms.TextBox
    Friend WithEvents random7 As System.Windows.Forms.CheckBox
    Friend WithEvents s7name As System.Windows.Forms.TextBox
    Friend WithEvents s7points As System.Windows.Forms.TextBox
    Friend WithEvents s7shot As System.Windows.Forms.TextBox
    Friend WithEvents s7plus As System.Windows.Forms.TextBox
    Friend WithEvents s7pim As System.Windows.Forms.TextBox
    Friend WithEvents random8 As System.Windows.Forms.CheckBox
    Friend WithEvents s8name As System.Windows.Forms.TextBox
    Friend WithEvents s8points As System.Windows.Forms.TextBox
    Friend WithEvents s8shot As System.Windows.Forms.TextBox
    Friend WithEvents s8plus As System.Windows.Forms.TextBox
    Friend WithEvents s8pim As System.Windows.Forms.TextBox
    Friend WithEvents random9 As System.Windows.Forms.CheckBox
    Friend WithEvents s9name As System.Windows.Forms.TextBox
    Friend WithEvents s9points As System.Windows.Forms.TextBox
    Friend WithEvents s9shot As System.Windows.Forms.TextBox
    Friend WithEvents s9plus As System.Windows.Forms.TextBox
    Friend WithEvents s9pim As System.Windows.Forms.TextBox
    Friend WithEvents random10 As System.Windows.Forms.CheckBox
    Friend WithEvents s10name As System.Windows.Forms.TextBox
    Friend WithEvents s10points As System.Windows.Forms.TextBox
    Friend WithEvents s10shot As System.Windows.Forms.TextBox
    Friend WithEvents s10plus As System.Windows.Forms.TextBox
    Friend WithEvents s10pim As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents randombot As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents random11 As System.Windows.Forms.CheckBox
    Friend WithEvents s11name As System.Windows.Forms.TextBox
    Friend WithEvents s11points As System.Windows.Forms.TextBox
    Friend WithEvents s11shot As System.Windows.Forms.TextBox
    Friend WithEvents s11plus As System.Windows.Forms.TextBox
    Friend WithEvents s11pim As System.Windows.Forms.TextBox
    Friend WithEvents random12 As System.Windows.Forms.CheckBox
    Friend WithEvents s12name As System.Windows.Forms.TextBox
    Friend WithEvents s12points As System.Windows.Forms.TextBox
    Friend WithEvents s12shot As System.Windows.Forms.TextBox
    Friend WithEvents s12plus As System.Windows.Forms.TextBox
    Friend WithEvents s12pim As System.Windows.Forms.TextBox
    Friend WithEvents random13 As System.Windows.Forms.CheckBox
    Friend WithEvents s13name As System.Windows.Forms.TextBox
    Friend WithEvents s13points As System.Windows.Forms.TextBox
    Friend WithEvents s13shot As System.Windows.Forms.TextBox
    Friend WithEvents s13plus As System.Windows.Forms.TextBox
    Friend WithEvents s13pim As System.Windows.Forms.TextBox
    Friend WithEvents random14 As System.Windows.Forms.CheckBox
    Friend WithEvents s14name As System.Windows.Forms.TextBox
    Friend WithEvents s14points As System.Windows.Forms.TextBox
    Friend WithEvents s14shot As System.Windows.Forms.TextBox
    Friend WithEvents s14plus As System.Windows.Forms.TextBox
    Friend WithEvents s14pim As System.Windows.Forms.TextBox
    Friend WithEvents random15 As System.Windows.Forms.CheckBox
    Friend WithEvents s15name As System.Windows.Forms.TextBox
    Friend WithEvents s15points As System.Windows.Forms.TextBox
    Friend WithEvents s15shot As System.Windows.Forms.TextBox
    Friend WithEvents s15plus As System.Windows.Forms.TextBox
    Friend WithEvents s15pim As System.Windows.Forms.TextBox
    Friend WithEvents random16 As System.Windows.Forms.CheckBox
    Friend WithEvents s16name As System.Windows.Forms.TextBox
    Friend WithEvents s16points As System.Windows.Forms.TextBox
    Friend WithEvents s16shot As System.Windows.Forms.TextBox
    Friend WithEvents s16plus As System.Windows.Forms.TextBox
    Friend WithEvents s16pim As System.Windows.Forms.TextBox
    Friend WithEvents random17 As System.Windows.Forms.CheckBox
    Friend WithEvents s17name As System.Windows.Forms.TextBox
    Friend WithEvents s17points As System.Windows.Forms.TextBox
    Friend WithEvents s17shot As System.Windows.Forms.TextBox
    Friend WithEvents s17plus As System.Windows.Forms.TextBox
    Friend WithEvents s17pim As System.Windows.Forms.TextBox
    Friend WithEvents random18 As System.Windows.Forms.CheckBox
    Friend WithEvents s18name As System.Windows.Forms.TextBox
    Friend WithEvents s18points As System.Windows.Forms.TextBox
    Friend WithEvents s18shot As System.Windows.Forms.TextBox
    Friend WithEvents s18plus As System.Windows.Forms.TextBox
    Friend WithEvents s18pim As System.Windows.Forms.TextBox
    Friend WithEvents random19 As System.Windows.Forms.CheckBox
    Friend WithEvents s19name As System.Windows.Forms.TextBox
    Friend WithEvents s19points As System.Windows.Forms.TextBox
    Friend WithEvents s19shot As System.Windows.Forms.TextBox
    Friend WithEvents s19plus As System.Windows.Forms.TextBox
    Friend WithEvents s19pim As System.Windows.Forms.TextBox
    Friend WithEvents random20 As System.Windows.Forms.CheckBox
    Friend WithEvents s20name As System.Windows.Forms.TextBox
    Friend WithEvents s20points As System.Windows.Forms.TextBox
    Friend WithEvents s20shot As System.Windows.Forms.TextBox
    Friend WithEvents s20plus As System.Windows.Forms.TextBox
    Friend WithEvents s20pim As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents randomgs As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents randomg1 As System.Windows.Forms.CheckBox
    Friend WithEvents g1name As System.Windows.Forms.TextBox
    Friend WithEvents g1save As System.Windows.Forms.TextBox
    Friend WithEvents g1gp As System.Windows.Forms.TextBox
    Friend WithEvents randomg2 As System.Windows.Forms.CheckBox
    Friend WithEvents g2name As System.Windows.Forms.TextBox
    Friend WithEvents g2save As System.Windows.Forms.TextBox
    Friend WithEvents g2gp As System.Windows.Forms.TextBox
    Friend WithEvents randomg3 As System.Windows.Forms.CheckBox
    Friend WithEvents g3name As System.Windows.Forms.TextBox
    Friend WithEvents g3save As System.Windows.Forms.TextBox
    Friend WithEvents g3gp As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents roadcolors As System.Windows.Forms.Label
    Friend WithEvents roadaccent As System.Windows.Forms.Label
    Friend WithEvents Vsweat As System.Windows.Forms.Button
    Friend WithEvents RsweatR As System.Windows.Forms.TextBox
    Friend WithEvents RsweatG As System.Windows.Forms.TextBox
    Friend WithEvents RsweatB As System.Windows.Forms.TextBox
    Friend WithEvents Vnumber As System.Windows.Forms.Button
    Friend WithEvents RcolorR As System.Windows.Forms.TextBox
    Friend WithEvents RcolorG As System.Windows.Forms.TextBox
    Friend WithEvents RcolorB As System.Windows.Forms.TextBox
    Friend WithEvents Vaccent As System.Windows.Forms.Button
    Friend WithEvents RaccentR As System.Windows.Forms.TextBox
    Friend WithEvents RaccentG As System.Windows.Forms.TextBox
    Friend WithEvents RaccentB As System.Windows.Forms.TextBox
    Friend WithEvents roadPanel As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Hsweat As System.Windows.Forms.Button
    Friend WithEvents HsweatR As System.Windows.Forms.TextBox
    Friend WithEvents Hnumber As System.Windows.Forms.Button
    Friend WithEvents Haccent As System.Windows.Forms.Button
    Friend WithEvents homePanel As System.Windows.Forms.Panel
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Tsweat As System.Windows.Forms.Button
    Friend WithEvents Tnumber As System.Windows.Forms.Button
    Friend WithEvents thirdPanel As System.Windows.Forms.Panel
    Friend WithEvents randomcheck As System.Windows.Forms.CheckBox
    Friend WithEvents randomtype As System.Windows.Forms.ComboBox
    Friend WithEvents Randomaction As System.Windows.Forms.Button
    Friend WithEvents loadbutton As System.Windows.Forms.Button
    Friend WithEvents savebutton As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hiddendatagrid As System.Windows.Forms.DataGridView
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog2 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog3 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog4 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog5 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog6 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
