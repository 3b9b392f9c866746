<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TeamSelect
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.visitorname = New System.Windows.Forms.Label()
        Me.homename = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.vppper = New System.Windows.Forms.Label()
        Me.hppper = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.vcontrol = New System.Windows.Forms.ComboBox()
        Me.hcontrol = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NeutralName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NeutralCapacity = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Speedticker = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(130, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "VISITOR"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(365, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(220, 22)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "HOME"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(130, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(220, 26)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Load Visitor Team"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(365, 40)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(220, 26)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Load Home Team"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'visitorname
        '
        Me.visitorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.visitorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.visitorname.Location = New System.Drawing.Point(130, 72)
        Me.visitorname.Name = "visitorname"
        Me.visitorname.Size = New System.Drawing.Size(220, 36)
        Me.visitorname.TabIndex = 4
        Me.visitorname.Text = ""
        Me.visitorname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'homename
        '
        Me.homename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.homename.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.homename.Location = New System.Drawing.Point(365, 72)
        Me.homename.Name = "homename"
        Me.homename.Size = New System.Drawing.Size(220, 36)
        Me.homename.TabIndex = 5
        Me.homename.Text = ""
        Me.homename.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Power play"
        '
        'vppper
        '
        Me.vppper.Location = New System.Drawing.Point(130, 114)
        Me.vppper.Name = "vppper"
        Me.vppper.Size = New System.Drawing.Size(220, 20)
        Me.vppper.TabIndex = 7
        Me.vppper.Text = ""
        Me.vppper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hppper
        '
        Me.hppper.Location = New System.Drawing.Point(365, 114)
        Me.hppper.Name = "hppper"
        Me.hppper.Size = New System.Drawing.Size(220, 20)
        Me.hppper.TabIndex = 8
        Me.hppper.Text = ""
        Me.hppper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Starting goalie"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(130, 140)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox7.TabIndex = 10
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(130, 164)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox2.TabIndex = 11
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(130, 188)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox3.TabIndex = 12
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(365, 140)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox4.TabIndex = 13
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(365, 164)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox5.TabIndex = 14
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(365, 188)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(220, 22)
        Me.CheckBox6.TabIndex = 15
        '
        'vcontrol
        '
        Me.vcontrol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.vcontrol.FormattingEnabled = True
        Me.vcontrol.Items.AddRange(New Object() {"Human", "CPU"})
        Me.vcontrol.Location = New System.Drawing.Point(130, 216)
        Me.vcontrol.Name = "vcontrol"
        Me.vcontrol.Size = New System.Drawing.Size(220, 21)
        Me.vcontrol.TabIndex = 16
        '
        'hcontrol
        '
        Me.hcontrol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.hcontrol.FormattingEnabled = True
        Me.hcontrol.Items.AddRange(New Object() {"Human", "CPU"})
        Me.hcontrol.Location = New System.Drawing.Point(365, 216)
        Me.hcontrol.Name = "hcontrol"
        Me.hcontrol.Size = New System.Drawing.Size(220, 21)
        Me.hcontrol.TabIndex = 17
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Sudden death, full periods, until a goal", "One full sudden-death period, then a tie", "5 min 4-on-4, then shootout", "5 min 3-on-3, then shootout"})
        Me.ComboBox4.Location = New System.Drawing.Point(130, 256)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(455, 21)
        Me.ComboBox4.TabIndex = 18
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"20 min", "15 min", "12 min"})
        Me.ComboBox3.Location = New System.Drawing.Point(130, 284)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox3.TabIndex = 19
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"Home arena", "Neutral site"})
        Me.ComboBox5.Location = New System.Drawing.Point(365, 284)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox5.TabIndex = 20
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"Regular season", "Playoffs"})
        Me.ComboBox6.Location = New System.Drawing.Point(130, 312)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox6.TabIndex = 21
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"Fighting on", "Fighting off"})
        Me.ComboBox7.Location = New System.Drawing.Point(365, 312)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox7.TabIndex = 22
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Tabs follow the puck", "Stats tab only"})
        Me.ComboBox1.Location = New System.Drawing.Point(130, 340)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(220, 21)
        Me.ComboBox1.TabIndex = 23
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(365, 338)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(220, 26)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = "SOUND: ON"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 372)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Neutral site name"
        '
        'NeutralName
        '
        Me.NeutralName.Location = New System.Drawing.Point(130, 370)
        Me.NeutralName.Name = "NeutralName"
        Me.NeutralName.Size = New System.Drawing.Size(455, 20)
        Me.NeutralName.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 398)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Neutral capacity"
        '
        'NeutralCapacity
        '
        Me.NeutralCapacity.Location = New System.Drawing.Point(130, 396)
        Me.NeutralCapacity.Name = "NeutralCapacity"
        Me.NeutralCapacity.Size = New System.Drawing.Size(100, 20)
        Me.NeutralCapacity.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 428)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Game speed"
        '
        'TrackBar1
        '
        Me.TrackBar1.Maximum = 10
        Me.TrackBar1.Location = New System.Drawing.Point(130, 424)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(380, 45)
        Me.TrackBar1.TabIndex = 30
        Me.TrackBar1.Value = 5
        '
        'Speedticker
        '
        Me.Speedticker.Location = New System.Drawing.Point(520, 428)
        Me.Speedticker.Name = "Speedticker"
        Me.Speedticker.Size = New System.Drawing.Size(65, 20)
        Me.Speedticker.TabIndex = 31
        Me.Speedticker.Text = "100%"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 476)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 30)
        Me.Button4.TabIndex = 32
        Me.Button4.Text = "Main Menu"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(365, 476)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(220, 30)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "Start Game"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "PELNORIX Hockey Team Files (.pelnorix) | *.pelnorix"
        Me.OpenFileDialog1.Title = "Please Select a Team"
        '
        'TeamSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 520)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Speedticker)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NeutralCapacity)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.NeutralName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.hcontrol)
        Me.Controls.Add(Me.vcontrol)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.hppper)
        Me.Controls.Add(Me.vppper)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.homename)
        Me.Controls.Add(Me.visitorname)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "TeamSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PELNORIX Hockey - Team Select"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents visitorname As System.Windows.Forms.Label
    Friend WithEvents homename As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents vppper As System.Windows.Forms.Label
    Friend WithEvents hppper As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents vcontrol As System.Windows.Forms.ComboBox
    Friend WithEvents hcontrol As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NeutralName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NeutralCapacity As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Speedticker As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
