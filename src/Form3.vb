' Declares the fields of a designer-generated Windows Forms class: a change flag, two fixed-size
' string tables, a component container, and the form's combo boxes, text boxes, labels and numeric
' up-down. Because the class is Partial, any other declaration of Form3 merges with this one into
' a single class, and its methods share these fields as form state. The Imports make the DirectX,
' Direct3D and QuareLin namespaces and the System.Math members usable without qualification.
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports QuareLin.Kernel_File
Imports QuareLin.Animation
Imports System
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "Form Info"

    ''' <summary>
    ''' A class-level Dim is Private, so only Form3's own code can read or set this flag. It starts
    ''' as False until some code assigns it.
    ''' </summary>
    Dim AnimationChanged As Boolean

    ''' <summary>
    ''' The scene's 32 attack names, as Form1.GetAttackNames returns them. Entry 0 stays Nothing
    ''' until RefreshTab first fills the list.
    ''' </summary>
    Dim AllowedAttackList(31) As String
    ''' <summary>
    ''' The 256 hex strings "00" to "FF" that populate_animindecies fills.
    ''' </summary>
    Dim hexindecies(255) As String

    ''' <summary>
    ''' Stays Nothing until code assigns a container. It is typed as the IContainer interface, so
    ''' any container implementation fits.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' There are 44 numbered combo boxes with no shared array, so code reaches each one by its own
    ''' field name. Friend lets other classes in the same assembly read and replace them. WithEvents
    ''' lets methods attach to their events through Handles clauses, and assigning a new control to
    ''' one of these fields moves those handlers onto the new control.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox33 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox34 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox35 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox39 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox40 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox41 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox42 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox43 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox44 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These four text boxes hold their contents as strings, so code that needs a number must parse
    ''' the Text property itself.
    ''' </summary>
    Friend WithEvents NextBattle As System.Windows.Forms.TextBox
    Friend WithEvents Flags As System.Windows.Forms.TextBox
    Friend WithEvents UnusedSetup As System.Windows.Forms.TextBox
    Friend WithEvents Escape As System.Windows.Forms.TextBox
    ''' <summary>
    ''' BattleType is a combo box rather than a text box like its neighbors, so its value comes from
    ''' a selection or item text.
    ''' </summary>
    Friend WithEvents BattleType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The labels are also declared WithEvents, so their click and other events can be handled like
    ''' those of the input controls.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown keeps its Value as a Decimal and rejects values outside its Minimum and
    ''' Maximum. Code that sets Value from a number outside that range gets an exception instead of
    ''' a clamped value.
    ''' </summary>
    Friend WithEvents BackGround As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label

#End Region

End Class
