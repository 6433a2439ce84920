' Draws the cell's status as a bitmap the size of the cell. The value is read as an integer that
' picks a label and a background colour, and the label is centred in the cell style's font; the
' bitmap is returned as the formatted value.
Imports System.ComponentModel
Imports System.Windows.Forms

Friend NotInheritable Class StatusImageCell
    Inherits DataGridViewImageCell

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        ' Define the image that the cell will display.
        Dim bm As New Bitmap(Size.Width, Size.Height)
        Dim g As Graphics = Graphics.FromImage(bm)

        Try
            Dim i As Integer = 0
            ' TryParse leaves i at 0 when parsing fails, so Nothing or non-numeric values show
            ' "current" on gold.
            Integer.TryParse(Convert.ToString(value), i)

            Dim texto As String = String.Empty
            ' Any integer other than 1, 0 or -1 keeps this aqua background with no text.
            Dim colorFondo As Brush = Brushes.Aqua
            Select Case i
                Case 1
                    texto = "burned"
                    colorFondo = Brushes.LightCoral
                Case 0
                    texto = "current"
                    colorFondo = Brushes.Gold
                Case -1
                    texto = "due in the future"
                    colorFondo = Brushes.LightGreen
            End Select

            Dim fuente As Font = New Font("Arial", 8, FontStyle.Regular)
            Dim ancho As Integer = CInt(g.MeasureString(texto, fuente).Width)
            Dim altura As Integer = CInt(g.MeasureString(texto, fuente).Height)

            fuente.Dispose()
            ' The label is drawn with the cell style's font, not the Arial font used for
            ' measuring.
            fuente = cellStyle.Font
            g.FillRectangle(Brushes.White, 0, 0, Size.Width - 1, Size.Height - 1)
            ' Both fills stop one pixel short, so the last column and row stay unpainted.
            g.FillRectangle(colorFondo, 0, 0, Size.Width - 1, Size.Height - 1)
            Dim rectangulo = New RectangleF(0, 0, bm.Width, bm.Height)
            Dim textoFormato = New StringFormat()
            textoFormato.Alignment = StringAlignment.Center
            textoFormato.LineAlignment = StringAlignment.Center
            g.DrawString(texto, fuente, Brushes.Black, rectangulo, textoFormato)
        Finally
            If g IsNot Nothing Then
                g.Dispose()
            End If
        End Try
        ' Only the Graphics is disposed; the bitmap is handed back to the grid.
        Return bm
    End Function
End Class
