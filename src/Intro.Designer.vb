<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Intro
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TeamSelectButton = New System.Windows.Forms.Button
        Me.CreatorButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TeamSelectButton
        '
        Me.TeamSelectButton.Location = New System.Drawing.Point(60, 30)
        Me.TeamSelectButton.Name = "TeamSelectButton"
        Me.TeamSelectButton.Size = New System.Drawing.Size(200, 40)
        Me.TeamSelectButton.TabIndex = 0
        Me.TeamSelectButton.Text = "Team Select"
        Me.TeamSelectButton.UseVisualStyleBackColor = True
        '
        'CreatorButton
        '
        Me.CreatorButton.Location = New System.Drawing.Point(60, 85)
        Me.CreatorButton.Name = "CreatorButton"
        Me.CreatorButton.Size = New System.Drawing.Size(200, 40)
        Me.CreatorButton.TabIndex = 1
        Me.CreatorButton.Text = "Team Creator"
        Me.CreatorButton.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(60, 140)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(200, 40)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'Intro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 215)
        Me.Controls.Add(Me.TeamSelectButton)
        Me.Controls.Add(Me.CreatorButton)
        Me.Controls.Add(Me.ExitButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Intro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main Menu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TeamSelectButton As System.Windows.Forms.Button
    Friend WithEvents CreatorButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
End Class
