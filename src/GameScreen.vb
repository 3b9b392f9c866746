' Lays out the game form: scoreboard, rink position labels, dice, roll and autopilot controls,
' penalty boxes, per-team scoresheet tabs, and save and option panels that start hidden. Dispose
' releases the component container that holds the timer and tooltip. The winmm declarations read
' and set the packed two-channel wave-out volume.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GameScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally lets the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed members are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                ' This also disposes Timer1 and ToolTip1, since both were created with this
                ' container.
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and child controls, whichever branch ran.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SavePanel = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.star1TM = New System.Windows.Forms.Label()
        Me.star1player = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.star2TM = New System.Windows.Forms.Label()
        Me.star2player = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.star3TM = New System.Windows.Forms.Label()
        Me.star3player = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TXTteamstats = New System.Windows.Forms.CheckBox()
        Me.TXTscoresummary = New System.Windows.Forms.CheckBox()
        Me.TXTpenaltysum = New System.Windows.Forms.CheckBox()
        Me.TXTgoalandshot = New System.Windows.Forms.CheckBox()
        Me.TXTplayerstats = New System.Windows.Forms.CheckBox()
        Me.TXTStars = New System.Windows.Forms.CheckBox()
        Me.TXTnotes = New System.Windows.Forms.CheckBox()
        Me.TXTpxp = New System.Windows.Forms.CheckBox()
        Me.SAVETXT = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CSVvis = New System.Windows.Forms.RadioButton()
        Me.CSVhome = New System.Windows.Forms.RadioButton()
        Me.CSVboth = New System.Windows.Forms.RadioButton()
        Me.SAVECSV = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.UNotes = New System.Windows.Forms.TextBox()
        Me.SAVEback = New System.Windows.Forms.Button()
        Me.starmaker = New System.Windows.Forms.DataGridView()
        Me.HV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pstarvalue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.optionpanel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NEWspeedlabel = New System.Windows.Forms.Label()
        Me.NEWspeedbox = New System.Windows.Forms.TrackBar()
        Me.NEWSpeedreader = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.vcontrollabel = New System.Windows.Forms.Label()
        Me.vcontrol = New System.Windows.Forms.ComboBox()
        Me.hcontrollabel = New System.Windows.Forms.Label()
        Me.hcontrol = New System.Windows.Forms.ComboBox()
        Me.StopAutoPeriod = New System.Windows.Forms.CheckBox()
        Me.TabchangerDISABLE = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Headerline = New System.Windows.Forms.Label()
        Me.LocaleLine = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.vscoreboard = New System.Windows.Forms.Label()
        Me.clock = New System.Windows.Forms.Label()
        Me.hscoreboard = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.vshotscoreboard = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.perscoreboard = New System.Windows.Forms.Label()
        Me.hshotscoreboard = New System.Windows.Forms.Label()
        Me.vppper = New System.Windows.Forms.Label()
        Me.vpp0 = New System.Windows.Forms.Label()
        Me.hppper = New System.Windows.Forms.Label()
        Me.vgk = New System.Windows.Forms.Label()
        Me.vhibb = New System.Windows.Forms.Label()
        Me.vcrease = New System.Windows.Forms.Label()
        Me.vlobb = New System.Windows.Forms.Label()
        Me.vhicircle = New System.Windows.Forms.Label()
        Me.vlocircle = New System.Windows.Forms.Label()
        Me.vhiwin = New System.Windows.Forms.Label()
        Me.vmid = New System.Windows.Forms.Label()
        Me.vlowin = New System.Windows.Forms.Label()
        Me.v2hibb = New System.Windows.Forms.Label()
        Me.v2circlehi = New System.Windows.Forms.Label()
        Me.v2cwinhi = New System.Windows.Forms.Label()
        Me.v2cwinlo = New System.Windows.Forms.Label()
        Me.v2circlelo = New System.Windows.Forms.Label()
        Me.v2lobb = New System.Windows.Forms.Label()
        Me.center = New System.Windows.Forms.Label()
        Me.h3hibb = New System.Windows.Forms.Label()
        Me.h3circlehi = New System.Windows.Forms.Label()
        Me.h3cwinhi = New System.Windows.Forms.Label()
        Me.h3cwinlo = New System.Windows.Forms.Label()
        Me.h3circlelo = New System.Windows.Forms.Label()
        Me.h3lobb = New System.Windows.Forms.Label()
        Me.hhiwin = New System.Windows.Forms.Label()
        Me.hmid = New System.Windows.Forms.Label()
        Me.hlowin = New System.Windows.Forms.Label()
        Me.hhicircle = New System.Windows.Forms.Label()
        Me.hlocircle = New System.Windows.Forms.Label()
        Me.hhibb = New System.Windows.Forms.Label()
        Me.hcrease = New System.Windows.Forms.Label()
        Me.hlobb = New System.Windows.Forms.Label()
        Me.hgk = New System.Windows.Forms.Label()
        Me.pxp = New System.Windows.Forms.Label()
        Me.reddiceshow = New System.Windows.Forms.Label()
        Me.whitediceshow = New System.Windows.Forms.Label()
        Me.yellowdiceshow = New System.Windows.Forms.Label()
        Me.ROLLBUTTON = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PLAYERSELECTOR = New System.Windows.Forms.ComboBox()
        Me.vtempopanel = New System.Windows.Forms.Panel()
        Me.vnametempo = New System.Windows.Forms.Label()
        Me.VSTRATEGYBOX = New System.Windows.Forms.Label()
        Me.vtempotext = New System.Windows.Forms.Label()
        Me.vtempobox = New System.Windows.Forms.ComboBox()
        Me.htempopanel = New System.Windows.Forms.Panel()
        Me.hnametempo = New System.Windows.Forms.Label()
        Me.HSTRATEGYBOX = New System.Windows.Forms.Label()
        Me.htempotext = New System.Windows.Forms.Label()
        Me.htempobox = New System.Windows.Forms.ComboBox()
        Me.changevgoalie = New System.Windows.Forms.Button()
        Me.vpull = New System.Windows.Forms.Button()
        Me.Changehgoalie = New System.Windows.Forms.Button()
        Me.hpull = New System.Windows.Forms.Button()
        Me.vboxtitle = New System.Windows.Forms.Label()
        Me.vbox1 = New System.Windows.Forms.Label()
        Me.vbox2 = New System.Windows.Forms.Label()
        Me.vbox3 = New System.Windows.Forms.Label()
        Me.vbox4 = New System.Windows.Forms.Label()
        Me.hboxtitle = New System.Windows.Forms.Label()
        Me.hbox1 = New System.Windows.Forms.Label()
        Me.hbox2 = New System.Windows.Forms.Label()
        Me.hbox3 = New System.Windows.Forms.Label()
        Me.hbox4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Scoretab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.visitorname = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.visitoroffense = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn88 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.plusminus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Penalty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.voscoresheet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.visitordefense = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vdscoresheet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.visitorgoalie = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vgscoresheet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.homename = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Homeoffense = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hoscoresheet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Homedefense = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hdscoresheet = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Homegoalie = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hgscoresheet = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TeamStatBox = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Scoresummary = New System.Windows.Forms.TextBox()
        Me.gamesummary = New System.Windows.Forms.TextBox()
        Me.Pensummary = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SavePanel.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.starmaker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.optionpanel.SuspendLayout()
        CType(Me.NEWspeedbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.vtempopanel.SuspendLayout()
        Me.htempopanel.SuspendLayout()
        Me.Scoretab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.visitoroffense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.voscoresheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitordefense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vdscoresheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.visitorgoalie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vgscoresheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Homeoffense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hoscoresheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Homedefense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hdscoresheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Homegoalie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hgscoresheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.TeamStatBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SavePanel
        '
        Me.SavePanel.Controls.Add(Me.GroupBox4)
        Me.SavePanel.Controls.Add(Me.GroupBox1)
        Me.SavePanel.Controls.Add(Me.GroupBox2)
        Me.SavePanel.Controls.Add(Me.GroupBox3)
        Me.SavePanel.Controls.Add(Me.SAVEback)
        Me.SavePanel.Controls.Add(Me.starmaker)
        Me.SavePanel.BackColor = System.Drawing.Color.Gainsboro
        Me.SavePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SavePanel.Location = New System.Drawing.Point(345, 124)
        Me.SavePanel.Name = "SavePanel"
        Me.SavePanel.Size = New System.Drawing.Size(620, 490)
        Me.SavePanel.TabIndex = 0
        Me.SavePanel.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.star1TM)
        Me.GroupBox4.Controls.Add(Me.star1player)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.star2TM)
        Me.GroupBox4.Controls.Add(Me.star2player)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.star3TM)
        Me.GroupBox4.Controls.Add(Me.star3player)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(10, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(290, 112)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.Text = "THREE STARS"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 22)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "1st"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'star1TM
        '
        Me.star1TM.Location = New System.Drawing.Point(52, 22)
        Me.star1TM.Name = "star1TM"
        Me.star1TM.Size = New System.Drawing.Size(60, 22)
        Me.star1TM.TabIndex = 1
        Me.star1TM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'star1player
        '
        Me.star1player.Location = New System.Drawing.Point(114, 22)
        Me.star1player.Name = "star1player"
        Me.star1player.Size = New System.Drawing.Size(168, 22)
        Me.star1player.TabIndex = 2
        Me.star1player.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 22)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "2nd"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'star2TM
        '
        Me.star2TM.Location = New System.Drawing.Point(52, 50)
        Me.star2TM.Name = "star2TM"
        Me.star2TM.Size = New System.Drawing.Size(60, 22)
        Me.star2TM.TabIndex = 4
        Me.star2TM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'star2player
        '
        Me.star2player.Location = New System.Drawing.Point(114, 50)
        Me.star2player.Name = "star2player"
        Me.star2player.Size = New System.Drawing.Size(168, 22)
        Me.star2player.TabIndex = 5
        Me.star2player.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 22)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "3rd"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'star3TM
        '
        Me.star3TM.Location = New System.Drawing.Point(52, 78)
        Me.star3TM.Name = "star3TM"
        Me.star3TM.Size = New System.Drawing.Size(60, 22)
        Me.star3TM.TabIndex = 7
        Me.star3TM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'star3player
        '
        Me.star3player.Location = New System.Drawing.Point(114, 78)
        Me.star3player.Name = "star3player"
        Me.star3player.Size = New System.Drawing.Size(168, 22)
        Me.star3player.TabIndex = 8
        Me.star3player.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TXTteamstats)
        Me.GroupBox1.Controls.Add(Me.TXTscoresummary)
        Me.GroupBox1.Controls.Add(Me.TXTpenaltysum)
        Me.GroupBox1.Controls.Add(Me.TXTgoalandshot)
        Me.GroupBox1.Controls.Add(Me.TXTplayerstats)
        Me.GroupBox1.Controls.Add(Me.TXTStars)
        Me.GroupBox1.Controls.Add(Me.TXTnotes)
        Me.GroupBox1.Controls.Add(Me.TXTpxp)
        Me.GroupBox1.Controls.Add(Me.SAVETXT)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 300)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "TEXT REPORT"
        '
        'TXTteamstats
        '
        Me.TXTteamstats.Checked = True
        Me.TXTteamstats.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTteamstats.Location = New System.Drawing.Point(12, 22)
        Me.TXTteamstats.Name = "TXTteamstats"
        Me.TXTteamstats.Size = New System.Drawing.Size(266, 22)
        Me.TXTteamstats.TabIndex = 0
        Me.TXTteamstats.Text = "Team stats"
        Me.TXTteamstats.UseVisualStyleBackColor = True
        '
        'TXTscoresummary
        '
        Me.TXTscoresummary.Checked = True
        Me.TXTscoresummary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTscoresummary.Location = New System.Drawing.Point(12, 48)
        Me.TXTscoresummary.Name = "TXTscoresummary"
        Me.TXTscoresummary.Size = New System.Drawing.Size(266, 22)
        Me.TXTscoresummary.TabIndex = 1
        Me.TXTscoresummary.Text = "Scoring summary"
        Me.TXTscoresummary.UseVisualStyleBackColor = True
        '
        'TXTpenaltysum
        '
        Me.TXTpenaltysum.Checked = True
        Me.TXTpenaltysum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTpenaltysum.Location = New System.Drawing.Point(12, 74)
        Me.TXTpenaltysum.Name = "TXTpenaltysum"
        Me.TXTpenaltysum.Size = New System.Drawing.Size(266, 22)
        Me.TXTpenaltysum.TabIndex = 2
        Me.TXTpenaltysum.Text = "Penalty summary"
        Me.TXTpenaltysum.UseVisualStyleBackColor = True
        '
        'TXTgoalandshot
        '
        Me.TXTgoalandshot.Checked = True
        Me.TXTgoalandshot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTgoalandshot.Location = New System.Drawing.Point(12, 100)
        Me.TXTgoalandshot.Name = "TXTgoalandshot"
        Me.TXTgoalandshot.Size = New System.Drawing.Size(266, 22)
        Me.TXTgoalandshot.TabIndex = 3
        Me.TXTgoalandshot.Text = "Goals and shots"
        Me.TXTgoalandshot.UseVisualStyleBackColor = True
        '
        'TXTplayerstats
        '
        Me.TXTplayerstats.Checked = True
        Me.TXTplayerstats.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTplayerstats.Location = New System.Drawing.Point(12, 126)
        Me.TXTplayerstats.Name = "TXTplayerstats"
        Me.TXTplayerstats.Size = New System.Drawing.Size(266, 22)
        Me.TXTplayerstats.TabIndex = 4
        Me.TXTplayerstats.Text = "Player stats"
        Me.TXTplayerstats.UseVisualStyleBackColor = True
        '
        'TXTStars
        '
        Me.TXTStars.Checked = True
        Me.TXTStars.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTStars.Location = New System.Drawing.Point(12, 152)
        Me.TXTStars.Name = "TXTStars"
        Me.TXTStars.Size = New System.Drawing.Size(266, 22)
        Me.TXTStars.TabIndex = 5
        Me.TXTStars.Text = "Three stars"
        Me.TXTStars.UseVisualStyleBackColor = True
        '
        'TXTnotes
        '
        Me.TXTnotes.Checked = True
        Me.TXTnotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTnotes.Location = New System.Drawing.Point(12, 178)
        Me.TXTnotes.Name = "TXTnotes"
        Me.TXTnotes.Size = New System.Drawing.Size(266, 22)
        Me.TXTnotes.TabIndex = 6
        Me.TXTnotes.Text = "Notes"
        Me.TXTnotes.UseVisualStyleBackColor = True
        '
        'TXTpxp
        '
        Me.TXTpxp.Checked = True
        Me.TXTpxp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TXTpxp.Location = New System.Drawing.Point(12, 204)
        Me.TXTpxp.Name = "TXTpxp"
        Me.TXTpxp.Size = New System.Drawing.Size(266, 22)
        Me.TXTpxp.TabIndex = 7
        Me.TXTpxp.Text = "Play-by-play"
        Me.TXTpxp.UseVisualStyleBackColor = True
        '
        'SAVETXT
        '
        Me.SAVETXT.Location = New System.Drawing.Point(12, 240)
        Me.SAVETXT.Name = "SAVETXT"
        Me.SAVETXT.Size = New System.Drawing.Size(266, 40)
        Me.SAVETXT.TabIndex = 8
        Me.SAVETXT.Text = "SAVE TXT"
        Me.SAVETXT.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CSVvis)
        Me.GroupBox2.Controls.Add(Me.CSVhome)
        Me.GroupBox2.Controls.Add(Me.CSVboth)
        Me.GroupBox2.Controls.Add(Me.SAVECSV)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(310, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(298, 150)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.Text = "CSV"
        '
        'CSVvis
        '
        Me.CSVvis.Location = New System.Drawing.Point(12, 22)
        Me.CSVvis.Name = "CSVvis"
        Me.CSVvis.Size = New System.Drawing.Size(274, 22)
        Me.CSVvis.TabIndex = 0
        Me.CSVvis.Text = "Player Stats (VIS)"
        Me.CSVvis.UseVisualStyleBackColor = True
        '
        'CSVhome
        '
        Me.CSVhome.Location = New System.Drawing.Point(12, 46)
        Me.CSVhome.Name = "CSVhome"
        Me.CSVhome.Size = New System.Drawing.Size(274, 22)
        Me.CSVhome.TabIndex = 1
        Me.CSVhome.Text = "Player Stats (HOME)"
        Me.CSVhome.UseVisualStyleBackColor = True
        '
        'CSVboth
        '
        Me.CSVboth.Checked = True
        Me.CSVboth.Location = New System.Drawing.Point(12, 70)
        Me.CSVboth.Name = "CSVboth"
        Me.CSVboth.Size = New System.Drawing.Size(274, 22)
        Me.CSVboth.TabIndex = 2
        Me.CSVboth.Text = "Player Stats (both teams)"
        Me.CSVboth.UseVisualStyleBackColor = True
        '
        'SAVECSV
        '
        Me.SAVECSV.Location = New System.Drawing.Point(12, 100)
        Me.SAVECSV.Name = "SAVECSV"
        Me.SAVECSV.Size = New System.Drawing.Size(274, 40)
        Me.SAVECSV.TabIndex = 3
        Me.SAVECSV.Text = "SAVE CSV"
        Me.SAVECSV.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.UNotes)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(310, 166)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 262)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.Text = "NOTES"
        '
        'UNotes
        '
        Me.UNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNotes.Location = New System.Drawing.Point(10, 22)
        Me.UNotes.Multiline = True
        Me.UNotes.Name = "UNotes"
        Me.UNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UNotes.Size = New System.Drawing.Size(278, 230)
        Me.UNotes.TabIndex = 0
        '
        'SAVEback
        '
        Me.SAVEback.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SAVEback.Location = New System.Drawing.Point(310, 436)
        Me.SAVEback.Name = "SAVEback"
        Me.SAVEback.Size = New System.Drawing.Size(298, 40)
        Me.SAVEback.TabIndex = 4
        Me.SAVEback.Text = "BACK TO GAME"
        Me.SAVEback.UseVisualStyleBackColor = True
        '
        'starmaker
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.starmaker.AllowUserToAddRows = False
        Me.starmaker.AllowUserToDeleteRows = False
        Me.starmaker.AllowUserToResizeRows = False
        Me.starmaker.BackgroundColor = System.Drawing.Color.White
        Me.starmaker.ColumnHeadersHeight = 20
        Me.starmaker.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.starmaker.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HV, Me.ABB, Me.pname, Me.pstarvalue})
        Me.starmaker.DefaultCellStyle = DataGridViewCellStyle1
        Me.starmaker.Location = New System.Drawing.Point(10, 436)
        Me.starmaker.Name = "starmaker"
        Me.starmaker.ReadOnly = True
        Me.starmaker.RowHeadersVisible = False
        Me.starmaker.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.starmaker.Size = New System.Drawing.Size(290, 40)
        Me.starmaker.TabIndex = 5
        Me.starmaker.Visible = False
        '
        'HV
        '
        Me.HV.HeaderText = "HV"
        Me.HV.Name = "HV"
        Me.HV.ReadOnly = True
        Me.HV.Width = 30
        '
        'ABB
        '
        Me.ABB.HeaderText = "TEAM"
        Me.ABB.Name = "ABB"
        Me.ABB.ReadOnly = True
        Me.ABB.Width = 50
        '
        'pname
        '
        Me.pname.HeaderText = "NAME"
        Me.pname.Name = "pname"
        Me.pname.ReadOnly = True
        Me.pname.Width = 150
        '
        'pstarvalue
        '
        Me.pstarvalue.HeaderText = "STAR"
        Me.pstarvalue.Name = "pstarvalue"
        Me.pstarvalue.ReadOnly = True
        Me.pstarvalue.Width = 50
        '
        'optionpanel
        '
        Me.optionpanel.Controls.Add(Me.Label2)
        Me.optionpanel.Controls.Add(Me.NEWspeedlabel)
        Me.optionpanel.Controls.Add(Me.NEWspeedbox)
        Me.optionpanel.Controls.Add(Me.NEWSpeedreader)
        Me.optionpanel.Controls.Add(Me.Label5)
        Me.optionpanel.Controls.Add(Me.TrackBar1)
        Me.optionpanel.Controls.Add(Me.vcontrollabel)
        Me.optionpanel.Controls.Add(Me.vcontrol)
        Me.optionpanel.Controls.Add(Me.hcontrollabel)
        Me.optionpanel.Controls.Add(Me.hcontrol)
        Me.optionpanel.Controls.Add(Me.StopAutoPeriod)
        Me.optionpanel.Controls.Add(Me.TabchangerDISABLE)
        Me.optionpanel.Controls.Add(Me.Button6)
        Me.optionpanel.BackColor = System.Drawing.Color.Gainsboro
        Me.optionpanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optionpanel.Location = New System.Drawing.Point(345, 309)
        Me.optionpanel.Name = "optionpanel"
        Me.optionpanel.Size = New System.Drawing.Size(580, 258)
        Me.optionpanel.TabIndex = 1
        Me.optionpanel.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(558, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "OPTIONS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NEWspeedlabel
        '
        Me.NEWspeedlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NEWspeedlabel.Location = New System.Drawing.Point(10, 40)
        Me.NEWspeedlabel.Name = "NEWspeedlabel"
        Me.NEWspeedlabel.Size = New System.Drawing.Size(110, 20)
        Me.NEWspeedlabel.TabIndex = 1
        Me.NEWspeedlabel.Text = "SIM SPEED:"
        '
        'NEWspeedbox
        '
        Me.NEWspeedbox.Location = New System.Drawing.Point(124, 34)
        Me.NEWspeedbox.Maximum = 10
        Me.NEWspeedbox.Name = "NEWspeedbox"
        Me.NEWspeedbox.Size = New System.Drawing.Size(340, 45)
        Me.NEWspeedbox.TabIndex = 2
        Me.NEWspeedbox.Value = 5
        '
        'NEWSpeedreader
        '
        Me.NEWSpeedreader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NEWSpeedreader.Location = New System.Drawing.Point(470, 40)
        Me.NEWSpeedreader.Name = "NEWSpeedreader"
        Me.NEWSpeedreader.Size = New System.Drawing.Size(90, 20)
        Me.NEWSpeedreader.TabIndex = 3
        Me.NEWSpeedreader.Text = "100%"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "VOLUME:"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(124, 84)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(340, 45)
        Me.TrackBar1.TabIndex = 5
        Me.TrackBar1.TickFrequency = 10
        '
        'vcontrollabel
        '
        Me.vcontrollabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vcontrollabel.Location = New System.Drawing.Point(10, 138)
        Me.vcontrollabel.Name = "vcontrollabel"
        Me.vcontrollabel.Size = New System.Drawing.Size(150, 20)
        Me.vcontrollabel.TabIndex = 6
        Me.vcontrollabel.Text = "VISITOR CONTROL"
        '
        'vcontrol
        '
        Me.vcontrol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.vcontrol.FormattingEnabled = True
        Me.vcontrol.Items.AddRange(New Object() {"Human", "CPU"})
        Me.vcontrol.Location = New System.Drawing.Point(160, 136)
        Me.vcontrol.Name = "vcontrol"
        Me.vcontrol.Size = New System.Drawing.Size(110, 21)
        Me.vcontrol.TabIndex = 7
        '
        'hcontrollabel
        '
        Me.hcontrollabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hcontrollabel.Location = New System.Drawing.Point(296, 138)
        Me.hcontrollabel.Name = "hcontrollabel"
        Me.hcontrollabel.Size = New System.Drawing.Size(150, 20)
        Me.hcontrollabel.TabIndex = 8
        Me.hcontrollabel.Text = "HOME CONTROL"
        '
        'hcontrol
        '
        Me.hcontrol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.hcontrol.FormattingEnabled = True
        Me.hcontrol.Items.AddRange(New Object() {"Human", "CPU"})
        Me.hcontrol.Location = New System.Drawing.Point(446, 136)
        Me.hcontrol.Name = "hcontrol"
        Me.hcontrol.Size = New System.Drawing.Size(110, 21)
        Me.hcontrol.TabIndex = 9
        '
        'StopAutoPeriod
        '
        Me.StopAutoPeriod.Location = New System.Drawing.Point(10, 168)
        Me.StopAutoPeriod.Name = "StopAutoPeriod"
        Me.StopAutoPeriod.Size = New System.Drawing.Size(540, 22)
        Me.StopAutoPeriod.TabIndex = 10
        Me.StopAutoPeriod.Text = "Stop the autopilot at the end of each period"
        Me.StopAutoPeriod.UseVisualStyleBackColor = True
        '
        'TabchangerDISABLE
        '
        Me.TabchangerDISABLE.Location = New System.Drawing.Point(10, 192)
        Me.TabchangerDISABLE.Name = "TabchangerDISABLE"
        Me.TabchangerDISABLE.Size = New System.Drawing.Size(540, 22)
        Me.TabchangerDISABLE.TabIndex = 11
        Me.TabchangerDISABLE.Text = "Keep the game tab (don't switch tabs with possession)"
        Me.TabchangerDISABLE.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(10, 218)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(300, 32)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "FAST SIM (CPU vs CPU, 800%, no sound)"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Headerline
        '
        Me.Headerline.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Headerline.Location = New System.Drawing.Point(8, 4)
        Me.Headerline.Name = "Headerline"
        Me.Headerline.Size = New System.Drawing.Size(1248, 24)
        Me.Headerline.TabIndex = 2
        Me.Headerline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LocaleLine
        '
        Me.LocaleLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocaleLine.Location = New System.Drawing.Point(8, 28)
        Me.LocaleLine.Name = "LocaleLine"
        Me.LocaleLine.Size = New System.Drawing.Size(1248, 18)
        Me.LocaleLine.TabIndex = 3
        Me.LocaleLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(622, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(181, 40)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "VISITOR"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vscoreboard
        '
        Me.vscoreboard.BackColor = System.Drawing.Color.Black
        Me.vscoreboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vscoreboard.ForeColor = System.Drawing.Color.Red
        Me.vscoreboard.Location = New System.Drawing.Point(807, 52)
        Me.vscoreboard.Name = "vscoreboard"
        Me.vscoreboard.Size = New System.Drawing.Size(70, 40)
        Me.vscoreboard.TabIndex = 5
        Me.vscoreboard.Text = "0"
        Me.vscoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clock
        '
        Me.clock.BackColor = System.Drawing.Color.Black
        Me.clock.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clock.ForeColor = System.Drawing.Color.Gold
        Me.clock.Location = New System.Drawing.Point(881, 52)
        Me.clock.Name = "clock"
        Me.clock.Size = New System.Drawing.Size(116, 40)
        Me.clock.TabIndex = 6
        Me.clock.Text = "20:00"
        Me.clock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hscoreboard
        '
        Me.hscoreboard.BackColor = System.Drawing.Color.Black
        Me.hscoreboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hscoreboard.ForeColor = System.Drawing.Color.Red
        Me.hscoreboard.Location = New System.Drawing.Point(1001, 52)
        Me.hscoreboard.Name = "hscoreboard"
        Me.hscoreboard.Size = New System.Drawing.Size(70, 40)
        Me.hscoreboard.TabIndex = 7
        Me.hscoreboard.Text = "0"
        Me.hscoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(1075, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(181, 40)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "HOME"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(622, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 22)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "SHOTS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'vshotscoreboard
        '
        Me.vshotscoreboard.BackColor = System.Drawing.Color.Black
        Me.vshotscoreboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vshotscoreboard.ForeColor = System.Drawing.Color.White
        Me.vshotscoreboard.Location = New System.Drawing.Point(807, 96)
        Me.vshotscoreboard.Name = "vshotscoreboard"
        Me.vshotscoreboard.Size = New System.Drawing.Size(70, 22)
        Me.vshotscoreboard.TabIndex = 10
        Me.vshotscoreboard.Text = "0"
        Me.vshotscoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(881, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 22)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "PERIOD"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'perscoreboard
        '
        Me.perscoreboard.BackColor = System.Drawing.Color.Black
        Me.perscoreboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.perscoreboard.ForeColor = System.Drawing.Color.Gold
        Me.perscoreboard.Location = New System.Drawing.Point(951, 96)
        Me.perscoreboard.Name = "perscoreboard"
        Me.perscoreboard.Size = New System.Drawing.Size(46, 22)
        Me.perscoreboard.TabIndex = 12
        Me.perscoreboard.Text = "1"
        Me.perscoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hshotscoreboard
        '
        Me.hshotscoreboard.BackColor = System.Drawing.Color.Black
        Me.hshotscoreboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hshotscoreboard.ForeColor = System.Drawing.Color.White
        Me.hshotscoreboard.Location = New System.Drawing.Point(1001, 96)
        Me.hshotscoreboard.Name = "hshotscoreboard"
        Me.hshotscoreboard.Size = New System.Drawing.Size(70, 22)
        Me.hshotscoreboard.TabIndex = 13
        Me.hshotscoreboard.Text = "0"
        Me.hshotscoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vppper
        '
        Me.vppper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vppper.Location = New System.Drawing.Point(807, 122)
        Me.vppper.Name = "vppper"
        Me.vppper.Size = New System.Drawing.Size(70, 20)
        Me.vppper.TabIndex = 14
        Me.vppper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vpp0
        '
        Me.vpp0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vpp0.Location = New System.Drawing.Point(881, 122)
        Me.vpp0.Name = "vpp0"
        Me.vpp0.Size = New System.Drawing.Size(116, 20)
        Me.vpp0.TabIndex = 15
        Me.vpp0.Text = "POWER PLAY %"
        Me.vpp0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hppper
        '
        Me.hppper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hppper.Location = New System.Drawing.Point(1001, 122)
        Me.hppper.Name = "hppper"
        Me.hppper.Size = New System.Drawing.Size(70, 20)
        Me.hppper.TabIndex = 16
        Me.hppper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vgk
        '
        Me.vgk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vgk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vgk.Location = New System.Drawing.Point(628, 231)
        Me.vgk.Name = "vgk"
        Me.vgk.Size = New System.Drawing.Size(50, 22)
        Me.vgk.TabIndex = 17
        Me.vgk.Text = "G"
        Me.vgk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vhibb
        '
        Me.vhibb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vhibb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vhibb.Location = New System.Drawing.Point(685, 156)
        Me.vhibb.Name = "vhibb"
        Me.vhibb.Size = New System.Drawing.Size(50, 22)
        Me.vhibb.TabIndex = 18
        Me.vhibb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vhibb.Visible = False
        '
        'vcrease
        '
        Me.vcrease.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vcrease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vcrease.Location = New System.Drawing.Point(685, 231)
        Me.vcrease.Name = "vcrease"
        Me.vcrease.Size = New System.Drawing.Size(50, 22)
        Me.vcrease.TabIndex = 19
        Me.vcrease.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vcrease.Visible = False
        '
        'vlobb
        '
        Me.vlobb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vlobb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vlobb.Location = New System.Drawing.Point(685, 306)
        Me.vlobb.Name = "vlobb"
        Me.vlobb.Size = New System.Drawing.Size(50, 22)
        Me.vlobb.TabIndex = 20
        Me.vlobb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vlobb.Visible = False
        '
        'vhicircle
        '
        Me.vhicircle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vhicircle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vhicircle.Location = New System.Drawing.Point(742, 186)
        Me.vhicircle.Name = "vhicircle"
        Me.vhicircle.Size = New System.Drawing.Size(50, 22)
        Me.vhicircle.TabIndex = 21
        Me.vhicircle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vhicircle.Visible = False
        '
        'vlocircle
        '
        Me.vlocircle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vlocircle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vlocircle.Location = New System.Drawing.Point(742, 276)
        Me.vlocircle.Name = "vlocircle"
        Me.vlocircle.Size = New System.Drawing.Size(50, 22)
        Me.vlocircle.TabIndex = 22
        Me.vlocircle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vlocircle.Visible = False
        '
        'vhiwin
        '
        Me.vhiwin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vhiwin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vhiwin.Location = New System.Drawing.Point(799, 186)
        Me.vhiwin.Name = "vhiwin"
        Me.vhiwin.Size = New System.Drawing.Size(50, 22)
        Me.vhiwin.TabIndex = 23
        Me.vhiwin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vhiwin.Visible = False
        '
        'vmid
        '
        Me.vmid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vmid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vmid.Location = New System.Drawing.Point(799, 231)
        Me.vmid.Name = "vmid"
        Me.vmid.Size = New System.Drawing.Size(50, 22)
        Me.vmid.TabIndex = 24
        Me.vmid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vmid.Visible = False
        '
        'vlowin
        '
        Me.vlowin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vlowin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vlowin.Location = New System.Drawing.Point(799, 276)
        Me.vlowin.Name = "vlowin"
        Me.vlowin.Size = New System.Drawing.Size(50, 22)
        Me.vlowin.TabIndex = 25
        Me.vlowin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.vlowin.Visible = False
        '
        'v2hibb
        '
        Me.v2hibb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2hibb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v2hibb.Location = New System.Drawing.Point(856, 156)
        Me.v2hibb.Name = "v2hibb"
        Me.v2hibb.Size = New System.Drawing.Size(50, 22)
        Me.v2hibb.TabIndex = 26
        Me.v2hibb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.v2hibb.Visible = False
        '
        'v2circlehi
        '
        Me.v2circlehi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2circlehi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v2circlehi.Location = New System.Drawing.Point(856, 186)
        Me.v2circlehi.Name = "v2circlehi"
        Me.v2circlehi.Size = New System.Drawing.Size(50, 22)
        Me.v2circlehi.TabIndex = 27
        Me.v2circlehi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.v2circlehi.Visible = False
        '
        'v2cwinhi
        '
        Me.v2cwinhi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2cwinhi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v2cwinhi.Location = New System.Drawing.Point(856, 216)
        Me.v2cwinhi.Name = "v2cwinhi"
        Me.v2cwinhi.Size = New System.Drawing.Size(50, 22)
        Me.v2cwinhi.TabIndex = 28
        Me.v2cwinhi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.v2cwinhi.Visible = False
        '
        'v2cwinlo
        '
        Me.v2cwinlo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2cwinlo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v2cwinlo.Location = New System.Drawing.Point(856, 246)
        Me.v2cwinlo.Name = "v2cwinlo"
        Me.v2cwinlo.Size = New System.Drawing.Size(50, 22)
        Me.v2cwinlo.TabIndex = 29
        Me.v2cwinlo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.v2cwinlo.Visible = False
        '
        'v2circlelo
        '
        Me.v2circlelo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2circlelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v2circlelo.Location = New System.Drawing.Point(856, 276)
        Me.v2circlelo.Name = "v2circlelo"
        Me.v2circlelo.Size = New System.Drawing.Size(50, 22)
        Me.v2circlelo.TabIndex = 30
        Me.v2circlelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.v2circlelo.Visible = False
        '
        'v2lobb
        '
        Me.v2lobb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.v2lobb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.v2lobb.Location = New System.Drawing.Point(856, 306)
        Me.v2lobb.Name = "v2lobb"
        Me.v2lobb.Size = New System.Drawing.Size(50, 22)
        Me.v2lobb.TabIndex = 31
        Me.v2lobb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.v2lobb.Visible = False
        '
        'center
        '
        Me.center.BackColor = System.Drawing.Color.Black
        Me.center.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.center.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.center.ForeColor = System.Drawing.Color.LightGray
        Me.center.Location = New System.Drawing.Point(913, 231)
        Me.center.Name = "center"
        Me.center.Size = New System.Drawing.Size(50, 22)
        Me.center.TabIndex = 32
        Me.center.Text = "."
        Me.center.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'h3hibb
        '
        Me.h3hibb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.h3hibb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h3hibb.Location = New System.Drawing.Point(970, 156)
        Me.h3hibb.Name = "h3hibb"
        Me.h3hibb.Size = New System.Drawing.Size(50, 22)
        Me.h3hibb.TabIndex = 33
        Me.h3hibb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h3hibb.Visible = False
        '
        'h3circlehi
        '
        Me.h3circlehi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.h3circlehi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h3circlehi.Location = New System.Drawing.Point(970, 186)
        Me.h3circlehi.Name = "h3circlehi"
        Me.h3circlehi.Size = New System.Drawing.Size(50, 22)
        Me.h3circlehi.TabIndex = 34
        Me.h3circlehi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h3circlehi.Visible = False
        '
        'h3cwinhi
        '
        Me.h3cwinhi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.h3cwinhi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h3cwinhi.Location = New System.Drawing.Point(970, 216)
        Me.h3cwinhi.Name = "h3cwinhi"
        Me.h3cwinhi.Size = New System.Drawing.Size(50, 22)
        Me.h3cwinhi.TabIndex = 35
        Me.h3cwinhi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h3cwinhi.Visible = False
        '
        'h3cwinlo
        '
        Me.h3cwinlo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.h3cwinlo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h3cwinlo.Location = New System.Drawing.Point(970, 246)
        Me.h3cwinlo.Name = "h3cwinlo"
        Me.h3cwinlo.Size = New System.Drawing.Size(50, 22)
        Me.h3cwinlo.TabIndex = 36
        Me.h3cwinlo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h3cwinlo.Visible = False
        '
        'h3circlelo
        '
        Me.h3circlelo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.h3circlelo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h3circlelo.Location = New System.Drawing.Point(970, 276)
        Me.h3circlelo.Name = "h3circlelo"
        Me.h3circlelo.Size = New System.Drawing.Size(50, 22)
        Me.h3circlelo.TabIndex = 37
        Me.h3circlelo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h3circlelo.Visible = False
        '
        'h3lobb
        '
        Me.h3lobb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.h3lobb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.h3lobb.Location = New System.Drawing.Point(970, 306)
        Me.h3lobb.Name = "h3lobb"
        Me.h3lobb.Size = New System.Drawing.Size(50, 22)
        Me.h3lobb.TabIndex = 38
        Me.h3lobb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h3lobb.Visible = False
        '
        'hhiwin
        '
        Me.hhiwin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hhiwin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hhiwin.Location = New System.Drawing.Point(1027, 186)
        Me.hhiwin.Name = "hhiwin"
        Me.hhiwin.Size = New System.Drawing.Size(50, 22)
        Me.hhiwin.TabIndex = 39
        Me.hhiwin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hhiwin.Visible = False
        '
        'hmid
        '
        Me.hmid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hmid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hmid.Location = New System.Drawing.Point(1027, 231)
        Me.hmid.Name = "hmid"
        Me.hmid.Size = New System.Drawing.Size(50, 22)
        Me.hmid.TabIndex = 40
        Me.hmid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hmid.Visible = False
        '
        'hlowin
        '
        Me.hlowin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hlowin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hlowin.Location = New System.Drawing.Point(1027, 276)
        Me.hlowin.Name = "hlowin"
        Me.hlowin.Size = New System.Drawing.Size(50, 22)
        Me.hlowin.TabIndex = 41
        Me.hlowin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hlowin.Visible = False
        '
        'hhicircle
        '
        Me.hhicircle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hhicircle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hhicircle.Location = New System.Drawing.Point(1084, 186)
        Me.hhicircle.Name = "hhicircle"
        Me.hhicircle.Size = New System.Drawing.Size(50, 22)
        Me.hhicircle.TabIndex = 42
        Me.hhicircle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hhicircle.Visible = False
        '
        'hlocircle
        '
        Me.hlocircle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hlocircle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hlocircle.Location = New System.Drawing.Point(1084, 276)
        Me.hlocircle.Name = "hlocircle"
        Me.hlocircle.Size = New System.Drawing.Size(50, 22)
        Me.hlocircle.TabIndex = 43
        Me.hlocircle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hlocircle.Visible = False
        '
        'hhibb
        '
        Me.hhibb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hhibb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hhibb.Location = New System.Drawing.Point(1141, 156)
        Me.hhibb.Name = "hhibb"
        Me.hhibb.Size = New System.Drawing.Size(50, 22)
        Me.hhibb.TabIndex = 44
        Me.hhibb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hhibb.Visible = False
        '
        'hcrease
        '
        Me.hcrease.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hcrease.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hcrease.Location = New System.Drawing.Point(1141, 231)
        Me.hcrease.Name = "hcrease"
        Me.hcrease.Size = New System.Drawing.Size(50, 22)
        Me.hcrease.TabIndex = 45
        Me.hcrease.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hcrease.Visible = False
        '
        'hlobb
        '
        Me.hlobb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hlobb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hlobb.Location = New System.Drawing.Point(1141, 306)
        Me.hlobb.Name = "hlobb"
        Me.hlobb.Size = New System.Drawing.Size(50, 22)
        Me.hlobb.TabIndex = 46
        Me.hlobb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hlobb.Visible = False
        '
        'hgk
        '
        Me.hgk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hgk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hgk.Location = New System.Drawing.Point(1198, 231)
        Me.hgk.Name = "hgk"
        Me.hgk.Size = New System.Drawing.Size(50, 22)
        Me.hgk.TabIndex = 47
        Me.hgk.Text = "G"
        Me.hgk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pxp
        '
        Me.pxp.BackColor = System.Drawing.Color.White
        Me.pxp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pxp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pxp.Location = New System.Drawing.Point(622, 338)
        Me.pxp.Name = "pxp"
        Me.pxp.Size = New System.Drawing.Size(634, 72)
        Me.pxp.TabIndex = 48
        '
        'reddiceshow
        '
        Me.reddiceshow.BackColor = System.Drawing.Color.Red
        Me.reddiceshow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.reddiceshow.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reddiceshow.ForeColor = System.Drawing.Color.White
        Me.reddiceshow.Location = New System.Drawing.Point(622, 418)
        Me.reddiceshow.Name = "reddiceshow"
        Me.reddiceshow.Size = New System.Drawing.Size(40, 40)
        Me.reddiceshow.TabIndex = 49
        Me.reddiceshow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'whitediceshow
        '
        Me.whitediceshow.BackColor = System.Drawing.Color.White
        Me.whitediceshow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.whitediceshow.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.whitediceshow.ForeColor = System.Drawing.Color.Black
        Me.whitediceshow.Location = New System.Drawing.Point(666, 418)
        Me.whitediceshow.Name = "whitediceshow"
        Me.whitediceshow.Size = New System.Drawing.Size(40, 40)
        Me.whitediceshow.TabIndex = 50
        Me.whitediceshow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'yellowdiceshow
        '
        Me.yellowdiceshow.BackColor = System.Drawing.Color.Yellow
        Me.yellowdiceshow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.yellowdiceshow.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.yellowdiceshow.ForeColor = System.Drawing.Color.Black
        Me.yellowdiceshow.Location = New System.Drawing.Point(710, 418)
        Me.yellowdiceshow.Name = "yellowdiceshow"
        Me.yellowdiceshow.Size = New System.Drawing.Size(40, 40)
        Me.yellowdiceshow.TabIndex = 51
        Me.yellowdiceshow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ROLLBUTTON
        '
        Me.ROLLBUTTON.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ROLLBUTTON.Location = New System.Drawing.Point(758, 418)
        Me.ROLLBUTTON.Name = "ROLLBUTTON"
        Me.ROLLBUTTON.Size = New System.Drawing.Size(180, 40)
        Me.ROLLBUTTON.TabIndex = 52
        Me.ROLLBUTTON.Text = "ROLL"
        Me.ROLLBUTTON.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(946, 418)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(140, 40)
        Me.CheckBox1.TabIndex = 53
        Me.CheckBox1.Text = "AUTOPILOT"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PLAYERSELECTOR
        '
        Me.PLAYERSELECTOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PLAYERSELECTOR.FormattingEnabled = True
        Me.PLAYERSELECTOR.Location = New System.Drawing.Point(1092, 428)
        Me.PLAYERSELECTOR.Name = "PLAYERSELECTOR"
        Me.PLAYERSELECTOR.Size = New System.Drawing.Size(164, 21)
        Me.PLAYERSELECTOR.TabIndex = 54
        Me.PLAYERSELECTOR.Visible = False
        '
        'vtempopanel
        '
        Me.vtempopanel.Controls.Add(Me.vnametempo)
        Me.vtempopanel.Controls.Add(Me.VSTRATEGYBOX)
        Me.vtempopanel.Controls.Add(Me.vtempotext)
        Me.vtempopanel.Controls.Add(Me.vtempobox)
        Me.vtempopanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vtempopanel.Location = New System.Drawing.Point(622, 466)
        Me.vtempopanel.Name = "vtempopanel"
        Me.vtempopanel.Size = New System.Drawing.Size(313, 72)
        Me.vtempopanel.TabIndex = 55
        '
        'vnametempo
        '
        Me.vnametempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vnametempo.Location = New System.Drawing.Point(6, 6)
        Me.vnametempo.Name = "vnametempo"
        Me.vnametempo.Size = New System.Drawing.Size(250, 20)
        Me.vnametempo.TabIndex = 0
        '
        'VSTRATEGYBOX
        '
        Me.VSTRATEGYBOX.BackColor = System.Drawing.Color.Black
        Me.VSTRATEGYBOX.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VSTRATEGYBOX.ForeColor = System.Drawing.Color.White
        Me.VSTRATEGYBOX.Location = New System.Drawing.Point(272, 6)
        Me.VSTRATEGYBOX.Name = "VSTRATEGYBOX"
        Me.VSTRATEGYBOX.Size = New System.Drawing.Size(30, 22)
        Me.VSTRATEGYBOX.TabIndex = 1
        Me.VSTRATEGYBOX.Text = "N"
        Me.VSTRATEGYBOX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vtempotext
        '
        Me.vtempotext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vtempotext.Location = New System.Drawing.Point(6, 40)
        Me.vtempotext.Name = "vtempotext"
        Me.vtempotext.Size = New System.Drawing.Size(60, 20)
        Me.vtempotext.TabIndex = 2
        Me.vtempotext.Text = "TEMPO:"
        Me.vtempotext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'vtempobox
        '
        Me.vtempobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.vtempobox.FormattingEnabled = True
        Me.vtempobox.Items.AddRange(New Object() {"Normal", "Aggressive", "Conservative"})
        Me.vtempobox.Location = New System.Drawing.Point(70, 38)
        Me.vtempobox.Name = "vtempobox"
        Me.vtempobox.Size = New System.Drawing.Size(160, 21)
        Me.vtempobox.TabIndex = 3
        '
        'htempopanel
        '
        Me.htempopanel.Controls.Add(Me.hnametempo)
        Me.htempopanel.Controls.Add(Me.HSTRATEGYBOX)
        Me.htempopanel.Controls.Add(Me.htempotext)
        Me.htempopanel.Controls.Add(Me.htempobox)
        Me.htempopanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.htempopanel.Location = New System.Drawing.Point(943, 466)
        Me.htempopanel.Name = "htempopanel"
        Me.htempopanel.Size = New System.Drawing.Size(313, 72)
        Me.htempopanel.TabIndex = 56
        '
        'hnametempo
        '
        Me.hnametempo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hnametempo.Location = New System.Drawing.Point(6, 6)
        Me.hnametempo.Name = "hnametempo"
        Me.hnametempo.Size = New System.Drawing.Size(250, 20)
        Me.hnametempo.TabIndex = 0
        '
        'HSTRATEGYBOX
        '
        Me.HSTRATEGYBOX.BackColor = System.Drawing.Color.Black
        Me.HSTRATEGYBOX.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HSTRATEGYBOX.ForeColor = System.Drawing.Color.White
        Me.HSTRATEGYBOX.Location = New System.Drawing.Point(272, 6)
        Me.HSTRATEGYBOX.Name = "HSTRATEGYBOX"
        Me.HSTRATEGYBOX.Size = New System.Drawing.Size(30, 22)
        Me.HSTRATEGYBOX.TabIndex = 1
        Me.HSTRATEGYBOX.Text = "N"
        Me.HSTRATEGYBOX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'htempotext
        '
        Me.htempotext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htempotext.Location = New System.Drawing.Point(6, 40)
        Me.htempotext.Name = "htempotext"
        Me.htempotext.Size = New System.Drawing.Size(60, 20)
        Me.htempotext.TabIndex = 2
        Me.htempotext.Text = "TEMPO:"
        Me.htempotext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'htempobox
        '
        Me.htempobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.htempobox.FormattingEnabled = True
        Me.htempobox.Items.AddRange(New Object() {"Normal", "Aggressive", "Conservative"})
        Me.htempobox.Location = New System.Drawing.Point(70, 38)
        Me.htempobox.Name = "htempobox"
        Me.htempobox.Size = New System.Drawing.Size(160, 21)
        Me.htempobox.TabIndex = 3
        '
        'changevgoalie
        '
        Me.changevgoalie.Location = New System.Drawing.Point(622, 546)
        Me.changevgoalie.Name = "changevgoalie"
        Me.changevgoalie.Size = New System.Drawing.Size(152, 30)
        Me.changevgoalie.TabIndex = 57
        Me.changevgoalie.Text = "CHANGE G"
        Me.changevgoalie.UseVisualStyleBackColor = True
        Me.changevgoalie.Visible = False
        '
        'vpull
        '
        Me.vpull.Location = New System.Drawing.Point(780, 546)
        Me.vpull.Name = "vpull"
        Me.vpull.Size = New System.Drawing.Size(152, 30)
        Me.vpull.TabIndex = 58
        Me.vpull.Text = "PULL GOALIE"
        Me.vpull.UseVisualStyleBackColor = True
        Me.vpull.Visible = False
        '
        'Changehgoalie
        '
        Me.Changehgoalie.Location = New System.Drawing.Point(943, 546)
        Me.Changehgoalie.Name = "Changehgoalie"
        Me.Changehgoalie.Size = New System.Drawing.Size(152, 30)
        Me.Changehgoalie.TabIndex = 59
        Me.Changehgoalie.Text = "CHANGE G"
        Me.Changehgoalie.UseVisualStyleBackColor = True
        Me.Changehgoalie.Visible = False
        '
        'hpull
        '
        Me.hpull.Location = New System.Drawing.Point(1101, 546)
        Me.hpull.Name = "hpull"
        Me.hpull.Size = New System.Drawing.Size(152, 30)
        Me.hpull.TabIndex = 60
        Me.hpull.Text = "PULL GOALIE"
        Me.hpull.UseVisualStyleBackColor = True
        Me.hpull.Visible = False
        '
        'vboxtitle
        '
        Me.vboxtitle.BackColor = System.Drawing.Color.DimGray
        Me.vboxtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vboxtitle.ForeColor = System.Drawing.Color.White
        Me.vboxtitle.Location = New System.Drawing.Point(622, 584)
        Me.vboxtitle.Name = "vboxtitle"
        Me.vboxtitle.Size = New System.Drawing.Size(313, 20)
        Me.vboxtitle.TabIndex = 61
        Me.vboxtitle.Text = "PENALTY BOX"
        Me.vboxtitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vbox1
        '
        Me.vbox1.BackColor = System.Drawing.Color.Black
        Me.vbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vbox1.ForeColor = System.Drawing.Color.Yellow
        Me.vbox1.Location = New System.Drawing.Point(622, 604)
        Me.vbox1.Name = "vbox1"
        Me.vbox1.Size = New System.Drawing.Size(313, 17)
        Me.vbox1.TabIndex = 62
        '
        'vbox2
        '
        Me.vbox2.BackColor = System.Drawing.Color.Black
        Me.vbox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vbox2.ForeColor = System.Drawing.Color.Yellow
        Me.vbox2.Location = New System.Drawing.Point(622, 621)
        Me.vbox2.Name = "vbox2"
        Me.vbox2.Size = New System.Drawing.Size(313, 17)
        Me.vbox2.TabIndex = 63
        '
        'vbox3
        '
        Me.vbox3.BackColor = System.Drawing.Color.Black
        Me.vbox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vbox3.ForeColor = System.Drawing.Color.Yellow
        Me.vbox3.Location = New System.Drawing.Point(622, 638)
        Me.vbox3.Name = "vbox3"
        Me.vbox3.Size = New System.Drawing.Size(313, 17)
        Me.vbox3.TabIndex = 64
        '
        'vbox4
        '
        Me.vbox4.BackColor = System.Drawing.Color.Black
        Me.vbox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vbox4.ForeColor = System.Drawing.Color.Yellow
        Me.vbox4.Location = New System.Drawing.Point(622, 655)
        Me.vbox4.Name = "vbox4"
        Me.vbox4.Size = New System.Drawing.Size(313, 17)
        Me.vbox4.TabIndex = 65
        '
        'hboxtitle
        '
        Me.hboxtitle.BackColor = System.Drawing.Color.DimGray
        Me.hboxtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hboxtitle.ForeColor = System.Drawing.Color.White
        Me.hboxtitle.Location = New System.Drawing.Point(943, 584)
        Me.hboxtitle.Name = "hboxtitle"
        Me.hboxtitle.Size = New System.Drawing.Size(313, 20)
        Me.hboxtitle.TabIndex = 66
        Me.hboxtitle.Text = "PENALTY BOX"
        Me.hboxtitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hbox1
        '
        Me.hbox1.BackColor = System.Drawing.Color.Black
        Me.hbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbox1.ForeColor = System.Drawing.Color.Yellow
        Me.hbox1.Location = New System.Drawing.Point(943, 604)
        Me.hbox1.Name = "hbox1"
        Me.hbox1.Size = New System.Drawing.Size(313, 17)
        Me.hbox1.TabIndex = 67
        '
        'hbox2
        '
        Me.hbox2.BackColor = System.Drawing.Color.Black
        Me.hbox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbox2.ForeColor = System.Drawing.Color.Yellow
        Me.hbox2.Location = New System.Drawing.Point(943, 621)
        Me.hbox2.Name = "hbox2"
        Me.hbox2.Size = New System.Drawing.Size(313, 17)
        Me.hbox2.TabIndex = 68
        '
        'hbox3
        '
        Me.hbox3.BackColor = System.Drawing.Color.Black
        Me.hbox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbox3.ForeColor = System.Drawing.Color.Yellow
        Me.hbox3.Location = New System.Drawing.Point(943, 638)
        Me.hbox3.Name = "hbox3"
        Me.hbox3.Size = New System.Drawing.Size(313, 17)
        Me.hbox3.TabIndex = 69
        '
        'hbox4
        '
        Me.hbox4.BackColor = System.Drawing.Color.Black
        Me.hbox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hbox4.ForeColor = System.Drawing.Color.Yellow
        Me.hbox4.Location = New System.Drawing.Point(943, 655)
        Me.hbox4.Name = "hbox4"
        Me.hbox4.Size = New System.Drawing.Size(313, 17)
        Me.hbox4.TabIndex = 70
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(622, 690)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(122, 40)
        Me.Button2.TabIndex = 71
        Me.Button2.Text = "TEAM SELECT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(750, 690)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(122, 40)
        Me.Button4.TabIndex = 72
        Me.Button4.Text = "SAVE STATS"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(878, 690)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(122, 40)
        Me.Button5.TabIndex = 73
        Me.Button5.Text = "OPTIONS"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(1006, 690)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(122, 40)
        Me.Button3.TabIndex = 74
        Me.Button3.Text = "SOUND: ON"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1134, 690)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 40)
        Me.Button1.TabIndex = 75
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Scoretab
        '
        Me.Scoretab.Controls.Add(Me.TabPage1)
        Me.Scoretab.Controls.Add(Me.TabPage2)
        Me.Scoretab.Controls.Add(Me.TabPage3)
        Me.Scoretab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scoretab.Location = New System.Drawing.Point(8, 50)
        Me.Scoretab.Name = "Scoretab"
        Me.Scoretab.SelectedIndex = 0
        Me.Scoretab.Size = New System.Drawing.Size(604, 706)
        Me.Scoretab.TabIndex = 76
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.visitorname)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.visitoroffense)
        Me.TabPage1.Controls.Add(Me.voscoresheet)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.visitordefense)
        Me.TabPage1.Controls.Add(Me.vdscoresheet)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.visitorgoalie)
        Me.TabPage1.Controls.Add(Me.vgscoresheet)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(596, 678)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "VISITOR"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'visitorname
        '
        Me.visitorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visitorname.Location = New System.Drawing.Point(6, 6)
        Me.visitorname.Name = "visitorname"
        Me.visitorname.Size = New System.Drawing.Size(584, 30)
        Me.visitorname.TabIndex = 0
        Me.visitorname.Text = "VISITOR"
        Me.visitorname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(584, 6)
        Me.Label3.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(584, 18)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "FORWARDS"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'visitoroffense
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitoroffense.AllowUserToAddRows = False
        Me.visitoroffense.AllowUserToDeleteRows = False
        Me.visitoroffense.AllowUserToResizeRows = False
        Me.visitoroffense.BackgroundColor = System.Drawing.Color.White
        Me.visitoroffense.ColumnHeadersHeight = 20
        Me.visitoroffense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.visitoroffense.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn88, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.plusminus, Me.Penalty})
        Me.visitoroffense.DefaultCellStyle = DataGridViewCellStyle2
        Me.visitoroffense.Location = New System.Drawing.Point(6, 70)
        Me.visitoroffense.Name = "visitoroffense"
        Me.visitoroffense.ReadOnly = True
        Me.visitoroffense.RowHeadersVisible = False
        Me.visitoroffense.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.visitoroffense.Size = New System.Drawing.Size(298, 174)
        Me.visitoroffense.TabIndex = 3
        '
        'DataGridViewTextBoxColumn88
        '
        Me.DataGridViewTextBoxColumn88.HeaderText = "NAME"
        Me.DataGridViewTextBoxColumn88.Name = "DataGridViewTextBoxColumn88"
        Me.DataGridViewTextBoxColumn88.ReadOnly = True
        Me.DataGridViewTextBoxColumn88.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn88.Width = 158
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "LN"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 30
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "SHT"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 36
        '
        'plusminus
        '
        Me.plusminus.HeaderText = "+/-"
        Me.plusminus.Name = "plusminus"
        Me.plusminus.ReadOnly = True
        Me.plusminus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.plusminus.Width = 36
        '
        'Penalty
        '
        Me.Penalty.HeaderText = "PIM"
        Me.Penalty.Name = "Penalty"
        Me.Penalty.ReadOnly = True
        Me.Penalty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Penalty.Width = 36
        '
        'voscoresheet
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.voscoresheet.AllowUserToAddRows = False
        Me.voscoresheet.AllowUserToDeleteRows = False
        Me.voscoresheet.AllowUserToResizeRows = False
        Me.voscoresheet.BackgroundColor = System.Drawing.Color.Black
        Me.voscoresheet.ColumnHeadersHeight = 20
        Me.voscoresheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.voscoresheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.voscoresheet.DefaultCellStyle = DataGridViewCellStyle3
        Me.voscoresheet.Location = New System.Drawing.Point(310, 70)
        Me.voscoresheet.Name = "voscoresheet"
        Me.voscoresheet.ReadOnly = True
        Me.voscoresheet.RowHeadersVisible = False
        Me.voscoresheet.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.voscoresheet.Size = New System.Drawing.Size(280, 174)
        Me.voscoresheet.TabIndex = 4
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 34
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "G"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 34
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "A"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 34
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "P"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 34
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 34
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 34
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "NOTES"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 74
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 252)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(584, 18)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "DEFENSE"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'visitordefense
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitordefense.AllowUserToAddRows = False
        Me.visitordefense.AllowUserToDeleteRows = False
        Me.visitordefense.AllowUserToResizeRows = False
        Me.visitordefense.BackgroundColor = System.Drawing.Color.White
        Me.visitordefense.ColumnHeadersHeight = 20
        Me.visitordefense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.visitordefense.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43})
        Me.visitordefense.DefaultCellStyle = DataGridViewCellStyle4
        Me.visitordefense.Location = New System.Drawing.Point(6, 272)
        Me.visitordefense.Name = "visitordefense"
        Me.visitordefense.ReadOnly = True
        Me.visitordefense.RowHeadersVisible = False
        Me.visitordefense.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.visitordefense.Size = New System.Drawing.Size(298, 174)
        Me.visitordefense.TabIndex = 6
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "NAME"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn39.Width = 158
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "LN"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn40.Width = 30
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "SHT"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn41.Width = 36
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn42.Width = 36
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn43.Width = 36
        '
        'vdscoresheet
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.vdscoresheet.AllowUserToAddRows = False
        Me.vdscoresheet.AllowUserToDeleteRows = False
        Me.vdscoresheet.AllowUserToResizeRows = False
        Me.vdscoresheet.BackgroundColor = System.Drawing.Color.Black
        Me.vdscoresheet.ColumnHeadersHeight = 20
        Me.vdscoresheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.vdscoresheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column1, Me.DataGridViewTextBoxColumn5, Me.Column2})
        Me.vdscoresheet.DefaultCellStyle = DataGridViewCellStyle5
        Me.vdscoresheet.Location = New System.Drawing.Point(310, 272)
        Me.vdscoresheet.Name = "vdscoresheet"
        Me.vdscoresheet.ReadOnly = True
        Me.vdscoresheet.RowHeadersVisible = False
        Me.vdscoresheet.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.vdscoresheet.Size = New System.Drawing.Size(280, 174)
        Me.vdscoresheet.TabIndex = 7
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 34
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "G"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 34
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "A"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 34
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "P"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 34
        '
        'Column1
        '
        Me.Column1.HeaderText = "+/-"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 34
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 34
        '
        'Column2
        '
        Me.Column2.HeaderText = "NOTES"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 74
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 454)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(584, 18)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "GOALIES"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'visitorgoalie
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitorgoalie.AllowUserToAddRows = False
        Me.visitorgoalie.AllowUserToDeleteRows = False
        Me.visitorgoalie.AllowUserToResizeRows = False
        Me.visitorgoalie.BackgroundColor = System.Drawing.Color.White
        Me.visitorgoalie.ColumnHeadersHeight = 20
        Me.visitorgoalie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.visitorgoalie.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.visitorgoalie.DefaultCellStyle = DataGridViewCellStyle6
        Me.visitorgoalie.Location = New System.Drawing.Point(6, 474)
        Me.visitorgoalie.Name = "visitorgoalie"
        Me.visitorgoalie.ReadOnly = True
        Me.visitorgoalie.RowHeadersVisible = False
        Me.visitorgoalie.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.visitorgoalie.Size = New System.Drawing.Size(298, 69)
        Me.visitorgoalie.TabIndex = 9
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "GOALIE"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 158
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "RTG"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 70
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "HOT"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Width = 68
        '
        'vgscoresheet
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.vgscoresheet.AllowUserToAddRows = False
        Me.vgscoresheet.AllowUserToDeleteRows = False
        Me.vgscoresheet.AllowUserToResizeRows = False
        Me.vgscoresheet.BackgroundColor = System.Drawing.Color.Black
        Me.vgscoresheet.ColumnHeadersHeight = 20
        Me.vgscoresheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.vgscoresheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31})
        Me.vgscoresheet.DefaultCellStyle = DataGridViewCellStyle7
        Me.vgscoresheet.Location = New System.Drawing.Point(310, 474)
        Me.vgscoresheet.Name = "vgscoresheet"
        Me.vgscoresheet.ReadOnly = True
        Me.vgscoresheet.RowHeadersVisible = False
        Me.vgscoresheet.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.vgscoresheet.Size = New System.Drawing.Size(170, 69)
        Me.vgscoresheet.TabIndex = 10
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "GA"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn28.Width = 42
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Width = 42
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "SV"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn30.Width = 42
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "SV%"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn31.Width = 42
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.homename)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Homeoffense)
        Me.TabPage2.Controls.Add(Me.hoscoresheet)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Homedefense)
        Me.TabPage2.Controls.Add(Me.hdscoresheet)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Homegoalie)
        Me.TabPage2.Controls.Add(Me.hgscoresheet)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(596, 678)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "HOME"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'homename
        '
        Me.homename.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.homename.Location = New System.Drawing.Point(6, 6)
        Me.homename.Name = "homename"
        Me.homename.Size = New System.Drawing.Size(584, 30)
        Me.homename.TabIndex = 0
        Me.homename.Text = "HOME"
        Me.homename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(584, 6)
        Me.Label7.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(584, 18)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "FORWARDS"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Homeoffense
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Homeoffense.AllowUserToAddRows = False
        Me.Homeoffense.AllowUserToDeleteRows = False
        Me.Homeoffense.AllowUserToResizeRows = False
        Me.Homeoffense.BackgroundColor = System.Drawing.Color.White
        Me.Homeoffense.ColumnHeadersHeight = 20
        Me.Homeoffense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Homeoffense.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn55})
        Me.Homeoffense.DefaultCellStyle = DataGridViewCellStyle8
        Me.Homeoffense.Location = New System.Drawing.Point(6, 70)
        Me.Homeoffense.Name = "Homeoffense"
        Me.Homeoffense.ReadOnly = True
        Me.Homeoffense.RowHeadersVisible = False
        Me.Homeoffense.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Homeoffense.Size = New System.Drawing.Size(298, 174)
        Me.Homeoffense.TabIndex = 3
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "NAME"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn51.Width = 158
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.HeaderText = "LN"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn52.Width = 30
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.HeaderText = "SHT"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn53.Width = 36
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn54.Width = 36
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn55.Width = 36
        '
        'hoscoresheet
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.hoscoresheet.AllowUserToAddRows = False
        Me.hoscoresheet.AllowUserToDeleteRows = False
        Me.hoscoresheet.AllowUserToResizeRows = False
        Me.hoscoresheet.BackgroundColor = System.Drawing.Color.Black
        Me.hoscoresheet.ColumnHeadersHeight = 20
        Me.hoscoresheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.hoscoresheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38})
        Me.hoscoresheet.DefaultCellStyle = DataGridViewCellStyle9
        Me.hoscoresheet.Location = New System.Drawing.Point(310, 70)
        Me.hoscoresheet.Name = "hoscoresheet"
        Me.hoscoresheet.ReadOnly = True
        Me.hoscoresheet.RowHeadersVisible = False
        Me.hoscoresheet.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.hoscoresheet.Size = New System.Drawing.Size(280, 174)
        Me.hoscoresheet.TabIndex = 4
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn32.Width = 34
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "G"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn33.Width = 34
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "A"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn34.Width = 34
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "P"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn35.Width = 34
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn36.Width = 34
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn37.Width = 34
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "NOTES"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn38.Width = 74
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 252)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(584, 18)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "DEFENSE"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Homedefense
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Homedefense.AllowUserToAddRows = False
        Me.Homedefense.AllowUserToDeleteRows = False
        Me.Homedefense.AllowUserToResizeRows = False
        Me.Homedefense.BackgroundColor = System.Drawing.Color.White
        Me.Homedefense.ColumnHeadersHeight = 20
        Me.Homedefense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Homedefense.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19})
        Me.Homedefense.DefaultCellStyle = DataGridViewCellStyle10
        Me.Homedefense.Location = New System.Drawing.Point(6, 272)
        Me.Homedefense.Name = "Homedefense"
        Me.Homedefense.ReadOnly = True
        Me.Homedefense.RowHeadersVisible = False
        Me.Homedefense.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Homedefense.Size = New System.Drawing.Size(298, 174)
        Me.Homedefense.TabIndex = 6
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "NAME"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 158
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "LN"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 30
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "SHT"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 36
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 36
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 36
        '
        'hdscoresheet
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.hdscoresheet.AllowUserToAddRows = False
        Me.hdscoresheet.AllowUserToDeleteRows = False
        Me.hdscoresheet.AllowUserToResizeRows = False
        Me.hdscoresheet.BackgroundColor = System.Drawing.Color.Black
        Me.hdscoresheet.ColumnHeadersHeight = 20
        Me.hdscoresheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.hdscoresheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50})
        Me.hdscoresheet.DefaultCellStyle = DataGridViewCellStyle11
        Me.hdscoresheet.Location = New System.Drawing.Point(310, 272)
        Me.hdscoresheet.Name = "hdscoresheet"
        Me.hdscoresheet.ReadOnly = True
        Me.hdscoresheet.RowHeadersVisible = False
        Me.hdscoresheet.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.hdscoresheet.Size = New System.Drawing.Size(280, 174)
        Me.hdscoresheet.TabIndex = 7
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn44.Width = 34
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "G"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn45.Width = 34
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "A"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn46.Width = 34
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "P"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn47.Width = 34
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "+/-"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn48.Width = 34
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "PIM"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn49.Width = 34
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "NOTES"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn50.Width = 74
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 454)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(584, 18)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "GOALIES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Homegoalie
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Homegoalie.AllowUserToAddRows = False
        Me.Homegoalie.AllowUserToDeleteRows = False
        Me.Homegoalie.AllowUserToResizeRows = False
        Me.Homegoalie.BackgroundColor = System.Drawing.Color.White
        Me.Homegoalie.ColumnHeadersHeight = 20
        Me.Homegoalie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Homegoalie.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27})
        Me.Homegoalie.DefaultCellStyle = DataGridViewCellStyle12
        Me.Homegoalie.Location = New System.Drawing.Point(6, 474)
        Me.Homegoalie.Name = "Homegoalie"
        Me.Homegoalie.ReadOnly = True
        Me.Homegoalie.RowHeadersVisible = False
        Me.Homegoalie.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Homegoalie.Size = New System.Drawing.Size(298, 69)
        Me.Homegoalie.TabIndex = 9
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "GOALIE"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn25.Width = 158
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "RTG"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn26.Width = 70
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "HOT"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn27.Width = 68
        '
        'hgscoresheet
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Silver
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.hgscoresheet.AllowUserToAddRows = False
        Me.hgscoresheet.AllowUserToDeleteRows = False
        Me.hgscoresheet.AllowUserToResizeRows = False
        Me.hgscoresheet.BackgroundColor = System.Drawing.Color.Black
        Me.hgscoresheet.ColumnHeadersHeight = 20
        Me.hgscoresheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.hgscoresheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.Column4})
        Me.hgscoresheet.DefaultCellStyle = DataGridViewCellStyle13
        Me.hgscoresheet.Location = New System.Drawing.Point(310, 474)
        Me.hgscoresheet.Name = "hgscoresheet"
        Me.hgscoresheet.ReadOnly = True
        Me.hgscoresheet.RowHeadersVisible = False
        Me.hgscoresheet.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.hgscoresheet.Size = New System.Drawing.Size(170, 69)
        Me.hgscoresheet.TabIndex = 10
        '
        'Column3
        '
        Me.Column3.HeaderText = "GA"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 42
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "SH"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 42
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "SV"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 42
        '
        'Column4
        '
        Me.Column4.HeaderText = "SV%"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 42
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TeamStatBox)
        Me.TabPage3.Controls.Add(Me.Scoresummary)
        Me.TabPage3.Controls.Add(Me.gamesummary)
        Me.TabPage3.Controls.Add(Me.Pensummary)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(596, 678)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "GAME"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TeamStatBox
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TeamStatBox.AllowUserToAddRows = False
        Me.TeamStatBox.AllowUserToDeleteRows = False
        Me.TeamStatBox.AllowUserToResizeRows = False
        Me.TeamStatBox.BackgroundColor = System.Drawing.Color.Black
        Me.TeamStatBox.ColumnHeadersHeight = 20
        Me.TeamStatBox.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.TeamStatBox.ColumnHeadersVisible = False
        Me.TeamStatBox.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.Column5})
        Me.TeamStatBox.DefaultCellStyle = DataGridViewCellStyle14
        Me.TeamStatBox.GridColor = System.Drawing.Color.Black
        Me.TeamStatBox.Location = New System.Drawing.Point(6, 6)
        Me.TeamStatBox.Name = "TeamStatBox"
        Me.TeamStatBox.ReadOnly = True
        Me.TeamStatBox.RowHeadersVisible = False
        Me.TeamStatBox.RowTemplate.Height = 20
        Me.TeamStatBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TeamStatBox.Size = New System.Drawing.Size(256, 196)
        Me.TeamStatBox.TabIndex = 0
        '
        'Column7
        '
        Me.Column7.HeaderText = ""
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 8
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.HeaderText = ""
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn56.Width = 72
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "1"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        Me.DataGridViewTextBoxColumn57.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn57.Width = 36
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "2"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn58.Width = 36
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "3"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn59.Width = 36
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.HeaderText = "O"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn60.Width = 30
        '
        'Column5
        '
        Me.Column5.HeaderText = "T"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 36
        '
        'Scoresummary
        '
        Me.Scoresummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scoresummary.Location = New System.Drawing.Point(268, 6)
        Me.Scoresummary.Multiline = True
        Me.Scoresummary.Name = "Scoresummary"
        Me.Scoresummary.ReadOnly = True
        Me.Scoresummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Scoresummary.Size = New System.Drawing.Size(322, 196)
        Me.Scoresummary.TabIndex = 1
        '
        'gamesummary
        '
        Me.gamesummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gamesummary.Location = New System.Drawing.Point(6, 208)
        Me.gamesummary.Multiline = True
        Me.gamesummary.Name = "gamesummary"
        Me.gamesummary.ReadOnly = True
        Me.gamesummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gamesummary.Size = New System.Drawing.Size(584, 290)
        Me.gamesummary.TabIndex = 2
        '
        'Pensummary
        '
        Me.Pensummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pensummary.Location = New System.Drawing.Point(6, 504)
        Me.Pensummary.Multiline = True
        Me.Pensummary.Name = "Pensummary"
        Me.Pensummary.ReadOnly = True
        Me.Pensummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pensummary.Size = New System.Drawing.Size(584, 166)
        Me.Pensummary.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(622, 148)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 184)
        Me.Panel1.TabIndex = 77
        '
        'GameScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.SavePanel)
        Me.Controls.Add(Me.optionpanel)
        Me.Controls.Add(Me.Headerline)
        Me.Controls.Add(Me.LocaleLine)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.vscoreboard)
        Me.Controls.Add(Me.clock)
        Me.Controls.Add(Me.hscoreboard)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.vshotscoreboard)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.perscoreboard)
        Me.Controls.Add(Me.hshotscoreboard)
        Me.Controls.Add(Me.vppper)
        Me.Controls.Add(Me.vpp0)
        Me.Controls.Add(Me.hppper)
        Me.Controls.Add(Me.vgk)
        Me.Controls.Add(Me.vhibb)
        Me.Controls.Add(Me.vcrease)
        Me.Controls.Add(Me.vlobb)
        Me.Controls.Add(Me.vhicircle)
        Me.Controls.Add(Me.vlocircle)
        Me.Controls.Add(Me.vhiwin)
        Me.Controls.Add(Me.vmid)
        Me.Controls.Add(Me.vlowin)
        Me.Controls.Add(Me.v2hibb)
        Me.Controls.Add(Me.v2circlehi)
        Me.Controls.Add(Me.v2cwinhi)
        Me.Controls.Add(Me.v2cwinlo)
        Me.Controls.Add(Me.v2circlelo)
        Me.Controls.Add(Me.v2lobb)
        Me.Controls.Add(Me.center)
        Me.Controls.Add(Me.h3hibb)
        Me.Controls.Add(Me.h3circlehi)
        Me.Controls.Add(Me.h3cwinhi)
        Me.Controls.Add(Me.h3cwinlo)
        Me.Controls.Add(Me.h3circlelo)
        Me.Controls.Add(Me.h3lobb)
        Me.Controls.Add(Me.hhiwin)
        Me.Controls.Add(Me.hmid)
        Me.Controls.Add(Me.hlowin)
        Me.Controls.Add(Me.hhicircle)
        Me.Controls.Add(Me.hlocircle)
        Me.Controls.Add(Me.hhibb)
        Me.Controls.Add(Me.hcrease)
        Me.Controls.Add(Me.hlobb)
        Me.Controls.Add(Me.hgk)
        Me.Controls.Add(Me.pxp)
        Me.Controls.Add(Me.reddiceshow)
        Me.Controls.Add(Me.whitediceshow)
        Me.Controls.Add(Me.yellowdiceshow)
        Me.Controls.Add(Me.ROLLBUTTON)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.PLAYERSELECTOR)
        Me.Controls.Add(Me.vtempopanel)
        Me.Controls.Add(Me.htempopanel)
        Me.Controls.Add(Me.changevgoalie)
        Me.Controls.Add(Me.vpull)
        Me.Controls.Add(Me.Changehgoalie)
        Me.Controls.Add(Me.hpull)
        Me.Controls.Add(Me.vboxtitle)
        Me.Controls.Add(Me.vbox1)
        Me.Controls.Add(Me.vbox2)
        Me.Controls.Add(Me.vbox3)
        Me.Controls.Add(Me.vbox4)
        Me.Controls.Add(Me.hboxtitle)
        Me.Controls.Add(Me.hbox1)
        Me.Controls.Add(Me.hbox2)
        Me.Controls.Add(Me.hbox3)
        Me.Controls.Add(Me.hbox4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Scoretab)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GameScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Game"
        Me.SavePanel.ResumeLayout(False)
        Me.SavePanel.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.starmaker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.optionpanel.ResumeLayout(False)
        Me.optionpanel.PerformLayout()
        CType(Me.NEWspeedbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.vtempopanel.ResumeLayout(False)
        Me.vtempopanel.PerformLayout()
        Me.htempopanel.ResumeLayout(False)
        Me.htempopanel.PerformLayout()
        Me.Scoretab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.visitoroffense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.voscoresheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitordefense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vdscoresheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.visitorgoalie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vgscoresheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Homeoffense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hoscoresheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Homedefense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hdscoresheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Homegoalie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hgscoresheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TeamStatBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Each call packs two 16-bit channel levels into dwVolume: the low word is the left channel
    ''' and the high word is the right, each from 0 to &amp;HFFFF. Both channels at half is
    ''' &amp;H7FFF7FFF, and left full with right muted is &amp;H0000FFFF. Full volume on both
    ''' channels is 4294967295, which is more than Integer can hold, so the parameter is UInteger.
    ''' In VB the literal must be written &amp;HFFFFFFFFUI, because a plain &amp;HFFFFFFFF is the
    ''' Integer -1. A return of zero means success; any other value is an error code.
    ''' </summary>
    Private Declare Function waveOutSetVolume Lib "winmm.dll" (ByVal hwo As IntPtr, ByVal dwVolume As UInteger) As UInteger
    ''' <summary>
    ''' The current level comes back through ByRef in the same packed layout. The left channel is
    ''' pdwVolume And &amp;HFFFF, and the right is pdwVolume &gt;&gt; 16. Only trust the value when
    ''' the function returns zero.
    ''' </summary>
    Private Declare Function waveOutGetVolume Lib "winmm.dll" (ByVal hwo As IntPtr, ByRef pdwVolume As UInteger) As UInteger
End Class
