' Presents a graph control whose settings, data and paging state all live in one AwGraphBuild
' instance. The constructor creates that builder around the pictureDisplayPanel picture box, and
' every property and method afterwards reads or writes the same builder. Designer-visible
' properties pass values straight through. Their attributes place them in the "Graph" category of
' the property grid and declare the default values the designer compares against. The Size, Font
' and Color properties carry no DefaultValue attribute, so private ShouldSerialize/Reset pairs at
' the end play that role for them. Data editing and page movement also delegate to the builder,
' and most of those calls take an update flag that is forwarded unchanged.
Option Strict On
Option Explicit On 

Imports System.ComponentModel

Public Class AwGraph

	''' <summary>
	''' The only place graph state is kept. It is assigned once in the constructor and never
	''' replaced, so every accessor below relies on it being set before any property or method is
	''' used.
	''' </summary>
	Private _graphBuild As AwGraphBuild

	Public Sub New()
		InitializeComponent()

		' This runs after InitializeComponent so the builder receives pictureDisplayPanel once
		' that call has run. Reversing the two lines would hand the builder pictureDisplayPanel
		' before InitializeComponent.
		_graphBuild = New AwGraphBuild(pictureDisplayPanel)
	End Sub

	''' <summary>
	''' DefaultValue does not give the builder its starting value. It only tells the designer which
	''' value to treat as unchanged and skip writing out. The builder's own initial value must
	''' therefore be True, or the designer will persist the wrong state.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates whether the graph data crosses the border lines."), DefaultValue(True)> _
	Public Property CrossBorder() As Boolean
		Get
			Return _graphBuild.CrossBorder
		End Get
		Set(ByVal Value As Boolean)
			_graphBuild.CrossBorder = Value
		End Set

	End Property

	''' <summary>
	''' The default is written as CSng(100) so its type matches the Single property. A plain Integer
	''' 100 would not be equal to the Single 100 when the designer compares them, and the value
	''' would always look modified. RefreshProperties.Repaint makes the property grid re-read all
	''' values after a change. The value is passed on without being compared to MinValue.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the maximum that can display in the graph."), DefaultValue(CSng(100)), _
	RefreshProperties(RefreshProperties.Repaint)> _
	Public Property MaxValue() As Single
		Get
			Return _graphBuild.MaxValue
		End Get
		Set(ByVal Value As Single)
			_graphBuild.MaxValue = Value
		End Set
	End Property

	''' <summary>
	''' As with MaxValue, CSng keeps the default's type equal to the property type so that -100 is
	''' recognised as the default.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the minimum that can display in the graph."), DefaultValue(CSng(-100)), _
	RefreshProperties(RefreshProperties.Repaint)> _
	Public Property MinValue() As Single
		Get
			Return _graphBuild.MinValue
		End Get
		Set(ByVal Value As Single)
			_graphBuild.MinValue = Value
		End Set
	End Property

	''' <summary>
	''' CSng(0) is used for the same reason: a Single property compared against an Integer 0 would
	''' never match.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the base value of the graph."), DefaultValue(CSng(0))> _
	Public Property BaseValue() As Single
		Get
			Return _graphBuild.BaseValue
		End Get
		Set(ByVal Value As Single)
			_graphBuild.BaseValue = Value
		End Set
	End Property

	''' <summary>
	''' This default stays a plain Integer because the property is Integer. Zero or negative
	''' intervals are not filtered here.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the page break interval."), DefaultValue(100)> _
	Public Property PageBreakInterval() As Integer
		Get
			Return _graphBuild.PageBreakInterval
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.PageBreakInterval = Value
		End Set
	End Property

	''' <summary>
	''' The interval is a Single so scale lines can be spaced on fractional values. With the
	''' defaults of -100 to 100, an interval of 20 gives lines every 20 units across that range.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the interval of the value scale lines."), DefaultValue(CSng(20))> _
	Public Property ValueScaleLineInterval() As Single
		Get
			Return _graphBuild.ValueScaleLineInterval
		End Get
		Set(ByVal Value As Single)
			_graphBuild.ValueScaleLineInterval = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the interval of the value labels."), DefaultValue(CSng(20))> _
	Public Property ValueLabelInterval() As Single
		Get
			Return _graphBuild.ValueLabelInterval
		End Get
		Set(ByVal Value As Single)
			_graphBuild.ValueLabelInterval = Value
		End Set
	End Property

	''' <summary>
	''' Item intervals are counted in item indices rather than values, which is why they are Integer
	''' while the value intervals are Single.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the interval of the item scale lines."), DefaultValue(10)> _
	Public Property ItemScaleLineInterval() As Integer
		Get
			Return _graphBuild.ItemScaleLineInterval
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ItemScaleLineInterval = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the interval of the item labels."), DefaultValue(10)> _
	Public Property ItemLabelInterval() As Integer
		Get
			Return _graphBuild.ItemLabelInterval
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ItemLabelInterval = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the length of the plot area left margin. Unit to be used is pixel."), DefaultValue(50)> _
	Public Property PlotAreaMarginLeft() As Integer
		Get
			Return _graphBuild.PlotAreaMarginLeft
		End Get
		Set(ByVal Value As Integer)
			' Only negative input is rejected, and it is rejected silently. Setting -5 leaves the
			' previous margin in place and raises no error. Setting 0 is stored.
			If Value >= 0 Then
				_graphBuild.PlotAreaMarginLeft = Value
			End If
		End Set
	End Property

	''' <summary>
	''' No guard is applied here, so any Integer is forwarded to the builder as given.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the length of the plot area right margin. Unit to be used is pixel."), DefaultValue(50)> _
	Public Property PlotAreaMarginRight() As Integer
		Get
			Return _graphBuild.PlotAreaMarginRight
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.PlotAreaMarginRight = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the length of the plot area top margin. Unit to be used is pixel."), DefaultValue(50)> _
	Public Property PlotAreaMarginTop() As Integer
		Get
			Return _graphBuild.PlotAreaMarginTop
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.PlotAreaMarginTop = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the length of the plot area bottom margin. Unit to be used is pixel."), DefaultValue(50)> _
	Public Property PlotAreaMarginBottom() As Integer
		Get
			Return _graphBuild.PlotAreaMarginBottom
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.PlotAreaMarginBottom = Value
		End Set
	End Property

	''' <summary>
	''' The gap is measured in pixels between the plot area edge and the value labels. It is
	''' forwarded without range checking.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the gap between the plot area of the graph and the value labels. Unit to be used is pixel."), DefaultValue(10)> _
	Public Property ValueLabelGap() As Integer
		Get
			Return _graphBuild.ValueLabelGap
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ValueLabelGap = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the gap between the plot area of the graph and the item labels. Unit to be used is pixel."), DefaultValue(10)> _
	Public Property ItemLabelGap() As Integer
		Get
			Return _graphBuild.ItemLabelGap
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ItemLabelGap = Value
		End Set
	End Property

	''' <summary>
	''' Width values in this group are pixel counts handed straight to the builder. This class never
	''' clamps them.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the width of the plot area border lines. Unit to be used is pixel."), DefaultValue(2)> _
	Public Property PlotAreaBorderLineWidth() As Integer
		Get
			Return _graphBuild.PlotAreaBorderLineWidth
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.PlotAreaBorderLineWidth = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the width of the value base line. Unit to be used is pixel."), DefaultValue(1)> _
	Public Property ValueBaseLineWidth() As Integer
		Get
			Return _graphBuild.ValueBaseLineWidth
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ValueBaseLineWidth = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the width of the value scale lines. Unit to be used is pixel."), DefaultValue(1)> _
	Public Property ValueScaleLineWidth() As Integer
		Get
			Return _graphBuild.ValueScaleLineWidth
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ValueScaleLineWidth = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the width of the item scale lines. Unit to be used is pixel."), DefaultValue(1)> _
	Public Property ItemScaleLineWidth() As Integer
		Get
			Return _graphBuild.ItemScaleLineWidth
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.ItemScaleLineWidth = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the width of the series lines (polygonal lines). Unit to be used is pixel."), DefaultValue(1)> _
	Public Property SeriesLineWidth() As Integer
		Get
			Return _graphBuild.SeriesLineWidth
		End Get
		Set(ByVal Value As Integer)
			_graphBuild.SeriesLineWidth = Value
		End Set
	End Property

	''' <summary>
	''' There is no DefaultValue attribute here. Designer persistence for this property comes from
	''' ShouldSerializeMarkerSize and ResetMarkerSize further down, which treat 3×3 as the default.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the size of markers. Unit to be used is pixel.")> _
	Public Property MarkerSize() As System.Drawing.Size
		Get
			Return _graphBuild.MarkerSize
		End Get
		Set(ByVal Value As System.Drawing.Size)
			_graphBuild.MarkerSize = Value
		End Set
	End Property

	''' <summary>
	''' Persistence for both label fonts is governed by the ShouldSerialize/Reset pairs below. Those
	''' pairs compare against Control.DefaultFont.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Font of the value labels.")> _
	Public Property ValueLabelFont() As System.Drawing.Font
		Get
			Return _graphBuild.ValueLabelFont
		End Get
		Set(ByVal Value As System.Drawing.Font)
			_graphBuild.ValueLabelFont = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Font of the item labels.")> _
	Public Property ItemLabelFont() As System.Drawing.Font
		Get
			Return _graphBuild.ItemLabelFont
		End Get
		Set(ByVal Value As System.Drawing.Font)
			_graphBuild.ItemLabelFont = Value
		End Set
	End Property

	''' <summary>
	''' The colour properties from here down have matching ShouldSerialize/Reset methods that define
	''' their defaults: White, Gray, LightGray or Black.
	''' </summary>
	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the graph area background color.")> _
	Public Property GraphAreaBackColor() As System.Drawing.Color
		Get
			Return _graphBuild.GraphAreaBackColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.GraphAreaBackColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the plot area background color.")> _
	Public Property PlotAreaBackColor() As System.Drawing.Color
		Get
			Return _graphBuild.PlotAreaBackColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.PlotAreaBackColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates color of the plot area border lines.")> _
	Public Property PlotAreaBorderLineColor() As System.Drawing.Color
		Get
			Return _graphBuild.PlotAreaBorderLineColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.PlotAreaBorderLineColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates color of the value base line.")> _
	Public Property ValueBaseLineColor() As System.Drawing.Color
		Get
			Return _graphBuild.ValueBaseLineColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.ValueBaseLineColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates color of the value scale lines.")> _
	Public Property ValueScaleLineColor() As System.Drawing.Color
		Get
			Return _graphBuild.ValueScaleLineColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.ValueScaleLineColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates color of the item scale lines.")> _
	Public Property ItemScaleLineColor() As System.Drawing.Color
		Get
			Return _graphBuild.ItemScaleLineColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.ItemScaleLineColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates color of the value labels.")> _
	Public Property ValueLabelColor() As System.Drawing.Color
		Get
			Return _graphBuild.ValueLabelColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.ValueLabelColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates color of the item labels.")> _
	Public Property ItemLabelColor() As System.Drawing.Color
		Get
			Return _graphBuild.ItemLabelColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.ItemLabelColor = Value
		End Set
	End Property

	<CategoryAttribute("Graph"), DescriptionAttribute("Value that indicates the default color of the series.")> _
	Public Property SeriesDefaultColor() As System.Drawing.Color
		Get
			Return _graphBuild.SeriesDefaultColor
		End Get
		Set(ByVal Value As System.Drawing.Color)
			_graphBuild.SeriesDefaultColor = Value
		End Set
	End Property

	''' <summary>
	''' This hands out the builder itself, so callers can reach builder members this class does not
	''' wrap. Changes made through it are the same state every property here reads.
	''' </summary>
	<Browsable(False)> Public ReadOnly Property GraphBuild() As AwGraphBuild
		Get
			Return _graphBuild
		End Get
	End Property

	''' <summary>
	''' The picture box is read back from the builder rather than from pictureDisplayPanel. The two
	''' are the same object only because the constructor passed that box in.
	''' </summary>
	<Browsable(False)> Public ReadOnly Property DisplayPanel() As PictureBox
		Get
			Return _graphBuild.DisplayPanel
		End Get
	End Property

       ''' <summary>
       ''' Hidden serialization keeps the designer from writing a series count into form setup code.
       ''' The count is a runtime value that callers set in code before adding data.
       ''' </summary>
       <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Public Property SeriesCount() As Integer
           Get
               Return _graphBuild.SeriesCount
           End Get
           Set(ByVal Value As Integer)
               _graphBuild.SeriesCount = Value
           End Set
       End Property

	''' <summary>
	''' The read-only paging and index properties from here on only report builder state.
	''' Browsable(False) keeps them out of the property grid.
	''' </summary>
	<Browsable(False)> Public ReadOnly Property LastItemIndex() As Integer
		Get
			Return _graphBuild.LastItemIndex
		End Get
	End Property

	<Browsable(False)> Public ReadOnly Property CurrentPageIndex() As Integer
		Get
			Return _graphBuild.CurrentPageIndex
		End Get
	End Property

	<Browsable(False)> Public ReadOnly Property CurrentPageNumber() As Integer
		Get
			Return _graphBuild.CurrentPageNumber
		End Get
	End Property

	<Browsable(False)> Public ReadOnly Property PageCount() As Integer
		Get
			Return _graphBuild.PageCount
		End Get
	End Property

	<Browsable(False)> Public ReadOnly Property SeriesName() As String()
		Get
			Return _graphBuild.SeriesName
		End Get
	End Property

	<Browsable(False)> Public ReadOnly Property SeriesColor() As Color()
		Get
			Return _graphBuild.SeriesColor
		End Get
	End Property

	''' <summary>
	''' Indices and value are forwarded unchanged, so no range check on itemIndex or seriesIndex
	''' happens in this class. Passing update as False defers drawing to a later UpdateDisplayPanel
	''' or another call with update True.
	''' </summary>
	Public Sub SetValue(ByVal itemIndex As Integer, ByVal seriesIndex As Integer, ByVal value As Single, ByVal update As Boolean)
		_graphBuild.SetValue(itemIndex, seriesIndex, value, update)
	End Sub

	''' <summary>
	''' This returns whatever the builder holds for the pair of indices. How an empty cell is
	''' represented is decided by the builder.
	''' </summary>
	Public Function GetValue(ByVal itemIndex As Integer, ByVal seriesIndex As Integer) As Single
		Return _graphBuild.GetValue(itemIndex, seriesIndex)
	End Function

	Public Sub ClearValue(ByVal itemIndex As Integer, ByVal seriesIndex As Integer, ByVal update As Boolean)
		_graphBuild.ClearValue(itemIndex, seriesIndex, update)
	End Sub

	Public Sub SetItemText(ByVal itemIndex As Integer, ByVal itemText As String, ByVal update As Boolean)
		_graphBuild.SetItemText(itemIndex, itemText, update)
	End Sub

	Public Function GetItemText(ByVal itemIndex As Integer) As String
		Return _graphBuild.GetItemText(itemIndex)
	End Function

	Public Sub ClearItemText(ByVal itemIndex As Integer, ByVal update As Boolean)
		_graphBuild.ClearItemText(itemIndex, update)
	End Sub

	''' <summary>
	''' This forwards the update flag with the reset, so the display can either be redrawn at once
	''' or left until a later update.
	''' </summary>
	Public Sub Reset(ByVal update As Boolean)
		_graphBuild.Reset(update)
	End Sub

	''' <summary>
	''' This is the explicit redraw for callers that have made a series of changes with update set
	''' to False.
	''' </summary>
	Public Sub UpdateDisplayPanel()
		_graphBuild.UpdateDisplayPanel()
	End Sub

	Public Sub MoveFirstPage(ByVal update As Boolean)
		_graphBuild.MoveFirstPage(update)
	End Sub

	Public Sub MovePreviousPage(ByVal update As Boolean)
		_graphBuild.MovePreviousPage(update)
	End Sub

	Public Sub MoveNextPage(ByVal update As Boolean)
		_graphBuild.MoveNextPage(update)
	End Sub

	Public Sub MoveLastPage(ByVal update As Boolean)
		_graphBuild.MoveLastPage(update)
	End Sub

	''' <summary>
	''' destPageNum is passed through as given. Whether it is matched against CurrentPageNumber or
	''' CurrentPageIndex, and what happens when it is out of range, is up to the builder.
	''' </summary>
	Public Sub MovePage(ByVal destPageNum As Integer, ByVal update As Boolean)
		_graphBuild.MovePage(destPageNum, update)
	End Sub

	''' <summary>
	''' The designer finds this method and ResetMarkerSize by name through the ShouldSerialize/Reset
	''' convention, so they can stay private. The result is True when either side differs from 3.
	''' For example, 3×4 is serialized, while 3×3 is not.
	''' </summary>
	Private Function ShouldSerializeMarkerSize() As Boolean
		Return _graphBuild.MarkerSize.Width <> 3 Or _graphBuild.MarkerSize.Height <> 3
	End Function

	''' <summary>
	''' This restores the size that ShouldSerializeMarkerSize treats as unchanged. The two literals
	''' must stay in step, or a reset value would still be serialized.
	''' </summary>
	Private Sub ResetMarkerSize()
		_graphBuild.MarkerSize = New System.Drawing.Size(3, 3)
	End Sub

	''' <summary>
	''' Is and = share precedence and evaluate left to right, so this reads as (font Is DefaultFont)
	''' = False. The test is by reference. A new Font built with the same family and size as
	''' DefaultFont is still a different object and will be serialized.
	''' </summary>
	Private Function ShouldSerializeValueLabelFont() As Boolean
		Return _graphBuild.ValueLabelFont Is System.Windows.Forms.Control.DefaultFont = False
	End Function

	''' <summary>
	''' Assigning the shared DefaultFont object itself, rather than a copy, is what makes the
	''' reference test above return False after a reset.
	''' </summary>
	Private Sub ResetValueLabelFont()
		_graphBuild.ValueLabelFont = System.Windows.Forms.Control.DefaultFont
	End Sub

	''' <summary>
	''' This uses the same reference comparison as the value label font. Only the exact DefaultFont
	''' object counts as unchanged.
	''' </summary>
	Private Function ShouldSerializeItemLabelFont() As Boolean
		Return _graphBuild.ItemLabelFont Is System.Windows.Forms.Control.DefaultFont = False
	End Function

	Private Sub ResetItemLabelFont()
		_graphBuild.ItemLabelFont = System.Windows.Forms.Control.DefaultFont
	End Sub

	''' <summary>
	''' Color.Equals compares more than the ARGB value. Color.FromArgb(255, 255, 255) is not equal
	''' to Color.White, so a white picked by its numbers is still serialized.
	''' </summary>
	Private Function ShouldSerializeGraphAreaBackColor() As Boolean
		Return _graphBuild.GraphAreaBackColor.Equals(System.Drawing.Color.White) = False
	End Function

	''' <summary>
	''' This assigns the named colour so the Equals test above reports no change afterwards.
	''' </summary>
	Private Sub ResetGraphAreaBackColor()
		_graphBuild.GraphAreaBackColor = System.Drawing.Color.White
	End Sub

	Private Function ShouldSerializePlotAreaBackColor() As Boolean
		Return _graphBuild.PlotAreaBackColor.Equals(System.Drawing.Color.White) = False
	End Function

	Private Sub ResetPlotAreaBackColor()
		_graphBuild.PlotAreaBackColor = System.Drawing.Color.White
	End Sub

	''' <summary>
	''' The border line and the value base line both default to Gray. Each has its own pair so the
	''' two can be reset independently.
	''' </summary>
	Private Function ShouldSerializePlotAreaBorderLineColor() As Boolean
		Return _graphBuild.PlotAreaBorderLineColor.Equals(System.Drawing.Color.Gray) = False
	End Function

	Private Sub ResetPlotAreaBorderLineColor()
		_graphBuild.PlotAreaBorderLineColor = System.Drawing.Color.Gray
	End Sub

	Private Function ShouldSerializeValueBaseLineColor() As Boolean
		Return _graphBuild.ValueBaseLineColor.Equals(System.Drawing.Color.Gray) = False
	End Function

	Private Sub ResetValueBaseLineColor()
		_graphBuild.ValueBaseLineColor = System.Drawing.Color.Gray
	End Sub

	''' <summary>
	''' The scale lines of both axes default to LightGray. This keeps them fainter than the Gray
	''' border and base line.
	''' </summary>
	Private Function ShouldSerializeValueScaleLineColor() As Boolean
		Return _graphBuild.ValueScaleLineColor.Equals(System.Drawing.Color.LightGray) = False
	End Function

	Private Sub ResetValueScaleLineColor()
		_graphBuild.ValueScaleLineColor = System.Drawing.Color.LightGray
	End Sub

	Private Function ShouldSerializeItemScaleLineColor() As Boolean
		Return _graphBuild.ItemScaleLineColor.Equals(System.Drawing.Color.LightGray) = False
	End Function

	Private Sub ResetItemScaleLineColor()
		_graphBuild.ItemScaleLineColor = System.Drawing.Color.LightGray
	End Sub

	''' <summary>
	''' The label colours and SeriesDefaultColor all default to Black. Each pair compares against
	''' the named colour, so the same Equals behaviour with ARGB-built colours applies.
	''' </summary>
	Private Function ShouldSerializeValueLabelColor() As Boolean
		Return _graphBuild.ValueLabelColor.Equals(System.Drawing.Color.Black) = False
	End Function

	Private Sub ResetValueLabelColor()
		_graphBuild.ValueLabelColor = System.Drawing.Color.Black
	End Sub

	Private Function ShouldSerializeItemLabelColor() As Boolean
		Return _graphBuild.ItemLabelColor.Equals(System.Drawing.Color.Black) = False
	End Function

	Private Sub ResetItemLabelColor()
		_graphBuild.ItemLabelColor = System.Drawing.Color.Black
	End Sub

	''' <summary>
	''' SeriesDefaultColor is persisted only when it differs from Black. A different colour set at
	''' design time is therefore written out and applied again when the form loads.
	''' </summary>
	Private Function ShouldSerializeSeriesDefaultColor() As Boolean
		Return _graphBuild.SeriesDefaultColor.Equals(System.Drawing.Color.Black) = False
	End Function

	Private Sub ResetSeriesDefaultColor()
		_graphBuild.SeriesDefaultColor = System.Drawing.Color.Black
	End Sub

End Class
