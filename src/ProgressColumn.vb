''' <summary>
''' A grid column whose cells draw their Integer Value, 0 to 100, as a bar with the percentage.
''' </summary>
Public Class ProgressColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New ProgressCell())
    End Sub
End Class

Public Class ProgressCell
    Inherits DataGridViewTextBoxCell

    Public Overrides ReadOnly Property ValueType As Type
        Get
            Return GetType(Integer)
        End Get
    End Property

    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        ' The base cell gets an empty formatted value and no content foreground, so it paints the
        ' background, borders and selection but no text under the bar.
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, "", errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
        ' A null value draws as 0, and values are clamped, so 150 shows 100% and -5 shows 0%.
        Dim percent As Integer = Math.Max(0, Math.Min(100, CInt(If(value, 0))))
        ' Integer division sizes the bar: in a 106-pixel-wide cell, 37% gives 100 * 37 \ 100 = 37
        ' pixels, inset 2 from the left and 3 from the top.
        Dim bar As New Rectangle(cellBounds.X + 2, cellBounds.Y + 3, (cellBounds.Width - 6) * percent \ 100, cellBounds.Height - 7)
        graphics.FillRectangle(Brushes.DeepSkyBlue, bar)
        TextRenderer.DrawText(graphics, percent & "%", cellStyle.Font, cellBounds, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
