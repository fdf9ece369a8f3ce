' Stand-in for the outside library ownControls (its colour skins), written from its callers in
' 002_ECGPro (modColores, the forms' CargaForm and the skinElement/skinIndex the designers set).
Namespace ownControls

    ''' <summary>
    ''' A colour skin: what colour each kind of element (skinElements, with skinIndex choosing among
    ''' its shades) takes. The only skin the program uses is colorSkin_standard, the colours the
    ''' designers were drawn with; of these the designers leave one to the skin: the back colour of
    ''' the lists (listbox, listboxPlus, optionsListBox), white, which their rows alternate with BackColor2.
    ''' </summary>
    Public Class skin

        ''' <summary>The kinds of element a control says it is.</summary>
        Public Enum skinElements
            none
            plain
            empty
            form
            formPlus
            formBack
            formBackground
            formBackgroundAlt
            formBottom
            formsFondo
            fondo
            formsCapa2
            formsElement
            formsFillArea
            formPanels
            captionFenteriaForm
            frame
            monitor
            tableLayout
            tableLayoutPanel
            tableLayoutPanelPlus
            table_layout_panel
            tableLayoutPanelPlusFondo
            tableLayoutPanelPlusTitulo
            tablaGeneral
            buttonsTableFillArea
            button
            buttonPlus
            boton
            button_round
            buttonBackground
            formsButtonsFlats
            label
            labelPlus
            labelPlusTitulo
            labelinformationstyle1
            labelinput
            formsLabels
            menuDerecho
            listbox
            listboxPlus
            optionsListBox
            optionListBack
            aguaMarina
            textBoxes
            menuStrip
            toolStrip
        End Enum

        Public Shared ReadOnly colorSkin_standard As New skin

        ''' <summary>Gives the skin's colours to the controls and those inside them.</summary>
        Friend Sub aplica(controles As Control.ControlCollection)
            For Each c As Control In controles
                Dim l As listboxPlus = TryCast(c, listboxPlus)
                If l IsNot Nothing AndAlso {skinElements.listbox, skinElements.listboxPlus, skinElements.optionsListBox}.Contains(l.skinElement) Then l.BackColor = Color.White
                aplica(c.Controls)
            Next
        End Sub
    End Class

    ''' <summary>Holds no members of its own: the callers import it beside the library's enums.</summary>
    Public Module enumerations
    End Module
End Namespace
