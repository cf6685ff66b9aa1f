<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 256 entries, indexed 0 to 255.
    ''' </summary>
    Dim FF7ReplaceChars(255) As String
    ''' <summary>
    ''' Jagged array that stays Nothing until assigned, so rows must be allocated before indexing.
    ''' </summary>
    Dim BattleAddrs()() As String

    Dim EnterEdit As Boolean
    ''' <summary>
    ''' The cell Enter was pressed on; Mono moves the current cell down after KeyDown, before KeyPress.
    ''' </summary>
    Dim EnterCell As DataGridViewCell
    ''' <summary>
    ''' A cell's value when its edit began; Mono raises CellValueChanged for an unchanged value too.
    ''' </summary>
    Dim EditStartValue As Object
    Dim madechange As Boolean = False
    ''' <summary>
    ''' As a Short, this holds values only up to 32767.
    ''' </summary>
    Dim gTempRow As Short

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso short-circuits, so components.Dispose runs only when disposing is True and
            ' the container exists; a call from the finalizer, with disposing False, skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if the component dispose throws.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.HeaderGrid = New System.Windows.Forms.DataGridView
        Me.Place = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ScriptSize = New System.Windows.Forms.Label
        Me.AISectionList = New System.Windows.Forms.ListBox
        Me.CharacterAINameList = New System.Windows.Forms.ListBox
        Me.RemoveScript = New System.Windows.Forms.Button
        Me.AIDisassemble = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.CurrentScriptSize = New System.Windows.Forms.Label
        Me.CopyScript = New System.Windows.Forms.Button
        Me.PasteScript = New System.Windows.Forms.Button
        Me.MultiDisassemble = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.EditCharAI = New System.Windows.Forms.DataGridView
        Me.Op = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Arg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CharacterAITranslated = New System.Windows.Forms.TextBox
        Me.CheckAttacks = New System.Windows.Forms.Button
        Me.SearchUnused = New System.Windows.Forms.Button
        CType(Me.HeaderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.EditCharAI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HeaderGrid
        '
        Me.HeaderGrid.AllowUserToAddRows = False
        Me.HeaderGrid.AllowUserToDeleteRows = False
        Me.HeaderGrid.AllowUserToResizeColumns = False
        Me.HeaderGrid.AllowUserToResizeRows = False
        Me.HeaderGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.HeaderGrid.ColumnHeadersVisible = False
        Me.HeaderGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Place})
        Me.HeaderGrid.Location = New System.Drawing.Point(153, 40)
        Me.HeaderGrid.MultiSelect = False
        Me.HeaderGrid.Name = "HeaderGrid"
        Me.HeaderGrid.ReadOnly = True
        Me.HeaderGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.HeaderGrid.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.HeaderGrid.ShowCellErrors = False
        Me.HeaderGrid.ShowCellToolTips = False
        Me.HeaderGrid.ShowEditingIcon = False
        Me.HeaderGrid.ShowRowErrors = False
        Me.HeaderGrid.Size = New System.Drawing.Size(64, 419)
        Me.HeaderGrid.TabIndex = 20
        Me.HeaderGrid.TabStop = False
        '
        'Place
        '
        Me.Place.HeaderText = "Place"
        Me.Place.Name = "Place"
        Me.Place.ReadOnly = True
        Me.Place.Width = 5
        '
        'ScriptSize
        '
        Me.ScriptSize.AutoSize = True
        Me.ScriptSize.Location = New System.Drawing.Point(9, 343)
        Me.ScriptSize.Name = "ScriptSize"
        Me.ScriptSize.Size = New System.Drawing.Size(87, 13)
        Me.ScriptSize.TabIndex = 19
        Me.ScriptSize.Text = "Total Script Size:"
        '
        'AISectionList
        '
        Me.AISectionList.FormattingEnabled = True
        Me.AISectionList.Location = New System.Drawing.Point(12, 72)
        Me.AISectionList.Name = "AISectionList"
        Me.AISectionList.Size = New System.Drawing.Size(114, 212)
        Me.AISectionList.TabIndex = 16
        '
        'CharacterAINameList
        '
        Me.CharacterAINameList.FormattingEnabled = True
        Me.CharacterAINameList.Location = New System.Drawing.Point(12, 23)
        Me.CharacterAINameList.Name = "CharacterAINameList"
        Me.CharacterAINameList.Size = New System.Drawing.Size(114, 43)
        Me.CharacterAINameList.TabIndex = 15
        '
        'RemoveScript
        '
        Me.RemoveScript.Enabled = False
        Me.RemoveScript.Location = New System.Drawing.Point(284, 217)
        Me.RemoveScript.Name = "RemoveScript"
        Me.RemoveScript.Size = New System.Drawing.Size(203, 23)
        Me.RemoveScript.TabIndex = 21
        Me.RemoveScript.Text = "Remove Current Script"
        Me.RemoveScript.UseVisualStyleBackColor = True
        Me.RemoveScript.Visible = False
        '
        'AIDisassemble
        '
        Me.AIDisassemble.Location = New System.Drawing.Point(32, 291)
        Me.AIDisassemble.Name = "AIDisassemble"
        Me.AIDisassemble.Size = New System.Drawing.Size(74, 21)
        Me.AIDisassemble.TabIndex = 22
        Me.AIDisassemble.Text = "Disassemble"
        Me.AIDisassemble.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 466)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 25)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CurrentScriptSize
        '
        Me.CurrentScriptSize.AutoSize = True
        Me.CurrentScriptSize.Location = New System.Drawing.Point(9, 366)
        Me.CurrentScriptSize.Name = "CurrentScriptSize"
        Me.CurrentScriptSize.Size = New System.Drawing.Size(97, 13)
        Me.CurrentScriptSize.TabIndex = 24
        Me.CurrentScriptSize.Text = "Current Script Size:"
        '
        'CopyScript
        '
        Me.CopyScript.Location = New System.Drawing.Point(12, 388)
        Me.CopyScript.Name = "CopyScript"
        Me.CopyScript.Size = New System.Drawing.Size(59, 24)
        Me.CopyScript.TabIndex = 25
        Me.CopyScript.Text = "Copy"
        Me.CopyScript.UseVisualStyleBackColor = True
        '
        'PasteScript
        '
        Me.PasteScript.Location = New System.Drawing.Point(72, 388)
        Me.PasteScript.Name = "PasteScript"
        Me.PasteScript.Size = New System.Drawing.Size(59, 24)
        Me.PasteScript.TabIndex = 26
        Me.PasteScript.Text = "Paste"
        Me.PasteScript.UseVisualStyleBackColor = True
        '
        'MultiDisassemble
        '
        Me.MultiDisassemble.Location = New System.Drawing.Point(32, 317)
        Me.MultiDisassemble.Name = "MultiDisassemble"
        Me.MultiDisassemble.Size = New System.Drawing.Size(74, 21)
        Me.MultiDisassemble.TabIndex = 27
        Me.MultiDisassemble.Text = "Multi-Pass"
        Me.MultiDisassemble.UseVisualStyleBackColor = True
        Me.MultiDisassemble.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(216, 22)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.EditCharAI)
        Me.SplitContainer1.Panel1MinSize = 141
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.CharacterAITranslated)
        Me.SplitContainer1.Size = New System.Drawing.Size(462, 439)
        Me.SplitContainer1.SplitterDistance = 141
        Me.SplitContainer1.TabIndex = 28
        '
        'EditCharAI
        '
        Me.EditCharAI.AllowUserToAddRows = False
        Me.EditCharAI.AllowUserToDeleteRows = False
        Me.EditCharAI.AllowUserToResizeRows = False
        Me.EditCharAI.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.EditCharAI.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.EditCharAI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EditCharAI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Op, Me.Arg})
        Me.EditCharAI.EnableHeadersVisualStyles = False
        Me.EditCharAI.Location = New System.Drawing.Point(0, 1)
        Me.EditCharAI.MinimumSize = New System.Drawing.Size(140, 438)
        Me.EditCharAI.MultiSelect = False
        Me.EditCharAI.Name = "EditCharAI"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.EditCharAI.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.EditCharAI.RowHeadersVisible = False
        Me.EditCharAI.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.EditCharAI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.EditCharAI.ShowCellErrors = False
        Me.EditCharAI.ShowCellToolTips = False
        Me.EditCharAI.ShowEditingIcon = False
        Me.EditCharAI.ShowRowErrors = False
        Me.EditCharAI.Size = New System.Drawing.Size(140, 438)
        Me.EditCharAI.TabIndex = 19
        Me.EditCharAI.TabStop = False
        '
        'Op
        '
        Me.Op.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Op.FillWeight = 50.76142!
        Me.Op.HeaderText = "Opcode"
        Me.Op.MaxInputLength = 2
        Me.Op.MinimumWidth = 50
        Me.Op.Name = "Op"
        Me.Op.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Op.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Op.Width = 64
        '
        'Arg
        '
        Me.Arg.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Arg.FillWeight = 149.2386!
        Me.Arg.HeaderText = "Argument"
        Me.Arg.MaxInputLength = 1000
        Me.Arg.MinimumWidth = 65
        Me.Arg.Name = "Arg"
        Me.Arg.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Arg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Arg.Width = 65
        '
        'CharacterAITranslated
        '
        Me.CharacterAITranslated.Location = New System.Drawing.Point(1, -1)
        Me.CharacterAITranslated.MinimumSize = New System.Drawing.Size(4, 438)
        Me.CharacterAITranslated.Multiline = True
        Me.CharacterAITranslated.Name = "CharacterAITranslated"
        Me.CharacterAITranslated.ReadOnly = True
        Me.CharacterAITranslated.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.CharacterAITranslated.Size = New System.Drawing.Size(316, 438)
        Me.CharacterAITranslated.TabIndex = 18
        Me.CharacterAITranslated.WordWrap = False
        '
        'CheckAttacks
        '
        Me.CheckAttacks.Location = New System.Drawing.Point(11, 418)
        Me.CheckAttacks.Name = "CheckAttacks"
        Me.CheckAttacks.Size = New System.Drawing.Size(120, 20)
        Me.CheckAttacks.TabIndex = 29
        Me.CheckAttacks.Text = "Check Attacks"
        Me.CheckAttacks.UseVisualStyleBackColor = True
        '
        'SearchUnused
        '
        Me.SearchUnused.Location = New System.Drawing.Point(11, 439)
        Me.SearchUnused.Name = "SearchUnused"
        Me.SearchUnused.Size = New System.Drawing.Size(120, 20)
        Me.SearchUnused.TabIndex = 30
        Me.SearchUnused.Text = "Search for Unused"
        Me.SearchUnused.UseVisualStyleBackColor = True
        Me.SearchUnused.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 503)
        Me.Controls.Add(Me.SearchUnused)
        Me.Controls.Add(Me.CheckAttacks)
        Me.Controls.Add(Me.MultiDisassemble)
        Me.Controls.Add(Me.PasteScript)
        Me.Controls.Add(Me.CopyScript)
        Me.Controls.Add(Me.CurrentScriptSize)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.AIDisassemble)
        Me.Controls.Add(Me.RemoveScript)
        Me.Controls.Add(Me.HeaderGrid)
        Me.Controls.Add(Me.ScriptSize)
        Me.Controls.Add(Me.AISectionList)
        Me.Controls.Add(Me.CharacterAINameList)
        Me.Controls.Add(Me.SplitContainer1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(696, 530)
        Me.Name = "Form2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Character AI Edit"
        CType(Me.HeaderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.EditCharAI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves its Handles bindings to that object.
    ''' </summary>
    Friend WithEvents HeaderGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Sole column of HeaderGrid, five pixels wide and read-only; HeaderGrid itself hides column
    ''' headers and scrollbars.
    ''' </summary>
    Friend WithEvents Place As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScriptSize As System.Windows.Forms.Label
    Friend WithEvents AISectionList As System.Windows.Forms.ListBox
    Friend WithEvents CharacterAINameList As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Starts both disabled and hidden, so it does nothing on screen until code changes Enabled and
    ''' Visible.
    ''' </summary>
    Friend WithEvents RemoveScript As System.Windows.Forms.Button
    Friend WithEvents AIDisassemble As System.Windows.Forms.Button
    ''' <summary>
    ''' Labelled Close in InitializeComponent.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CurrentScriptSize As System.Windows.Forms.Label
    Friend WithEvents CopyScript As System.Windows.Forms.Button
    Friend WithEvents PasteScript As System.Windows.Forms.Button
    Friend WithEvents MultiDisassemble As System.Windows.Forms.Button
    ''' <summary>
    ''' Panel1MinSize equals the initial SplitterDistance of 141, so the splitter can widen the
    ''' opcode grid but never shrink it below its starting width.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Opcode grid with Op and Arg columns; CellSelect with MultiSelect off allows one selected
    ''' cell at a time, and users cannot add, delete or resize rows.
    ''' </summary>
    Friend WithEvents EditCharAI As System.Windows.Forms.DataGridView
    Friend WithEvents CharacterAITranslated As System.Windows.Forms.TextBox
    ''' <summary>
    ''' MaxInputLength of 2 limits typed opcode text to two characters, while Arg allows up to 1000.
    ''' </summary>
    Friend WithEvents Op As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Arg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckAttacks As System.Windows.Forms.Button
    ''' <summary>
    ''' Starts hidden, like MultiDisassemble, so the button cannot be reached until code sets
    ''' Visible.
    ''' </summary>
    Friend WithEvents SearchUnused As System.Windows.Forms.Button

End Class
