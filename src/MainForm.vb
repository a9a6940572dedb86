''' <summary>
''' Builds a window with a box for plain text, Encrypt and Decrypt buttons, and a box for coded
''' text; each button passes both boxes to the matching routine, which reads one box and fills the
''' other.
''' </summary>
Public Class MainForm
    Inherits Form

    Friend WithEvents PlainBox As New ReactorMultiLineTextBox With {.Location = New Point(12, 12), .Size = New Size(360, 120)}
    Friend WithEvents EncryptButton As New Button With {.Text = "Encrypt", .Location = New Point(12, 138)}
    Friend WithEvents DecryptButton As New Button With {.Text = "Decrypt", .Location = New Point(93, 138)}
    Friend WithEvents CodeBox As New ReactorMultiLineTextBox With {.Location = New Point(12, 167), .Size = New Size(360, 120)}

    Public Sub New()
        Text = "iCrypt"
        ' Controls sit at fixed positions, so this size must hold them: the code box ends at 167 +
        ' 120 = 287, leaving a 12-pixel margin below it.
        ClientSize = New Size(384, 299)
        Controls.AddRange({PlainBox, EncryptButton, DecryptButton, CodeBox})
    End Sub

    Private Sub EncryptButton_Click(sender As Object, e As EventArgs) Handles EncryptButton.Click
        Encrypt(PlainBox, CodeBox)
    End Sub

    Private Sub DecryptButton_Click(sender As Object, e As EventArgs) Handles DecryptButton.Click
        Decrypt(PlainBox, CodeBox)
    End Sub
End Class
