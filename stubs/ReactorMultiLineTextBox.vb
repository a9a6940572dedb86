' Stand-in for the multi-line text box of a third-party Windows Forms theme that no package registry serves:
' a plain multi-line TextBox, which the user types into and which shows the Text that NumEncrypt writes.
Public Class ReactorMultiLineTextBox
    Inherits TextBox

    Public Sub New()
        Multiline = True
        ScrollBars = ScrollBars.Vertical
    End Sub
End Class
