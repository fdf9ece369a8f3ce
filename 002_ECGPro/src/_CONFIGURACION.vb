''' <summary>
''' Declares two public Boolean compile-time constants, both True, visible across the project.
''' </summary>
Module _CONFIGURACION

    Public Const FILTRO_LINEA_BASAL_NO_DESACTIVADO As Boolean = True
    Public Const FILTRO_TREMOR_NO_DESACTIVADO As Boolean = True

End Module
