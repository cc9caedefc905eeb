''' <summary>
''' The RichTextBox the user writes in. Its background is transparent, so the ruled sheet drawn on
''' PanelImmagine shows under the text.
''' </summary>
Public Class RichTextBoxTrasparente
    Inherits RichTextBox

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
    End Sub
End Class
