''' <summary>
''' Holds the app-wide control skin, starting as the standard color skin.
''' </summary>
Module modColores
    Public selectedColorSkin As ownControls.skin = ownControls.skin.colorSkin_standard
End Module
