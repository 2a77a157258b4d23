' A Windows Forms user control that shows a graph by handing almost all of its work to one
' AwGraphBuild instance, which is built in the constructor around the control's
' pictureDisplayPanel. Designer-visible settings are grouped under the "Graph" category, and
' reading or writing one reads or writes the same-named member on the builder. Data, item text,
' reset and paging calls go straight through to the builder, each with its update flag unchanged.
' Private ShouldSerialize/Reset pairs tell the designer the default Size, Font and Color values,
' since those types cannot use a DefaultValue attribute here. The control keeps no graph state of
' its own beyond the builder reference.
Option Strict On

Imports System.ComponentModel

Namespace Telsano.Graph
''' <summary>
''' Deriving from UserControl lets the graph be dropped on forms, and the attributes on each
''' property drive how the designer's property grid shows and saves it.
''' </summary>
Public Class AwGraph
    Inherits System.Windows.Forms.UserControl

#Region " ALL Components Declaration "

    '===============================
    '===                         ===
    '===  ALL Components Declaration  ===
    '===                         ===
    '===============================
    Private _graphBuild As AwGraphBuild

#End Region

#Region " Constructor "

    ''' <summary>
    ''' InitializeComponent runs before the builder is created because the builder is handed
    ''' pictureDisplayPanel, which belongs to the component setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' This is the only assignment of _graphBuild, and every property and method below
        ' dereferences it. GraphBuild exposes this same instance for callers that need members not
        ' wrapped here.
        _graphBuild = New AwGraphBuild(Me.pictureDisplayPanel)
    End Sub

#End Region

#Region " Public Properties "

#Region " Behavior "

    ''' <summary>
    ''' DefaultValue attributes in these regions only tell the designer when a value may be left out
    ''' of generated code and what to show as the default. The starting values themselves are
    ''' whatever AwGraphBuild holds, because the control sets none.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates whether the graph data crosses the border lines."), _
    DefaultValue(True)> _
    Public Property CrossBorder() As Boolean
        Get
            Return _graphBuild.CrossBorder
        End Get
        Set(ByVal Value As Boolean)
            _graphBuild.CrossBorder = Value
        End Set
    End Property

    ''' <summary>
    ''' RefreshProperties.Repaint makes the property grid re-read every property after this one
    ''' changes, so any related value the builder adjusts is shown at once.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the maximum that can display in the graph."), _
    DefaultValue(100.0F), _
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
    ''' Passed to the builder as given, with the same repaint hint as MaxValue. Any ordering between
    ''' MinValue and MaxValue is left to AwGraphBuild.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the minimum that can display in the graph."), _
    DefaultValue(-100.0F), _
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
    ''' Passed through unchanged. With the default range of -100 to 100, the default base of 0 sits
    ''' at the midpoint.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the base value of the graph."), _
    DefaultValue(0.0F)> _
    Public Property BaseValue() As Single
        Get
            Return _graphBuild.BaseValue
        End Get
        Set(ByVal Value As Single)
            _graphBuild.BaseValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer-typed like the other item-axis settings, while the value-axis settings are Single to
    ''' match MinValue and MaxValue.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the page break interval."), _
    DefaultValue(100)> _
    Public Property PageBreakInterval() As Integer
        Get
            Return _graphBuild.PageBreakInterval
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.PageBreakInterval = Value
        End Set
    End Property

    ''' <summary>
    ''' With the defaults, the value range of 100 - (-100) = 200 divided by this interval of 20
    ''' gives 10 steps.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the interval of the value scale lines."), _
    DefaultValue(20.0F)> _
    Public Property ValueScaleLineInterval() As Single
        Get
            Return _graphBuild.ValueScaleLineInterval
        End Get
        Set(ByVal Value As Single)
            _graphBuild.ValueScaleLineInterval = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the interval of the value labels."), _
    DefaultValue(20.0F)> _
    Public Property ValueLabelInterval() As Single
        Get
            Return _graphBuild.ValueLabelInterval
        End Get
        Set(ByVal Value As Single)
            _graphBuild.ValueLabelInterval = Value
        End Set
    End Property

    ''' <summary>
    ''' Item intervals are Integer, matching the Integer itemIndex taken by SetValue and
    ''' SetItemText.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the interval of the item scale lines."), _
    DefaultValue(10)> _
    Public Property ItemScaleLineInterval() As Integer
        Get
            Return _graphBuild.ItemScaleLineInterval
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ItemScaleLineInterval = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the interval of the item labels."), _
    DefaultValue(10)> _
    Public Property ItemLabelInterval() As Integer
        Get
            Return _graphBuild.ItemLabelInterval
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ItemLabelInterval = Value
        End Set
    End Property

#End Region

#Region " Appearance "

    ''' <summary>
    ''' This is the only setter in the control that filters its input. A negative value is silently
    ''' ignored and the previous margin is kept, while 0 is accepted.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the length of the plot area left margin. Unit to be used is pixel."), _
    DefaultValue(50)> _
    Public Property PlotAreaMarginLeft() As Integer
        Get
            Return _graphBuild.PlotAreaMarginLeft
        End Get
        Set(ByVal Value As Integer)
            If 0 <= Value Then
                _graphBuild.PlotAreaMarginLeft = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The right, top and bottom margins have no range check here, so any Integer, including a
    ''' negative one, reaches AwGraphBuild as given.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the length of the plot area right margin. Unit to be used is pixel."), _
    DefaultValue(50)> _
    Public Property PlotAreaMarginRight() As Integer
        Get
            Return _graphBuild.PlotAreaMarginRight
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.PlotAreaMarginRight = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the length of the plot area top margin. Unit to be used is pixel."), _
    DefaultValue(50)> _
    Public Property PlotAreaMarginTop() As Integer
        Get
            Return _graphBuild.PlotAreaMarginTop
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.PlotAreaMarginTop = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the length of the plot area bottom margin. Unit to be used is pixel."), _
    DefaultValue(50)> _
    Public Property PlotAreaMarginBottom() As Integer
        Get
            Return _graphBuild.PlotAreaMarginBottom
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.PlotAreaMarginBottom = Value
        End Set
    End Property

    ''' <summary>
    ''' The gaps are pixel distances forwarded without checks, like the margins other than the left
    ''' one.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the gap between the plot area of the graph and the value labels. Unit to be used is pixel."), _
    DefaultValue(10)> _
    Public Property ValueLabelGap() As Integer
        Get
            Return _graphBuild.ValueLabelGap
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ValueLabelGap = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the gap between the plot area of the graph and the item labels. Unit to be used is pixel."), _
    DefaultValue(10)> _
    Public Property ItemLabelGap() As Integer
        Get
            Return _graphBuild.ItemLabelGap
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ItemLabelGap = Value
        End Set
    End Property

    ''' <summary>
    ''' Line widths in pixels are forwarded without validation; what 0 or a negative width does
    ''' depends on the builder.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the width of the plot area border lines. Unit to be used is pixel."), _
    DefaultValue(2)> _
    Public Property PlotAreaBorderLineWidth() As Integer
        Get
            Return _graphBuild.PlotAreaBorderLineWidth
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.PlotAreaBorderLineWidth = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the width of the value base line. Unit to be used is pixel."), _
    DefaultValue(1)> _
    Public Property ValueBaseLineWidth() As Integer
        Get
            Return _graphBuild.ValueBaseLineWidth
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ValueBaseLineWidth = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the width of the value scale lines. Unit to be used is pixel."), _
    DefaultValue(1)> _
    Public Property ValueScaleLineWidth() As Integer
        Get
            Return _graphBuild.ValueScaleLineWidth
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ValueScaleLineWidth = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the width of the item scale lines. Unit to be used is pixel."), _
    DefaultValue(1)> _
    Public Property ItemScaleLineWidth() As Integer
        Get
            Return _graphBuild.ItemScaleLineWidth
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.ItemScaleLineWidth = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the width of the series lines (polygonal lines). Unit to be used is pixel."), _
    DefaultValue(1)> _
    Public Property SeriesLineWidth() As Integer
        Get
            Return _graphBuild.SeriesLineWidth
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.SeriesLineWidth = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no DefaultValue attribute because Size is a structure. ShouldSerializeMarkerSize
    ''' and ResetMarkerSize below supply the 3x3 default instead.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the size of markers. Unit to be used is pixel.")> _
    Public Property MarkerSize() As Size
        Get
            Return _graphBuild.MarkerSize
        End Get
        Set(ByVal Value As Size)
            _graphBuild.MarkerSize = Value
        End Set
    End Property

    ''' <summary>
    ''' The default is handled by ShouldSerializeValueLabelFont and ResetValueLabelFont, which use
    ''' Control.DefaultFont.
    ''' </summary>
    <Category("Graph"), _
    Description("Font of the value labels.")> _
    Public Property ValueLabelFont() As Font
        Get
            Return _graphBuild.ValueLabelFont
        End Get
        Set(ByVal Value As Font)
            _graphBuild.ValueLabelFont = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Font of the item labels.")> _
    Public Property ItemLabelFont() As Font
        Get
            Return _graphBuild.ItemLabelFont
        End Get
        Set(ByVal Value As Font)
            _graphBuild.ItemLabelFont = Value
        End Set
    End Property

    ''' <summary>
    ''' Each color property gets its default from the ShouldSerialize/Reset pair below rather than
    ''' from an attribute. Change both members of a pair together, or the designer and Reset will
    ''' disagree.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the graph area background color.")> _
    Public Property GraphAreaBackColor() As Color
        Get
            Return _graphBuild.GraphAreaBackColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.GraphAreaBackColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates the plot area background color.")> _
    Public Property PlotAreaBackColor() As Color
        Get
            Return _graphBuild.PlotAreaBackColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.PlotAreaBackColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates color of the plot area border lines.")> _
    Public Property PlotAreaBorderLineColor() As Color
        Get
            Return _graphBuild.PlotAreaBorderLineColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.PlotAreaBorderLineColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates color of the value base line.")> _
    Public Property ValueBaseLineColor() As Color
        Get
            Return _graphBuild.ValueBaseLineColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.ValueBaseLineColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates color of the value scale lines.")> _
    Public Property ValueScaleLineColor() As Color
        Get
            Return _graphBuild.ValueScaleLineColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.ValueScaleLineColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates color of the item scale lines.")> _
    Public Property ItemScaleLineColor() As Color
        Get
            Return _graphBuild.ItemScaleLineColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.ItemScaleLineColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates color of the value labels.")> _
    Public Property ValueLabelColor() As Color
        Get
            Return _graphBuild.ValueLabelColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.ValueLabelColor = Value
        End Set
    End Property

    <Category("Graph"), _
    Description("Value that indicates color of the item labels.")> _
    Public Property ItemLabelColor() As Color
        Get
            Return _graphBuild.ItemLabelColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.ItemLabelColor = Value
        End Set
    End Property

