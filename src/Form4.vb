''' <summary>
''' Plain stand-in for the formation's 3D preview, which was a Direct3D view: it paints each placed
''' enemy, projected from the chosen camera onto the window, as a labelled marker with System.Drawing.
''' </summary>
Public Class Form4
    Inherits System.Windows.Forms.Form

    Public battletype As Integer
    Dim CameraPoint(2), CameraTarget(2) As Single
    ''' <summary>
    ''' Six rows of x, y, z. A row of -200 is an empty formation slot.
    ''' </summary>
    Dim Enemies(5, 2) As Single

    Public Sub New()
        ClientSize = New Size(480, 360)
        BackColor = Color.Black
        DoubleBuffered = True
    End Sub

    Public Sub point_camera(ByVal x As Single, ByVal y As Single, ByVal z As Single)
        CameraPoint = New Single() {x, y, z}
        Invalidate()
    End Sub

    Public Sub angle_camera(ByVal x As Single, ByVal y As Single, ByVal z As Single)
        CameraTarget = New Single() {x, y, z}
        Invalidate()
    End Sub

    Public Sub set_first_enemies(ByVal count As Byte, ByVal positions(,) As Single)
        Enemies = positions.Clone()
        Invalidate()
    End Sub

    Private Function Normal(ByVal v() As Single) As Single()
        Dim Length As Single = Math.Sqrt(v(0) * v(0) + v(1) * v(1) + v(2) * v(2))
        If Length = 0 Then Return New Single() {0, 0, 1}
        Return New Single() {v(0) / Length, v(1) / Length, v(2) / Length}
    End Function

    Private Function Cross(ByVal a() As Single, ByVal b() As Single) As Single()
        Return New Single() {a(1) * b(2) - a(2) * b(1), a(2) * b(0) - a(0) * b(2), a(0) * b(1) - a(1) * b(0)}
    End Function

    Private Function Dot(ByVal a() As Single, ByVal b() As Single) As Single
        Return a(0) * b(0) + a(1) * b(1) + a(2) * b(2)
    End Function

    ''' <summary>
    ''' Projects each enemy into the camera's left-handed view (from CameraPoint at CameraTarget, y up)
    ''' with a 60 degree field of view; enemies behind the camera are left out.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Text = "Preview - Battle Type " & battletype
        Dim Forward() As Single = Normal(New Single() {CameraTarget(0) - CameraPoint(0), CameraTarget(1) - CameraPoint(1), CameraTarget(2) - CameraPoint(2)})
        Dim Right() As Single = Normal(Cross(New Single() {0, 1, 0}, Forward))
        Dim Up() As Single = Cross(Forward, Right)
        Dim Focal As Single = ClientSize.Height / 2 / Math.Tan(Math.PI / 6)
        For Row As Integer = 0 To 5
            If Enemies(Row, 0) = -200 Then Continue For
            Dim Offset() As Single = {Enemies(Row, 0) - CameraPoint(0), Enemies(Row, 1) - CameraPoint(1), Enemies(Row, 2) - CameraPoint(2)}
            Dim Depth As Single = Dot(Offset, Forward)
            If Depth <= 0 Then Continue For
            Dim X As Single = ClientSize.Width / 2 + Focal * Dot(Offset, Right) / Depth
            Dim Y As Single = ClientSize.Height / 2 - Focal * Dot(Offset, Up) / Depth
            e.Graphics.FillEllipse(Brushes.OrangeRed, X - 6, Y - 6, 12, 12)
            e.Graphics.DrawString("Enemy " & (Row + 1), Font, Brushes.White, X + 8, Y - 6)
        Next
    End Sub
End Class
