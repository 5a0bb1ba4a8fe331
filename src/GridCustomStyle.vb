''' <summary>
''' Supplies the colour table that Form2 gives its menu strip's professional renderer.
''' </summary>
Public Class GridCustomStyle
    Inherits ProfessionalColorTable

End Class
