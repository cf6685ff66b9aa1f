Partial Class Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.ComboBox17 = New System.Windows.Forms.ComboBox
        Me.ComboBox18 = New System.Windows.Forms.ComboBox
        Me.ComboBox19 = New System.Windows.Forms.ComboBox
        Me.ComboBox20 = New System.Windows.Forms.ComboBox
        Me.ComboBox21 = New System.Windows.Forms.ComboBox
        Me.ComboBox22 = New System.Windows.Forms.ComboBox
        Me.ComboBox23 = New System.Windows.Forms.ComboBox
        Me.ComboBox24 = New System.Windows.Forms.ComboBox
        Me.ComboBox25 = New System.Windows.Forms.ComboBox
        Me.ComboBox26 = New System.Windows.Forms.ComboBox
        Me.ComboBox27 = New System.Windows.Forms.ComboBox
        Me.ComboBox28 = New System.Windows.Forms.ComboBox
        Me.ComboBox29 = New System.Windows.Forms.ComboBox
        Me.ComboBox30 = New System.Windows.Forms.ComboBox
        Me.ComboBox31 = New System.Windows.Forms.ComboBox
        Me.ComboBox32 = New System.Windows.Forms.ComboBox
        Me.ComboBox33 = New System.Windows.Forms.ComboBox
        Me.ComboBox34 = New System.Windows.Forms.ComboBox
        Me.ComboBox35 = New System.Windows.Forms.ComboBox
        Me.ComboBox36 = New System.Windows.Forms.ComboBox
        Me.ComboBox37 = New System.Windows.Forms.ComboBox
        Me.ComboBox38 = New System.Windows.Forms.ComboBox
        Me.ComboBox39 = New System.Windows.Forms.ComboBox
        Me.ComboBox40 = New System.Windows.Forms.ComboBox
        Me.ComboBox41 = New System.Windows.Forms.ComboBox
        Me.ComboBox42 = New System.Windows.Forms.ComboBox
        Me.ComboBox43 = New System.Windows.Forms.ComboBox
        Me.ComboBox44 = New System.Windows.Forms.ComboBox
        Me.ComboBox45 = New System.Windows.Forms.ComboBox
        Me.ComboBox46 = New System.Windows.Forms.ComboBox
        Me.ComboBox47 = New System.Windows.Forms.ComboBox
        Me.ComboBox48 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ComboBox49 = New System.Windows.Forms.ComboBox
        Me.ComboBox50 = New System.Windows.Forms.ComboBox
        Me.ComboBox51 = New System.Windows.Forms.ComboBox
        Me.ComboBox52 = New System.Windows.Forms.ComboBox
        Me.ComboBox53 = New System.Windows.Forms.ComboBox
        Me.ComboBox54 = New System.Windows.Forms.ComboBox
        Me.ComboBox55 = New System.Windows.Forms.ComboBox
        Me.ComboBox56 = New System.Windows.Forms.ComboBox
        Me.ComboBox57 = New System.Windows.Forms.ComboBox
        Me.ComboBox58 = New System.Windows.Forms.ComboBox
        Me.ComboBox59 = New System.Windows.Forms.ComboBox
        Me.ComboBox60 = New System.Windows.Forms.ComboBox
        Me.ComboBox61 = New System.Windows.Forms.ComboBox
        Me.ComboBox62 = New System.Windows.Forms.ComboBox
        Me.ComboBox63 = New System.Windows.Forms.ComboBox
        Me.ComboBox64 = New System.Windows.Forms.ComboBox
        Me.ComboBox65 = New System.Windows.Forms.ComboBox
        Me.ComboBox66 = New System.Windows.Forms.ComboBox
        Me.ComboBox67 = New System.Windows.Forms.ComboBox
        Me.ComboBox68 = New System.Windows.Forms.ComboBox
        Me.ComboBox69 = New System.Windows.Forms.ComboBox
        Me.ComboBox70 = New System.Windows.Forms.ComboBox
        Me.ComboBox71 = New System.Windows.Forms.ComboBox
        Me.ComboBox72 = New System.Windows.Forms.ComboBox
        Me.ComboBox73 = New System.Windows.Forms.ComboBox
        Me.ComboBox74 = New System.Windows.Forms.ComboBox
        Me.ComboBox75 = New System.Windows.Forms.ComboBox
        Me.ComboBox76 = New System.Windows.Forms.ComboBox
        Me.ComboBox77 = New System.Windows.Forms.ComboBox
        Me.ComboBox78 = New System.Windows.Forms.ComboBox
        Me.ComboBox79 = New System.Windows.Forms.ComboBox
        Me.ComboBox80 = New System.Windows.Forms.ComboBox
        Me.ComboBox81 = New System.Windows.Forms.ComboBox
        Me.ComboBox82 = New System.Windows.Forms.ComboBox
        Me.ComboBox83 = New System.Windows.Forms.ComboBox
        Me.ComboBox84 = New System.Windows.Forms.ComboBox
        Me.ComboBox85 = New System.Windows.Forms.ComboBox
        Me.ComboBox86 = New System.Windows.Forms.ComboBox
        Me.ComboBox87 = New System.Windows.Forms.ComboBox
        Me.ComboBox88 = New System.Windows.Forms.ComboBox
        Me.ComboBox89 = New System.Windows.Forms.ComboBox
        Me.ComboBox90 = New System.Windows.Forms.ComboBox
        Me.ComboBox91 = New System.Windows.Forms.ComboBox
        Me.ComboBox92 = New System.Windows.Forms.ComboBox
        Me.ComboBox93 = New System.Windows.Forms.ComboBox
        Me.ComboBox94 = New System.Windows.Forms.ComboBox
        Me.ComboBox95 = New System.Windows.Forms.ComboBox
        Me.ComboBox96 = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.AnimCam0F = New System.Windows.Forms.TextBox
        Me.AnimCam0E = New System.Windows.Forms.TextBox
        Me.AnimCam0D = New System.Windows.Forms.TextBox
        Me.AnimCam0C = New System.Windows.Forms.TextBox
        Me.AnimCam0B = New System.Windows.Forms.TextBox
        Me.AnimCam0A = New System.Windows.Forms.TextBox
        Me.AnimCam09 = New System.Windows.Forms.TextBox
        Me.AnimCam08 = New System.Windows.Forms.TextBox
        Me.AnimCam07 = New System.Windows.Forms.TextBox
        Me.AnimCam06 = New System.Windows.Forms.TextBox
        Me.AnimCam05 = New System.Windows.Forms.TextBox
        Me.AnimCam04 = New System.Windows.Forms.TextBox
        Me.AnimCam03 = New System.Windows.Forms.TextBox
        Me.AnimCam02 = New System.Windows.Forms.TextBox
        Me.AnimCam01 = New System.Windows.Forms.TextBox
        Me.AnimCam00 = New System.Windows.Forms.TextBox
        Me.Enemy0ID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Manipulate13 = New System.Windows.Forms.ComboBox
        Me.Manipulate12 = New System.Windows.Forms.ComboBox
        Me.Manipulate11 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.AnimCam1F = New System.Windows.Forms.TextBox
        Me.AnimCam1E = New System.Windows.Forms.TextBox
        Me.AnimCam1D = New System.Windows.Forms.TextBox
        Me.AnimCam1C = New System.Windows.Forms.TextBox
        Me.AnimCam1B = New System.Windows.Forms.TextBox
        Me.AnimCam1A = New System.Windows.Forms.TextBox
        Me.AnimCam19 = New System.Windows.Forms.TextBox
        Me.AnimCam18 = New System.Windows.Forms.TextBox
        Me.AnimCam17 = New System.Windows.Forms.TextBox
        Me.AnimCam16 = New System.Windows.Forms.TextBox
        Me.AnimCam15 = New System.Windows.Forms.TextBox
        Me.AnimCam14 = New System.Windows.Forms.TextBox
        Me.AnimCam13 = New System.Windows.Forms.TextBox
        Me.AnimCam12 = New System.Windows.Forms.TextBox
        Me.AnimCam11 = New System.Windows.Forms.TextBox
        Me.AnimCam10 = New System.Windows.Forms.TextBox
        Me.Enemy1ID = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Manipulate23 = New System.Windows.Forms.ComboBox
        Me.Manipulate22 = New System.Windows.Forms.ComboBox
        Me.Manipulate21 = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.AnimCam2F = New System.Windows.Forms.TextBox
        Me.AnimCam2E = New System.Windows.Forms.TextBox
        Me.AnimCam2D = New System.Windows.Forms.TextBox
        Me.AnimCam2C = New System.Windows.Forms.TextBox
        Me.AnimCam2B = New System.Windows.Forms.TextBox
        Me.AnimCam2A = New System.Windows.Forms.TextBox
        Me.AnimCam29 = New System.Windows.Forms.TextBox
        Me.AnimCam28 = New System.Windows.Forms.TextBox
        Me.AnimCam27 = New System.Windows.Forms.TextBox
        Me.AnimCam26 = New System.Windows.Forms.TextBox
        Me.AnimCam25 = New System.Windows.Forms.TextBox
        Me.AnimCam24 = New System.Windows.Forms.TextBox
        Me.AnimCam23 = New System.Windows.Forms.TextBox
        Me.AnimCam22 = New System.Windows.Forms.TextBox
        Me.AnimCam21 = New System.Windows.Forms.TextBox
        Me.AnimCam20 = New System.Windows.Forms.TextBox
        Me.Enemy2ID = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Manipulate33 = New System.Windows.Forms.ComboBox
        Me.Manipulate32 = New System.Windows.Forms.ComboBox
        Me.Manipulate31 = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.BackGround = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StartCam = New System.Windows.Forms.TextBox
        Me.BArena_4 = New System.Windows.Forms.TextBox
        Me.BArena_3 = New System.Windows.Forms.TextBox
        Me.BArena_2 = New System.Windows.Forms.TextBox
        Me.BArena_1 = New System.Windows.Forms.TextBox
        Me.NextBattle = New System.Windows.Forms.TextBox
        Me.Flags = New System.Windows.Forms.TextBox
        Me.UnusedSetup = New System.Windows.Forms.TextBox
        Me.Escape = New System.Windows.Forms.TextBox
        Me.BattleType = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.NewScene = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FormationButton4 = New System.Windows.Forms.RadioButton
        Me.FormationButton3 = New System.Windows.Forms.RadioButton
        Me.FormationButton2 = New System.Windows.Forms.RadioButton
        Me.FormationButton1 = New System.Windows.Forms.RadioButton
        Me.SCamera = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FormationData = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BackGroundList = New System.Windows.Forms.ComboBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.BackGround, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SCamera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormationData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.AccessibleDescription = "0"
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 33)
        Me.ComboBox1.MaxLength = 32
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Tag = "0"
        '
        'ComboBox2
        '
        Me.ComboBox2.AccessibleDescription = "1"
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(6, 60)
        Me.ComboBox2.MaxLength = 32
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Tag = "0"
        '
        'ComboBox3
        '
        Me.ComboBox3.AccessibleDescription = "2"
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(6, 87)
        Me.ComboBox3.MaxLength = 32
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox3.TabIndex = 2
        Me.ComboBox3.Tag = "0"
        '
        'ComboBox4
        '
        Me.ComboBox4.AccessibleDescription = "3"
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(6, 114)
        Me.ComboBox4.MaxLength = 32
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox4.TabIndex = 3
        Me.ComboBox4.Tag = "0"
        '
        'ComboBox5
        '
        Me.ComboBox5.AccessibleDescription = "4"
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(6, 141)
        Me.ComboBox5.MaxLength = 32
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox5.TabIndex = 4
        Me.ComboBox5.Tag = "0"
        '
        'ComboBox6
        '
        Me.ComboBox6.AccessibleDescription = "5"
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(6, 168)
        Me.ComboBox6.MaxLength = 32
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox6.TabIndex = 5
        Me.ComboBox6.Tag = "0"
        '
        'ComboBox7
        '
        Me.ComboBox7.AccessibleDescription = "6"
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(6, 195)
        Me.ComboBox7.MaxLength = 32
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox7.TabIndex = 6
        Me.ComboBox7.Tag = "0"
        '
        'ComboBox8
        '
        Me.ComboBox8.AccessibleDescription = "7"
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(6, 222)
        Me.ComboBox8.MaxLength = 32
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox8.TabIndex = 7
        Me.ComboBox8.Tag = "0"
        '
        'ComboBox9
        '
        Me.ComboBox9.AccessibleDescription = "8"
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(6, 249)
        Me.ComboBox9.MaxLength = 32
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox9.TabIndex = 8
        Me.ComboBox9.Tag = "0"
        '
        'ComboBox10
        '
        Me.ComboBox10.AccessibleDescription = "9"
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(6, 276)
        Me.ComboBox10.MaxLength = 32
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox10.TabIndex = 9
        Me.ComboBox10.Tag = "0"
        '
        'ComboBox11
        '
        Me.ComboBox11.AccessibleDescription = "10"
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(6, 303)
        Me.ComboBox11.MaxLength = 32
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox11.TabIndex = 10
        Me.ComboBox11.Tag = "0"
        '
        'ComboBox12
        '
        Me.ComboBox12.AccessibleDescription = "11"
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(6, 330)
        Me.ComboBox12.MaxLength = 32
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox12.TabIndex = 11
        Me.ComboBox12.Tag = "0"
        '
        'ComboBox13
        '
        Me.ComboBox13.AccessibleDescription = "12"
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(6, 357)
        Me.ComboBox13.MaxLength = 32
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox13.TabIndex = 12
        Me.ComboBox13.Tag = "0"
        '
        'ComboBox14
        '
        Me.ComboBox14.AccessibleDescription = "13"
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(6, 384)
        Me.ComboBox14.MaxLength = 32
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox14.TabIndex = 13
        Me.ComboBox14.Tag = "0"
        '
        'ComboBox15
        '
        Me.ComboBox15.AccessibleDescription = "14"
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(6, 411)
        Me.ComboBox15.MaxLength = 32
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox15.TabIndex = 14
        Me.ComboBox15.Tag = "0"
        '
        'ComboBox16
        '
        Me.ComboBox16.AccessibleDescription = "15"
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(6, 438)
        Me.ComboBox16.MaxLength = 32
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox16.TabIndex = 15
        Me.ComboBox16.Tag = "0"
        '
        'ComboBox17
        '
        Me.ComboBox17.AccessibleDescription = "0"
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(6, 33)
        Me.ComboBox17.MaxLength = 32
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox17.TabIndex = 32
        Me.ComboBox17.Tag = "1"
        '
        'ComboBox18
        '
        Me.ComboBox18.AccessibleDescription = "1"
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(6, 60)
        Me.ComboBox18.MaxLength = 32
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox18.TabIndex = 31
        Me.ComboBox18.Tag = "1"
        '
        'ComboBox19
        '
        Me.ComboBox19.AccessibleDescription = "2"
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(6, 87)
        Me.ComboBox19.MaxLength = 32
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox19.TabIndex = 30
        Me.ComboBox19.Tag = "1"
        '
        'ComboBox20
        '
        Me.ComboBox20.AccessibleDescription = "3"
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(6, 114)
        Me.ComboBox20.MaxLength = 32
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox20.TabIndex = 29
        Me.ComboBox20.Tag = "1"
        '
        'ComboBox21
        '
        Me.ComboBox21.AccessibleDescription = "4"
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(6, 141)
        Me.ComboBox21.MaxLength = 32
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox21.TabIndex = 28
        Me.ComboBox21.Tag = "1"
        '
        'ComboBox22
        '
        Me.ComboBox22.AccessibleDescription = "5"
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(6, 168)
        Me.ComboBox22.MaxLength = 32
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox22.TabIndex = 27
        Me.ComboBox22.Tag = "1"
        '
        'ComboBox23
        '
        Me.ComboBox23.AccessibleDescription = "6"
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(6, 195)
        Me.ComboBox23.MaxLength = 32
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox23.TabIndex = 26
        Me.ComboBox23.Tag = "1"
        '
        'ComboBox24
        '
        Me.ComboBox24.AccessibleDescription = "7"
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(6, 222)
        Me.ComboBox24.MaxLength = 32
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox24.TabIndex = 25
        Me.ComboBox24.Tag = "1"
        '
        'ComboBox25
        '
        Me.ComboBox25.AccessibleDescription = "8"
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(6, 249)
        Me.ComboBox25.MaxLength = 32
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox25.TabIndex = 24
        Me.ComboBox25.Tag = "1"
        '
        'ComboBox26
        '
        Me.ComboBox26.AccessibleDescription = "9"
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(6, 276)
        Me.ComboBox26.MaxLength = 32
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox26.TabIndex = 23
        Me.ComboBox26.Tag = "1"
        '
        'ComboBox27
        '
        Me.ComboBox27.AccessibleDescription = "10"
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(6, 303)
        Me.ComboBox27.MaxLength = 32
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox27.TabIndex = 22
        Me.ComboBox27.Tag = "1"
        '
        'ComboBox28
        '
        Me.ComboBox28.AccessibleDescription = "11"
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Location = New System.Drawing.Point(6, 330)
        Me.ComboBox28.MaxLength = 32
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox28.TabIndex = 21
        Me.ComboBox28.Tag = "1"
        '
        'ComboBox29
        '
        Me.ComboBox29.AccessibleDescription = "12"
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(6, 357)
        Me.ComboBox29.MaxLength = 32
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox29.TabIndex = 20
        Me.ComboBox29.Tag = "1"
        '
        'ComboBox30
        '
        Me.ComboBox30.AccessibleDescription = "13"
        Me.ComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(6, 384)
        Me.ComboBox30.MaxLength = 32
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox30.TabIndex = 19
        Me.ComboBox30.Tag = "1"
        '
        'ComboBox31
        '
        Me.ComboBox31.AccessibleDescription = "14"
        Me.ComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(6, 411)
        Me.ComboBox31.MaxLength = 32
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox31.TabIndex = 18
        Me.ComboBox31.Tag = "1"
        '
        'ComboBox32
        '
        Me.ComboBox32.AccessibleDescription = "15"
        Me.ComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.Location = New System.Drawing.Point(6, 438)
        Me.ComboBox32.MaxLength = 32
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox32.TabIndex = 17
        Me.ComboBox32.Tag = "1"
        '
        'ComboBox33
        '
        Me.ComboBox33.AccessibleDescription = "0"
        Me.ComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox33.FormattingEnabled = True
        Me.ComboBox33.Location = New System.Drawing.Point(6, 33)
        Me.ComboBox33.MaxLength = 32
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox33.TabIndex = 49
        Me.ComboBox33.Tag = "2"
        '
        'ComboBox34
        '
        Me.ComboBox34.AccessibleDescription = "1"
        Me.ComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox34.FormattingEnabled = True
        Me.ComboBox34.Location = New System.Drawing.Point(6, 60)
        Me.ComboBox34.MaxLength = 32
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox34.TabIndex = 48
        Me.ComboBox34.Tag = "2"
        '
        'ComboBox35
        '
        Me.ComboBox35.AccessibleDescription = "2"
        Me.ComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox35.FormattingEnabled = True
        Me.ComboBox35.Location = New System.Drawing.Point(6, 87)
        Me.ComboBox35.MaxLength = 32
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox35.TabIndex = 47
        Me.ComboBox35.Tag = "2"
        '
        'ComboBox36
        '
        Me.ComboBox36.AccessibleDescription = "3"
        Me.ComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox36.FormattingEnabled = True
        Me.ComboBox36.Location = New System.Drawing.Point(6, 114)
        Me.ComboBox36.MaxLength = 32
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox36.TabIndex = 46
        Me.ComboBox36.Tag = "2"
        '
        'ComboBox37
        '
        Me.ComboBox37.AccessibleDescription = "4"
        Me.ComboBox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox37.FormattingEnabled = True
        Me.ComboBox37.Location = New System.Drawing.Point(6, 141)
        Me.ComboBox37.MaxLength = 32
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox37.TabIndex = 45
        Me.ComboBox37.Tag = "2"
        '
        'ComboBox38
        '
        Me.ComboBox38.AccessibleDescription = "5"
        Me.ComboBox38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox38.FormattingEnabled = True
        Me.ComboBox38.Location = New System.Drawing.Point(6, 168)
        Me.ComboBox38.MaxLength = 32
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox38.TabIndex = 44
        Me.ComboBox38.Tag = "2"
        '
        'ComboBox39
        '
        Me.ComboBox39.AccessibleDescription = "6"
        Me.ComboBox39.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox39.FormattingEnabled = True
        Me.ComboBox39.Location = New System.Drawing.Point(6, 195)
        Me.ComboBox39.MaxLength = 32
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox39.TabIndex = 43
        Me.ComboBox39.Tag = "2"
        '
        'ComboBox40
        '
        Me.ComboBox40.AccessibleDescription = "7"
        Me.ComboBox40.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox40.FormattingEnabled = True
        Me.ComboBox40.Location = New System.Drawing.Point(6, 222)
        Me.ComboBox40.MaxLength = 32
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox40.TabIndex = 42
        Me.ComboBox40.Tag = "2"
        '
        'ComboBox41
        '
        Me.ComboBox41.AccessibleDescription = "8"
        Me.ComboBox41.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox41.FormattingEnabled = True
        Me.ComboBox41.Location = New System.Drawing.Point(6, 249)
        Me.ComboBox41.MaxLength = 32
        Me.ComboBox41.Name = "ComboBox41"
        Me.ComboBox41.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox41.TabIndex = 41
        Me.ComboBox41.Tag = "2"
        '
        'ComboBox42
        '
        Me.ComboBox42.AccessibleDescription = "9"
        Me.ComboBox42.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox42.FormattingEnabled = True
        Me.ComboBox42.Location = New System.Drawing.Point(6, 276)
        Me.ComboBox42.MaxLength = 32
        Me.ComboBox42.Name = "ComboBox42"
        Me.ComboBox42.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox42.TabIndex = 40
        Me.ComboBox42.Tag = "2"
        '
        'ComboBox43
        '
        Me.ComboBox43.AccessibleDescription = "10"
        Me.ComboBox43.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox43.FormattingEnabled = True
        Me.ComboBox43.Location = New System.Drawing.Point(6, 303)
        Me.ComboBox43.MaxLength = 32
        Me.ComboBox43.Name = "ComboBox43"
        Me.ComboBox43.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox43.TabIndex = 39
        Me.ComboBox43.Tag = "2"
        '
        'ComboBox44
        '
        Me.ComboBox44.AccessibleDescription = "11"
        Me.ComboBox44.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox44.FormattingEnabled = True
        Me.ComboBox44.Location = New System.Drawing.Point(6, 330)
        Me.ComboBox44.MaxLength = 32
        Me.ComboBox44.Name = "ComboBox44"
        Me.ComboBox44.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox44.TabIndex = 38
        Me.ComboBox44.Tag = "2"
        '
        'ComboBox45
        '
        Me.ComboBox45.AccessibleDescription = "12"
        Me.ComboBox45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox45.FormattingEnabled = True
        Me.ComboBox45.Location = New System.Drawing.Point(6, 357)
        Me.ComboBox45.MaxLength = 32
        Me.ComboBox45.Name = "ComboBox45"
        Me.ComboBox45.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox45.TabIndex = 37
        Me.ComboBox45.Tag = "2"
        '
        'ComboBox46
        '
        Me.ComboBox46.AccessibleDescription = "13"
        Me.ComboBox46.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox46.FormattingEnabled = True
        Me.ComboBox46.Location = New System.Drawing.Point(6, 384)
        Me.ComboBox46.MaxLength = 32
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox46.TabIndex = 36
        Me.ComboBox46.Tag = "2"
        '
        'ComboBox47
        '
        Me.ComboBox47.AccessibleDescription = "14"
        Me.ComboBox47.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox47.FormattingEnabled = True
        Me.ComboBox47.Location = New System.Drawing.Point(6, 411)
        Me.ComboBox47.MaxLength = 32
        Me.ComboBox47.Name = "ComboBox47"
        Me.ComboBox47.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox47.TabIndex = 35
        Me.ComboBox47.Tag = "2"
        '
        'ComboBox48
        '
        Me.ComboBox48.AccessibleDescription = "15"
        Me.ComboBox48.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox48.FormattingEnabled = True
        Me.ComboBox48.Location = New System.Drawing.Point(6, 438)
        Me.ComboBox48.MaxLength = 32
        Me.ComboBox48.Name = "ComboBox48"
        Me.ComboBox48.Size = New System.Drawing.Size(169, 21)
        Me.ComboBox48.TabIndex = 34
        Me.ComboBox48.Tag = "2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(203, 512)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 22)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox49
        '
        Me.ComboBox49.AccessibleDescription = "0"
        Me.ComboBox49.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox49.FormattingEnabled = True
        Me.ComboBox49.Location = New System.Drawing.Point(181, 33)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox49.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox49.TabIndex = 52
        Me.ComboBox49.Tag = "0"
        '
        'ComboBox50
        '
        Me.ComboBox50.AccessibleDescription = "1"
        Me.ComboBox50.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox50.FormattingEnabled = True
        Me.ComboBox50.Location = New System.Drawing.Point(181, 60)
        Me.ComboBox50.Name = "ComboBox50"
        Me.ComboBox50.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox50.TabIndex = 53
        Me.ComboBox50.Tag = "0"
        '
        'ComboBox51
        '
        Me.ComboBox51.AccessibleDescription = "2"
        Me.ComboBox51.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox51.FormattingEnabled = True
        Me.ComboBox51.Location = New System.Drawing.Point(181, 87)
        Me.ComboBox51.Name = "ComboBox51"
        Me.ComboBox51.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox51.TabIndex = 54
        Me.ComboBox51.Tag = "0"
        '
        'ComboBox52
        '
        Me.ComboBox52.AccessibleDescription = "3"
        Me.ComboBox52.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox52.FormattingEnabled = True
        Me.ComboBox52.Location = New System.Drawing.Point(181, 114)
        Me.ComboBox52.Name = "ComboBox52"
        Me.ComboBox52.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox52.TabIndex = 55
        Me.ComboBox52.Tag = "0"
        '
        'ComboBox53
        '
        Me.ComboBox53.AccessibleDescription = "4"
        Me.ComboBox53.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox53.FormattingEnabled = True
        Me.ComboBox53.Location = New System.Drawing.Point(181, 141)
        Me.ComboBox53.Name = "ComboBox53"
        Me.ComboBox53.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox53.TabIndex = 56
        Me.ComboBox53.Tag = "0"
        '
        'ComboBox54
        '
        Me.ComboBox54.AccessibleDescription = "5"
        Me.ComboBox54.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox54.FormattingEnabled = True
        Me.ComboBox54.Location = New System.Drawing.Point(181, 168)
        Me.ComboBox54.Name = "ComboBox54"
        Me.ComboBox54.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox54.TabIndex = 57
        Me.ComboBox54.Tag = "0"
        '
        'ComboBox55
        '
        Me.ComboBox55.AccessibleDescription = "6"
        Me.ComboBox55.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox55.FormattingEnabled = True
        Me.ComboBox55.Location = New System.Drawing.Point(181, 195)
        Me.ComboBox55.Name = "ComboBox55"
        Me.ComboBox55.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox55.TabIndex = 58
        Me.ComboBox55.Tag = "0"
        '
        'ComboBox56
        '
        Me.ComboBox56.AccessibleDescription = "7"
        Me.ComboBox56.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox56.FormattingEnabled = True
        Me.ComboBox56.Location = New System.Drawing.Point(181, 222)
        Me.ComboBox56.Name = "ComboBox56"
        Me.ComboBox56.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox56.TabIndex = 59
        Me.ComboBox56.Tag = "0"
        '
        'ComboBox57
        '
        Me.ComboBox57.AccessibleDescription = "8"
        Me.ComboBox57.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox57.FormattingEnabled = True
        Me.ComboBox57.Location = New System.Drawing.Point(181, 249)
        Me.ComboBox57.Name = "ComboBox57"
        Me.ComboBox57.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox57.TabIndex = 60
        Me.ComboBox57.Tag = "0"
        '
        'ComboBox58
        '
        Me.ComboBox58.AccessibleDescription = "9"
        Me.ComboBox58.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox58.FormattingEnabled = True
        Me.ComboBox58.Location = New System.Drawing.Point(181, 276)
        Me.ComboBox58.Name = "ComboBox58"
        Me.ComboBox58.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox58.TabIndex = 61
        Me.ComboBox58.Tag = "0"
        '
        'ComboBox59
        '
        Me.ComboBox59.AccessibleDescription = "10"
        Me.ComboBox59.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox59.FormattingEnabled = True
        Me.ComboBox59.Location = New System.Drawing.Point(181, 303)
        Me.ComboBox59.Name = "ComboBox59"
        Me.ComboBox59.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox59.TabIndex = 62
        Me.ComboBox59.Tag = "0"
        '
        'ComboBox60
        '
        Me.ComboBox60.AccessibleDescription = "11"
        Me.ComboBox60.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox60.FormattingEnabled = True
        Me.ComboBox60.Location = New System.Drawing.Point(181, 330)
        Me.ComboBox60.Name = "ComboBox60"
        Me.ComboBox60.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox60.TabIndex = 63
        Me.ComboBox60.Tag = "0"
        '
        'ComboBox61
        '
        Me.ComboBox61.AccessibleDescription = "12"
        Me.ComboBox61.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox61.FormattingEnabled = True
        Me.ComboBox61.Location = New System.Drawing.Point(181, 357)
        Me.ComboBox61.Name = "ComboBox61"
        Me.ComboBox61.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox61.TabIndex = 64
        Me.ComboBox61.Tag = "0"
        '
        'ComboBox62
        '
        Me.ComboBox62.AccessibleDescription = "13"
        Me.ComboBox62.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox62.FormattingEnabled = True
        Me.ComboBox62.Location = New System.Drawing.Point(181, 384)
        Me.ComboBox62.Name = "ComboBox62"
        Me.ComboBox62.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox62.TabIndex = 65
        Me.ComboBox62.Tag = "0"
        '
        'ComboBox63
        '
        Me.ComboBox63.AccessibleDescription = "14"
        Me.ComboBox63.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox63.FormattingEnabled = True
        Me.ComboBox63.Location = New System.Drawing.Point(181, 411)
        Me.ComboBox63.Name = "ComboBox63"
        Me.ComboBox63.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox63.TabIndex = 66
        Me.ComboBox63.Tag = "0"
        '
        'ComboBox64
        '
        Me.ComboBox64.AccessibleDescription = "15"
        Me.ComboBox64.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox64.FormattingEnabled = True
        Me.ComboBox64.Location = New System.Drawing.Point(181, 438)
        Me.ComboBox64.Name = "ComboBox64"
        Me.ComboBox64.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox64.TabIndex = 67
        Me.ComboBox64.Tag = "0"
        '
        'ComboBox65
        '
        Me.ComboBox65.AccessibleDescription = "0"
        Me.ComboBox65.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox65.FormattingEnabled = True
        Me.ComboBox65.Location = New System.Drawing.Point(181, 33)
        Me.ComboBox65.Name = "ComboBox65"
        Me.ComboBox65.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox65.TabIndex = 68
        Me.ComboBox65.Tag = "1"
        '
        'ComboBox66
        '
        Me.ComboBox66.AccessibleDescription = "1"
        Me.ComboBox66.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox66.FormattingEnabled = True
        Me.ComboBox66.Location = New System.Drawing.Point(181, 60)
        Me.ComboBox66.Name = "ComboBox66"
        Me.ComboBox66.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox66.TabIndex = 69
        Me.ComboBox66.Tag = "1"
        '
        'ComboBox67
        '
        Me.ComboBox67.AccessibleDescription = "2"
        Me.ComboBox67.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox67.FormattingEnabled = True
        Me.ComboBox67.Location = New System.Drawing.Point(181, 87)
        Me.ComboBox67.Name = "ComboBox67"
        Me.ComboBox67.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox67.TabIndex = 70
        Me.ComboBox67.Tag = "1"
        '
        'ComboBox68
        '
        Me.ComboBox68.AccessibleDescription = "3"
        Me.ComboBox68.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox68.FormattingEnabled = True
        Me.ComboBox68.Location = New System.Drawing.Point(181, 114)
        Me.ComboBox68.Name = "ComboBox68"
        Me.ComboBox68.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox68.TabIndex = 71
        Me.ComboBox68.Tag = "1"
        '
        'ComboBox69
        '
        Me.ComboBox69.AccessibleDescription = "4"
        Me.ComboBox69.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox69.FormattingEnabled = True
        Me.ComboBox69.Location = New System.Drawing.Point(181, 141)
        Me.ComboBox69.Name = "ComboBox69"
        Me.ComboBox69.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox69.TabIndex = 72
        Me.ComboBox69.Tag = "1"
        '
        'ComboBox70
        '
        Me.ComboBox70.AccessibleDescription = "5"
        Me.ComboBox70.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox70.FormattingEnabled = True
        Me.ComboBox70.Location = New System.Drawing.Point(181, 168)
        Me.ComboBox70.Name = "ComboBox70"
        Me.ComboBox70.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox70.TabIndex = 73
        Me.ComboBox70.Tag = "1"
        '
        'ComboBox71
        '
        Me.ComboBox71.AccessibleDescription = "6"
        Me.ComboBox71.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox71.FormattingEnabled = True
        Me.ComboBox71.Location = New System.Drawing.Point(181, 195)
        Me.ComboBox71.Name = "ComboBox71"
        Me.ComboBox71.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox71.TabIndex = 74
        Me.ComboBox71.Tag = "1"
        '
        'ComboBox72
        '
        Me.ComboBox72.AccessibleDescription = "7"
        Me.ComboBox72.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox72.FormattingEnabled = True
        Me.ComboBox72.Location = New System.Drawing.Point(181, 222)
        Me.ComboBox72.Name = "ComboBox72"
        Me.ComboBox72.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox72.TabIndex = 75
        Me.ComboBox72.Tag = "1"
        '
        'ComboBox73
        '
        Me.ComboBox73.AccessibleDescription = "8"
        Me.ComboBox73.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox73.FormattingEnabled = True
        Me.ComboBox73.Location = New System.Drawing.Point(181, 249)
        Me.ComboBox73.Name = "ComboBox73"
        Me.ComboBox73.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox73.TabIndex = 76
        Me.ComboBox73.Tag = "1"
        '
        'ComboBox74
        '
        Me.ComboBox74.AccessibleDescription = "9"
        Me.ComboBox74.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox74.FormattingEnabled = True
        Me.ComboBox74.Location = New System.Drawing.Point(181, 276)
        Me.ComboBox74.Name = "ComboBox74"
        Me.ComboBox74.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox74.TabIndex = 77
        Me.ComboBox74.Tag = "1"
        '
        'ComboBox75
        '
        Me.ComboBox75.AccessibleDescription = "10"
        Me.ComboBox75.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox75.FormattingEnabled = True
        Me.ComboBox75.Location = New System.Drawing.Point(181, 303)
        Me.ComboBox75.Name = "ComboBox75"
        Me.ComboBox75.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox75.TabIndex = 78
        Me.ComboBox75.Tag = "1"
        '
        'ComboBox76
        '
        Me.ComboBox76.AccessibleDescription = "11"
        Me.ComboBox76.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox76.FormattingEnabled = True
        Me.ComboBox76.Location = New System.Drawing.Point(181, 330)
        Me.ComboBox76.Name = "ComboBox76"
        Me.ComboBox76.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox76.TabIndex = 79
        Me.ComboBox76.Tag = "1"
        '
        'ComboBox77
        '
        Me.ComboBox77.AccessibleDescription = "12"
        Me.ComboBox77.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox77.FormattingEnabled = True
        Me.ComboBox77.Location = New System.Drawing.Point(181, 357)
        Me.ComboBox77.Name = "ComboBox77"
        Me.ComboBox77.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox77.TabIndex = 80
        Me.ComboBox77.Tag = "1"
        '
        'ComboBox78
        '
        Me.ComboBox78.AccessibleDescription = "13"
        Me.ComboBox78.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox78.FormattingEnabled = True
        Me.ComboBox78.Location = New System.Drawing.Point(181, 384)
        Me.ComboBox78.Name = "ComboBox78"
        Me.ComboBox78.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox78.TabIndex = 81
        Me.ComboBox78.Tag = "1"
        '
        'ComboBox79
        '
        Me.ComboBox79.AccessibleDescription = "14"
        Me.ComboBox79.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox79.FormattingEnabled = True
        Me.ComboBox79.Location = New System.Drawing.Point(181, 411)
        Me.ComboBox79.Name = "ComboBox79"
        Me.ComboBox79.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox79.TabIndex = 82
        Me.ComboBox79.Tag = "1"
        '
        'ComboBox80
        '
        Me.ComboBox80.AccessibleDescription = "15"
        Me.ComboBox80.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox80.FormattingEnabled = True
        Me.ComboBox80.Location = New System.Drawing.Point(181, 438)
        Me.ComboBox80.Name = "ComboBox80"
        Me.ComboBox80.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox80.TabIndex = 83
        Me.ComboBox80.Tag = "1"
        '
        'ComboBox81
        '
        Me.ComboBox81.AccessibleDescription = "0"
        Me.ComboBox81.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox81.FormattingEnabled = True
        Me.ComboBox81.Location = New System.Drawing.Point(181, 33)
        Me.ComboBox81.Name = "ComboBox81"
        Me.ComboBox81.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox81.TabIndex = 84
        Me.ComboBox81.Tag = "2"
        '
        'ComboBox82
        '
        Me.ComboBox82.AccessibleDescription = "1"
        Me.ComboBox82.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox82.FormattingEnabled = True
        Me.ComboBox82.Location = New System.Drawing.Point(181, 60)
        Me.ComboBox82.Name = "ComboBox82"
        Me.ComboBox82.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox82.TabIndex = 85
        Me.ComboBox82.Tag = "2"
        '
        'ComboBox83
        '
        Me.ComboBox83.AccessibleDescription = "2"
        Me.ComboBox83.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox83.FormattingEnabled = True
        Me.ComboBox83.Location = New System.Drawing.Point(181, 87)
        Me.ComboBox83.Name = "ComboBox83"
        Me.ComboBox83.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox83.TabIndex = 86
        Me.ComboBox83.Tag = "2"
        '
        'ComboBox84
        '
        Me.ComboBox84.AccessibleDescription = "3"
        Me.ComboBox84.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox84.FormattingEnabled = True
        Me.ComboBox84.Location = New System.Drawing.Point(181, 114)
        Me.ComboBox84.Name = "ComboBox84"
        Me.ComboBox84.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox84.TabIndex = 87
        Me.ComboBox84.Tag = "2"
        '
        'ComboBox85
        '
        Me.ComboBox85.AccessibleDescription = "4"
        Me.ComboBox85.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox85.FormattingEnabled = True
        Me.ComboBox85.Location = New System.Drawing.Point(181, 141)
        Me.ComboBox85.Name = "ComboBox85"
        Me.ComboBox85.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox85.TabIndex = 88
        Me.ComboBox85.Tag = "2"
        '
        'ComboBox86
        '
        Me.ComboBox86.AccessibleDescription = "5"
        Me.ComboBox86.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox86.FormattingEnabled = True
        Me.ComboBox86.Location = New System.Drawing.Point(181, 168)
        Me.ComboBox86.Name = "ComboBox86"
        Me.ComboBox86.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox86.TabIndex = 89
        Me.ComboBox86.Tag = "2"
        '
        'ComboBox87
        '
        Me.ComboBox87.AccessibleDescription = "6"
        Me.ComboBox87.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox87.FormattingEnabled = True
        Me.ComboBox87.Location = New System.Drawing.Point(181, 195)
        Me.ComboBox87.Name = "ComboBox87"
        Me.ComboBox87.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox87.TabIndex = 90
        Me.ComboBox87.Tag = "2"
        '
        'ComboBox88
        '
        Me.ComboBox88.AccessibleDescription = "7"
        Me.ComboBox88.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox88.FormattingEnabled = True
        Me.ComboBox88.Location = New System.Drawing.Point(181, 222)
        Me.ComboBox88.Name = "ComboBox88"
        Me.ComboBox88.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox88.TabIndex = 91
        Me.ComboBox88.Tag = "2"
        '
        'ComboBox89
        '
        Me.ComboBox89.AccessibleDescription = "8"
        Me.ComboBox89.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox89.FormattingEnabled = True
        Me.ComboBox89.Location = New System.Drawing.Point(181, 249)
        Me.ComboBox89.Name = "ComboBox89"
        Me.ComboBox89.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox89.TabIndex = 92
        Me.ComboBox89.Tag = "2"
        '
        'ComboBox90
        '
        Me.ComboBox90.AccessibleDescription = "9"
        Me.ComboBox90.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox90.FormattingEnabled = True
        Me.ComboBox90.Location = New System.Drawing.Point(181, 276)
        Me.ComboBox90.Name = "ComboBox90"
        Me.ComboBox90.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox90.TabIndex = 93
        Me.ComboBox90.Tag = "2"
        '
        'ComboBox91
        '
        Me.ComboBox91.AccessibleDescription = "10"
        Me.ComboBox91.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox91.FormattingEnabled = True
        Me.ComboBox91.Location = New System.Drawing.Point(181, 303)
        Me.ComboBox91.Name = "ComboBox91"
        Me.ComboBox91.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox91.TabIndex = 94
        Me.ComboBox91.Tag = "2"
        '
        'ComboBox92
        '
        Me.ComboBox92.AccessibleDescription = "11"
        Me.ComboBox92.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox92.FormattingEnabled = True
        Me.ComboBox92.Location = New System.Drawing.Point(181, 330)
        Me.ComboBox92.Name = "ComboBox92"
        Me.ComboBox92.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox92.TabIndex = 95
        Me.ComboBox92.Tag = "2"
        '
        'ComboBox93
        '
        Me.ComboBox93.AccessibleDescription = "12"
        Me.ComboBox93.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox93.FormattingEnabled = True
        Me.ComboBox93.Location = New System.Drawing.Point(181, 357)
        Me.ComboBox93.Name = "ComboBox93"
        Me.ComboBox93.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox93.TabIndex = 96
        Me.ComboBox93.Tag = "2"
        '
        'ComboBox94
        '
        Me.ComboBox94.AccessibleDescription = "13"
        Me.ComboBox94.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox94.FormattingEnabled = True
        Me.ComboBox94.Location = New System.Drawing.Point(181, 384)
        Me.ComboBox94.Name = "ComboBox94"
        Me.ComboBox94.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox94.TabIndex = 97
        Me.ComboBox94.Tag = "2"
        '
        'ComboBox95
        '
        Me.ComboBox95.AccessibleDescription = "14"
        Me.ComboBox95.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox95.FormattingEnabled = True
        Me.ComboBox95.Location = New System.Drawing.Point(181, 411)
        Me.ComboBox95.Name = "ComboBox95"
        Me.ComboBox95.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox95.TabIndex = 98
        Me.ComboBox95.Tag = "2"
        '
        'ComboBox96
        '
        Me.ComboBox96.AccessibleDescription = "15"
        Me.ComboBox96.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox96.FormattingEnabled = True
        Me.ComboBox96.Location = New System.Drawing.Point(181, 438)
        Me.ComboBox96.Name = "ComboBox96"
        Me.ComboBox96.Size = New System.Drawing.Size(47, 21)
        Me.ComboBox96.TabIndex = 99
        Me.ComboBox96.Tag = "2"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(1, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(554, 494)
        Me.TabControl1.TabIndex = 100
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.AnimCam0F)
        Me.TabPage1.Controls.Add(Me.AnimCam0E)
        Me.TabPage1.Controls.Add(Me.AnimCam0D)
        Me.TabPage1.Controls.Add(Me.AnimCam0C)
        Me.TabPage1.Controls.Add(Me.AnimCam0B)
        Me.TabPage1.Controls.Add(Me.AnimCam0A)
        Me.TabPage1.Controls.Add(Me.AnimCam09)
        Me.TabPage1.Controls.Add(Me.AnimCam08)
        Me.TabPage1.Controls.Add(Me.AnimCam07)
        Me.TabPage1.Controls.Add(Me.AnimCam06)
        Me.TabPage1.Controls.Add(Me.AnimCam05)
        Me.TabPage1.Controls.Add(Me.AnimCam04)
        Me.TabPage1.Controls.Add(Me.AnimCam03)
        Me.TabPage1.Controls.Add(Me.AnimCam02)
        Me.TabPage1.Controls.Add(Me.AnimCam01)
        Me.TabPage1.Controls.Add(Me.AnimCam00)
        Me.TabPage1.Controls.Add(Me.Enemy0ID)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.ComboBox7)
        Me.TabPage1.Controls.Add(Me.ComboBox8)
        Me.TabPage1.Controls.Add(Me.ComboBox9)
        Me.TabPage1.Controls.Add(Me.ComboBox10)
        Me.TabPage1.Controls.Add(Me.ComboBox11)
        Me.TabPage1.Controls.Add(Me.ComboBox12)
        Me.TabPage1.Controls.Add(Me.ComboBox13)
        Me.TabPage1.Controls.Add(Me.ComboBox14)
        Me.TabPage1.Controls.Add(Me.ComboBox15)
        Me.TabPage1.Controls.Add(Me.ComboBox16)
        Me.TabPage1.Controls.Add(Me.ComboBox49)
        Me.TabPage1.Controls.Add(Me.ComboBox50)
        Me.TabPage1.Controls.Add(Me.ComboBox51)
        Me.TabPage1.Controls.Add(Me.ComboBox52)
        Me.TabPage1.Controls.Add(Me.ComboBox53)
        Me.TabPage1.Controls.Add(Me.ComboBox54)
        Me.TabPage1.Controls.Add(Me.ComboBox55)
        Me.TabPage1.Controls.Add(Me.ComboBox56)
        Me.TabPage1.Controls.Add(Me.ComboBox57)
        Me.TabPage1.Controls.Add(Me.ComboBox58)
        Me.TabPage1.Controls.Add(Me.ComboBox59)
        Me.TabPage1.Controls.Add(Me.ComboBox60)
        Me.TabPage1.Controls.Add(Me.ComboBox61)
        Me.TabPage1.Controls.Add(Me.ComboBox62)
        Me.TabPage1.Controls.Add(Me.ComboBox63)
        Me.TabPage1.Controls.Add(Me.ComboBox64)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(546, 468)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(360, 63)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 90
        Me.Label25.Text = "Label25"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(237, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 13)
        Me.Label17.TabIndex = 89
        Me.Label17.Text = "Camera Override"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(178, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 88
        Me.Label16.Text = "Animation"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "Attack"
        '
        'AnimCam0F
        '
        Me.AnimCam0F.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam0F.Location = New System.Drawing.Point(240, 438)
        Me.AnimCam0F.MaxLength = 4
        Me.AnimCam0F.Name = "AnimCam0F"
        Me.AnimCam0F.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam0F.TabIndex = 86
        Me.AnimCam0F.Tag = "0"
        '
        'AnimCam0E
        '
        Me.AnimCam0E.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam0E.Location = New System.Drawing.Point(240, 411)
        Me.AnimCam0E.MaxLength = 4
        Me.AnimCam0E.Name = "AnimCam0E"
        Me.AnimCam0E.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam0E.TabIndex = 85
        Me.AnimCam0E.Tag = "0"
        '
        'AnimCam0D
        '
        Me.AnimCam0D.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam0D.Location = New System.Drawing.Point(240, 384)
        Me.AnimCam0D.MaxLength = 4
        Me.AnimCam0D.Name = "AnimCam0D"
        Me.AnimCam0D.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam0D.TabIndex = 84
        Me.AnimCam0D.Tag = "0"
        '
        'AnimCam0C
        '
        Me.AnimCam0C.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam0C.Location = New System.Drawing.Point(240, 357)
        Me.AnimCam0C.MaxLength = 4
        Me.AnimCam0C.Name = "AnimCam0C"
        Me.AnimCam0C.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam0C.TabIndex = 83
        Me.AnimCam0C.Tag = "0"
        '
        'AnimCam0B
        '
        Me.AnimCam0B.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam0B.Location = New System.Drawing.Point(240, 330)
        Me.AnimCam0B.MaxLength = 4
        Me.AnimCam0B.Name = "AnimCam0B"
        Me.AnimCam0B.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam0B.TabIndex = 82
        Me.AnimCam0B.Tag = "0"
        '
        'AnimCam0A
        '
        Me.AnimCam0A.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam0A.Location = New System.Drawing.Point(240, 303)
        Me.AnimCam0A.MaxLength = 4
        Me.AnimCam0A.Name = "AnimCam0A"
        Me.AnimCam0A.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam0A.TabIndex = 81
        Me.AnimCam0A.Tag = "0"
        '
        'AnimCam09
        '
        Me.AnimCam09.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam09.Location = New System.Drawing.Point(240, 276)
        Me.AnimCam09.MaxLength = 4
        Me.AnimCam09.Name = "AnimCam09"
        Me.AnimCam09.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam09.TabIndex = 80
        Me.AnimCam09.Tag = "0"
        '
        'AnimCam08
        '
        Me.AnimCam08.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam08.Location = New System.Drawing.Point(240, 249)
        Me.AnimCam08.MaxLength = 4
        Me.AnimCam08.Name = "AnimCam08"
        Me.AnimCam08.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam08.TabIndex = 79
        Me.AnimCam08.Tag = "0"
        '
        'AnimCam07
        '
        Me.AnimCam07.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam07.Location = New System.Drawing.Point(240, 222)
        Me.AnimCam07.MaxLength = 4
        Me.AnimCam07.Name = "AnimCam07"
        Me.AnimCam07.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam07.TabIndex = 78
        Me.AnimCam07.Tag = "0"
        '
        'AnimCam06
        '
        Me.AnimCam06.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam06.Location = New System.Drawing.Point(240, 195)
        Me.AnimCam06.MaxLength = 4
        Me.AnimCam06.Name = "AnimCam06"
        Me.AnimCam06.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam06.TabIndex = 77
        Me.AnimCam06.Tag = "0"
        '
        'AnimCam05
        '
        Me.AnimCam05.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam05.Location = New System.Drawing.Point(240, 168)
        Me.AnimCam05.MaxLength = 4
        Me.AnimCam05.Name = "AnimCam05"
        Me.AnimCam05.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam05.TabIndex = 76
        Me.AnimCam05.Tag = "0"
        '
        'AnimCam04
        '
        Me.AnimCam04.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam04.Location = New System.Drawing.Point(240, 141)
        Me.AnimCam04.MaxLength = 4
        Me.AnimCam04.Name = "AnimCam04"
        Me.AnimCam04.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam04.TabIndex = 75
        Me.AnimCam04.Tag = "0"
        '
        'AnimCam03
        '
        Me.AnimCam03.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam03.Location = New System.Drawing.Point(240, 114)
        Me.AnimCam03.MaxLength = 4
        Me.AnimCam03.Name = "AnimCam03"
        Me.AnimCam03.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam03.TabIndex = 74
        Me.AnimCam03.Tag = "0"
        '
        'AnimCam02
        '
        Me.AnimCam02.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam02.Location = New System.Drawing.Point(240, 87)
        Me.AnimCam02.MaxLength = 4
        Me.AnimCam02.Name = "AnimCam02"
        Me.AnimCam02.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam02.TabIndex = 73
        Me.AnimCam02.Tag = "0"
        '
        'AnimCam01
        '
        Me.AnimCam01.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam01.Location = New System.Drawing.Point(240, 60)
        Me.AnimCam01.MaxLength = 4
        Me.AnimCam01.Name = "AnimCam01"
        Me.AnimCam01.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam01.TabIndex = 72
        Me.AnimCam01.Tag = "0"
        '
        'AnimCam00
        '
        Me.AnimCam00.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam00.Location = New System.Drawing.Point(240, 33)
        Me.AnimCam00.MaxLength = 4
        Me.AnimCam00.Name = "AnimCam00"
        Me.AnimCam00.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam00.TabIndex = 71
        Me.AnimCam00.Tag = "0"
        '
        'Enemy0ID
        '
        Me.Enemy0ID.AccessibleDescription = "0"
        Me.Enemy0ID.BackColor = System.Drawing.SystemColors.Info
        Me.Enemy0ID.Location = New System.Drawing.Point(363, 33)
        Me.Enemy0ID.MaxLength = 4
        Me.Enemy0ID.Name = "Enemy0ID"
        Me.Enemy0ID.Size = New System.Drawing.Size(59, 20)
        Me.Enemy0ID.TabIndex = 70
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(360, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Enemy 0 ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Manipulate13)
        Me.GroupBox1.Controls.Add(Me.Manipulate12)
        Me.GroupBox1.Controls.Add(Me.Manipulate11)
        Me.GroupBox1.Location = New System.Drawing.Point(357, 330)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(183, 102)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Manipulate Attacks"
        '
        'Manipulate13
        '
        Me.Manipulate13.AccessibleDescription = "2"
        Me.Manipulate13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate13.FormattingEnabled = True
        Me.Manipulate13.Location = New System.Drawing.Point(6, 73)
        Me.Manipulate13.Name = "Manipulate13"
        Me.Manipulate13.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate13.TabIndex = 2
        Me.Manipulate13.Tag = "0"
        '
        'Manipulate12
        '
        Me.Manipulate12.AccessibleDescription = "1"
        Me.Manipulate12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate12.FormattingEnabled = True
        Me.Manipulate12.Location = New System.Drawing.Point(6, 46)
        Me.Manipulate12.Name = "Manipulate12"
        Me.Manipulate12.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate12.TabIndex = 1
        Me.Manipulate12.Tag = "0"
        '
        'Manipulate11
        '
        Me.Manipulate11.AccessibleDescription = "0"
        Me.Manipulate11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate11.FormattingEnabled = True
        Me.Manipulate11.Location = New System.Drawing.Point(6, 19)
        Me.Manipulate11.Name = "Manipulate11"
        Me.Manipulate11.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate11.TabIndex = 0
        Me.Manipulate11.Tag = "0"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.AnimCam1F)
        Me.TabPage2.Controls.Add(Me.AnimCam1E)
        Me.TabPage2.Controls.Add(Me.AnimCam1D)
        Me.TabPage2.Controls.Add(Me.AnimCam1C)
        Me.TabPage2.Controls.Add(Me.AnimCam1B)
        Me.TabPage2.Controls.Add(Me.AnimCam1A)
        Me.TabPage2.Controls.Add(Me.AnimCam19)
        Me.TabPage2.Controls.Add(Me.AnimCam18)
        Me.TabPage2.Controls.Add(Me.AnimCam17)
        Me.TabPage2.Controls.Add(Me.AnimCam16)
        Me.TabPage2.Controls.Add(Me.AnimCam15)
        Me.TabPage2.Controls.Add(Me.AnimCam14)
        Me.TabPage2.Controls.Add(Me.AnimCam13)
        Me.TabPage2.Controls.Add(Me.AnimCam12)
        Me.TabPage2.Controls.Add(Me.AnimCam11)
        Me.TabPage2.Controls.Add(Me.AnimCam10)
        Me.TabPage2.Controls.Add(Me.Enemy1ID)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.ComboBox17)
        Me.TabPage2.Controls.Add(Me.ComboBox32)
        Me.TabPage2.Controls.Add(Me.ComboBox31)
        Me.TabPage2.Controls.Add(Me.ComboBox30)
        Me.TabPage2.Controls.Add(Me.ComboBox29)
        Me.TabPage2.Controls.Add(Me.ComboBox28)
        Me.TabPage2.Controls.Add(Me.ComboBox27)
        Me.TabPage2.Controls.Add(Me.ComboBox26)
        Me.TabPage2.Controls.Add(Me.ComboBox25)
        Me.TabPage2.Controls.Add(Me.ComboBox24)
        Me.TabPage2.Controls.Add(Me.ComboBox23)
        Me.TabPage2.Controls.Add(Me.ComboBox22)
        Me.TabPage2.Controls.Add(Me.ComboBox21)
        Me.TabPage2.Controls.Add(Me.ComboBox20)
        Me.TabPage2.Controls.Add(Me.ComboBox19)
        Me.TabPage2.Controls.Add(Me.ComboBox18)
        Me.TabPage2.Controls.Add(Me.ComboBox65)
        Me.TabPage2.Controls.Add(Me.ComboBox80)
        Me.TabPage2.Controls.Add(Me.ComboBox66)
        Me.TabPage2.Controls.Add(Me.ComboBox79)
        Me.TabPage2.Controls.Add(Me.ComboBox67)
        Me.TabPage2.Controls.Add(Me.ComboBox78)
        Me.TabPage2.Controls.Add(Me.ComboBox68)
        Me.TabPage2.Controls.Add(Me.ComboBox77)
        Me.TabPage2.Controls.Add(Me.ComboBox69)
        Me.TabPage2.Controls.Add(Me.ComboBox76)
        Me.TabPage2.Controls.Add(Me.ComboBox70)
        Me.TabPage2.Controls.Add(Me.ComboBox75)
        Me.TabPage2.Controls.Add(Me.ComboBox71)
        Me.TabPage2.Controls.Add(Me.ComboBox74)
        Me.TabPage2.Controls.Add(Me.ComboBox72)
        Me.TabPage2.Controls.Add(Me.ComboBox73)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(546, 468)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(360, 63)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 106
        Me.Label26.Text = "Label26"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(237, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 105
        Me.Label18.Text = "Camera Override"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(178, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "Animation"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 13)
        Me.Label20.TabIndex = 103
        Me.Label20.Text = "Attack"
        '
        'AnimCam1F
        '
        Me.AnimCam1F.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam1F.Location = New System.Drawing.Point(240, 438)
        Me.AnimCam1F.MaxLength = 4
        Me.AnimCam1F.Name = "AnimCam1F"
        Me.AnimCam1F.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam1F.TabIndex = 102
        Me.AnimCam1F.Tag = "1"
        '
        'AnimCam1E
        '
        Me.AnimCam1E.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam1E.Location = New System.Drawing.Point(240, 411)
        Me.AnimCam1E.MaxLength = 4
        Me.AnimCam1E.Name = "AnimCam1E"
        Me.AnimCam1E.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam1E.TabIndex = 101
        Me.AnimCam1E.Tag = "1"
        '
        'AnimCam1D
        '
        Me.AnimCam1D.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam1D.Location = New System.Drawing.Point(240, 384)
        Me.AnimCam1D.MaxLength = 4
        Me.AnimCam1D.Name = "AnimCam1D"
        Me.AnimCam1D.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam1D.TabIndex = 100
        Me.AnimCam1D.Tag = "1"
        '
        'AnimCam1C
        '
        Me.AnimCam1C.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam1C.Location = New System.Drawing.Point(240, 357)
        Me.AnimCam1C.MaxLength = 4
        Me.AnimCam1C.Name = "AnimCam1C"
        Me.AnimCam1C.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam1C.TabIndex = 99
        Me.AnimCam1C.Tag = "1"
        '
        'AnimCam1B
        '
        Me.AnimCam1B.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam1B.Location = New System.Drawing.Point(240, 330)
        Me.AnimCam1B.MaxLength = 4
        Me.AnimCam1B.Name = "AnimCam1B"
        Me.AnimCam1B.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam1B.TabIndex = 98
        Me.AnimCam1B.Tag = "1"
        '
        'AnimCam1A
        '
        Me.AnimCam1A.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam1A.Location = New System.Drawing.Point(240, 303)
        Me.AnimCam1A.MaxLength = 4
        Me.AnimCam1A.Name = "AnimCam1A"
        Me.AnimCam1A.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam1A.TabIndex = 97
        Me.AnimCam1A.Tag = "1"
        '
        'AnimCam19
        '
        Me.AnimCam19.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam19.Location = New System.Drawing.Point(240, 276)
        Me.AnimCam19.MaxLength = 4
        Me.AnimCam19.Name = "AnimCam19"
        Me.AnimCam19.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam19.TabIndex = 96
        Me.AnimCam19.Tag = "1"
        '
        'AnimCam18
        '
        Me.AnimCam18.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam18.Location = New System.Drawing.Point(240, 249)
        Me.AnimCam18.MaxLength = 4
        Me.AnimCam18.Name = "AnimCam18"
        Me.AnimCam18.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam18.TabIndex = 95
        Me.AnimCam18.Tag = "1"
        '
        'AnimCam17
        '
        Me.AnimCam17.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam17.Location = New System.Drawing.Point(240, 222)
        Me.AnimCam17.MaxLength = 4
        Me.AnimCam17.Name = "AnimCam17"
        Me.AnimCam17.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam17.TabIndex = 94
        Me.AnimCam17.Tag = "1"
        '
        'AnimCam16
        '
        Me.AnimCam16.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam16.Location = New System.Drawing.Point(240, 195)
        Me.AnimCam16.MaxLength = 4
        Me.AnimCam16.Name = "AnimCam16"
        Me.AnimCam16.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam16.TabIndex = 93
        Me.AnimCam16.Tag = "1"
        '
        'AnimCam15
        '
        Me.AnimCam15.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam15.Location = New System.Drawing.Point(240, 168)
        Me.AnimCam15.MaxLength = 4
        Me.AnimCam15.Name = "AnimCam15"
        Me.AnimCam15.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam15.TabIndex = 92
        Me.AnimCam15.Tag = "1"
        '
        'AnimCam14
        '
        Me.AnimCam14.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam14.Location = New System.Drawing.Point(240, 141)
        Me.AnimCam14.MaxLength = 4
        Me.AnimCam14.Name = "AnimCam14"
        Me.AnimCam14.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam14.TabIndex = 91
        Me.AnimCam14.Tag = "1"
        '
        'AnimCam13
        '
        Me.AnimCam13.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam13.Location = New System.Drawing.Point(240, 114)
        Me.AnimCam13.MaxLength = 4
        Me.AnimCam13.Name = "AnimCam13"
        Me.AnimCam13.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam13.TabIndex = 90
        Me.AnimCam13.Tag = "1"
        '
        'AnimCam12
        '
        Me.AnimCam12.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam12.Location = New System.Drawing.Point(240, 87)
        Me.AnimCam12.MaxLength = 4
        Me.AnimCam12.Name = "AnimCam12"
        Me.AnimCam12.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam12.TabIndex = 89
        Me.AnimCam12.Tag = "1"
        '
        'AnimCam11
        '
        Me.AnimCam11.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam11.Location = New System.Drawing.Point(240, 60)
        Me.AnimCam11.MaxLength = 4
        Me.AnimCam11.Name = "AnimCam11"
        Me.AnimCam11.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam11.TabIndex = 88
        Me.AnimCam11.Tag = "1"
        '
        'AnimCam10
        '
        Me.AnimCam10.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam10.Location = New System.Drawing.Point(240, 33)
        Me.AnimCam10.MaxLength = 4
        Me.AnimCam10.Name = "AnimCam10"
        Me.AnimCam10.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam10.TabIndex = 87
        Me.AnimCam10.Tag = "1"
        '
        'Enemy1ID
        '
        Me.Enemy1ID.AccessibleDescription = "1"
        Me.Enemy1ID.BackColor = System.Drawing.SystemColors.Info
        Me.Enemy1ID.Location = New System.Drawing.Point(363, 33)
        Me.Enemy1ID.MaxLength = 4
        Me.Enemy1ID.Name = "Enemy1ID"
        Me.Enemy1ID.Size = New System.Drawing.Size(59, 20)
        Me.Enemy1ID.TabIndex = 86
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(360, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "Enemy 1 ID"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Manipulate23)
        Me.GroupBox2.Controls.Add(Me.Manipulate22)
        Me.GroupBox2.Controls.Add(Me.Manipulate21)
        Me.GroupBox2.Location = New System.Drawing.Point(357, 330)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(183, 102)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Manipulate Attacks"
        '
        'Manipulate23
        '
        Me.Manipulate23.AccessibleDescription = "2"
        Me.Manipulate23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate23.FormattingEnabled = True
        Me.Manipulate23.Location = New System.Drawing.Point(6, 73)
        Me.Manipulate23.Name = "Manipulate23"
        Me.Manipulate23.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate23.TabIndex = 5
        Me.Manipulate23.Tag = "1"
        '
        'Manipulate22
        '
        Me.Manipulate22.AccessibleDescription = "1"
        Me.Manipulate22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate22.FormattingEnabled = True
        Me.Manipulate22.Location = New System.Drawing.Point(6, 46)
        Me.Manipulate22.Name = "Manipulate22"
        Me.Manipulate22.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate22.TabIndex = 4
        Me.Manipulate22.Tag = "1"
        '
        'Manipulate21
        '
        Me.Manipulate21.AccessibleDescription = "0"
        Me.Manipulate21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate21.FormattingEnabled = True
        Me.Manipulate21.Location = New System.Drawing.Point(6, 19)
        Me.Manipulate21.Name = "Manipulate21"
        Me.Manipulate21.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate21.TabIndex = 3
        Me.Manipulate21.Tag = "1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.AnimCam2F)
        Me.TabPage3.Controls.Add(Me.AnimCam2E)
        Me.TabPage3.Controls.Add(Me.AnimCam2D)
        Me.TabPage3.Controls.Add(Me.AnimCam2C)
        Me.TabPage3.Controls.Add(Me.AnimCam2B)
        Me.TabPage3.Controls.Add(Me.AnimCam2A)
        Me.TabPage3.Controls.Add(Me.AnimCam29)
        Me.TabPage3.Controls.Add(Me.AnimCam28)
        Me.TabPage3.Controls.Add(Me.AnimCam27)
        Me.TabPage3.Controls.Add(Me.AnimCam26)
        Me.TabPage3.Controls.Add(Me.AnimCam25)
        Me.TabPage3.Controls.Add(Me.AnimCam24)
        Me.TabPage3.Controls.Add(Me.AnimCam23)
        Me.TabPage3.Controls.Add(Me.AnimCam22)
        Me.TabPage3.Controls.Add(Me.AnimCam21)
        Me.TabPage3.Controls.Add(Me.AnimCam20)
        Me.TabPage3.Controls.Add(Me.Enemy2ID)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.ComboBox33)
        Me.TabPage3.Controls.Add(Me.ComboBox96)
        Me.TabPage3.Controls.Add(Me.ComboBox48)
        Me.TabPage3.Controls.Add(Me.ComboBox95)
        Me.TabPage3.Controls.Add(Me.ComboBox47)
        Me.TabPage3.Controls.Add(Me.ComboBox94)
        Me.TabPage3.Controls.Add(Me.ComboBox46)
        Me.TabPage3.Controls.Add(Me.ComboBox93)
        Me.TabPage3.Controls.Add(Me.ComboBox45)
        Me.TabPage3.Controls.Add(Me.ComboBox92)
        Me.TabPage3.Controls.Add(Me.ComboBox44)
        Me.TabPage3.Controls.Add(Me.ComboBox91)
        Me.TabPage3.Controls.Add(Me.ComboBox43)
        Me.TabPage3.Controls.Add(Me.ComboBox90)
        Me.TabPage3.Controls.Add(Me.ComboBox42)
        Me.TabPage3.Controls.Add(Me.ComboBox89)
        Me.TabPage3.Controls.Add(Me.ComboBox41)
        Me.TabPage3.Controls.Add(Me.ComboBox88)
        Me.TabPage3.Controls.Add(Me.ComboBox40)
        Me.TabPage3.Controls.Add(Me.ComboBox87)
        Me.TabPage3.Controls.Add(Me.ComboBox39)
        Me.TabPage3.Controls.Add(Me.ComboBox86)
        Me.TabPage3.Controls.Add(Me.ComboBox38)
        Me.TabPage3.Controls.Add(Me.ComboBox85)
        Me.TabPage3.Controls.Add(Me.ComboBox37)
        Me.TabPage3.Controls.Add(Me.ComboBox84)
        Me.TabPage3.Controls.Add(Me.ComboBox36)
        Me.TabPage3.Controls.Add(Me.ComboBox83)
        Me.TabPage3.Controls.Add(Me.ComboBox35)
        Me.TabPage3.Controls.Add(Me.ComboBox82)
        Me.TabPage3.Controls.Add(Me.ComboBox34)
        Me.TabPage3.Controls.Add(Me.ComboBox81)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(546, 468)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(360, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 13)
        Me.Label27.TabIndex = 122
        Me.Label27.Text = "Label27"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(237, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 121
        Me.Label21.Text = "Camera Override"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(178, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 13)
        Me.Label22.TabIndex = 120
        Me.Label22.Text = "Animation"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 119
        Me.Label23.Text = "Attack"
        '
        'AnimCam2F
        '
        Me.AnimCam2F.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam2F.Location = New System.Drawing.Point(240, 438)
        Me.AnimCam2F.MaxLength = 4
        Me.AnimCam2F.Name = "AnimCam2F"
        Me.AnimCam2F.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam2F.TabIndex = 118
        Me.AnimCam2F.Tag = "2"
        '
        'AnimCam2E
        '
        Me.AnimCam2E.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam2E.Location = New System.Drawing.Point(240, 411)
        Me.AnimCam2E.MaxLength = 4
        Me.AnimCam2E.Name = "AnimCam2E"
        Me.AnimCam2E.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam2E.TabIndex = 117
        Me.AnimCam2E.Tag = "2"
        '
        'AnimCam2D
        '
        Me.AnimCam2D.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam2D.Location = New System.Drawing.Point(240, 384)
        Me.AnimCam2D.MaxLength = 4
        Me.AnimCam2D.Name = "AnimCam2D"
        Me.AnimCam2D.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam2D.TabIndex = 116
        Me.AnimCam2D.Tag = "2"
        '
        'AnimCam2C
        '
        Me.AnimCam2C.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam2C.Location = New System.Drawing.Point(240, 357)
        Me.AnimCam2C.MaxLength = 4
        Me.AnimCam2C.Name = "AnimCam2C"
        Me.AnimCam2C.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam2C.TabIndex = 115
        Me.AnimCam2C.Tag = "2"
        '
        'AnimCam2B
        '
        Me.AnimCam2B.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam2B.Location = New System.Drawing.Point(240, 330)
        Me.AnimCam2B.MaxLength = 4
        Me.AnimCam2B.Name = "AnimCam2B"
        Me.AnimCam2B.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam2B.TabIndex = 114
        Me.AnimCam2B.Tag = "2"
        '
        'AnimCam2A
        '
        Me.AnimCam2A.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam2A.Location = New System.Drawing.Point(240, 303)
        Me.AnimCam2A.MaxLength = 4
        Me.AnimCam2A.Name = "AnimCam2A"
        Me.AnimCam2A.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam2A.TabIndex = 113
        Me.AnimCam2A.Tag = "2"
        '
        'AnimCam29
        '
        Me.AnimCam29.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam29.Location = New System.Drawing.Point(240, 276)
        Me.AnimCam29.MaxLength = 4
        Me.AnimCam29.Name = "AnimCam29"
        Me.AnimCam29.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam29.TabIndex = 112
        Me.AnimCam29.Tag = "2"
        '
        'AnimCam28
        '
        Me.AnimCam28.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam28.Location = New System.Drawing.Point(240, 249)
        Me.AnimCam28.MaxLength = 4
        Me.AnimCam28.Name = "AnimCam28"
        Me.AnimCam28.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam28.TabIndex = 111
        Me.AnimCam28.Tag = "2"
        '
        'AnimCam27
        '
        Me.AnimCam27.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam27.Location = New System.Drawing.Point(240, 222)
        Me.AnimCam27.MaxLength = 4
        Me.AnimCam27.Name = "AnimCam27"
        Me.AnimCam27.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam27.TabIndex = 110
        Me.AnimCam27.Tag = "2"
        '
        'AnimCam26
        '
        Me.AnimCam26.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam26.Location = New System.Drawing.Point(240, 195)
        Me.AnimCam26.MaxLength = 4
        Me.AnimCam26.Name = "AnimCam26"
        Me.AnimCam26.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam26.TabIndex = 109
        Me.AnimCam26.Tag = "2"
        '
        'AnimCam25
        '
        Me.AnimCam25.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam25.Location = New System.Drawing.Point(240, 168)
        Me.AnimCam25.MaxLength = 4
        Me.AnimCam25.Name = "AnimCam25"
        Me.AnimCam25.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam25.TabIndex = 108
        Me.AnimCam25.Tag = "2"
        '
        'AnimCam24
        '
        Me.AnimCam24.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam24.Location = New System.Drawing.Point(240, 141)
        Me.AnimCam24.MaxLength = 4
        Me.AnimCam24.Name = "AnimCam24"
        Me.AnimCam24.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam24.TabIndex = 107
        Me.AnimCam24.Tag = "2"
        '
        'AnimCam23
        '
        Me.AnimCam23.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam23.Location = New System.Drawing.Point(240, 114)
        Me.AnimCam23.MaxLength = 4
        Me.AnimCam23.Name = "AnimCam23"
        Me.AnimCam23.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam23.TabIndex = 106
        Me.AnimCam23.Tag = "2"
        '
        'AnimCam22
        '
        Me.AnimCam22.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam22.Location = New System.Drawing.Point(240, 87)
        Me.AnimCam22.MaxLength = 4
        Me.AnimCam22.Name = "AnimCam22"
        Me.AnimCam22.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam22.TabIndex = 105
        Me.AnimCam22.Tag = "2"
        '
        'AnimCam21
        '
        Me.AnimCam21.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam21.Location = New System.Drawing.Point(240, 60)
        Me.AnimCam21.MaxLength = 4
        Me.AnimCam21.Name = "AnimCam21"
        Me.AnimCam21.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam21.TabIndex = 104
        Me.AnimCam21.Tag = "2"
        '
        'AnimCam20
        '
        Me.AnimCam20.BackColor = System.Drawing.SystemColors.Info
        Me.AnimCam20.Location = New System.Drawing.Point(240, 33)
        Me.AnimCam20.MaxLength = 4
        Me.AnimCam20.Name = "AnimCam20"
        Me.AnimCam20.Size = New System.Drawing.Size(59, 20)
        Me.AnimCam20.TabIndex = 103
        Me.AnimCam20.Tag = "2"
        '
        'Enemy2ID
        '
        Me.Enemy2ID.AccessibleDescription = "2"
        Me.Enemy2ID.BackColor = System.Drawing.SystemColors.Info
        Me.Enemy2ID.Location = New System.Drawing.Point(363, 33)
        Me.Enemy2ID.MaxLength = 4
        Me.Enemy2ID.Name = "Enemy2ID"
        Me.Enemy2ID.Size = New System.Drawing.Size(59, 20)
        Me.Enemy2ID.TabIndex = 102
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(360, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 101
        Me.Label7.Text = "Enemy 2 ID"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Manipulate33)
        Me.GroupBox3.Controls.Add(Me.Manipulate32)
        Me.GroupBox3.Controls.Add(Me.Manipulate31)
        Me.GroupBox3.Location = New System.Drawing.Point(357, 330)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(183, 102)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Manipulate Attacks"
        '
        'Manipulate33
        '
        Me.Manipulate33.AccessibleDescription = "2"
        Me.Manipulate33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate33.FormattingEnabled = True
        Me.Manipulate33.Location = New System.Drawing.Point(6, 73)
        Me.Manipulate33.Name = "Manipulate33"
        Me.Manipulate33.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate33.TabIndex = 5
        Me.Manipulate33.Tag = "2"
        '
        'Manipulate32
        '
        Me.Manipulate32.AccessibleDescription = "1"
        Me.Manipulate32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate32.FormattingEnabled = True
        Me.Manipulate32.Location = New System.Drawing.Point(6, 46)
        Me.Manipulate32.Name = "Manipulate32"
        Me.Manipulate32.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate32.TabIndex = 4
        Me.Manipulate32.Tag = "2"
        '
        'Manipulate31
        '
        Me.Manipulate31.AccessibleDescription = "0"
        Me.Manipulate31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Manipulate31.FormattingEnabled = True
        Me.Manipulate31.Location = New System.Drawing.Point(6, 19)
        Me.Manipulate31.Name = "Manipulate31"
        Me.Manipulate31.Size = New System.Drawing.Size(170, 21)
        Me.Manipulate31.TabIndex = 3
        Me.Manipulate31.Tag = "2"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.Button3)
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.NewScene)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.FormationButton4)
        Me.TabPage4.Controls.Add(Me.FormationButton3)
        Me.TabPage4.Controls.Add(Me.FormationButton2)
        Me.TabPage4.Controls.Add(Me.FormationButton1)
        Me.TabPage4.Controls.Add(Me.SCamera)
        Me.TabPage4.Controls.Add(Me.FormationData)
        Me.TabPage4.Controls.Add(Me.BackGroundList)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(546, 468)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Tag = "0"
        Me.TabPage4.Text = "Formation"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.BackGround)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.StartCam)
        Me.GroupBox4.Controls.Add(Me.BArena_4)
        Me.GroupBox4.Controls.Add(Me.BArena_3)
        Me.GroupBox4.Controls.Add(Me.BArena_2)
        Me.GroupBox4.Controls.Add(Me.BArena_1)
        Me.GroupBox4.Controls.Add(Me.NextBattle)
        Me.GroupBox4.Controls.Add(Me.Flags)
        Me.GroupBox4.Controls.Add(Me.UnusedSetup)
        Me.GroupBox4.Controls.Add(Me.Escape)
        Me.GroupBox4.Controls.Add(Me.BattleType)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 43)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(541, 119)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Setup"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(188, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(0, 13)
        Me.Label24.TabIndex = 19
        '
        'BackGround
        '
        Me.BackGround.AccessibleDescription = ""
        Me.BackGround.BackColor = System.Drawing.SystemColors.Info
        Me.BackGround.Hexadecimal = True
        Me.BackGround.Location = New System.Drawing.Point(92, 21)
        Me.BackGround.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.BackGround.Name = "BackGround"
        Me.BackGround.Size = New System.Drawing.Size(59, 20)
        Me.BackGround.TabIndex = 16
        Me.BackGround.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(188, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Next Arenas"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Next Battle"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(412, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Unused"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(188, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "Init Cam"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Flags"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Escape counter"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(188, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Type"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Background"
        '
        'StartCam
        '
        Me.StartCam.AccessibleDescription = "1"
        Me.StartCam.BackColor = System.Drawing.SystemColors.Info
        Me.StartCam.Location = New System.Drawing.Point(264, 68)
        Me.StartCam.MaxLength = 2
        Me.StartCam.Name = "StartCam"
        Me.StartCam.Size = New System.Drawing.Size(29, 20)
        Me.StartCam.TabIndex = 10
        '
        'BArena_4
        '
        Me.BArena_4.AccessibleDescription = "7"
        Me.BArena_4.BackColor = System.Drawing.SystemColors.Info
        Me.BArena_4.Location = New System.Drawing.Point(462, 89)
        Me.BArena_4.MaxLength = 4
        Me.BArena_4.Name = "BArena_4"
        Me.BArena_4.Size = New System.Drawing.Size(59, 20)
        Me.BArena_4.TabIndex = 9
        '
        'BArena_3
        '
        Me.BArena_3.AccessibleDescription = "6"
        Me.BArena_3.BackColor = System.Drawing.SystemColors.Info
        Me.BArena_3.Location = New System.Drawing.Point(397, 89)
        Me.BArena_3.MaxLength = 4
        Me.BArena_3.Name = "BArena_3"
        Me.BArena_3.Size = New System.Drawing.Size(59, 20)
        Me.BArena_3.TabIndex = 8
        '
        'BArena_2
        '
        Me.BArena_2.AccessibleDescription = "5"
        Me.BArena_2.BackColor = System.Drawing.SystemColors.Info
        Me.BArena_2.Location = New System.Drawing.Point(332, 89)
        Me.BArena_2.MaxLength = 4
        Me.BArena_2.Name = "BArena_2"
        Me.BArena_2.Size = New System.Drawing.Size(59, 20)
        Me.BArena_2.TabIndex = 7
        '
        'BArena_1
        '
        Me.BArena_1.AccessibleDescription = "4"
        Me.BArena_1.BackColor = System.Drawing.SystemColors.Info
        Me.BArena_1.Location = New System.Drawing.Point(264, 89)
        Me.BArena_1.MaxLength = 4
        Me.BArena_1.Name = "BArena_1"
        Me.BArena_1.Size = New System.Drawing.Size(59, 20)
        Me.BArena_1.TabIndex = 6
        '
        'NextBattle
        '
        Me.NextBattle.AccessibleDescription = "1"
        Me.NextBattle.BackColor = System.Drawing.SystemColors.Info
        Me.NextBattle.Location = New System.Drawing.Point(92, 89)
        Me.NextBattle.MaxLength = 4
        Me.NextBattle.Name = "NextBattle"
        Me.NextBattle.Size = New System.Drawing.Size(59, 20)
        Me.NextBattle.TabIndex = 5
        '
        'Flags
        '
        Me.Flags.AccessibleDescription = "8"
        Me.Flags.BackColor = System.Drawing.SystemColors.Info
        Me.Flags.Location = New System.Drawing.Point(92, 48)
        Me.Flags.MaxLength = 4
        Me.Flags.Name = "Flags"
        Me.Flags.Size = New System.Drawing.Size(59, 20)
        Me.Flags.TabIndex = 4
        '
        'UnusedSetup
        '
        Me.UnusedSetup.AccessibleDescription = "3"
        Me.UnusedSetup.BackColor = System.Drawing.SystemColors.Info
        Me.UnusedSetup.Location = New System.Drawing.Point(462, 68)
        Me.UnusedSetup.MaxLength = 4
        Me.UnusedSetup.Name = "UnusedSetup"
        Me.UnusedSetup.Size = New System.Drawing.Size(59, 20)
        Me.UnusedSetup.TabIndex = 3
        '
        'Escape
        '
        Me.Escape.AccessibleDescription = "2"
        Me.Escape.BackColor = System.Drawing.SystemColors.Info
        Me.Escape.Location = New System.Drawing.Point(92, 68)
        Me.Escape.MaxLength = 4
        Me.Escape.Name = "Escape"
        Me.Escape.Size = New System.Drawing.Size(59, 20)
        Me.Escape.TabIndex = 2
        '
        'BattleType
        '
        Me.BattleType.AccessibleDescription = "6"
        Me.BattleType.BackColor = System.Drawing.SystemColors.Info
        Me.BattleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BattleType.FormattingEnabled = True
        Me.BattleType.Items.AddRange(New Object() {"00 - Normal fight", "01 - Preemptive", "02 - Back attack", "03 - Side attack", "04 - Attacked from both sides (pincer attack, reverse side attack)", "05 - Another attack from both sides battle (different maybe?)", "06 - Another side attack", "07 - A third side attack", "08 - Normal battle that locks you in the front row, change command is disab" & _
                    "led "})
        Me.BattleType.Location = New System.Drawing.Point(264, 47)
        Me.BattleType.Name = "BattleType"
        Me.BattleType.Size = New System.Drawing.Size(167, 21)
        Me.BattleType.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.AccessibleDescription = "2"
        Me.Button4.Location = New System.Drawing.Point(348, 244)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(59, 23)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "Preview"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.AccessibleDescription = "1"
        Me.Button3.Location = New System.Drawing.Point(348, 221)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(59, 23)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Preview"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AccessibleDescription = "0"
        Me.Button2.Location = New System.Drawing.Point(348, 198)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 23)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "Preview"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(67, 298)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Label4"
        '
        'NewScene
        '
        Me.NewScene.AutoSize = True
        Me.NewScene.Location = New System.Drawing.Point(357, 11)
        Me.NewScene.Name = "NewScene"
        Me.NewScene.Size = New System.Drawing.Size(79, 17)
        Me.NewScene.TabIndex = 10
        Me.NewScene.Text = "NewScene"
        Me.NewScene.UseVisualStyleBackColor = True
        Me.NewScene.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 298)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Formation"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Camera Positions"
        '
        'FormationButton4
        '
        Me.FormationButton4.AccessibleDescription = "3"
        Me.FormationButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.FormationButton4.AutoSize = True
        Me.FormationButton4.Location = New System.Drawing.Point(267, 11)
        Me.FormationButton4.Name = "FormationButton4"
        Me.FormationButton4.Size = New System.Drawing.Size(72, 23)
        Me.FormationButton4.TabIndex = 5
        Me.FormationButton4.TabStop = True
        Me.FormationButton4.Text = "Formation 4"
        Me.FormationButton4.UseVisualStyleBackColor = True
        '
        'FormationButton3
        '
        Me.FormationButton3.AccessibleDescription = "2"
        Me.FormationButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.FormationButton3.AutoSize = True
        Me.FormationButton3.Location = New System.Drawing.Point(179, 11)
        Me.FormationButton3.Name = "FormationButton3"
        Me.FormationButton3.Size = New System.Drawing.Size(72, 23)
        Me.FormationButton3.TabIndex = 4
        Me.FormationButton3.TabStop = True
        Me.FormationButton3.Text = "Formation 3"
        Me.FormationButton3.UseVisualStyleBackColor = True
        '
        'FormationButton2
        '
        Me.FormationButton2.AccessibleDescription = "1"
        Me.FormationButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.FormationButton2.AutoSize = True
        Me.FormationButton2.Location = New System.Drawing.Point(91, 11)
        Me.FormationButton2.Name = "FormationButton2"
        Me.FormationButton2.Size = New System.Drawing.Size(72, 23)
        Me.FormationButton2.TabIndex = 3
        Me.FormationButton2.TabStop = True
        Me.FormationButton2.Text = "Formation 2"
        Me.FormationButton2.UseVisualStyleBackColor = True
        '
        'FormationButton1
        '
        Me.FormationButton1.AccessibleDescription = "0"
        Me.FormationButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.FormationButton1.AutoSize = True
        Me.FormationButton1.Location = New System.Drawing.Point(3, 11)
        Me.FormationButton1.Name = "FormationButton1"
        Me.FormationButton1.Size = New System.Drawing.Size(72, 23)
        Me.FormationButton1.TabIndex = 2
        Me.FormationButton1.TabStop = True
        Me.FormationButton1.Text = "Formation 1"
        Me.FormationButton1.UseVisualStyleBackColor = True
        '
        'SCamera
        '
        Me.SCamera.AllowUserToAddRows = False
        Me.SCamera.AllowUserToDeleteRows = False
        Me.SCamera.AllowUserToResizeColumns = False
        Me.SCamera.AllowUserToResizeRows = False
        Me.SCamera.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SCamera.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.SCamera.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SCamera.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.SCamera.Location = New System.Drawing.Point(3, 181)
        Me.SCamera.Name = "SCamera"
        Me.SCamera.RowHeadersVisible = False
        Me.SCamera.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SCamera.Size = New System.Drawing.Size(339, 110)
        Me.SCamera.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Cam X"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cam Y"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cam Z"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Focus X"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Focus Y"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Focus Z"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'FormationData
        '
        Me.FormationData.AllowUserToAddRows = False
        Me.FormationData.AllowUserToDeleteRows = False
        Me.FormationData.AllowUserToResizeColumns = False
        Me.FormationData.AllowUserToResizeRows = False
        Me.FormationData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FormationData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.FormationData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FormationData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column3, Me.Column5, Me.Column7, Me.Column9, Me.Column11, Me.Column13})
        Me.FormationData.Location = New System.Drawing.Point(3, 314)
        Me.FormationData.Name = "FormationData"
        Me.FormationData.RowHeadersVisible = False
        Me.FormationData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.FormationData.Size = New System.Drawing.Size(404, 142)
        Me.FormationData.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.FillWeight = 6.0!
        Me.Column1.HeaderText = "Enemy ID"
        Me.Column1.MaxInputLength = 4
        Me.Column1.Name = "Column1"
        '
        'Column3
        '
        Me.Column3.FillWeight = 5.0!
        Me.Column3.HeaderText = "X"
        Me.Column3.MaxInputLength = 4
        Me.Column3.Name = "Column3"
        '
        'Column5
        '
        Me.Column5.FillWeight = 5.0!
        Me.Column5.HeaderText = "Y"
        Me.Column5.MaxInputLength = 4
        Me.Column5.Name = "Column5"
        '
        'Column7
        '
        Me.Column7.FillWeight = 5.0!
        Me.Column7.HeaderText = "Z"
        Me.Column7.MaxInputLength = 4
        Me.Column7.Name = "Column7"
        '
        'Column9
        '
        Me.Column9.FillWeight = 5.0!
        Me.Column9.HeaderText = "Row"
        Me.Column9.MaxInputLength = 4
        Me.Column9.Name = "Column9"
        '
        'Column11
        '
        Me.Column11.FillWeight = 5.0!
        Me.Column11.HeaderText = "Cover"
        Me.Column11.MaxInputLength = 4
        Me.Column11.Name = "Column11"
        '
        'Column13
        '
        Me.Column13.FillWeight = 7.0!
        Me.Column13.HeaderText = "Battle Flags"
        Me.Column13.MaxInputLength = 8
        Me.Column13.Name = "Column13"
        '
        'BackGroundList
        '
        Me.BackGroundList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BackGroundList.FormattingEnabled = True
        Me.BackGroundList.Items.AddRange(New Object() {"Blank", "Bizarro Battle (Center)", "Grassland", "Mt Nibel", "Forest", "Beach", "Desert", "Snow", "Swamp", "Sector 1 Station", "Reactor 1", "Reactor 1 Core", "Reactor 1 Entrance", "Sector 4 Subway", "Nibel/Ancient Forest Caves", "Shinra HQ", "Midgar Raid Subway", "Hojo's Lab", "Shinra Elevators", "Shinra Roof", "Midgar Highway", "Wutai Pagoda", "Church", "Coral Valley", "Midgar Slums", "Sector 4 Corridors/Junon Path", "Sect" & _
                    "or 4 Gantries/Midgar Underground", "Sector 7 Pillar Stairway", "Sector 7 Pillar Top", "Sector 8", "Sewers", "Mythril Mines", "Northern Crater (Floating Platforms)", "Corel Mountain Path", "Junon Beach", "Junon Cargo Ship", "Corel Prison", "Battle Square", "Da Chao (Rapps)", "Cid's Backyard", "Final Descent to Sephiroth", "Reactor 5 Entrance", "Temple of the Ancients (Escher)", "Shinra Mansion", "Junon Airship Dock", "Whirlwind Maze", "Junon Unde" & _
                    "rwater Reactor", "Gongaga Reactor", "Gelnika", "Train Graveyard", "Ice Caves", "Sister Ray", "Sister Ray Base", "Forgotten City Altar", "Northern Crater (Initial Descent)", "Northern Crater (Hatchery)", "Northern Crater (Water Area)", "Safer Sephiroth Battle", "Kalm Flashback (Dragon)", "Junon Underwater Pipe", "Blank", "Corel Railway (Canyon)", "Whirlwind Maze (Crater)", "Corel Railway (Tracks)", "Wooden Bridge", "Da Chao", "Fort Condor", "Dirt Wasteland", "Bizarro" & _
                    " Battle (Right)", "Bizarro Battle (Left)", "Jenova*SYNTHESIS", "Corel Train", "Cosmo Canyon", "Caverns of the Gi", "Nibelheim Mansion Basement", "Temple of the Ancients (Demon Gate)", "Temple of the Ancients (Mural)", "Temple of the Ancients (Clock)", "Final Sephiroth", "Jungle", "Ultimate Weapon (Highwind)", "Corel Reactor", "Unused", " Don Corneo's Mansion", "Emerald Weapon", "Reactor 5", "Shinra HQ (Escape)", "Ultimate Weapon (Gongaga)", "Corel Prison (Dyne)", "Ultimate We" & _
                    "apon (Forest)"})
        Me.BackGroundList.Location = New System.Drawing.Point(442, 9)
        Me.BackGroundList.Name = "BackGroundList"
        Me.BackGroundList.Size = New System.Drawing.Size(28, 21)
        Me.BackGroundList.TabIndex = 0
        Me.BackGroundList.Visible = False
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 556)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(563, 562)
        Me.Name = "Form3"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Assign Animations & Formations"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.BackGround, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SCamera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormationData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
