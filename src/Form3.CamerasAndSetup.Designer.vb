Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents AnimCam10 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam2F As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam2E As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam2D As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam2C As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam2B As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam2A As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam29 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam28 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam27 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam26 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam25 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam24 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam23 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam22 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam21 As System.Windows.Forms.TextBox
    Friend WithEvents AnimCam20 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BackGroundList As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StartCam As System.Windows.Forms.TextBox
    Friend WithEvents BArena_4 As System.Windows.Forms.TextBox
    Friend WithEvents BArena_3 As System.Windows.Forms.TextBox
    Friend WithEvents BArena_2 As System.Windows.Forms.TextBox
    Friend WithEvents BArena_1 As System.Windows.Forms.TextBox
End Class
