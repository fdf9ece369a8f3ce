' Stand-in for the outside library ownControls (printerPlus), written from its callers in 002_ECGPro
' (modConfig, FormConfigGeneral): the configured printer, modImpresion.impresora. It sets up the
' printer and orientation that printer.showDialog and printer.imprimir use.
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace ownControls

    Public Class printerPlus
        Inherits printer

        Public Enum respuestasShowPrintDialog
            ok
            cancel
            ''' <summary>The dialog was accepted but no usable printer was chosen (none installed).</summary>
            invalidPrinter
        End Enum

        Public Sub New(landscape As Boolean)
            _landscape = landscape
        End Sub

        Public Property printerSettings As PrinterSettings
            Get
                Return settings
            End Get
            Set(value As PrinterSettings)
                settings = value
            End Set
        End Property

        ''' <summary>The chosen printer's page settings, in the orientation set; setting them sets it.</summary>
        Public Property pageSettings As PageSettings
            Get
                Return New PageSettings(settings) With {.Landscape = _landscape}
            End Get
            Set(value As PageSettings)
                ' Without a valid printer .NET cannot read the orientation back; it stays as it was.
                If value.PrinterSettings.IsValid Then _landscape = value.Landscape
            End Set
        End Property

        ''' <summary>Shows the print dialog on printerName (kept if it is not installed) with the given orientation.</summary>
        Public Function showPrintDialog(printerName As String, allowPrintToFile As Boolean, landscape As ESTADOS_LANDSCAPE, owner As IWin32Window) As respuestasShowPrintDialog
            If printerName <> "" Then settings.PrinterName = printerName
            If Not dialogo(landscape, allowPrintToFile, owner) Then Return respuestasShowPrintDialog.cancel
            Return If(settings.IsValid, respuestasShowPrintDialog.ok, respuestasShowPrintDialog.invalidPrinter)
        End Function

    End Class

End Namespace