#End Region

#Region " Others "

    ''' <summary>
    ''' The default is Black, per ResetSeriesDefaultColor.
    ''' </summary>
    <Category("Graph"), _
    Description("Value that indicates the default color of the series.")> _
    Public Property SeriesDefaultColor() As Color
        Get
            Return _graphBuild.SeriesDefaultColor
        End Get
        Set(ByVal Value As Color)
            _graphBuild.SeriesDefaultColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid. It returns the live builder, so changes made through it take
    ''' effect on this control directly.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property GraphBuild() As AwGraphBuild
        Get
            Return _graphBuild
        End Get
    End Property

    ''' <summary>
    ''' Read from the builder rather than from the pictureDisplayPanel field, so it reports whatever
    ''' panel the builder currently holds.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property DisplayPanel() As PictureBox
        Get
            Return _graphBuild.DisplayPanel
        End Get
    End Property

    ''' <summary>
    ''' Hidden both from the grid and from designer serialization, so it is never written into form
    ''' code and has to be set at run time. It is the only writable property among these run-time
    ''' members.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SeriesCount() As Integer
        Get
            Return _graphBuild.SeriesCount
        End Get
        Set(ByVal Value As Integer)
            _graphBuild.SeriesCount = Value
        End Set
    End Property

    ''' <summary>
    ''' The paging and index members here are read-only views of builder state. They change only
    ''' through the data and Move methods.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property LastItemIndex() As Integer
        Get
            Return _graphBuild.LastItemIndex
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property CurrentPageIndex() As Integer
        Get
            Return _graphBuild.CurrentPageIndex
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property CurrentPageNumber() As Integer
        Get
            Return _graphBuild.CurrentPageNumber
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property PageCount() As Integer
        Get
            Return _graphBuild.PageCount
        End Get
    End Property

    ''' <summary>
    ''' There is no setter; the array comes straight from AwGraphBuild.SeriesName, as does the
    ''' SeriesColor array below.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property SeriesName() As String()
        Get
            Return _graphBuild.SeriesName
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property SeriesColor() As Color()
        Get
            Return _graphBuild.SeriesColor
        End Get
    End Property

#End Region

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Stores one value at the cell (itemIndex, seriesIndex). Like every method in this region that
    ''' takes an update flag, it forwards the flag unchanged. UpdateDisplayPanel is also exposed as
    ''' a separate call.
    ''' </summary>
    Public Sub SetValue( _
        ByVal itemIndex As Integer, _
        ByVal seriesIndex As Integer, _
        ByVal value As Single, _
        ByVal update As Boolean)

        _graphBuild.SetValue(itemIndex, seriesIndex, value, update)
    End Sub

    ''' <summary>
    ''' Reads back the cell addressed the same way as in SetValue. Index checks, if any, happen in
    ''' AwGraphBuild.
    ''' </summary>
    Public Function GetValue( _
        ByVal itemIndex As Integer, _
        ByVal seriesIndex As Integer) As Single

        Return _graphBuild.GetValue(itemIndex, seriesIndex)
    End Function

    ''' <summary>
    ''' Clears a single cell; whether a cleared cell is treated differently from a stored 0 is
    ''' decided by the builder.
    ''' </summary>
    Public Sub ClearValue( _
        ByVal itemIndex As Integer, _
        ByVal seriesIndex As Integer, _
        ByVal update As Boolean)

        _graphBuild.ClearValue(itemIndex, seriesIndex, update)
    End Sub

    ''' <summary>
    ''' Item text is keyed only by itemIndex, so one label serves all series at that item.
    ''' </summary>
    Public Sub SetItemText( _
        ByVal itemIndex As Integer, _
        ByVal itemText As String, _
        ByVal update As Boolean)

        _graphBuild.SetItemText(itemIndex, itemText, update)
    End Sub

    Public Function GetItemText(ByVal itemIndex As Integer) As String
        Return _graphBuild.GetItemText(itemIndex)
    End Function

    Public Sub ClearItemText( _
        ByVal itemIndex As Integer, _
        ByVal update As Boolean)

        _graphBuild.ClearItemText(itemIndex, update)
    End Sub

    ''' <summary>
    ''' Forwards to the builder's Reset with the same update flag.
    ''' </summary>
    Public Sub Reset(ByVal update As Boolean)
        _graphBuild.Reset(update)
    End Sub

    Public Sub UpdateDisplayPanel()
        _graphBuild.UpdateDisplayPanel()
    End Sub

    ''' <summary>
    ''' The four fixed moves and MovePage all forward the update flag.
    ''' </summary>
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
    ''' Takes a page number, destPageNum, not an index. The builder exposes both CurrentPageNumber
    ''' and CurrentPageIndex, so do not mix them up when computing the target.
    ''' </summary>
    Public Sub MovePage(ByVal destPageNum As Integer, ByVal update As Boolean)
        _graphBuild.MovePage(destPageNum, update)
    End Sub

