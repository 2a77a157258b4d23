Option Strict On
Option Explicit On 

''' <summary>
''' Holds every setting and all data of an AwGraph, and draws the graph into its PictureBox.
''' Each setting starts at the value that AwGraph declares as its default, and a changed setting
''' redraws the display panel at once.
''' </summary>
Public Class AwGraphBuild

	Private _displayPanel As PictureBox

	Private _crossBorder As Boolean = True
	''' <summary>
	''' MinValue and MaxValue map to the bottom and top edges of the plot area in valueY. With the
	''' defaults of -100 and 100, the value 0 falls at mid-height.
	''' </summary>
	Private _maxValue As Single = 100
	Private _minValue As Single = -100
	''' <summary>
	''' The base line is drawn only while BaseValue lies between MinValue and MaxValue, ends
	''' included.
	''' </summary>
	Private _baseValue As Single = 0
	''' <summary>
	''' This is the number of items on a page. Page p starts at item p * PageBreakInterval, and
	''' itemX spreads one page over the plot width. PageCount and itemX divide by it, so it must
	''' stay above zero.
	''' </summary>
	Private _pageBreakInterval As Integer = 100
	''' <summary>
	''' This is the step between value scale lines, counted up from MinValue. Zero or less gives
	''' valueSteps nothing, so no lines are drawn.
	''' </summary>
	Private _valueScaleLineInterval As Single = 20
	Private _valueLabelInterval As Single = 20
	''' <summary>
	''' At zero or less, DrawPage draws no item scale lines; ItemLabelInterval works the same way
	''' for item labels.
	''' </summary>
	Private _itemScaleLineInterval As Integer = 10
	Private _itemLabelInterval As Integer = 10
	''' <summary>
	''' The four margins cut the plot area out of the drawing bounds. If they leave no width or
	''' height, DrawPage draws only the background.
	''' </summary>
	Private _plotAreaMarginLeft As Integer = 50
	Private _plotAreaMarginRight As Integer = 50
	Private _plotAreaMarginTop As Integer = 50
	Private _plotAreaMarginBottom As Integer = 50
	''' <summary>
	''' This is the distance from the plot's left edge to the right end of each value label.
	''' </summary>
	Private _valueLabelGap As Integer = 10
	''' <summary>
	''' This is the distance from the plot's bottom edge to the top of each item label.
	''' </summary>
	Private _itemLabelGap As Integer = 10
	Private _plotAreaBorderLineWidth As Integer = 2
	Private _valueBaseLineWidth As Integer = 1
	Private _valueScaleLineWidth As Integer = 1
	Private _itemScaleLineWidth As Integer = 1
	Private _seriesLineWidth As Integer = 1
	''' <summary>
	''' Each marker is a filled rectangle centred on its data point.
	''' </summary>
	Private _markerSize As Size = New Size(3, 3)
	Private _valueLabelFont As Font = Control.DefaultFont
	Private _itemLabelFont As Font = Control.DefaultFont
	Private _graphAreaBackColor As Color = Color.White
	Private _plotAreaBackColor As Color = Color.White
	Private _plotAreaBorderLineColor As Color = Color.Gray
	Private _valueBaseLineColor As Color = Color.Gray
	Private _valueScaleLineColor As Color = Color.LightGray
	Private _itemScaleLineColor As Color = Color.LightGray
	Private _valueLabelColor As Color = Color.Black
	Private _itemLabelColor As Color = Color.Black
	''' <summary>
	''' Only series added by the SeriesCount setter take this colour. Changing it later does not
	''' recolour existing series.
	''' </summary>
	Private _seriesDefaultColor As Color = Color.Black

	''' <summary>
	''' SeriesCount keeps these arrays at one element per series. Names of new series start as
	''' Nothing.
	''' </summary>
	Private _seriesName() As String
	Private _seriesColor() As Color

	''' <summary>
	''' One list of values per series, indexed by item. Items past the end of a list, and
	''' cleared items, hold Single.NaN.
	''' </summary>
	Private _values As New List(Of List(Of Single))()
	''' <summary>
	''' Item labels are held by item index. Padding and cleared items hold "", which LastItemIndex
	''' counts as no text.
	''' </summary>
	Private _itemTexts As New List(Of String)()

	''' <summary>
	''' This is a zero-based page index. MovePage keeps it within PageCount, and Reset sets it back
	''' to 0.
	''' </summary>
	Private _currentPageIndex As Integer = 0

	Public Sub New(ByVal displayPanel As PictureBox)
		_displayPanel = displayPanel
		' Setting SeriesCount creates the first series list and both arrays before anything can
		' draw. It also draws the empty graph at once.
		SeriesCount = 1

		' The picture is drawn at the panel's size, so a resized panel is drawn again.
		AddHandler _displayPanel.SizeChanged, Sub() UpdateDisplayPanel()
	End Sub

	''' <summary>
	''' Like every setting here, assigning it draws a complete new picture, so changing several
	''' settings draws once per assignment. When True, DrawPage clips the series to the whole
	''' bounds, so points beyond MinValue or MaxValue can spill into the margins.
	''' </summary>
	Public Property CrossBorder() As Boolean
		Get
			Return _crossBorder
		End Get
		Set(ByVal Value As Boolean)
			_crossBorder = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property MaxValue() As Single
		Get
			Return _maxValue
		End Get
		Set(ByVal Value As Single)
			_maxValue = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property MinValue() As Single
		Get
			Return _minValue
		End Get
		Set(ByVal Value As Single)
			_minValue = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property BaseValue() As Single
		Get
			Return _baseValue
		End Get
		Set(ByVal Value As Single)
			_baseValue = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PageBreakInterval() As Integer
		Get
			Return _pageBreakInterval
		End Get
		Set(ByVal Value As Integer)
			_pageBreakInterval = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueScaleLineInterval() As Single
		Get
			Return _valueScaleLineInterval
		End Get
		Set(ByVal Value As Single)
			_valueScaleLineInterval = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueLabelInterval() As Single
		Get
			Return _valueLabelInterval
		End Get
		Set(ByVal Value As Single)
			_valueLabelInterval = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemScaleLineInterval() As Integer
		Get
			Return _itemScaleLineInterval
		End Get
		Set(ByVal Value As Integer)
			_itemScaleLineInterval = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemLabelInterval() As Integer
		Get
			Return _itemLabelInterval
		End Get
		Set(ByVal Value As Integer)
			_itemLabelInterval = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaMarginLeft() As Integer
		Get
			Return _plotAreaMarginLeft
		End Get
		Set(ByVal Value As Integer)
			_plotAreaMarginLeft = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaMarginRight() As Integer
		Get
			Return _plotAreaMarginRight
		End Get
		Set(ByVal Value As Integer)
			_plotAreaMarginRight = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaMarginTop() As Integer
		Get
			Return _plotAreaMarginTop
		End Get
		Set(ByVal Value As Integer)
			_plotAreaMarginTop = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaMarginBottom() As Integer
		Get
			Return _plotAreaMarginBottom
		End Get
		Set(ByVal Value As Integer)
			_plotAreaMarginBottom = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueLabelGap() As Integer
		Get
			Return _valueLabelGap
		End Get
		Set(ByVal Value As Integer)
			_valueLabelGap = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemLabelGap() As Integer
		Get
			Return _itemLabelGap
		End Get
		Set(ByVal Value As Integer)
			_itemLabelGap = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaBorderLineWidth() As Integer
		Get
			Return _plotAreaBorderLineWidth
		End Get
		Set(ByVal Value As Integer)
			_plotAreaBorderLineWidth = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueBaseLineWidth() As Integer
		Get
			Return _valueBaseLineWidth
		End Get
		Set(ByVal Value As Integer)
			_valueBaseLineWidth = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueScaleLineWidth() As Integer
		Get
			Return _valueScaleLineWidth
		End Get
		Set(ByVal Value As Integer)
			_valueScaleLineWidth = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemScaleLineWidth() As Integer
		Get
			Return _itemScaleLineWidth
		End Get
		Set(ByVal Value As Integer)
			_itemScaleLineWidth = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property SeriesLineWidth() As Integer
		Get
			Return _seriesLineWidth
		End Get
		Set(ByVal Value As Integer)
			_seriesLineWidth = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property MarkerSize() As Size
		Get
			Return _markerSize
		End Get
		Set(ByVal Value As Size)
			_markerSize = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueLabelFont() As Font
		Get
			Return _valueLabelFont
		End Get
		Set(ByVal Value As Font)
			_valueLabelFont = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemLabelFont() As Font
		Get
			Return _itemLabelFont
		End Get
		Set(ByVal Value As Font)
			_itemLabelFont = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property GraphAreaBackColor() As Color
		Get
			Return _graphAreaBackColor
		End Get
		Set(ByVal Value As Color)
			_graphAreaBackColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaBackColor() As Color
		Get
			Return _plotAreaBackColor
		End Get
		Set(ByVal Value As Color)
			_plotAreaBackColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property PlotAreaBorderLineColor() As Color
		Get
			Return _plotAreaBorderLineColor
		End Get
		Set(ByVal Value As Color)
			_plotAreaBorderLineColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueBaseLineColor() As Color
		Get
			Return _valueBaseLineColor
		End Get
		Set(ByVal Value As Color)
			_valueBaseLineColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueScaleLineColor() As Color
		Get
			Return _valueScaleLineColor
		End Get
		Set(ByVal Value As Color)
			_valueScaleLineColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemScaleLineColor() As Color
		Get
			Return _itemScaleLineColor
		End Get
		Set(ByVal Value As Color)
			_itemScaleLineColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ValueLabelColor() As Color
		Get
			Return _valueLabelColor
		End Get
		Set(ByVal Value As Color)
			_valueLabelColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property ItemLabelColor() As Color
		Get
			Return _itemLabelColor
		End Get
		Set(ByVal Value As Color)
			_itemLabelColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public Property SeriesDefaultColor() As Color
		Get
			Return _seriesDefaultColor
		End Get
		Set(ByVal Value As Color)
			_seriesDefaultColor = Value
			UpdateDisplayPanel()
		End Set
	End Property

	Public ReadOnly Property DisplayPanel() As PictureBox
		Get
			Return _displayPanel
		End Get
	End Property

	''' <summary>
	''' Resizes the data and the SeriesName and SeriesColor arrays, keeping what they hold. New
	''' series have no data and take SeriesDefaultColor.
	''' </summary>
	Public Property SeriesCount() As Integer
		Get
			Return _values.Count
		End Get
		Set(ByVal Value As Integer)
			' ReDim Preserve takes an upper bound, so a count of 3 gives indexes 0 to 2 and a
			' count of 0 gives empty arrays.
			ReDim Preserve _seriesName(Value - 1)
			ReDim Preserve _seriesColor(Value - 1)
			' This loop runs only when the count grows. Going from 1 to 3 series, i takes 1 and 2,
			' so existing names and colours stay and only the new series get the default colour.
			For i As Integer = _values.Count To Value - 1
				_seriesColor(i) = _seriesDefaultColor
				_values.Add(New List(Of Single)())
			Next
			' Shrinking drops the trailing series lists, so their data is gone even if the count
			' is raised again.
			If Value < _values.Count Then
				_values.RemoveRange(Value, _values.Count - Value)
			End If
			UpdateDisplayPanel()
		End Set
	End Property

	''' <summary>
	''' The arrays themselves, not copies, so that an element assigned by the caller is drawn.
	''' </summary>
	Public ReadOnly Property SeriesName() As String()
		Get
			Return _seriesName
		End Get
	End Property

	Public ReadOnly Property SeriesColor() As Color()
		Get
			Return _seriesColor
		End Get
	End Property

	''' <summary>
	''' The last item that holds a value or a text, or -1 when there is none.
	''' </summary>
	Public ReadOnly Property LastItemIndex() As Integer
		Get
			Dim last As Integer = -1
			For Each series As List(Of Single) In _values
				' Each backward scan stops at last + 1, because indexes at or below the best found
				' so far cannot raise it. For example, after a first series finds item 9, a second
				' series of length 4 scans from 3 to 10 and does not run at all.
				For i As Integer = series.Count - 1 To last + 1 Step -1
					If Not Single.IsNaN(series(i)) Then
						last = i
						Exit For
					End If
				Next
			Next
			' Item texts are scanned the same way, so an item with a label but no values still
			' extends the data.
			For i As Integer = _itemTexts.Count - 1 To last + 1 Step -1
				If _itemTexts(i) <> "" Then
					last = i
					Exit For
				End If
			Next
			Return last
		End Get
	End Property

	Public ReadOnly Property PageCount() As Integer
		Get
			' Math.Max turns the empty result of -1 into one page. With 100 items a page, a last
			' item of 99 gives 99 \ 100 + 1 = 1 page, and a last item of 100 gives 2 pages.
			Return Math.Max(LastItemIndex, 0) \ _pageBreakInterval + 1
		End Get
	End Property

	Public ReadOnly Property CurrentPageIndex() As Integer
		Get
			Return _currentPageIndex
		End Get
	End Property

	Public ReadOnly Property CurrentPageNumber() As Integer
		Get
			Return _currentPageIndex + 1
		End Get
	End Property

	Public Sub SetValue(ByVal itemIndex As Integer, ByVal seriesIndex As Integer, ByVal value As Single, ByVal update As Boolean)
		' setItem pads the series with NaN up to itemIndex, so setting item 7 in an empty series
		' leaves items 0 to 6 unset, and they draw as gaps. seriesIndex must be below SeriesCount.
		setItem(_values(seriesIndex), itemIndex, value, Single.NaN)
		' Passing update as False lets a caller set many values and then draw once.
		If update Then UpdateDisplayPanel()
	End Sub

	Public Function GetValue(ByVal itemIndex As Integer, ByVal seriesIndex As Integer) As Single
		Dim series As List(Of Single) = _values(seriesIndex)
		' Reading past the stored end returns NaN and does not grow the list.
		If itemIndex < series.Count Then Return series(itemIndex)
		Return Single.NaN
	End Function

	Public Sub ClearValue(ByVal itemIndex As Integer, ByVal seriesIndex As Integer, ByVal update As Boolean)
		' Clearing stores NaN instead of removing the entry, so later items keep their indexes.
		' LastItemIndex ignores NaN, so trailing cleared items do not count toward the pages.
		SetValue(itemIndex, seriesIndex, Single.NaN, update)
	End Sub

	Public Sub SetItemText(ByVal itemIndex As Integer, ByVal itemText As String, ByVal update As Boolean)
		' The item text list is padded with "" up to itemIndex, just as values are padded with
		' NaN.
		setItem(_itemTexts, itemIndex, itemText, "")
		If update Then UpdateDisplayPanel()
	End Sub

	Public Function GetItemText(ByVal itemIndex As Integer) As String
		If itemIndex < _itemTexts.Count Then Return _itemTexts(itemIndex)
		Return ""
	End Function

	Public Sub ClearItemText(ByVal itemIndex As Integer, ByVal update As Boolean)
		SetItemText(itemIndex, "", update)
	End Sub

	''' <summary>
	''' Empties the data and the item texts and returns to the first page. The settings stay.
	''' </summary>
	Public Sub Reset(ByVal update As Boolean)
		' The series lists are emptied but kept, so SeriesCount, names and colours do not change.
		For Each series As List(Of Single) In _values
			series.Clear()
		Next
		_itemTexts.Clear()
		_currentPageIndex = 0
		If update Then UpdateDisplayPanel()
	End Sub

	Public Sub MoveFirstPage(ByVal update As Boolean)
		MovePage(1, update)
	End Sub

	Public Sub MovePreviousPage(ByVal update As Boolean)
		' From page 1 this asks for page 0, which MovePage raises back to page 1.
		MovePage(CurrentPageNumber - 1, update)
	End Sub

	Public Sub MoveNextPage(ByVal update As Boolean)
		MovePage(CurrentPageNumber + 1, update)
	End Sub

	Public Sub MoveLastPage(ByVal update As Boolean)
		MovePage(PageCount, update)
	End Sub

	''' <summary>
	''' Moves to a page number counted from 1, kept within the pages that exist.
	''' </summary>
	Public Sub MovePage(ByVal destPageNum As Integer, ByVal update As Boolean)
		' The page number is clamped to the range from 1 to PageCount, then turned into an index.
		' With 3 pages, 0 becomes index 0 and 5 becomes index 2. PageCount is taken at the time of
		' the call.
		_currentPageIndex = Math.Min(Math.Max(destPageNum, 1), PageCount) - 1
		If update Then UpdateDisplayPanel()
	End Sub

	''' <summary>
	''' Draws the current page into a new picture of the display panel's size.
	''' </summary>
	Public Sub UpdateDisplayPanel()
		Dim panelSize As Size = _displayPanel.ClientSize
		' The panel's ClientSize is used, so borders are not counted. A panel with no area keeps
		' its old picture, since a Bitmap needs positive sizes.
		If panelSize.Width <= 0 OrElse panelSize.Height <= 0 Then Return

		Dim picture As New Bitmap(panelSize.Width, panelSize.Height)
		Using g As Graphics = Graphics.FromImage(picture)
			DrawPage(g, New Rectangle(Point.Empty, panelSize), _currentPageIndex)
		End Using

		' The old image is disposed only after the new one is assigned, so the panel never shows a
		' disposed image.
		Dim oldPicture As Image = _displayPanel.Image
		_displayPanel.Image = picture
		If oldPicture IsNot Nothing Then oldPicture.Dispose()
	End Sub

	''' <summary>
	''' Draws one page of the graph into bounds: the display panel and the print previews both
	''' draw through here. The plot area lies inside bounds by the four margins.
	''' </summary>
	Public Sub DrawPage(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal pageIndex As Integer)
		Using backBrush As New SolidBrush(_graphAreaBackColor)
			g.FillRectangle(backBrush, bounds)
		End Using

		' With the default margins of 50 and bounds of 400 by 300 at the origin, the plot area is
		' 300 by 200 at (50, 50).
		Dim plot As New Rectangle(bounds.Left + _plotAreaMarginLeft, bounds.Top + _plotAreaMarginTop, _
			bounds.Width - _plotAreaMarginLeft - _plotAreaMarginRight, bounds.Height - _plotAreaMarginTop - _plotAreaMarginBottom)
		If plot.Width <= 0 OrElse plot.Height <= 0 Then Return

		Using plotBrush As New SolidBrush(_plotAreaBackColor)
			g.FillRectangle(plotBrush, plot)
		End Using

		' Value scale lines and labels, from MinValue upward
		Using scalePen As New Pen(_valueScaleLineColor, _valueScaleLineWidth)
			' With the defaults of -100 to 100 at a step of 20, this draws 11 lines, at -100, -80
			' and so on up to 100.
			For Each value As Single In valueSteps(_valueScaleLineInterval)
				g.DrawLine(scalePen, plot.Left, valueY(value, plot), plot.Right, valueY(value, plot))
			Next
		End Using
		Using labelBrush As New SolidBrush(_valueLabelColor), _
			labelFormat As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
			For Each value As Single In valueSteps(_valueLabelInterval)
				' Far alignment with centred line alignment places each label's right end
				' ValueLabelGap left of the plot, vertically centred on its scale line.
				g.DrawString(value.ToString(), _valueLabelFont, labelBrush, plot.Left - _valueLabelGap, valueY(value, plot), labelFormat)
			Next
		End Using

		If _minValue <= _baseValue AndAlso _baseValue <= _maxValue Then
			Using basePen As New Pen(_valueBaseLineColor, _valueBaseLineWidth)
				g.DrawLine(basePen, plot.Left, valueY(_baseValue, plot), plot.Right, valueY(_baseValue, plot))
			End Using
		End If

		' Item scale lines and labels; a page shows PageBreakInterval items from its first one.
		Dim firstItem As Integer = pageIndex * _pageBreakInterval
		If _itemScaleLineInterval > 0 Then
			Using scalePen As New Pen(_itemScaleLineColor, _itemScaleLineWidth)
				' The loop runs up to PageBreakInterval inclusive, so a line also falls on the
				' right edge. One hundred items at a step of 10 give 11 lines.
				For position As Integer = 0 To _pageBreakInterval Step _itemScaleLineInterval
					g.DrawLine(scalePen, itemX(position, plot), plot.Top, itemX(position, plot), plot.Bottom)
				Next
			End Using
		End If
		If _itemLabelInterval > 0 Then
			Using labelBrush As New SolidBrush(_itemLabelColor), _
				labelFormat As New StringFormat() With {.Alignment = StringAlignment.Center}
				' Position PageBreakInterval is the next page's first item, so it gets no label
				' here. Each label is centred on its item's x and starts ItemLabelGap below the
				' plot.
				For position As Integer = 0 To _pageBreakInterval - 1 Step _itemLabelInterval
					g.DrawString(GetItemText(firstItem + position), _itemLabelFont, labelBrush, itemX(position, plot), plot.Bottom + _itemLabelGap, labelFormat)
				Next
			End Using
		End If

		' Series lines, broken at unset values. Without CrossBorder they stay inside the plot area.
		Dim state As GraphicsState = g.Save()
		g.SetClip(If(_crossBorder, bounds, plot), CombineMode.Intersect)
		For series As Integer = 0 To SeriesCount - 1
			Using seriesPen As New Pen(_seriesColor(series), _seriesLineWidth), markerBrush As New SolidBrush(_seriesColor(series))
				' A NaN value resets previous, which breaks the line. Values 5, NaN and 7 give two
				' markers and no line between them.
				Dim previous As PointF? = Nothing
				' Only this page's items are drawn, so no line joins a page's last point to the
				' next page's first.
				For position As Integer = 0 To _pageBreakInterval - 1
					Dim value As Single = GetValue(firstItem + position, series)
					If Single.IsNaN(value) Then
						previous = Nothing
					Else
						Dim dataPoint As New PointF(itemX(position, plot), valueY(value, plot))
						If previous.HasValue Then g.DrawLine(seriesPen, previous.Value, dataPoint)
						' The marker is centred on the point. A 3 by 3 marker at (10, 20) fills
						' from (8.5, 18.5).
						g.FillRectangle(markerBrush, dataPoint.X - _markerSize.Width / 2.0F, dataPoint.Y - _markerSize.Height / 2.0F, _markerSize.Width, _markerSize.Height)
						previous = dataPoint
					End If
				Next
			End Using
		Next
		g.Restore(state)

		' The border is drawn last, so it lies over series lines that reach the plot's edge.
		Using borderPen As New Pen(_plotAreaBorderLineColor, _plotAreaBorderLineWidth)
			g.DrawRectangle(borderPen, plot)
		End Using
	End Sub

	''' <summary>
	''' The values from MinValue to MaxValue at the given interval, rounded so that a step such
	''' as 0.2 reads -0.8 and not -0.7999999.
	''' </summary>
	Private Function valueSteps(ByVal interval As Single) As List(Of Single)
		Dim steps As New List(Of Single)()
		If interval > 0 Then
			' The 0.001 slack keeps the top step when the quotient lands a hair under a whole
			' number, since 9.9999 becomes 10. When MaxValue is below MinValue, the upper bound is
			' negative and no steps are made.
			For i As Integer = 0 To CInt(Math.Floor((_maxValue - _minValue) / interval + 0.001))
				' Each step is computed from i * interval and not by repeated adding, so rounding
				' errors do not build up from one step to the next.
				steps.Add(CSng(Math.Round(_minValue + i * interval, 6)))
			Next
		End If
		Return steps
	End Function

	Private Function valueY(ByVal value As Single, ByVal plot As Rectangle) As Single
		' This is a linear map from MinValue at plot.Bottom to MaxValue at plot.Top. With the
		' defaults and a plot of height 200 starting at 50, the value 0 gives 250 - 100 / 200 *
		' 200 = 150. Values outside the range fall outside the plot area.
		Return plot.Bottom - (value - _minValue) / (_maxValue - _minValue) * plot.Height
	End Function

	Private Function itemX(ByVal position As Integer, ByVal plot As Rectangle) As Single
		' CSng makes the division fractional. With 100 items over a width of 300, position 10 lies
		' at Left + 30.
		Return plot.Left + CSng(position) * plot.Width / _pageBreakInterval
	End Function

	''' <summary>
	''' Stores value at index, filling the items before it with blank.
	''' </summary>
	Private Shared Sub setItem(Of T)(ByVal list As List(Of T), ByVal index As Integer, ByVal value As T, ByVal blank As T)
		' The list is padded up to and including index, so an index already inside the list is
		' only overwritten.
		Do While list.Count <= index
			list.Add(blank)
		Loop
		list(index) = value
	End Sub

End Class
