''' <summary>
''' The graph control as a program uses it. Its picture is 600 x 300 with the plot area at
''' (50, 50)-(550, 250): item k of a page lies at x = 50 + 5k, and value v at y = 150 - v.
''' </summary>
Public Class GraphTests

    ''' <summary>
    ''' Each property set after the first draw is expected to redraw DisplayPanel.Image without
    ''' another UpdateDisplayPanel call.
    ''' </summary>
    <Fact>
    Public Sub DrawsThreeSeriesPageByPage()
        Dim graph As New AwGraph()
        graph.SeriesCount = 3
        graph.SeriesColor(0) = Color.Red
        graph.SeriesColor(1) = Color.Blue
        graph.SeriesColor(2) = Color.Green
        For item As Integer = 0 To 149
            ' Series 0 skips items 5, 15, ..., 145, so its red line breaks at each of them.
            If item Mod 10 <> 5 Then graph.SetValue(item, 0, 50, False)
            graph.SetValue(item, 1, 0, False)
            graph.SetValue(item, 2, -50, False)
            graph.SetItemText(item, "T" & item, False)
        Next
        graph.UpdateDisplayPanel()

        Dim picture As Image = graph.DisplayPanel.Image
        Assert.Equal(New Size(600, 300), picture.Size)
        ' Value 50 lies at y = 150 - 50 = 100, and x = 62 falls between items 2 (x = 60) and 3 (x
        ' = 65), both set, so the segment joining them passes here.
        Assert.Equal(Color.Red.ToArgb(), CType(picture, Bitmap).GetPixel(62, 100).ToArgb())
        ' x = 75 is item 5, which has no value, so no red reaches it at y = 100.
        Assert.NotEqual(Color.Red.ToArgb(), CType(picture, Bitmap).GetPixel(75, 100).ToArgb())
        Assert.True(CountColor(picture, Color.Blue) > 400)
        Assert.True(CountColor(picture, Color.Green) > 400)
        Dim labels As New Rectangle(30, 258, 40, 16)
        ' This 40 x 16 box sits under the plot bottom (y = 250) around item 0's x = 50. It must
        ' hold some non-white pixels, showing that the text "T0" is drawn there.
        Assert.True(CountColor(picture, Color.White, labels) < 40 * 16)
        ' 150 items need two pages at the default page size, and drawing begins on the first.
        Assert.Equal(2, graph.PageCount)
        Assert.Equal(1, graph.CurrentPageNumber)

        graph.MoveNextPage(True)
        picture = graph.DisplayPanel.Image
        Assert.Equal(2, graph.CurrentPageNumber)
        ' Page two holds items 100 to 149, which map to x = 50 up to 295. So red stays in the left
        ' half, and none falls from x = 310 on.
        Assert.True(CountColor(picture, Color.Red, New Rectangle(50, 50, 240, 200)) > 100)
        Assert.Equal(0, CountColor(picture, Color.Red, New Rectangle(310, 50, 240, 200)))

        graph.MaxValue = 200
        picture = graph.DisplayPanel.Image
        ' With a larger maximum, value 50 is drawn lower, at y = 150 instead of y = 100.
        Assert.Equal(Color.Red.ToArgb(), CType(picture, Bitmap).GetPixel(62, 150).ToArgb())
        Assert.NotEqual(Color.Red.ToArgb(), CType(picture, Bitmap).GetPixel(62, 100).ToArgb())

        graph.PlotAreaBackColor = Color.Yellow
        ' The plot area is 500 x 200 = 100000 pixels, so over half of them must take the new
        ' colour.
        Assert.True(CountColor(graph.DisplayPanel.Image, Color.Yellow) > 50000)

        graph.PageBreakInterval = 10
        ' 150 items at ten a page give 150 / 10 = 15 pages.
        Assert.Equal(15, graph.PageCount)
    End Sub

    <Fact>
    Public Sub UnsetValuesAndTextsReadBackEmpty()
        Dim graph As New AwGraph()
        ' Reading far beyond any item gives NaN rather than an error.
        Assert.True(Single.IsNaN(graph.GetValue(99999, 0)))
        graph.SetValue(3, 0, 1.5F, False)
        graph.SetItemText(4, "a", False)
        Assert.Equal(1.5F, graph.GetValue(3, 0))
        Assert.True(Single.IsNaN(graph.GetValue(2, 0)))
        Assert.Equal("", graph.GetItemText(2))
        ' LastItemIndex counts texts as well as values, so item 4's text outranks item 3's value.
        Assert.Equal(4, graph.LastItemIndex)

        graph.ClearValue(3, 0, False)
        graph.ClearItemText(4, False)
        Assert.True(Single.IsNaN(graph.GetValue(3, 0)))
        Assert.Equal("", graph.GetItemText(4))
        ' Once both are cleared nothing remains, and the index falls to -1.
        Assert.Equal(-1, graph.LastItemIndex)
    End Sub

    <Fact>
    Public Sub PagesFollowTheLastItemAndStayInBounds()
        Dim graph As New AwGraph()
        graph.PageBreakInterval = 10
        Assert.Equal(1, graph.PageCount)
        graph.SetItemText(10, "x", False)
        ' At ten a page, item 10 opens a second page and item 29 a third.
        Assert.Equal(2, graph.PageCount)
        graph.SetValue(29, 0, 1, False)
        Assert.Equal(3, graph.PageCount)

        ' Page numbers are clamped to the existing pages: 7 lands on the last page.
        ' CurrentPageIndex counts from 0 and CurrentPageNumber from 1.
        graph.MovePage(7, False)
        Assert.Equal(3, graph.CurrentPageNumber)
        Assert.Equal(2, graph.CurrentPageIndex)
        graph.MoveNextPage(False)
        Assert.Equal(3, graph.CurrentPageNumber)
        graph.MovePage(0, False)
        Assert.Equal(1, graph.CurrentPageNumber)
        graph.MovePreviousPage(False)
        Assert.Equal(1, graph.CurrentPageNumber)
        graph.MoveLastPage(False)
        Assert.Equal(3, graph.CurrentPageNumber)
        graph.MoveFirstPage(False)
        Assert.Equal(0, graph.CurrentPageIndex)
    End Sub

    <Fact>
    Public Sub SeriesCountKeepsNamesColoursAndData()
        Dim graph As New AwGraph()
        graph.SeriesCount = 2
        graph.SeriesName(0) = "a"
        graph.SeriesColor(1) = Color.Red
        graph.SetValue(0, 1, 5, False)
        graph.SeriesDefaultColor = Color.Orange

        ' Growing keeps existing names, colours and values; only the added series take
        ' SeriesDefaultColor, and they have no values.
        graph.SeriesCount = 4
        Assert.Equal(4, graph.SeriesColor.Length)
        Assert.Equal("a", graph.SeriesName(0))
        Assert.Equal(Color.Red, graph.SeriesColor(1))
        Assert.Equal(Color.Orange, graph.SeriesColor(3))
        Assert.Equal(5, graph.GetValue(0, 1))
        Assert.True(Single.IsNaN(graph.GetValue(0, 3)))

        graph.SeriesCount = 1
        Assert.Equal(1, graph.SeriesName.Length)
        Assert.Equal("a", graph.SeriesName(0))
    End Sub

    <Fact>
    Public Sub ResetEmptiesTheDataButKeepsTheSettings()
        Dim graph As New AwGraph()
        graph.PageBreakInterval = 10
        graph.SetValue(25, 0, 1, False)
        graph.SetItemText(30, "x", False)
        graph.MoveLastPage(False)

        ' Only data and position are reset, while PageBreakInterval stays 10.
        graph.Reset(True)
        Assert.Equal(-1, graph.LastItemIndex)
        Assert.Equal("", graph.GetItemText(30))
        Assert.Equal(1, graph.PageCount)
        Assert.Equal(1, graph.CurrentPageNumber)
        Assert.Equal(10, graph.PageBreakInterval)
    End Sub

    <Fact>
    Public Sub CrossBorderLetsLinesPastThePlotArea()
        Dim graph As New AwGraph()
        graph.SeriesColor(0) = Color.Red
        For item As Integer = 0 To 9
            ' Value 150 maps to y = 150 - 150 = 0, above the plot top at y = 50.
            graph.SetValue(item, 0, 150, False)
        Next
        graph.UpdateDisplayPanel()
        Dim abovePlot As New Rectangle(0, 0, 600, 48)
        Assert.True(CountColor(graph.DisplayPanel.Image, Color.Red, abovePlot) > 30)

        graph.CrossBorder = False
        ' With CrossBorder off, the whole line lies outside the plot area, so no red pixel remains
        ' anywhere.
        Assert.Equal(0, CountColor(graph.DisplayPanel.Image, Color.Red))
    End Sub

    <Fact>
    Public Sub DefaultsMatchWhatTheDesignerLeavesOut()
        Dim graph As New AwGraph()
        For Each graphProperty As PropertyInfo In GetType(AwGraph).GetProperties()
            Dim defaultValue As DefaultValueAttribute = graphProperty.GetCustomAttribute(Of DefaultValueAttribute)()
            ' Only properties declared on AwGraph itself are checked, so inherited control
            ' defaults are ignored.
            If defaultValue IsNot Nothing AndAlso graphProperty.DeclaringType Is GetType(AwGraph) Then
                Assert.Equal(defaultValue.Value, graphProperty.GetValue(graph, Nothing))
            End If
        Next
        Dim shouldSerialize = GetType(AwGraph).GetMethods(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(m) m.Name.StartsWith("ShouldSerialize") AndAlso m.DeclaringType Is GetType(AwGraph)).ToArray()
        ' Every ShouldSerialize method must report False on a fresh graph, meaning the designer
        ' writes none of these properties.
        Assert.Equal(12, shouldSerialize.Length)
        For Each method As MethodInfo In shouldSerialize
            Assert.False(CBool(method.Invoke(graph, Nothing)), method.Name)
        Next
    End Sub

End Class
