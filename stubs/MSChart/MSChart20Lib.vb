' Stand-in for the MSChart 2.0 ActiveX type library (MSChart20Lib, MSCHRT20.OCX): the enums with
' the type library's values and the chart's object chain, only as far as f_graflin uses them
' (f_graflin.DrawGraph: its axis settings and its series blocks). The objects only keep the settings;
' AxMSChart (AxMSChart.vb) draws with them. Pen and frame widths are in twips, as in MSChart.
Namespace Global.MSChart20Lib

    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
        VtChAxisIdY2 = 2
    End Enum

    Public Enum VtFrameStyle
        VtFrameStyleNull = 0
        VtFrameStyleSingleLine = 1
    End Enum

    Public Enum VtChLocationType
        VtChLocationTypeBottom = 6
    End Enum

    Public Enum VtHorizontalAlignment
        VtHorizontalAlignmentRight = 1
        VtHorizontalAlignmentCenter = 2
    End Enum

    Public Enum VtVerticalAlignment
        VtVerticalAlignmentBottom = 1
        VtVerticalAlignmentCenter = 2
    End Enum

    Public Enum VtOrientation
        VtOrientationVertical = 1
        VtOrientationDown = 3
    End Enum

    Public Enum VtChAxisTickStyle
        VtChAxisTickStyleNone = 0
        VtChAxisTickStyleOutside = 3
    End Enum

    Public Enum VtPenStyle
        VtPenStyleNull = 0
        VtPenStyleSolid = 1
    End Enum

    Public Enum VtPenCap
        VtPenCapButt = 0
    End Enum

    Public Class VtColor
        Private r As Short, g As Short, b As Short

        Friend Sub New(ByVal rosso As Short, ByVal verde As Short, ByVal blu As Short)
            [Set](rosso, verde, blu)
        End Sub

        Public Sub [Set](ByVal Red As Short, ByVal Green As Short, ByVal Blue As Short)
            r = Red : g = Green : b = Blue
        End Sub

        Public ReadOnly Property Red() As Short
            Get
                Return r
            End Get
        End Property

        Public ReadOnly Property Green() As Short
            Get
                Return g
            End Get
        End Property

        Public ReadOnly Property Blue() As Short
            Get
                Return b
            End Get
        End Property

        Friend ReadOnly Property Colore() As System.Drawing.Color
            Get
                Return System.Drawing.Color.FromArgb(r And 255, g And 255, b And 255)
            End Get
        End Property
    End Class

    Public Class Pen
        Public Width As Single = 15
        Public Style As VtPenStyle = VtPenStyle.VtPenStyleSolid
        Public Cap As VtPenCap = VtPenCap.VtPenCapButt
        Public ReadOnly VtColor As VtColor

        Friend Sub New(ByVal colore As System.Drawing.Color)
            VtColor = New VtColor(colore.R, colore.G, colore.B)
        End Sub

        ' A GDI+ pen for drawing, or Nothing for the Null style. 15 twips are one pixel.
        Friend Function CreaPenna() As System.Drawing.Pen
            If Style = VtPenStyle.VtPenStyleNull Then Return Nothing
            Dim penna As New System.Drawing.Pen(VtColor.Colore, Math.Max(1.0!, Width / 15.0!))
            ' The Cap field is ignored here: line ends are always drawn flat, whereas MSChart
            ' draws the end style chosen in Pen.Cap.
            penna.StartCap = System.Drawing.Drawing2D.LineCap.Flat
            penna.EndCap = System.Drawing.Drawing2D.LineCap.Flat
            Return penna
        End Function
    End Class

    Public Class Frame
        Public Style As VtFrameStyle = VtFrameStyle.VtFrameStyleNull
        Public Width As Single = 15
        Public ReadOnly FrameColor As New VtColor(0, 0, 0)
    End Class

    Public Class Brush
        Public ReadOnly FillColor As New VtColor(255, 255, 255)
    End Class

    Public Class Fill
        Public ReadOnly Brush As New Brush
    End Class

    Public Class Backdrop
        Public ReadOnly Frame As New Frame
        Public ReadOnly Fill As New Fill
    End Class

    Public Class VtFont
        Public Name As String = "Arial"
        Public Size As Single = 8
        Public Style As Integer = 0
        Public ReadOnly VtColor As New VtColor(0, 0, 0)

        Friend Function CreaFont() As System.Drawing.Font
            ' The Style field is ignored here, so the font is always Regular, whereas MSChart
            ' applies VtFont.Style (bold, italic and the like).
            Return New System.Drawing.Font(Name, Math.Max(1.0!, Size), System.Drawing.FontStyle.Regular)
        End Function
    End Class

    Public Class Location
        Public LocationType As VtChLocationType = VtChLocationType.VtChLocationTypeBottom
    End Class

    Public Class Legend
        Public ReadOnly Location As New Location
        Public ReadOnly Backdrop As New Backdrop
        Public ReadOnly VtFont As New VtFont
    End Class

    Public Class TextLayout
        Public HorzAlignment As VtHorizontalAlignment = VtHorizontalAlignment.VtHorizontalAlignmentCenter
        Public VertAlignment As VtVerticalAlignment = VtVerticalAlignment.VtVerticalAlignmentCenter
        Public Orientation As VtOrientation
        Public WordWrap As Boolean
    End Class

    Public Class Label
        Public ReadOnly VtFont As New VtFont
        Public ReadOnly TextLayout As New TextLayout
    End Class

    ' The axis labels: one level of labels, index 1.
    Public Class Labels
        Private ReadOnly etichetta As New Label

        Default Public ReadOnly Property Item(ByVal Index As Short) As Label
            Get
                If Index <> 1 Then Throw New ArgumentOutOfRangeException("Index")
                Return etichetta
            End Get
        End Property
    End Class

    Public Class CategoryScale
        Public DivisionsPerLabel As Short = 1
        Public DivisionsPerTick As Short = 1
        Public LabelTick As Boolean = True
    End Class

    Public Class ValueScale
        Public Auto As Boolean = True
        Public Maximum As Double = 100
        Public Minimum As Double = 0
        Public MajorDivision As Short = 10
        Public MinorDivision As Short = 1
    End Class

    Public Class Tick
        Public Style As VtChAxisTickStyle = VtChAxisTickStyle.VtChAxisTickStyleOutside
    End Class

    Public Class AxisGrid
        Public ReadOnly MajorPen As New Pen(System.Drawing.Color.FromArgb(191, 191, 191))
        Public ReadOnly MinorPen As New Pen(System.Drawing.Color.FromArgb(191, 191, 191))

        Friend Sub New()
            MinorPen.Style = VtPenStyle.VtPenStyleNull
        End Sub
    End Class

    Public Class Axis
        Public ReadOnly Pen As New Pen(System.Drawing.Color.Black)
        Public ReadOnly Labels As New Labels
        Public ReadOnly CategoryScale As New CategoryScale
        Public ReadOnly ValueScale As New ValueScale
        Public ReadOnly Tick As New Tick
        Public ReadOnly AxisGrid As New AxisGrid
    End Class

    Public Class StatLine
        Public Flag As Integer
    End Class

    Public Class SeriesMarker
        Public Show As Boolean
    End Class

    Public Class Series
        Public ReadOnly Pen As Pen
        Public LegendText As String = ""
        Public ReadOnly StatLine As New StatLine
        Public ReadOnly SeriesMarker As New SeriesMarker

        Friend Sub New(ByVal colore As System.Drawing.Color)
            Pen = New Pen(colore)
        End Sub
    End Class

    ' One series per column of the data grid; AxMSChart resizes it with ColumnCount.
    Public Class SeriesCollection
        Private Shared ReadOnly tavolozza() As System.Drawing.Color = {System.Drawing.Color.Blue, System.Drawing.Color.Red, System.Drawing.Color.Green, System.Drawing.Color.Orange, System.Drawing.Color.Purple, System.Drawing.Color.Teal}
        Friend ReadOnly Serie As New System.Collections.Generic.List(Of Series)

        Default Public ReadOnly Property Item(ByVal Index As Short) As Series
            Get
                If Index < 1 OrElse Index > Serie.Count Then Throw New ArgumentOutOfRangeException("Index")
                Return Serie(Index - 1)
            End Get
        End Property

        Friend Sub Dimensiona(ByVal numero As Integer)
            While Serie.Count < numero
                Serie.Add(New Series(tavolozza(Serie.Count Mod tavolozza.Length)))
            End While
            If Serie.Count > numero Then Serie.RemoveRange(numero, Serie.Count - numero)
        End Sub
    End Class

    Public Class Plot
        Private ReadOnly assi() As Axis = {New Axis, New Axis, New Axis}
        Public ReadOnly SeriesCollection As New SeriesCollection

        Public ReadOnly Property Axis(ByVal AxisID As VtChAxisId) As Axis
            Get
                Return assi(AxisID)
            End Get
        End Property
    End Class

End Namespace
