' Lets the user turn a typed keycode into a set of enabled device features and send them to the
' ECG device over USB. On load the form opens the USB link to the device by its product and vendor
' ID. On accept, the keycode is validated, then decoded into a 16-bit feature mask that drives
' sixteen checkboxes. The first two checkboxes set bits in the device's EnabledFeatures1, and a
' write is sent. The form then waits in a message-pumping loop that ends on a timeout state or
' when SerialPortHost.IsBusy becomes true.
Imports serieUSB
Imports equipos
Imports keyCode
Imports System.Threading
Imports App

Namespace ECGPro_VET___controlUpgrades
Public Class mainForm

    ''' <summary>
    ''' Passed as the err_IDequipo argument to both keycode calls in the accept handler.
    ''' </summary>
    Const OUR_CODE_KEY As String = "__ECGPROVET__"
    'datos para agregar desde el cons.


    Private Sub mainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SerialPortHost.usb_terminate()
        ' Setting IsBusy here also makes the wait loop in the accept handler exit if the form
        ' closes while a send is pending.
        SerialPortHost.IsBusy = True
    End Sub

    Private Sub mainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        SerialPortHost.usb_inicializa_by_key(SerialPortHost.EcgDevice.productID, SerialPortHost.EcgDevice.vendorID)
        SerialPortHost.usb_buscaDispositivo(Me)

    End Sub

    ''' <summary>
    ''' Returns 0, the Integer default, unless the decoded key is exactly 16 characters long. Only
    ''' in that case is ExtractKeyFBits asked for the feature bits.
    ''' </summary>
    Private Function GetEquipTipFromCodeBase16(ByVal linea_base32 As Object, ByRef err_TipEquipo As Object, ByRef err_IDequipo As String) As Integer

        Dim EquipmentTypeID As Integer
        Dim sCodedBite As String
        Dim errKeycodeHex As Object = False
        Dim linea_base16 As String


        ' Dashes are stripped, the Base32 text is decoded to a binary string, and that string is
        ' rendered as hex for the keyCode routines.
        linea_base16 = keyCode.StrFuncs.BinStrToHexStr(keyCode.StrFuncs.Base32Dec(keyCode.StrFuncs.RemoveDashes(linea_base32)))

        If Len(keyCode.StrFuncs.Base32Dec(keyCode.StrFuncs.RemoveDashes(linea_base32))) = 16 Then

            'validate
            EquipmentTypeID = keyCode.KeyCode.ExtractKeyFBits(linea_base16, err_TipEquipo, err_IDequipo)
        End If


        Return EquipmentTypeID

    End Function

    ''' <summary>
    ''' Uses the same dash-strip, Base32-decode and hex pipeline as the extractor. The pass or fail
    ''' result comes entirely from ValidateKeyCode.
    ''' </summary>
    Private Function validateKeyCodeBase16(ByVal linea_base32 As Object, ByRef err_TipEquipo As Object, ByRef err_IDequipo As String) As Boolean

        Dim errKeycodeHex As Object = False
        Dim linea_base16 As String

        linea_base16 = keyCode.StrFuncs.BinStrToHexStr(keyCode.StrFuncs.Base32Dec(keyCode.StrFuncs.RemoveDashes(linea_base32)))
        validateKeyCodeBase16 = keyCode.KeyCode.ValidateKeyCode(linea_base16, err_TipEquipo, err_IDequipo)


    End Function

    ''' <summary>
    ''' Bit n of Features sets the check state of checkbox n+1, for bits 0 to 15. Masking a bit and
    ''' dividing by that bit gives 1 (Checked) or 0 (Unchecked). For example, Features = &amp;H5
    ''' checks boxes 1 and 3 only.
    ''' </summary>
    Private Sub controlField(ByVal Features As Integer)

        Feature1Check.CheckState = Features And &H1
        Feature2Check.CheckState = (Features And &H2) / &H2
        Feature3Check.CheckState = (Features And &H4) / &H4
        Feature4Check.CheckState = (Features And &H8) / &H8
        Feature5Check.CheckState = (Features And &H10) / &H10
        Feature6Check.CheckState = (Features And &H20) / &H20
        Feature7Check.CheckState = (Features And &H40) / &H40
        Feature8Check.CheckState = (Features And &H80) / &H80
        Feature9Check.CheckState = (Features And &H100) / &H100
        Feature10Check.CheckState = (Features And &H200) / &H200
        Feature11Check.CheckState = (Features And &H400) / &H400
        Feature12Check.CheckState = (Features And &H800) / &H800
        Feature13Check.CheckState = (Features And &H1000) / &H1000
        Feature14Check.CheckState = (Features And &H2000) / &H2000
        Feature15Check.CheckState = (Features And &H4000) / &H4000
        Feature16Check.CheckState = (Features And &H8000) / &H8000

    End Sub

    Private Sub BotonAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcceptButton.Click
        Dim TextCode As String
        Dim TextKey As String
        Dim Features As Object

        ' The status label text is the only connection check made before work starts.
        If EstadoLabel.Text = "DESCONECTADO" Then
            MsgBox("No existe dispositivo activo, controlar  y volber a intentar.")
            Exit Sub
        End If

        AcceptButton.Enabled = False
        ' The four feature fields are cleared so that only bits set from the checkboxes below
        ' reach the device.
        SerialPortHost.EcgDevice.EnabledFeatures1 = 0
        SerialPortHost.EcgDevice.EnabledFeatures2 = 0
        SerialPortHost.EcgDevice.EnabledFeatures3 = 0
        SerialPortHost.EcgDevice.EnabledFeatures4 = 0

        Feature1Check.Checked = False
        Feature2Check.Checked = False
        Feature3Check.Checked = False
        Feature4Check.Checked = False
        Feature5Check.Checked = False
        Feature6Check.Checked = False
        Feature7Check.Checked = False
        Feature8Check.Checked = False
        Feature9Check.Checked = False
        Feature10Check.Checked = False
        Feature11Check.Checked = False
        Feature12Check.Checked = False
        Feature13Check.Checked = False
        Feature14Check.Checked = False
        Feature15Check.Checked = False
        Feature16Check.Checked = False
        ' The trimmed coded ID goes in the err_TipEquipo slot and the constant in err_IDequipo.
        ' The keycode itself is the decoded input.
        TextCode = Trim(CodedIdText.Text)
        TextKey = Trim(KeycodeText.Text)


        'its in base32 (32 bits)
        If validateKeyCodeBase16(TextKey, TextCode, OUR_CODE_KEY) Then

            'decode keycode ?, 
            Features = GetEquipTipFromCodeBase16(TextKey, TextCode, OUR_CODE_KEY)

            'setChecks
            MsgBox("The keycode is OK ready to map with IXSAVIO device")

            ' The decoded mask is applied to the checkboxes. Control then falls through to the
            ' send below.
            controlField(Features)
        Else
            Dim ResponseMsgBox As MsgBoxResult

            ResponseMsgBox = MsgBox("Invalid, retry.")

            ' After an invalid key, the UI thread sleeps for two seconds under a wait cursor
            ' before the button is enabled again.
            Cursor.Current = Cursors.WaitCursor
            System.Threading.Thread.Sleep(2000)

            Cursor.Current = Cursors.Arrow
            AcceptButton.Enabled = True
            Exit Sub
        End If

        '' Gets the new enamled features,.
        If Feature1Check.Checked Then SerialPortHost.EcgDevice.EnabledFeatures1 = SerialPortHost.EcgDevice.EnabledFeatures1 Or &H1 Else SerialPortHost.EcgDevice.EnabledFeatures1 = SerialPortHost.EcgDevice.EnabledFeatures1 And &HFE
        ' Only boxes 1 and 2 reach the device, as bits &H1 and &H2 of EnabledFeatures1. For
        ' example, a mask of &H3 yields EnabledFeatures1 = 3. Because the field was zeroed above,
        ' the Else branches leave it unchanged.
        If Feature2Check.Checked Then SerialPortHost.EcgDevice.EnabledFeatures1 = SerialPortHost.EcgDevice.EnabledFeatures1 Or &H2 Else SerialPortHost.EcgDevice.EnabledFeatures1 = SerialPortHost.EcgDevice.EnabledFeatures1 And &HFD

        ' Sends the first-stage write identified by sendWrId.
        SerialPortHost.usb_enviaDatosEtapa1(SerialPortHost.EcgDevice.sendWrId)
        ' DoEvents keeps the form responsive while other code updates timeoutState or IsBusy. The
        ' loop has no exit of its own, so it ends only on a driver error, a receive timeout, or
        ' IsBusy.
        Do
            Application.DoEvents()
            Select Case SerialPortHost.EcgDevice.timeoutState
                Case equipo.timeout_states.send_driver_error
                    'needs reset
                    MsgBox("There is no device active, check and retry. ", MsgBoxStyle.Information)
                    Exit Do
                Case equipo.timeout_states.rx_timeout
                    Dim ResponseMsgBox As MsgBoxResult
                    ResponseMsgBox = MsgBox("The device is not correctly configured, retry.", MsgBoxStyle.Exclamation)
                    Exit Do
            End Select

            'le if devCnn is canceled or some problems exits.
            If SerialPortHost.IsBusy Then
                'bye
                Exit Do
            End If
        Loop

        ' The button is re-enabled after any exit from the loop, whether the send succeeded or
        ' failed.
        AcceptButton.Enabled = True
    End Sub

End Class
End Namespace
