' Helpers for switching, showing and hiding forms, for running a combo, text or date prompt as a
' modal dialog and reading its answer back, for changing the UI language, and for building a
' window region from a bitmap's alpha channel. Each prompt fills a shared form instance, calls
' PreparaForm and showAsDialog on it, then reads the answer from that form's estado_* object, so
' the form must have written its answer there before it closes. A language change first switches
' the application's UI culture and then has every form in formPlus.formList reload its texts.
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Forms
Imports ownControls
Imports System.Runtime.InteropServices

Module modPantalla

    ''' <summary>
    ''' Win32 LockWindowUpdate: passing a window handle suspends drawing in that window, and passing
    ''' IntPtr.Zero releases the lock.
    ''' </summary>
    <DllImport("user32.dll", ExactSpelling:=True, SetLastError:=True)>
    Public Function LockWindowUpdate(ByVal hWndLock As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function SendMessage(
                                    ByVal hWnd As IntPtr,
                                    ByVal wMsg As Integer,
                                    ByVal wParam As IntPtr,
                                    ByVal lParam As IntPtr
                                ) As IntPtr
    End Function

    Private Const WM_SETREDRAW As Int32 = 11

    Public Sub updateText(ByVal c As Control, ByVal t As String)
        ' The comparison is case-sensitive, so a change in case alone still counts as a change and
        ' is assigned.
        If Not c.Text.Equals(t) Then
            c.Text = t
        End If
    End Sub

    Public Sub updateText(ByVal f As Form, ByVal t As String)
        If Not f.Text.Equals(t) Then
            f.Text = t
        End If
    End Sub

    Public Sub agregaImagen(ByRef src As Bitmap, ByRef dest As Graphics, ByVal dest_control As Control)
        If src Is Nothing Then Exit Sub

        ' The drawing position comes from locationInForm, so dest is expected to draw in the
        ' owning form's client coordinates.
        Dim pos As Point = locationInForm(dest_control)
        Dim sz As Size = dest_control.Size

        ' Scales src to the control's exact width and height, stretching it if the aspect ratios
        ' differ.
        Using destImage As Bitmap = New Bitmap(src, sz.Width, sz.Height)

            dest.DrawImage(destImage, pos)
            destImage.Dispose()
        End Using
    End Sub

    Public Function locationInForm(ByVal c As Control) As Point
        Dim actualControl As Control
        Dim formularoPadre As Form = c.FindForm
        Dim loc As Point

        loc = c.Location
        actualControl = c
        ' Walks up the parent chain, adding each container's Location, until it reaches the form.
        ' Example: a control at (10,5) inside a panel at (100,50) on the form gives (110,55). A
        ' control placed directly on the form returns its own Location unchanged.
        Do While Not actualControl.Parent.Equals(formularoPadre)
            actualControl = actualControl.Parent
            loc.X = loc.X + actualControl.Location.X
            loc.Y = loc.Y + actualControl.Location.Y
        Loop

        Return loc

    End Function

    Public Sub MuestraForm(ByRef nueva As Form, ByRef vieja As Form)


        If vieja IsNot Nothing Then
            ' The old form is kept on top while the new one is shown and painted underneath it,
            ' and is only hidden afterwards.
            vieja.TopMost = True
        End If

        'muestra el form
        If nueva IsNot Nothing Then
            nueva.Opacity = 0
            nueva.Show()
            ' Processes pending messages so the invisible new form gets painted before it is made
            ' opaque.
            System.Windows.Forms.Application.DoEvents()
            nueva.Opacity = 1
        End If

        'oculta el form actual
        If vieja IsNot Nothing Then
            With vieja
                ' Disables FormPrincipal's Timer30 whenever the main form is the one being hidden.
                If vieja Is FormPrincipal Then FormPrincipal.Timer30.Enabled = False

                .TopMost = False
                .Hide()
            End With

        End If

    End Sub

    Public Sub cambia_form(ByRef ocultar As Form, ByRef mostrar As Form)

        mostrar.Opacity = 0
        mostrar.Location = New Point(0, 0)
        mostrar.Show()
        mostrar.Opacity = 0.99
        ' The old form is not hidden but moved just beyond the top-left screen corner, by its own
        ' width and height.
        ocultar.Location = New Point(-ocultar.Width, -ocultar.Height)
        mostrar.BringToFront()


    End Sub

    Public Sub MuestraForm_oklento(ByRef nueva As Form, ByRef vieja As Form)

        nueva.Opacity = 0 : nueva.Show() : nueva.Refresh() : System.Windows.Forms.Application.DoEvents()

        If nueva.Visible Then
            nueva.Opacity = 0.99
            With vieja
                'lockear
                LockWindowUpdate(.Handle.ToInt32)

                .Opacity = 0 : .Hide()

                'delockear
                LockWindowUpdate(IntPtr.Zero)
            End With
        End If
    End Sub

    Public Sub setIdioma(ByVal nombreIdioma As String)
        ' Matching ignores case; any name other than these two is ignored and the language stays
        ' as it is.
        Select Case nombreIdioma.ToUpper
            Case "CASTELLANO"
                modPantalla.cambiarIdioma("es")
            Case "ENGLISH"
                modPantalla.cambiarIdioma("en")
        End Select
    End Sub

    Public Sub cambiarIdioma(ByVal cultura As String)

        If cultura.Trim = "" Then Exit Sub
        ' The culture must be changed before the loop below, so each form reloads its texts in the
        ' new language.
        My.Application.ChangeUICulture(cultura)

        'actualiza todos los formularios conocidos
        For Each f As formPlus In formPlus.formList
            f.actualizaIdioma()
        Next

    End Sub

    Public Function MiCombo(ByVal opciones() As Object _
                            , ByVal current As Object _
                            , Optional ByVal titulo As String = "EMPTY" _
                            , Optional ByVal retornaIndice As Boolean = False) As Object

        ' The "EMPTY" default marks a call that gave no title; in that case the localized
        ' "seleccione_opcion" text is used.
        If titulo = "EMPTY" Then titulo = mainStrings.GetString("seleccione_opcion").ToUpper

        With FormCombo

            'carga los items
            .ComboList.Items.Clear()
            .ComboList.Items.AddRange(opciones)

            ' si el valor actual no está en la lista, selecciona el primero
            If Not .ComboList.Items.Contains(current) Then
                ' A current value missing from the list is replaced by the first option, and on
                ' cancel that replacement is what gets returned.
                current = .ComboList.Items(0)
            End If

            ' actualiza el combo
            .estado_combo.valor = current
            .estado_combo.respuesta = 0
            .retornaIndice = retornaIndice

            'setea al titulo
            modPantalla.updateText(FormCombo, titulo.ToUpper)

            'prepara form
            .PreparaForm()

            'selecciona
            .ComboList.SelectedItem = current

            'muestra en modo dialogo 
            Dim dr As DialogResult = .showAsDialog

            'termina cargando la respuesta
        End With

        'analiza la respuesta del estado (si no hizo bien el 2to paso)
        If FormCombo.estado_combo.respuesta = MsgBoxResult.Cancel Then
            ' On cancel, callers asking for an index receive -1, while the others receive the
            ' starting value.
            If retornaIndice Then
                Return -1
            Else
                Return current
            End If
        End If

        ' Otherwise whatever FormCombo stored in estado_combo.valor is returned, an item or an
        ' index depending on retornaIndice.
        Return FormCombo.estado_combo.valor

    End Function

    Public Function MiInputBox(ByVal titulo As String _
                                , ByVal valor As String _
                                , ByVal multilinea As Boolean _
                                , ByVal upper As Boolean _
                                , ByVal lower As Boolean _
                                , Optional showOnly As Boolean = False) As String

        With FormInput

            'limpia estado
            .estado_msg.valor = -1

            'setea al titulo
            modPantalla.updateText(FormInput, titulo)
            modPantalla.updateText(FormInput.TextInput, valor)

            .esmulti = multilinea
            If multilinea Then
                .TextInput.ScrollBars = ScrollBars.Vertical

            Else
                .TextInput.ScrollBars = ScrollBars.None
            End If

            .TextInput.CharacterCasing = CharacterCasing.Normal
            If upper Then .TextInput.CharacterCasing = CharacterCasing.Upper
            ' Lower is applied last, so if both upper and lower are True the text is lower-cased.
            If lower Then .TextInput.CharacterCasing = CharacterCasing.Lower
            ' With showOnly the text is read-only and is not pre-selected below.
            .TextInput.ReadOnly = showOnly

            'prepara form
            .PreparaForm()

            'selecciona
            If Not showOnly Then .TextInput.SelectAll()

            'muestra en modo dialogo 
            Dim dr As DialogResult = .showAsDialog

            'termina cargando la respuesta
        End With

        'analiza la respuesta del estado (si no hizo bien el 2to paso)
        If FormInput.estado_msg.valor Is Nothing Then
            Return valor
        Else
            Return CStr(FormInput.estado_msg.valor)
        End If

    End Function

    Public Function calendario(ByVal valor As Date, Optional ByVal titulo As String = "") As Date

        'toma el formulario activo, que será el que está detras del calendario
        Dim active_form As Form = Form.ActiveForm

        With FormCalendario

            'limpia estado
            .estado_calendario.valor = -1

            'setea la opacidad y el control
            .Opacity = 0
            ' An unset Date (Nothing, i.e. Date.MinValue) opens the picker on today's date.
            If valor <> Nothing Then
                .DateTimePicker1.Value = valor
            Else
                .DateTimePicker1.Value = Today
            End If

            'setea al titulo
            If titulo = "" Then titulo = mainStrings.GetString("elija_fecha").ToUpper
            modPantalla.updateText(FormCalendario, titulo.ToUpper)

            'prepara form
            .PreparaForm()

            'muestra el formulario calendario centrado
            Dim dr As DialogResult = .showAsDialog

            'termina cargando la respuesta
        End With

        'analiza la respuesta del estado (si no hizo bien el 2to paso)
        If FormCalendario.estado_calendario.valor Is Nothing Then
            Return valor
        Else
            Try
                Return CDate(FormCalendario.estado_calendario.valor)
            Catch ex As Exception
                Return valor
            End Try
        End If

    End Function


#Region "funciones varias"

    Public Function GetRegion(ByVal bm As Bitmap) As Region
        If bm Is Nothing Then Return Nothing

        ' The region starts empty and is grown by one horizontal strip for each run of opaque
        ' pixels.
        Dim r As New Region : r.MakeEmpty()
        Dim rect As New Rectangle()
        Dim inRegion As Boolean = False

        For y As Integer = 0 To bm.Height - 1
            Dim x As Integer = 0
            Do While x < bm.Width

                If Not inRegion Then
                    ' A pixel with alpha 128 or more counts as opaque. Example: alphas 0,200,200,0
                    ' along row 3 give a strip at X=1, Y=3, 2 pixels wide and 1 high.
                    If bm.GetPixel(x, y).A >= 128 Then
                        inRegion = True
                        rect.X = x
                        rect.Y = y
                        rect.Height = 1
                    End If
                Else
                    If bm.GetPixel(x, y).A < 128 Then
                        inRegion = False
                        rect.Width = x - rect.X
                        r.Union(rect)
                    End If
                End If
                x += 1
            Loop
            ' Closes a run that reaches the right edge, so the run does not carry over into the
            ' next row.
            If inRegion Then
                inRegion = False
                rect.Width = bm.Width - rect.X
                r.Union(rect)
            End If
        Next
        Return r
    End Function

    Public Sub minimizar(ByRef ocultar As formPlus)

        ocultar.sendOutScreen()
        ' Puts FORM_DUMMY where the form stood after sending that form off screen; restaurar
        ' reverses this and hides FORM_DUMMY.
        FORM_DUMMY.Location = ocultar.Location
        FORM_DUMMY.Show()
        FORM_DUMMY.BringToFront()

    End Sub

    Public Sub restaurar(ByRef mostrar As formPlus)

        mostrar.getInScreen()
        FORM_DUMMY.Hide()

    End Sub

#End Region

End Module
