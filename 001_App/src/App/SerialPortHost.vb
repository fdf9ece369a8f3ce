Namespace App
Module SerialPortHost
    ' Variables para el puerto USB
    Private Const BeepVolume As Single = 90 ' Volumen por defecto para los beeps
    Private Const UsbTimeout As Integer = 3000
    Public CurrentScale As Single
    ''' <summary>
    ''' Assigning a new port moves every Handles UsbPort handler onto it.
    ''' </summary>
    Public WithEvents UsbPort As serieUSB.classSerieUSB
    Public IsBusy As Boolean = False

    Public EcgDevice As equipos.EcgVetDevice = New equipos.EcgVetDevice()
    ''' <summary>
    ''' Starts as its own instance, not a reference to EcgDevice.
    ''' </summary>
    Public EcgBackupDevice As equipos.EcgVetDevice = New equipos.EcgVetDevice()
End Module
End Namespace
