' Stand-in for the outside library ownControls (its print engine), written from its callers in
' 002_ECGPro (modPrinterPlus, FormImpresion, FormConfigGeneral, modConfig). A report is a list of
' printable objects and commands; the engine lays them out in list order on pages measured in
' millimetres (printer.layout.vb) and sends the pages to a printer (printer.output.vb) or to a PDF
' file (printer.pdf.vb). printerPlus.vb is the configured printer (modImpresion.impresora).
Imports System.Drawing

Namespace ownControls

    Partial Public Class printer

        ''' <summary>Orientation asked by the caller; NO_ASSIGNED keeps the current one.</summary>
        Public Enum ESTADOS_LANDSCAPE
            NO_ASSIGNED = 0
            none = 0
            LANDSCAPE = 1
            horizontal = 1
            APAISADA_ACTIVADO = 1
            PORTRAIT = 2
            vertical = 2
            APAISADA_DESACTIVADO = 2
        End Enum

        ''' <summary>Everything a report list holds.</summary>
        Public MustInherit Class printableObject
        End Class

        ''' <summary>
        ''' A box in millimetres on the current page. Its corners are set by the printerCommand_*
        ''' objects; added to the list itself, it is drawn there with its current corners.
        ''' </summary>
        Public Class printerRectangle
            Inherits printableObject
            Public P1 As PointF
            Public P2 As PointF
            Public Property drawShadow As Boolean
            Friend condP1Y As Integer = -1 ' the GetP1Y condition in force (-1: none)
            Friend condP2Y As Integer = -1
            Friend drawIfPageEnds As Boolean
            Public ReadOnly Property area As RectangleF
                Get
                    Return RectangleF.FromLTRB(P1.X, P1.Y, P2.X, P2.Y)
                End Get
            End Property
        End Class

        ''' <summary>A line of text, wrapped to the width it is given.</summary>
        Public Class printerString
            Inherits printableObject
            Public text As String
            Public font As Font
            Public brush As Brush = Brushes.Black
            Public align As ContentAlignment = ContentAlignment.TopLeft
            Public rectangle As printerRectangle

            Public Sub New(text As String, font As Font)
                Me.text = text : Me.font = font
            End Sub
            Public Sub New(text As String, font As Font, align As ContentAlignment, Optional rectangle As printerRectangle = Nothing)
                Me.New(text, font)
                Me.align = align : Me.rectangle = rectangle
            End Sub
            Public Sub New(text As String, font As Font, brush As Brush, Optional align As ContentAlignment = ContentAlignment.TopLeft)
                Me.New(text, font)
                Me.brush = brush : Me.align = align
            End Sub
        End Class

        ''' <summary>An image scaled to the width it is given, keeping its proportions.</summary>
        Public Class printerImage
            Inherits printableObject
            Public image As Image
            Public Sub New(image As Image)
                Me.image = image
            End Sub
        End Class

        ''' <summary>
        ''' Columns of equal width; the column headers make the first row (drawn on
        ''' headersBackBrush), then one row per printerTableRow. Rows that do not fit go on to the
        ''' next page under the headers again.
        ''' </summary>
        Public Class printerTable
            Inherits printableObject
            Public columns As printerTableColumn()
            Public rows As List(Of printerTableRow)
            Public rectangle As printerRectangle
            Public Property deletePrintedRows As Boolean = True
            Public Property drawBorders As Boolean = True
            Public Property headersBackBrush As Brush = Brushes.LightGray

            Public Sub New(columns As printerTableColumn(), rows As printerTableRow(), Optional rectangle As printerRectangle = Nothing)
                Me.columns = columns
                Me.rows = New List(Of printerTableRow)
                If rows IsNot Nothing Then Me.rows.AddRange(rows)
                Me.rectangle = rectangle
            End Sub

            Public Class printerTableColumn
                Public header As printerString
                Public Sub New(Optional header As printerString = Nothing)
                    Me.header = header
                End Sub
            End Class

            ''' <summary>One cell per column: a printerString, printerImage or printerTable.</summary>
            Public Class printerTableRow
                Public cells As printableObject()
                Public Sub New(ParamArray cells As printableObject())
                    Me.cells = cells
                End Sub
            End Class
        End Class

        ''' <summary>
        ''' Free drawing (the ECG traces): when the list reaches it, draw is called with a Graphics
        ''' in millimetres and the rectangle's current area on the current page. The cursor then
        ''' goes below that area. g draws in mm through its transform (PageUnit is Pixel): fonts
        ''' must be sized in GraphicsUnit.World, that is in mm.
        ''' </summary>
        Public Class printerDrawing
            Inherits printableObject
            Public rectangle As printerRectangle
            Public draw As Action(Of Graphics, RectangleF)
            Public Sub New(r As printerRectangle, draw As Action(Of Graphics, RectangleF))
                Me.rectangle = r : Me.draw = draw
            End Sub
        End Class

        ''' <summary>The object repeated at the top of every page from here on.</summary>
        Public Class printerHeader
            Inherits printableObject
            Public content As printableObject
            Public Sub New(content As printableObject)
                Me.content = content
            End Sub
        End Class

        Public Class printerFooter
            Inherits printerHeader
            Public Sub New(content As printableObject)
                MyBase.New(content)
            End Sub
        End Class

        ''' <summary>Header height in mm (0: as tall as its content) and the gap in mm to the body.</summary>
        Public Class printerHeaderHeight
            Inherits printableObject
            Public height As Single
            Public separation As Single
            Public Sub New(height As Single, separation As Single)
                Me.height = height : Me.separation = separation
            End Sub
        End Class

        Public Class printerFooterHeight
            Inherits printerHeaderHeight
            Public Sub New(height As Single, separation As Single)
                MyBase.New(height, separation)
            End Sub
        End Class

        ''' <summary>Lines drawn on the chosen sides of the header area.</summary>
        Public Class printerHeaderBorders
            Inherits printableObject
            <Flags> Public Enum borderSides
                top = 1
                bottom = 2
            End Enum
            Public sides As borderSides
            Public pen As Pen
            Public visible As Boolean
            Public Sub New(sides As borderSides, pen As Pen, visible As Boolean)
                Me.sides = sides : Me.pen = pen : Me.visible = visible
            End Sub
        End Class

        Public Class printerFooterBorders
            Inherits printerHeaderBorders
            Public Sub New(sides As borderSides, pen As Pen, visible As Boolean)
                MyBase.New(sides, pen, visible)
            End Sub
        End Class

        ' ---- Commands: they draw nothing, they move the cursor, the pages and the rectangles ----

        Public Class printerCommand_HeaderClear
            Inherits printableObject
        End Class

        Public Class printerCommand_FooterClear
            Inherits printableObject
        End Class

        ''' <summary>Starts a new page (unless the current one is still empty).</summary>
        Public Class printerCommand_NewPage
            Inherits printableObject
        End Class

        Public Class printerCommand_NewPageIfHeightLessThanMm
            Inherits printableObject
            Public mm As Single
            Public Sub New(mm As Single)
                Me.mm = mm
            End Sub
        End Class

        Public MustInherit Class printerRectangleCommand
            Inherits printableObject
            Public rectangle As printerRectangle
            Public value As Single
        End Class

        ''' <summary>Left edge at a percentage of the body width.</summary>
        Public Class printerCommand_SetRectangleP1X_Perc
            Inherits printerRectangleCommand
            Public Sub New(r As printerRectangle, perc As Single)
                rectangle = r : value = perc
            End Sub
        End Class

        ''' <summary>Right edge at a percentage of the body width.</summary>
        Public Class printerCommand_SetP2X_Perc
            Inherits printerRectangleCommand
            Public Sub New(r As printerRectangle, perc As Single)
                rectangle = r : value = perc
            End Sub
        End Class

        Public Class printerCommand_P2X_Move_mm
            Inherits printerRectangleCommand
            Public Sub New(r As printerRectangle, mm As Single)
                rectangle = r : value = mm
            End Sub
        End Class

        Public Class printerCommand_P2Y_Move_mm
            Inherits printerRectangleCommand
            Public Sub New(r As printerRectangle, mm As Single)
                rectangle = r : value = mm
            End Sub
        End Class

        ''' <summary>Moves the whole rectangle.</summary>
        Public Class printerCommand_Move_mm
            Inherits printerRectangleCommand
            Public offset As SizeF
            Public Sub New(r As printerRectangle, offset As SizeF)
                rectangle = r : Me.offset = offset
            End Sub
        End Class

        ''' <summary>
        ''' pageEnds: the top is the cursor now, and the top of each new page while the rectangle
        ''' goes on. itemsHeight: the top is the bottom of what the page holds so far.
        ''' </summary>
        Public Class printerCommand_GetP1Y
            Inherits printerRectangleCommand
            Public Enum conditions
                pageEnds
                itemsHeight
            End Enum
            Public condition As conditions
            Public Sub New(r As printerRectangle, condition As conditions)
                rectangle = r : Me.condition = condition
            End Sub
        End Class

        ''' <summary>
        ''' pageEnds: the bottom is the cursor now (the box grows to the page end if it is drawn
        ''' there). itemsHeight: the bottom of what the page holds so far. maxItemsHeight: the lowest
        ''' place items may reach on the page.
        ''' </summary>
        Public Class printerCommand_GetP2Y
            Inherits printerRectangleCommand
            Public Enum conditions
                pageEnds
                itemsHeight
                maxItemsHeight
            End Enum
            Public condition As conditions
            Public Sub New(r As printerRectangle, condition As conditions)
                rectangle = r : Me.condition = condition
            End Sub
        End Class

        ''' <summary>If the page ends while the rectangle is open, it is drawn down to the page end.</summary>
        Public Class printerCommand_DrawRectangleIfPageEnds
            Inherits printerRectangleCommand
            Public Sub New(r As printerRectangle)
                rectangle = r
            End Sub
        End Class

        ''' <summary>Puts the cursor inside the rectangle's top, or below it.</summary>
        Public Class printerCommand_SetCursorPosition
            Inherits printerRectangleCommand
            Public Enum positions
                insideRectangle
                BelowRectangle
            End Enum
            Public position As positions
            Public Sub New(r As printerRectangle, Optional position As positions = positions.insideRectangle)
                rectangle = r : Me.position = position
            End Sub
        End Class

    End Class

End Namespace
