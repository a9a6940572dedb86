''' <summary>
''' Drives MainForm through its buttons: each test shows a form, sets one box, clicks a button and
''' checks both boxes, pinning the exact coded format and that the source box ends up empty.
''' </summary>
Public Class MainFormTests
    ' PerformClick does nothing on a form that has not been shown.
    Private Shared Function ShownForm() As MainForm
        Dim form As New MainForm()
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub EncryptShowsTheCodeAndEmptiesThePlainBox()
        Using form = ShownForm()
            form.PlainBox.Text = "Hi 5!"
            form.EncryptButton.PerformClick()
            ' This expected code is a fixed sample, so any change to the coding routine's format
            ' or spacing breaks this assertion.
            Assert.Equal("034 009 085 094 090  090 053 ", form.CodeBox.Text)
            Assert.Equal("", form.PlainBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DecryptBringsBackTextOfSeveralLinesAndEmptiesTheCodeBox()
        Using form = ShownForm()
            ' The code spans a line break, which must stay in place between the decoded pieces.
            form.CodeBox.Text = "034 009 085 094 090  " & vbCrLf & "027 092 "
            form.DecryptButton.PerformClick()
            Assert.Equal("Hi " & vbCrLf & "A7", form.PlainBox.Text)
            Assert.Equal("", form.CodeBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EveryPrintableCharacterComesBackUnchanged()
        Dim all = String.Concat(Enumerable.Range(32, 95).Select(Function(c) ChrW(c)))
        Using form = ShownForm()
            ' Each printable ASCII character, codes 32 through 126, makes the round trip alone and
            ' then all of them together as one string.
            For Each sample In all.Select(Function(c) c.ToString()).Concat({all})
                form.PlainBox.Text = sample
                form.EncryptButton.PerformClick()
                ' Encrypt has just emptied the plain box, so the check below sees only what
                ' Decrypt wrote back.
                form.DecryptButton.PerformClick()
                Assert.Equal(sample, form.PlainBox.Text)
            Next
        End Using
    End Sub
End Class
