''' <summary>
''' The About window: the program's name and version.
''' </summary>
Public Class Apie
    Inherits Form

    Friend WithEvents lblPavadinimas As New Label With {.AutoSize = True, .Location = New Point(20, 20)}
    Friend WithEvents btnGerai As New Button With {.Text = "Gerai", .Location = New Point(200, 70)}

    Sub New()
        Text = "Apie"
        ' A fixed dialog border with no maximize or minimize box keeps the window at the 300 by
        ' 110 client size set below.
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(300, 110)
        ' The name and version come from the assembly's info, and AutoSize lets the label widen to
        ' fit them.
        lblPavadinimas.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString
        Controls.Add(lblPavadinimas)
        Controls.Add(btnGerai)
        ' Pressing Enter clicks btnGerai, and its handler closes the window.
        AcceptButton = btnGerai
    End Sub

    Private Sub btnGerai_Click(sender As Object, e As EventArgs) Handles btnGerai.Click
        Close()
    End Sub

End Class
