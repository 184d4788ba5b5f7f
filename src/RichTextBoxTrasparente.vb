''' <summary>
''' The rich text box the sheet is written in. Its background is transparent, so the grid and the
''' bands drawn in the panel behind it show through the text.
''' </summary>
Public Class RichTextBoxTrasparente
    Inherits RichTextBox

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
    End Sub
End Class
