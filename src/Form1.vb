' Holds the main form's menu items and the working state shared by its handlers: fixed-size scene
' buffers, tables sized for three enemies, attack records and name lookups. Public arrays and the
' Form2Loaded/Form3Loaded flags can be read by other forms, while the rest stay private to Form1.
' A native binding to zlib's compress2 is declared for compressing byte data. Dispose frees the
' designer container before the base form.
Imports System.Runtime.InteropServices
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ByIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnusedIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DumpsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitialSetupDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CameraDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormationDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnemyNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttackAnimationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttackDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttacksByIndexesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateChangesPatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplyChangesPatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSceneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The table has 256 entries, one per byte value, and the flag beside it starts at zero.
    ''' </summary>
    Dim crc_table(255) As UInteger
    Dim crc_table_computed As Byte = &H0
    Dim SceneBlock(8191) As Byte
    Dim ClearThis As Byte
    ''' <summary>
    ''' Binds zlib's compress2: on entry DestinationArrayLen is the destination buffer's capacity,
    ''' and on return it holds the compressed size; the result is zlib's status code, zero on
    ''' success.
    ''' </summary>
    Public Declare Function GZip Lib "zlib1.dll" Alias "compress2" (ByVal DestionationArray() As Byte, ByRef DestinationArrayLen As UInteger, ByVal SourceArray() As Byte, ByVal SourceArrayLen As UInteger, ByVal Level As Integer) As Integer
    ''' <summary>
    ''' 256 slots, each its own array, so each compressed scene can have a different length.
    ''' </summary>
    Dim CompressedScenes(255)() As Byte
    Dim SceneFile(7807) As Byte
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 32 entries, matching AttackNames and Attack's
    ''' second dimension.
    ''' </summary>
    Public AttackIndecies(31) As UShort
    Public setup1data(3, 9) As UShort
    Public setup2data(3, 23) As UShort
    Public formationdata(3, 6, 7) As UShort
    ''' <summary>
    ''' Three entries, and the first dimension of 2 in the arrays below gives each of the three
    ''' enemies 16 slots.
    ''' </summary>
    Public enemyindex(2) As UShort
    Public EnemyAttacks(2, 15) As Byte
    Public EnemyAnims(2, 15) As Byte
    Public AnimCams(2, 15) As UShort
    Public EnemyManipulate(2, 2) As Byte
    Public NameChanged As Boolean = False
    ''' <summary>
    ''' 64 bytes, each set to &amp;HFF.
    ''' </summary>
    Dim kernelblock() As Byte = {&HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, _
                                 &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF}
    ''' <summary>
    ''' The first index runs 0 to 27, matching the 28-byte AttackCopy and AttackSync buffers, and
    ''' the second runs 0 to 31, one per attack slot.
    ''' </summary>
    Dim Attack(27, 31) As Byte
    Dim AttackCopy(27) As Byte
    Dim AttackNameCopy As String
    Dim AttackIndexCopy As UShort
    Dim AttackSync(27) As Byte
    Dim AttackNameSync As String
    Dim AttackIndexSync As UShort
    Public CharacterAI(2, 15)() As Byte
    Dim CharacterNames(255, 2) As String
    ''' <summary>
    ''' 65536 entries, so any UShort value indexes it directly.
    ''' </summary>
    Public Grandattacknames(65535) As String
    Public Form2Loaded As Boolean = False
    Public Form3Loaded As Boolean = False
    Dim Form2Focused As Boolean = False
    Dim Form3Focused As Boolean = False
    Dim AttackNames(31) As String
    Dim AttackOrder(2000) As String
    Dim SCENELOC As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if components.Dispose throws, and
        ' components is Nothing when no container was created.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
