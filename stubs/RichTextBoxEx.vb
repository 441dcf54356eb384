' Stand-in for the RTBExVB control library, which no registry serves. The program uses nothing
' beyond RichTextBox's own members, so the control is a plain RichTextBox.
Namespace RTBExVB

    Public Class RichTextBoxEx
        Inherits RichTextBox
    End Class

End Namespace
