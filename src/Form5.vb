' Draws charts of the rows in Form6.DataGridView1, taking column 0 as each row's label and columns
' 6 to 11 as its values. Each button handler clears the chart's series and areas and rebuilds one
' view. Button1 draws column 11 as one bar series, Button2 draws one radar series for each of
' columns 6 to 10, and Button3 draws column 11 with one bar series per row. Loading the form shows
' the radar view unless the grid is empty, and all three handlers share the chart; Button1 and
' Button2 also read strings by key from res.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing

Public Class Form5

    ''' <summary>
    ''' Supplies the axis titles used by Button1 and the radar series names used by Button2, looked
    ''' up by key.
    ''' </summary>
    Private res As Resources.ResourceManager

    Private Sub Form5_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Button1 and Button2 read res, so it must be assigned before either runs, even when
        ' Form6 has no rows.
        res = New Resources.ResourceManager("WindowsApplication1.Form5", Me.GetType().Assembly)
        ' With an empty grid the chart is left as the designer built it; pressing a button later
        ' still works, and the loops simply add no points.
        If Form6.DataGridView1.RowCount < 1 Then
            Exit Sub
        End If
        ' Opens on the radar view; the handler ignores the sender and event arguments it is given.
        Call Button2_Click(Button1, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Builds one bar series in which every grid row is one point, labelled by column 0, sized by
    ''' column 11 and given its own color.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' 在程式開始時清除所有的Series和ChartArea
        Chart1.Series.Clear()
        ' Clearing first matters because each handler re-adds an area named BarArea, and a chart's
        ' named collections take no duplicates.
        Chart1.ChartAreas.Clear()
        Chart1.Legends.Clear()
        Chart1.Palette = ChartColorPalette.BrightPastel

        ' 設定ChartArea
        Dim ch As New DataVisualization.Charting.ChartArea("BarArea")
        ch.AxisX.Title = res.GetString("str1")
        ch.AxisX.TitleFont = New Font("微軟正黑體", 12, FontStyle.Bold)
        ch.AxisY.Title = res.GetString("str2")
        ch.AxisY.TitleFont = New Font("微軟正黑體", 14, FontStyle.Bold)
        ch.AxisX.MajorGrid.LineColor = Color.LightGray
        ch.AxisY.MajorGrid.LineColor = Color.LightGray
        ' Bar charts lay the category axis out vertically, so AxisX carries the row labels and
        ' AxisY the values, with gridlines every 0.1 value units.
        ch.AxisX.Interval = 0.5
        ch.AxisY.Interval = 0.1
        Chart1.ChartAreas.Add(ch)
        Chart1.Palette = ChartColorPalette.BrightPastel

        Dim colors As Color() = {
        ColorTranslator.FromHtml("#FFC000"),
        ColorTranslator.FromHtml("#92D050"),
        ColorTranslator.FromHtml("#07BD78"),
        ColorTranslator.FromHtml("#5A8B39"),
        ColorTranslator.FromHtml("#295E1C"),
        ColorTranslator.FromHtml("#009999"),
        ColorTranslator.FromHtml("#008080"),
        ColorTranslator.FromHtml("#2E75B6"),
        ColorTranslator.FromHtml("#0033CC"),
        ColorTranslator.FromHtml("#9900CC"),
        ColorTranslator.FromHtml("#7030A0"),
        ColorTranslator.FromHtml("#660066")
    }

        ' 設定一個Series
        Dim s As New Series("")
        ' The series has an empty name and no legend is kept, so only the bars and their value
        ' labels tell rows apart.
        s.ChartType = SeriesChartType.Bar
        s.ChartArea = "BarArea"
        s.IsValueShownAsLabel = True
        s.LabelFormat = "0.000"

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            Dim cnow As String
            cnow = Form6.DataGridView1.Rows(i).Cells(0).Value
            Dim valuenow As Single = Form6.DataGridView1.Rows(i).Cells(11).Value
            ' Rounds through Double and back to Single, so 0.12345 becomes 0.123; the label format
            ' then shows three decimals, so 0.5 appears as 0.500.
            valuenow = Math.Round(valuenow, 3)
            Dim dp As New DataPoint()
            dp.SetValueXY(cnow, valuenow)
            ' Cycles the twelve colors by row index: index 12 gets the first color again and index
            ' 13 the second.
            dp.Color = colors(i Mod colors.Length)
            s.Points.Add(dp)
        Next

        Chart1.Series.Add(s)

    End Sub

    ''' <summary>
    ''' Draws a radar chart with five series, one for each of columns 6 through 10, each with one
    ''' spoke per grid row labelled by column 0.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' 在程式開始時清除所有的Series和ChartArea
        Chart1.Series.Clear()
        Chart1.ChartAreas.Clear()
        Chart1.Legends.Clear()
        Chart1.Palette = ChartColorPalette.BrightPastel

        Dim ch As New DataVisualization.Charting.ChartArea
        Chart1.ChartAreas.Add(ch)

        ' ChartAreas(0) is the area just added, since the collection was emptied above.
        Chart1.ChartAreas(0).AxisX.LabelStyle.Font = New Font("微軟正黑體", 12, FontStyle.Bold)
        Chart1.ChartAreas(0).AxisY.LabelStyle.Font = New Font("微軟正黑體", 12, FontStyle.Bold)
        Chart1.Palette = ChartColorPalette.BrightPastel

        ' A fresh legend lists the five series under the names read from res.
        Dim Legend1 As New DataVisualization.Charting.Legend
        Legend1.Font = New Font("微軟正黑體", 12, FontStyle.Bold)
        Chart1.Legends.Add(Legend1)

        ' cnow and valuenow are reused by all five loops; every pass overwrites both, so nothing
        ' carries over between rows.
        Dim cnow As String
        Dim valuenow As Single
        Dim Series1 As New Series(res.GetString("p1s1"))
        Series1.ChartType = SeriesChartType.Radar

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            cnow = Form6.DataGridView1.Rows(i).Cells(0).Value
            valuenow = Form6.DataGridView1.Rows(i).Cells(6).Value
            valuenow = Math.Round(valuenow, 3)
            Series1.Points.AddXY(cnow, valuenow)
        Next
        ' The Line drawing style outlines each series instead of filling it, so overlapping series
        ' stay visible; BorderWidth thickens that outline.
        Series1("RadarDrawingStyle") = "Line"
        Series1.BorderWidth = 2
        Chart1.Series.Add(Series1)

        Dim Series2 As New Series(res.GetString("p1s2"))
        Series2.ChartType = SeriesChartType.Radar

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            cnow = Form6.DataGridView1.Rows(i).Cells(0).Value
            valuenow = Form6.DataGridView1.Rows(i).Cells(7).Value
            valuenow = Math.Round(valuenow, 3)
            Series2.Points.AddXY(cnow, valuenow)
        Next
        Series2("RadarDrawingStyle") = "Line"
        Series2.BorderWidth = 2
        Chart1.Series.Add(Series2)

        Dim Series3 As New Series(res.GetString("p1s3"))
        Series3.ChartType = SeriesChartType.Radar

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            cnow = Form6.DataGridView1.Rows(i).Cells(0).Value
            valuenow = Form6.DataGridView1.Rows(i).Cells(8).Value
            valuenow = Math.Round(valuenow, 3)
            Series3.Points.AddXY(cnow, valuenow)
        Next
        Series3("RadarDrawingStyle") = "Line"
        Series3.BorderWidth = 2
        Chart1.Series.Add(Series3)

        Dim Series4 As New Series(res.GetString("p1s4"))
        Series4.ChartType = SeriesChartType.Radar

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            cnow = Form6.DataGridView1.Rows(i).Cells(0).Value
            valuenow = Form6.DataGridView1.Rows(i).Cells(9).Value
            valuenow = Math.Round(valuenow, 3)
            Series4.Points.AddXY(cnow, valuenow)
        Next
        Series4("RadarDrawingStyle") = "Line"
        Series4.BorderWidth = 2
        Chart1.Series.Add(Series4)

        Dim Series5 As New Series(res.GetString("p1s5"))
        Series5.ChartType = SeriesChartType.Radar

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            cnow = Form6.DataGridView1.Rows(i).Cells(0).Value
            valuenow = Form6.DataGridView1.Rows(i).Cells(10).Value
            valuenow = Math.Round(valuenow, 3)
            Series5.Points.AddXY(cnow, valuenow)
        Next
        Series5("RadarDrawingStyle") = "Line"
        Series5.BorderWidth = 2
        Chart1.Series.Add(Series5)


    End Sub

    ''' <summary>
    ''' Draws a bar chart in which each usable grid row becomes its own single-point series, so the
    ''' legend rather than the axis names each scenario.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' 在程式開始時清除所有的Series和ChartArea
        Chart1.Series.Clear()
        Chart1.ChartAreas.Clear()
        ' Legends are not cleared here: a legend left from before lists one entry per scenario
        ' series. Button1 removes them all, so one is added when none is left.
        If Chart1.Legends.Count = 0 Then Chart1.Legends.Add(New DataVisualization.Charting.Legend)
        Chart1.Palette = ChartColorPalette.BrightPastel

        ' 設定ChartArea
        Dim ch As New DataVisualization.Charting.ChartArea("BarArea")
        ch.AxisX.Title = "情境"
        ch.AxisX.TitleFont = New Font("微軟正黑體", 12, FontStyle.Bold)
        ch.AxisY.Title = "綜合評估指標"
        ch.AxisY.TitleFont = New Font("微軟正黑體", 14, FontStyle.Bold)
        ch.AxisX.MajorGrid.LineColor = Color.LightGray
        ch.AxisY.MajorGrid.LineColor = Color.LightGray
        ch.AxisX.Interval = 0.5
        Chart1.ChartAreas.Add(ch)

        For i As Integer = 0 To Form6.DataGridView1.RowCount - 1
            ' Skips the grid's placeholder row for new entries; the checks below also skip rows
            ' whose label or value is empty or whose value does not parse as a number, and none of
            ' these adds a bar.
            If Not Form6.DataGridView1.Rows(i).IsNewRow Then
                Dim cnow As Object = Form6.DataGridView1.Rows(i).Cells(0).Value
                Dim valuenow As Object = Form6.DataGridView1.Rows(i).Cells(11).Value

                If cnow IsNot Nothing AndAlso valuenow IsNot Nothing AndAlso Not IsDBNull(cnow) AndAlso Not IsDBNull(valuenow) Then
                    Dim categoryName As String = cnow.ToString()
                    Dim pointValue As Single
                    ' TryParse reads the cell's text using the current culture's number format.
                    If Single.TryParse(valuenow.ToString(), pointValue) Then
                        pointValue = Math.Round(pointValue, 3)
                        ' Series names must be unique in a chart, so a scenario name that a row
                        ' above already used gets the row's number after it.
                        If Chart1.Series.FindByName(categoryName) IsNot Nothing Then categoryName &= " (" & (i + 1) & ")"
                        Dim s As New Series(categoryName)
                        With s
                            .ChartType = SeriesChartType.Bar
                            .ChartArea = "BarArea"
                            .IsValueShownAsLabel = True
                            .LabelFormat = "0.000"
                            ' The point's X label is empty because the X axis labels are hidden
                            ' below, and PointWidth 0.3 draws each bar at 30 percent of the
                            ' category width.
                            .Points.AddXY("", pointValue)
                            s("PointWidth") = "0.3"
                        End With
                        Chart1.Series.Add(s)
                    End If
                End If
            End If
        Next

        ' Every series sits on the same blank category, so axis labels and tick marks would carry
        ' no information.
        Chart1.ChartAreas("BarArea").AxisX.LabelStyle.Enabled = False
        Chart1.ChartAreas("BarArea").AxisX.MajorTickMark.Enabled = False


    End Sub
End Class
