''' <summary>
''' Fills Form6's grid the way Main does, drives Form5 through its buttons, and checks the chart's
''' series, points, colours and legends. Fill clears the grid first, so each test sees only the rows
''' it passes. Expected values are those rows' fields at three decimals. The first test reaches
''' Form5 through Form6's button and closes both default instances in Finally, while the others
''' create and dispose their own Form5.
''' </summary>
Public Class Form5Tests

    ' Puts the lines into Form6's grid as the start does, one row of 12 fields each.
    Private Shared Sub Fill(ParamArray lines As String())
        WindowsApplication1.My.MyProject.Forms.Form6.DataGridView1.Rows.Clear()
        For Each line As String In lines
            WindowsApplication1.My.MyProject.Forms.Form6.DataGridView1.Rows.Add(line.Split(","c))
        Next
    End Sub

    Private Const RowA As String = "情境A,1,2,3,4,5,0.512,0.634,0.4567,0.701,0.389,0.5384"
    Private Const RowB As String = "情境B,2,3,4,5,6,0.623,0.548,0.7123,0.455,0.612,0.5902"

    <Fact>
    Public Sub Form6ButtonOpensForm5OnTheRadar()
        Fill(RowA, RowB)
        WindowsApplication1.My.MyProject.Forms.Form6.Show()
        WindowsApplication1.My.MyProject.Forms.Form6.Button1.PerformClick()
        Dim chart = WindowsApplication1.My.MyProject.Forms.Form5.Chart1
        Try
            Assert.Equal({"指標一", "指標二", "指標三", "指標四", "指標五"}, chart.Series.Select(Function(s) s.Name))
            Assert.All(chart.Series, Sub(s) Assert.Equal(SeriesChartType.Radar, s.ChartType))
            Assert.Equal({"情境A", "情境B"}, chart.Series(2).Points.Select(Function(p) p.AxisLabel))
            ' Series(2), the third indicator, takes field 8 of each row, so RowA's 0.4567 must
            ' arrive as 0.457, because precision 5 compares both values rounded to five places.
            Assert.Equal(0.457, chart.Series(2).Points(0).YValues(0), 5)
            Assert.Equal(0.455, chart.Series(3).Points(1).YValues(0), 5)
        Finally
            WindowsApplication1.My.MyProject.Forms.Form5.Close()
            WindowsApplication1.My.MyProject.Forms.Form6.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Button1DrawsTheCompositeIndexAsOneBarSeries()
        Fill(RowA, RowB)
        Using form As New Form5
            form.Show()
            form.Button1.PerformClick()
            Dim s = Assert.Single(form.Chart1.Series)
            Assert.Equal(SeriesChartType.Bar, s.ChartType)
            Assert.Equal({"情境A", "情境B"}, s.Points.Select(Function(p) p.AxisLabel))
            ' The composite is field 11: RowA's 0.5384 is expected as 0.538, which an unrounded
            ' value would fail at precision 5.
            Assert.Equal(0.538, s.Points(0).YValues(0), 5)
            Assert.Equal(ColorTranslator.FromHtml("#92D050"), s.Points(1).Color)
        End Using
    End Sub

    <Fact>
    Public Sub Button3DrawsASeriesPerScenarioAndSkipsARowWithNoNumber()
        Fill(RowA, RowB)
        Using form As New Form5
            form.Show()
            ' Button1 removes every legend; Button3 still needs one for its per-scenario entries.
            form.Button1.PerformClick()
            ' RowB's last field becomes text, so that row has no composite number and Button3 is
            ' expected to draw only RowA's series.
            Fill(RowA, RowB.Replace("0.5902", "n/a"))
            form.Button3.PerformClick()
            Assert.Single(form.Chart1.Legends)
            Dim s = Assert.Single(form.Chart1.Series)
            Assert.Equal("情境A", s.Name)
            Assert.Equal(0.538, Assert.Single(s.Points).YValues(0), 5)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyTableLeavesTheDesignerChartAndTheButtonsStillWork()
        ' Fill with no lines just clears the grid, so Form5 opens on an empty table.
        Fill()
        Using form As New Form5
            form.Show()
            Assert.Equal("Series1", Assert.Single(form.Chart1.Series).Name)
            Assert.Empty(form.Chart1.Series(0).Points)
            form.Button1.PerformClick()
            Assert.Empty(Assert.Single(form.Chart1.Series).Points)
            form.Button2.PerformClick()
            Assert.Equal(5, form.Chart1.Series.Count)
        End Using
    End Sub
End Class
