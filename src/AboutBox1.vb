''' <summary>
''' The About box: the program's title, version, copyright and description from
''' My.Application.Info, and an OK button that closes it.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents OKButton As New Button With {.Text = "OK"}

    Public Sub New()
        Dim Info As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
        Info.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString & vbCrLf & _
            My.Application.Info.Copyright & vbCrLf & vbCrLf & My.Application.Info.Description
        Text = "About " & My.Application.Info.Title
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(360, 170)
        OKButton.Dock = DockStyle.Bottom
        ' Info is added before OKButton so the button, last in the collection, takes its bottom
        ' strip first and the Fill label gets the rest; in the reverse order the label would cover
        ' the button.
        Controls.Add(Info)
        Controls.Add(OKButton)
        ' Enter and Esc both press OKButton, so either key runs its click handler and closes the
        ' box.
        AcceptButton = OKButton
        CancelButton = OKButton
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