#End Region

#Region " Methods for Designer "

    ''' <summary>
    ''' The designer finds these methods by name through reflection, which is why they can be
    ''' Private. Or does not short-circuit, so both sides are evaluated. The result is False only
    ''' when both width and height are 3: 3x3 is left out, while 3x5 or 4x3 is serialized.
    ''' </summary>
    Private Function ShouldSerializeMarkerSize() As Boolean
        Return Not _graphBuild.MarkerSize.Width = 3 Or Not _graphBuild.MarkerSize.Height = 3
    End Function

    ''' <summary>
    ''' Restores the same 3x3 that ShouldSerializeMarkerSize treats as the default.
    ''' </summary>
    Private Sub ResetMarkerSize()
        _graphBuild.MarkerSize = New Size(3, 3)
    End Sub

    ''' <summary>
    ''' Is compares references, so a separate Font object with the same family and size as
    ''' Control.DefaultFont still counts as changed and is serialized.
    ''' </summary>
    Private Function ShouldSerializeValueLabelFont() As Boolean
        Return Not _graphBuild.ValueLabelFont Is Control.DefaultFont
    End Function

    ''' <summary>
    ''' Assigns the DefaultFont object itself, so ShouldSerializeValueLabelFont returns False right
    ''' after a reset.
    ''' </summary>
    Private Sub ResetValueLabelFont()
        _graphBuild.ValueLabelFont = Control.DefaultFont
    End Sub

    ''' <summary>
    ''' Same reference test as for the value label font, applied to the item labels.
    ''' </summary>
    Private Function ShouldSerializeItemLabelFont() As Boolean
        Return Not _graphBuild.ItemLabelFont Is Control.DefaultFont
    End Function

    Private Sub ResetItemLabelFont()
        _graphBuild.ItemLabelFont = Control.DefaultFont
    End Sub

    ''' <summary>
    ''' Color.Equals compares name and known-color state as well as ARGB. So Color.FromArgb(255,
    ''' 255, 255) is not equal to Color.White and would still be serialized.
    ''' </summary>
    Private Function ShouldSerializeGraphAreaBackColor() As Boolean
        Return Not _graphBuild.GraphAreaBackColor.Equals(System.Drawing.Color.White)
    End Function

    Private Sub ResetGraphAreaBackColor()
        _graphBuild.GraphAreaBackColor = Color.White
    End Sub

    Private Function ShouldSerializePlotAreaBackColor() As Boolean
        Return Not _graphBuild.PlotAreaBackColor.Equals(System.Drawing.Color.White)
    End Function

    Private Sub ResetPlotAreaBackColor()
        _graphBuild.PlotAreaBackColor = Color.White
    End Sub

    ''' <summary>
    ''' The border line default is Gray; the same Gray is used for the value base line.
    ''' </summary>
    Private Function ShouldSerializePlotAreaBorderLineColor() As Boolean
        Return Not _graphBuild.PlotAreaBorderLineColor.Equals(System.Drawing.Color.Gray)
    End Function

    Private Sub ResetPlotAreaBorderLineColor()
        _graphBuild.PlotAreaBorderLineColor = Color.Gray
    End Sub

    Private Function ShouldSerializeValueBaseLineColor() As Boolean
        Return Not _graphBuild.ValueBaseLineColor.Equals(System.Drawing.Color.Gray)
    End Function

    Private Sub ResetValueBaseLineColor()
        _graphBuild.ValueBaseLineColor = Color.Gray
    End Sub

    ''' <summary>
    ''' The scale line defaults are LightGray for both the value axis and the item axis.
    ''' </summary>
    Private Function ShouldSerializeValueScaleLineColor() As Boolean
        Return Not _graphBuild.ValueScaleLineColor.Equals(System.Drawing.Color.LightGray)
    End Function

    Private Sub ResetValueScaleLineColor()
        _graphBuild.ValueScaleLineColor = Color.LightGray
    End Sub

    Private Function ShouldSerializeItemScaleLineColor() As Boolean
        Return Not _graphBuild.ItemScaleLineColor.Equals(System.Drawing.Color.LightGray)
    End Function

    Private Sub ResetItemScaleLineColor()
        _graphBuild.ItemScaleLineColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' The label color defaults are Black for both the value labels and the item labels.
    ''' </summary>
    Private Function ShouldSerializeValueLabelColor() As Boolean
        Return Not _graphBuild.ValueLabelColor.Equals(System.Drawing.Color.Black)
    End Function

    Private Sub ResetValueLabelColor()
        _graphBuild.ValueLabelColor = Color.Black
    End Sub

    Private Function ShouldSerializeItemLabelColor() As Boolean
        Return Not _graphBuild.ItemLabelColor.Equals(System.Drawing.Color.Black)
    End Function

    Private Sub ResetItemLabelColor()
        _graphBuild.ItemLabelColor = Color.Black
    End Sub

    ''' <summary>
    ''' Black, the same as the label color defaults; ResetSeriesDefaultColor must assign the same
    ''' color this method compares against.
    ''' </summary>
    Private Function ShouldSerializeSeriesDefaultColor() As Boolean
        Return Not _graphBuild.SeriesDefaultColor.Equals(System.Drawing.Color.Black)
    End Function

    Private Sub ResetSeriesDefaultColor()
        _graphBuild.SeriesDefaultColor = Color.Black
    End Sub

#End Region

End Class
End Namespace
