Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread, as the program does, answers their modal dialogs the
''' way a user would, and reaches the forms' private members for the tests.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread
    Private ReadOnly Answers As New Queue(Of String)
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Clock As Windows.Forms.Timer
    Private Waiting As Integer
    ''' <summary>
    ''' The text of every dialog answered, message boxes by their message, others by their title.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase

    ''' <summary>
    ''' Runs Body on the forms' thread, then closes every form and drops the default instances.
    ''' </summary>
    Public Sub Run(ByVal Body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each Job As Action In Work.GetConsumingEnumerable()
                                          Job()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Body()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         For Each Open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                             Open.Dispose()
                         Next
                         Global.QuareLin.My.MyProject.Forms.Form1 = Nothing
                         Global.QuareLin.My.MyProject.Forms.Form2 = Nothing
                         Global.QuareLin.My.MyProject.Forms.Form3 = Nothing
                         Global.QuareLin.My.MyProject.Forms.Form4 = Nothing
                         Global.QuareLin.My.MyProject.Forms.AboutBox1 = Nothing
                         Answers.Clear() : Messages.Clear() : Handled.Clear()
                         Done.Set()
                     End Try
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString(), Failure)
    End Sub

    ''' <summary>
    ''' Queues the answers to the next modal dialogs, in order: a button's text ("Yes", "No", "OK",
    ''' "Cancel", "Open", "Save"), after "|" the file name or input to type first. A dialog with no
    ''' answer left is cancelled after two seconds and noted as "UNEXPECTED".
    ''' </summary>
    Public Sub Answer(ByVal ParamArray Texts() As String)
        For Each Text As String In Texts
            Answers.Enqueue(Text)
        Next
        If Clock Is Nothing Then
            Clock = New Windows.Forms.Timer With {.Interval = 100}
            AddHandler Clock.Tick, AddressOf Tick
            Clock.Start()
        End If
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not Handled.Contains(f))
        If Dialog Is Nothing Then Exit Sub
        Dim Reply As String
        If Answers.Count > 0 Then
            Reply = Answers.Dequeue()
        Else
            Waiting += 1
            If Waiting < 20 Then Exit Sub
            Reply = "Cancel"
            Messages.Add("UNEXPECTED")
        End If
        Waiting = 0
        Handled.Add(Dialog)
        Dim Message As FieldInfo = Dialog.GetType().GetField("msgbox_text", Hidden)
        Messages.Add(If(Message IsNot Nothing, Message.GetValue(Dialog), Dialog.Text))
        Dim Parts() As String = Reply.Split("|"c)
        Dim Buttons As List(Of Button) = Every(Dialog).OfType(Of Button).ToList()
        If Parts.Length > 1 Then
            Dim Box As Control = Every(Dialog).OfType(Of TextBox).FirstOrDefault()
            If Box Is Nothing Then Box = Every(Dialog).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
            Box.Text = Parts(1)
        End If
        Dim Pressed As Button = Buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Parts(0))
        If Pressed Is Nothing Then Pressed = Buttons.Last()
        Pressed.PerformClick()
    End Sub

    Private Function Every(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Every(c)))
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as a user's action would.
    ''' </summary>
    Public Sub Raise(ByVal Target As Object, ByVal EventName As String, Optional ByVal Args As EventArgs = Nothing)
        Target.GetType().GetMethod("On" & EventName, Hidden, Nothing, New Type() {If(Args, EventArgs.Empty).GetType()}, Nothing).Invoke(Target, New Object() {If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Types Text into a box and leaves it, so its Validating and Validated handlers run.
    ''' </summary>
    Public Sub Enter(ByVal Box As Control, ByVal Text As String)
        Box.Text = Text
        Raise(Box, "Validating", New System.ComponentModel.CancelEventArgs())
        Raise(Box, "Validated")
    End Sub

    ''' <summary>
    ''' A field or a control (a WithEvents property) of a form, private ones too.
    ''' </summary>
    Public Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Found As FieldInfo = Target.GetType().GetField(Name, Hidden)
        If Found IsNot Nothing Then Return Found.GetValue(Target)
        Return Target.GetType().GetProperty(Name, Hidden).GetValue(Target)
    End Function

    Public Function CallPrivate(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, Hidden).Invoke(Target, Args)
    End Function
End Module

Public Module Start
    ''' <summary>
    ''' Starts the main window as the program does and answers its open dialog with Dir's SCENE.BIN.
    ''' </summary>
    Public Function Program(ByVal Dir As String) As Global.QuareLin.Form1
        Answer("Open|" & Path.Combine(Dir, "SCENE.BIN"))
        Dim Main As Global.QuareLin.Form1 = Global.QuareLin.My.MyProject.Forms.Form1
        Main.Show()
        Return Main
    End Function

    ''' <summary>
    ''' File > Create SCENE.BIN, answering No to the KERNEL.BIN check, then the scenes written.
    ''' </summary>
    Public Function Save(ByVal Main As Global.QuareLin.Form1, ByVal Dir As String) As List(Of Byte())
        Answer("No")
        Main.CreateSCENEBINToolStripMenuItem.PerformClick()
        Return ReadScenes(Path.Combine(Dir, "SCENE.BIN"))
    End Function
End Module
