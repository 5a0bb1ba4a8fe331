' Draws a DataGridView cell as a green gradient progress bar captioned "N % completed", and
' supplies a column that uses that cell as its template. Paint works in three passes within one
' call. First the base cell draws everything except its text. Then the bar is filled over that in
' proportion to the value, read on a 0 to 100 scale. Last, the base draws only the text, so the
' caption sits on top of the bar.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D


''' <SUMMARY>
''' This class display Percentage in DataGridView's cells
''' and can manage formattin in style, format and formattedValue.
''' </SUMMARY>
Public Class DataGridViewPercentageCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' A new brush is made on every paint that draws a bar, and the previous one is disposed first;
    ''' its gradient is fixed to one bar rectangle, so one brush cannot serve bars of other sizes.
    ''' </summary>
    Private brushPercent As Brush

    Public Sub New()
        ' The "%" in a custom numeric format multiplies by 100, so a stored numeric 40 formats as
        ' "4000%"; Paint divides that back to 40 for its caption.
        Me.Style.Format = "0%"
    End Sub

    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' Return Nothing because this type have no edit control
            Return Nothing
        End Get
    End Property

    Protected Overrides Sub Paint(graphics As System.Drawing.Graphics, clipBounds As System.Drawing.Rectangle, cellBounds As System.Drawing.Rectangle, rowIndex As Integer, cellState As System.Windows.Forms.DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String, cellStyle As System.Windows.Forms.DataGridViewCellStyle, advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, paintParts As System.Windows.Forms.DataGridViewPaintParts)
        ' First paint all base values and remove the DataGridViewPaintParts.ContentForeground because
        ' we will paint it below
        Dim valuePerc As Double = 0.0
        ' Nothing, DBNull and non-numeric values leave valuePerc at 0, which skips the bar
        ' entirely.
        If Not (value Is Nothing) AndAlso Not IsDBNull(value) AndAlso IsNumeric(value) Then
            valuePerc = CDbl(value)
            valuePerc = (valuePerc / 100)
        End If
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle,
                     DataGridViewPaintParts.Background Or
                     DataGridViewPaintParts.Border Or
                     DataGridViewPaintParts.ErrorIcon Or
                     DataGridViewPaintParts.Focus Or
                     DataGridViewPaintParts.SelectionBackground
                     )
        ' Draw percentage bar
        Dim rectBarPercentage As Rectangle
        If (valuePerc > 0.0) Then
            rectBarPercentage.X = cellBounds.X + 5
            rectBarPercentage.Y = cellBounds.Y + 5
            ' Example: a value of 40 in a 110-pixel-wide cell gives (110 - 10) * 0.4 = 40 pixels,
            ' with the bar starting 5 pixels in from the cell's left edge.
            rectBarPercentage.Width = ((cellBounds.Width - 10) * valuePerc)
            rectBarPercentage.Height = cellBounds.Height - 10
            ' A very small value can still round to zero width, and a gradient brush cannot be
            ' built on a rectangle with zero width.
            If (rectBarPercentage.Width > 0) Then
                If Not (Me.brushPercent Is Nothing) Then
                    Me.brushPercent.Dispose()
                    Me.brushPercent = Nothing
                End If

                Me.brushPercent = New LinearGradientBrush(rectBarPercentage, Color.YellowGreen,
                                                            Color.Green,
                                                            LinearGradientMode.Horizontal)

                graphics.FillRectangle(Me.brushPercent, rectBarPercentage)
                graphics.DrawRectangle(Pens.GreenYellow, rectBarPercentage)
            End If
        End If
        If Not formattedValue = "" Then
            ' Undoes the format's multiply by 100: "4000%" becomes 4000 / 100 = 40, giving the
            ' caption " 40 % completed".
            formattedValue = CDbl(formattedValue.ToString().Replace("%", "")) / 100
        End If

        ' Painted last so the caption lies over the bar instead of being hidden under it.
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, " " & formattedValue & " % completed", errorText, cellStyle, advancedBorderStyle, DataGridViewPaintParts.ContentForeground)

    End Sub


End Class

''' <SUMMARY>
''' A column whose cells are DataGridViewPercentageCell.
''' </SUMMARY>
Public Class DataGridViewPercentageColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' The grid clones the cell passed here for each new row in this column.
        MyBase.New(New DataGridViewPercentageCell())
    End Sub

End Class
