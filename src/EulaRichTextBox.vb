''' <summary>
''' The rich-text box of the licence text and of the project's note.
''' </summary>
Friend Class EulaRichTextBox
    Inherits RichTextBox

End Class
