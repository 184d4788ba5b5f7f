''' <summary>
''' Gives the font the sheet is written in, at the size chosen with the track bar.
''' </summary>
Module ModuloCaricaFont
    Public Function CaricaFont() As Font
        Return New Font(FontFamily.GenericSansSerif, My.Settings.DimensioneFont, FontStyle.Regular, GraphicsUnit.Pixel)
    End Function
End Module
