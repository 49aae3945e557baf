' Stand-in for the chart control of System.Windows.Forms.DataVisualization, which Mono does not
' implement. It is not a renderer: it keeps what the program hands it and paints one line of text
' per series, the series' name followed by each point's label and value.

Public Class Chart
    Inherits Control
    Implements ISupportInitialize

    Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)(Me)
    Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)(Me)
    Public ReadOnly Property Series As New ChartNamedElementCollection(Of Series)(Me)
    Public Property Palette As ChartColorPalette

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        For i As Integer = 0 To Series.Count - 1
            Dim line As String = Series(i).Name
            For Each p As DataPoint In Series(i).Points
                line &= "  " & p.AxisLabel & " " & p.YValues(0).ToString(Series(i).LabelFormat)
            Next
            e.Graphics.DrawString(line, Font, Brushes.Black, 0, i * Font.Height)
        Next
    End Sub
End Class

Public Class ChartNamedElement
    Public Property Name As String
End Class

Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
    Inherits ObjectModel.Collection(Of T)

    Private ReadOnly owner As Control

    Public Sub New(owner As Control)
        Me.owner = owner
    End Sub

    Default Public Overloads ReadOnly Property Item(name As String) As T
        Get
            Return Me.First(Function(element) element.Name = name)
        End Get
    End Property

    Public Function FindByName(name As String) As T
        Return Me.FirstOrDefault(Function(element) element.Name = name)
    End Function

    ' Names are unique in a chart, as in the real control; an unnamed element is not checked.
    Protected Overrides Sub InsertItem(index As Integer, item As T)
        If item.Name <> "" AndAlso FindByName(item.Name) IsNot Nothing Then
            Throw New ArgumentException("An element named '" & item.Name & "' already exists.")
        End If
        MyBase.InsertItem(index, item)
        owner.Invalidate()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        owner.Invalidate()
    End Sub
End Class

Public Class ChartArea
    Inherits ChartNamedElement

    Public ReadOnly Property AxisX As New Axis
    Public ReadOnly Property AxisY As New Axis

    Public Sub New()
    End Sub

    Public Sub New(name As String)
        Me.Name = name
    End Sub
End Class

Public Class Axis
    Public Property Title As String
    Public Property TitleFont As Font
    Public Property Interval As Double
    Public ReadOnly Property MajorGrid As New Grid
    Public ReadOnly Property LabelStyle As New LabelStyle
    Public ReadOnly Property MajorTickMark As New TickMark
End Class

Public Class Grid
    Public Property LineColor As Color
End Class

Public Class LabelStyle
    Public Property Font As Font
    Public Property Enabled As Boolean = True
End Class

Public Class TickMark
    Public Property Enabled As Boolean = True
End Class

Public Class Legend
    Inherits ChartNamedElement

    Public Property Font As Font
End Class

Public Class Series
    Inherits ChartNamedElement

    Private ReadOnly customProperties As New Dictionary(Of String, String)

    ''' <summary>
    ''' A new series starts with ChartType Bar here, the first member of this enum, while a series
    ''' of the real control starts as Column.
    ''' </summary>
    Public Property ChartType As SeriesChartType
    Public Property ChartArea As String
    Public Property Legend As String
    Public Property IsValueShownAsLabel As Boolean
    Public Property LabelFormat As String
    Public Property BorderWidth As Integer = 1
    Public ReadOnly Property Points As New DataPointCollection

    Public Sub New()
    End Sub

    Public Sub New(name As String)
        Me.Name = name
    End Sub

    Default Public Property Item(name As String) As String
        Get
            Return customProperties(name)
        End Get
        Set(value As String)
            customProperties(name) = value
        End Set
    End Property
End Class

Public Class DataPointCollection
    Inherits ObjectModel.Collection(Of DataPoint)

    Public Sub AddXY(xValue As Object, ParamArray yValue As Object())
        Dim p As New DataPoint
        p.SetValueXY(xValue, yValue)
        Add(p)
    End Sub
End Class

Public Class DataPoint
    Public Property AxisLabel As String
    Public Property YValues As Double()
    Public Property Color As Color

    Public Sub SetValueXY(xValue As Object, ParamArray yValue As Object())
        AxisLabel = CStr(xValue)
        YValues = yValue.Select(Function(y) CDbl(y)).ToArray()
    End Sub
End Class

''' <summary>
''' Only Bar and Radar are declared, where the real enum lists many chart types, so code naming any
''' other type does not compile against this stub.
''' </summary>
Public Enum SeriesChartType
    Bar
    Radar
End Enum

''' <summary>
''' BrightPastel is the only palette here, unlike the real enum, which offers several.
''' </summary>
Public Enum ChartColorPalette
    BrightPastel
End Enum
