''' <summary>
''' Shared background colours for default, required-field and focused-field states.
''' </summary>
Module ColorPalette
    Public COLOR_FONDO As Color = Color.White
    Public COLOR_FONDO_OBLIGATORIO As Color = Color.LightYellow
    Public COLOR_FONDO_FOCUS As Color = Color.GreenYellow

End Module
