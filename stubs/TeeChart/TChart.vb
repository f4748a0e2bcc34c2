' Stand-in for the Steema TeeChart chart control (TChart with Line series), which no registry serves.
' A chart is a renderer, so this is a plain control that draws nothing of its own. It accepts the
' look settings that Form1.Designer.vb makes, and keeps what Form1 reads and acts on: the series,
' their points and visibility, and the bottom axis range.

Public Enum LegendAlignments
    Top
End Enum

Public Enum LegendStyles
    Series
End Enum

Public Class Bevel
    Public Property ColorOne As Color
    Public Property ColorTwo As Color
    Public Property StringColorOne As String
    Public Property StringColorTwo As String
End Class

''' <summary>A part of the chart with a bevel that can be hidden: titles, labels, walls, marks.</summary>
Public Class Shape
    Public Property Bevel As New Bevel
    Public Property Visible As Boolean = True
End Class

Public Class Gradient
    Public Property Visible As Boolean
    Public Property Transparency As Integer
End Class

Public Class ChartBrush
    Public Property Color As Color
    Public Property Gradient As New Gradient
End Class

Public Class ChartPen
    Public Property Color As Color
    Public Property Width As Integer
End Class

Public Class Aspect
    Public Property View3D As Boolean = True
End Class

Public Class Axis
    Public Property Labels As New Shape
    Public Property Title As New Shape
    Public Property LabelsAsSeriesTitles As Boolean
    Public Property Automatic As Boolean = True
    Public Property AutomaticMaximum As Boolean = True
    Public Property AutomaticMinimum As Boolean = True
    Public Property Maximum As Double
    Public Property MaximumOffset As Integer
    Public Property Minimum As Double
    Public Property MinimumOffset As Integer

    ''' <summary>Fixes the axis to min..max; Automatic = True lets it follow the data again.</summary>
    Public Sub SetMinMax(ByVal min As Double, ByVal max As Double)
        Automatic = False
        Minimum = min
        Maximum = max
    End Sub
End Class

Public Class Axes
    Public Property Bottom As New Axis
    Public Property Depth As New Axis
    Public Property DepthTop As New Axis
    Public Property Left As New Axis
    Public Property Right As New Axis
    Public Property Top As New Axis
End Class

Public Class Legend
    Inherits Shape
    Public Property Alignment As LegendAlignments
    Public Property LegendStyle As LegendStyles
    Public Property Pen As New ChartPen
    Public Property Shadow As New Shape
    Public Property Symbol As New ChartPen
    Public Property TextSymbolGap As Integer
    Public Property Title As New Shape
    Public Property TopLeftPos As Integer
    Public Property Transparent As Boolean
End Class

Public Class ChartPanel
    Public Property Bevel As New Bevel
    Public Property Brush As New ChartBrush
End Class

Public Class Walls
    Public Property Back As New Shape
    Public Property Bottom As New Shape
    Public Property Left As New Shape
    Public Property Right As New Shape
    Public Property Visible As Boolean = True
End Class

Public Class TChart
    Inherits Control
    Public Property Aspect As New Aspect
    Public Property Axes As New Axes
    Public Property Footer As New Shape
    Public Property Header As New Shape
    Public Property SubFooter As New Shape
    Public Property SubHeader As New Shape
    Public Property Legend As New Legend
    Public Property Panel As New ChartPanel
    Public Property Walls As New Walls
    Public ReadOnly Property Series As New List(Of Styles.Line)
End Class

Namespace Styles
    Public Enum ValueListOrder
        None
        Ascending
    End Enum

    ''' <summary>One coordinate of a series' points.</summary>
    Public Class ValueList
        Inherits List(Of Double)
        Public Property DataMember As String
        Public Property Order As ValueListOrder
    End Class

    Public Class Marks
        Inherits Shape
        Public Property Symbol As New Shape
    End Class

    Public Class Pointer
        Public Property Brush As New ChartBrush
    End Class

    Public Class Line
        Public Property Brush As New ChartBrush
        Public Property Color As Color
        Public Property ColorEach As Boolean
        Public Property LinePen As New ChartPen
        Public Property Marks As New Marks
        Public Property Pointer As New Pointer
        Public Property Title As String
        Public Property Visible As Boolean = True
        Public Property XValues As New ValueList
        Public Property YValues As New ValueList

        Public Sub Add(ByVal x As Double, ByVal y As Double)
            XValues.Add(x)
            YValues.Add(y)
        End Sub

        Public Sub Clear()
            XValues.Clear()
            YValues.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return XValues.Count
            End Get
        End Property
    End Class
End Namespace
