''' <summary>
''' The cell type that TemplateColumn takes as its template.
''' </summary>
Friend Class ProgressCell
    Inherits DataGridViewTextBoxCell

End Class
