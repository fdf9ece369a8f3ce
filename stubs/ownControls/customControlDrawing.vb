' Stand-in for the outside library ownControls (its text alignment constants), written from its
' callers in 002_ECGPro (modPrinterPlus places every printed string with one of these).
Namespace ownControls
    Public Class customControlDrawing
        Public Const ALIGN_LEFT_UP As ContentAlignment = ContentAlignment.TopLeft
        Public Const ALIGN_CENTER_UP As ContentAlignment = ContentAlignment.TopCenter
        Public Const ALIGN_CENTER_CENTER As ContentAlignment = ContentAlignment.MiddleCenter
        Public Const ALIGN_RIGHT_CENTER As ContentAlignment = ContentAlignment.MiddleRight
        Public Const ALIGN_LEFT_DOWN As ContentAlignment = ContentAlignment.BottomLeft
        Public Const ALIGN_CENTER_DOWN As ContentAlignment = ContentAlignment.BottomCenter
        Public Const ALIGN_RIGHT_DOWN As ContentAlignment = ContentAlignment.BottomRight
    End Class
End Namespace
