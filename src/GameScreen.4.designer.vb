Partial Class GameScreen
    Inherits System.Windows.Forms.Form

    Friend WithEvents star3TM As System.Windows.Forms.Label
    Friend WithEvents star2TM As System.Windows.Forms.Label
    Friend WithEvents star1TM As System.Windows.Forms.Label
    Friend WithEvents star3player As System.Windows.Forms.Label
    Friend WithEvents star2player As System.Windows.Forms.Label
    Friend WithEvents star1player As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents UNotes As System.Windows.Forms.TextBox
    Friend WithEvents TXTnotes As System.Windows.Forms.CheckBox
    Friend WithEvents starmaker As System.Windows.Forms.DataGridView
    Friend WithEvents HV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ABB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pstarvalue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TXTStars As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
