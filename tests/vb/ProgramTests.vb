''' <summary>
''' What the Visual Basic trial program does, through its real FormMain and its own handlers.
''' </summary>
Public Class ProgramTests

    Private Shared ReadOnly MainForm As Type = GetType(GraphTB.FormMain)

    <Fact>
    Public Sub StartAsksWhetherToBeginAutomaticInput()
        File.Delete(IniFile)
        Dim form As New GraphTB.FormMain()
        Dim asked As String = Answering(DialogResult.Yes, Sub() form.Show())
        Assert.Contains("Do you begin automatic input?", asked)
        Assert.True(Member(form, "timer1").Enabled)
        Assert.Equal(3, Member(form, "awGraph1").SeriesCount)
        form.Close()

        form = Start(MainForm, DialogResult.No)
        Assert.False(Member(form, "timer1").Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub AutomaticInputAddsAnItemEachTick()
        ' Start deletes the ini file, so each test begins from the form's default choices.
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        Member(form, "numericDataAutoInterval").Value = 100
        Member(form, "radioDataAutoStart").Checked = True
        ' The chosen interval reaches the timer, and the interval box locks while input runs.
        Assert.Equal(100, Member(form, "timer1").Interval)
        Assert.False(Member(form, "numericDataAutoInterval").Enabled)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        ' DoEvents pumps messages so the timer can tick until two items exist. The ten-second
        ' deadline keeps a stalled timer from hanging the test.
        Do While graph.LastItemIndex < 1 AndAlso DateTime.Now < deadline
            Application.DoEvents()
        Loop
        Member(form, "radioDataAutoStop").Checked = True
        Assert.False(Member(form, "timer1").Enabled)
        ' Each item's text is a time of day in hh:mm:ss form.
        Assert.Matches("^\d\d:\d\d:\d\d$", graph.GetItemText(1))
        Assert.False(Single.IsNaN(graph.GetValue(1, 2)))

        ' Ten items a page: Keep Last Page follows the newest page.
        Member(form, "radioItemRange2").Checked = True
        For tick As Integer = 1 To 10
            ' Calling the handler directly adds items without waiting for the timer. Ten more
            ' items push the last item past index 9, onto the second page.
            Handle(form, "timer1_Tick")
        Next
        Assert.Equal(2, graph.CurrentPageNumber)
        ' The page label shows the current and total page, separated by two spaces on each side of
        ' the slash.
        Assert.Equal("2  /  2", Member(form, "labelPageCount").Text)

        ' The -1..1 range takes the generator that stays within it.
        Member(form, "radioValueRange2").Checked = True
        Handle(form, "timer1_Tick")
        Dim item As Integer = graph.LastItemIndex
        For series As Integer = 0 To 2
            ' Each of the three series stays within -0.8 to 0.8 for that range.
            Assert.InRange(graph.GetValue(item, series), -0.8F, 0.8F)
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub ManualInputWritesOrClearsTheItem()
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        Member(form, "radioDataManual").Checked = True
        Assert.True(Member(form, "group3").Enabled)
        Assert.False(Member(form, "group2").Enabled)

        ' Series 1 and 2 are given values first, so the test can show that Set clears them rather
        ' than leaving them alone.
        graph.SetValue(150, 1, 7, False)
        graph.SetValue(150, 2, 7, False)
        Member(form, "numericSetIndex").Value = 150
        Member(form, "textSeries1").Text = "12.5"
        Member(form, "textSeries2").Text = "abc"
        ' Text that does not parse ("abc") clears series 2, and the unchecked box clears series 3.
        Member(form, "checkSeries3").Checked = False
        Member(form, "textItemText").Text = "noon"
        Handle(form, "buttonSet_Click")

        Assert.Equal(12.5F, graph.GetValue(150, 0))
        Assert.True(Single.IsNaN(graph.GetValue(150, 1)))
        Assert.True(Single.IsNaN(graph.GetValue(150, 2)))
        Assert.Equal("noon", graph.GetItemText(150))
        ' Item 150 needs a second page at 100 items a page, and the label shows the view on it.
        Assert.Equal("2  /  2", Member(form, "labelPageCount").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ResetEmptiesTheGraphAndRestartsTheWalks()
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        For tick As Integer = 1 To 30
            ' Thirty ticks move the random walks away from their start before the reset.
            Handle(form, "timer1_Tick")
        Next
        Handle(form, "buttonReset_Click")
        Assert.Equal(-1, graph.LastItemIndex)
        Assert.Equal("1  /  1", Member(form, "labelPageCount").Text)

        Handle(form, "timer1_Tick")
        Assert.Equal(0, graph.LastItemIndex)
        ' The first value after a reset lies within 11 of 50, 0 and -50, so the walks begin again
        ' from their starting points.
        Assert.InRange(graph.GetValue(0, 0), 39.0F, 61.0F)
        Assert.InRange(graph.GetValue(0, 1), -11.0F, 11.0F)
        Assert.InRange(graph.GetValue(0, 2), -61.0F, -39.0F)
        form.Close()
    End Sub

    <Fact>
    Public Sub PageButtonsMoveWithinThePages()
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        Dim label As Label = Member(form, "labelPageCount")
        Dim keepLast As CheckBox = Member(form, "checkKeepLast")
        Member(form, "radioItemRange2").Checked = True
        ' Item 24 at ten items a page makes three pages.
        graph.SetValue(24, 0, 1, False)

        ' Moving to the last page checks Keep Last. Pressing Next there stays on page 3 but
        ' unchecks it.
        Handle(form, "buttonMoveLast_Click")
        Assert.Equal("3  /  3", label.Text)
        Assert.True(keepLast.Checked)
        Handle(form, "buttonMoveNext_Click")
        Assert.Equal("3  /  3", label.Text)
        Assert.False(keepLast.Checked)

        keepLast.Checked = True
        ' Moving back by hand also unchecks Keep Last. Previous from the first page stays on page
        ' 1.
        Handle(form, "buttonMovePrevious_Click")
        Assert.Equal("2  /  3", label.Text)
        Assert.False(keepLast.Checked)
        Handle(form, "buttonMoveFirst_Click")
        Handle(form, "buttonMovePrevious_Click")
        Assert.Equal("1  /  3", label.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub OptionsRedrawTheGraph()
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        Dim panel As PictureBox = graph.DisplayPanel

        Dim before As Image = panel.Image
        Member(form, "radioCrossBorderFalse").Checked = True
        Assert.False(graph.CrossBorder)
        ' Each option redraws the graph into a new image object.
        Assert.NotSame(before, panel.Image)

        Member(form, "radioColor2").Checked = True
        Assert.Equal(Color.Lime, graph.SeriesColor(2))
        Assert.Equal(Color.Magenta, Member(form, "labelSeries1").BackColor)
        ' Colour scheme 2 makes the plot background blue, filling over half of its 100000 pixels.
        Assert.True(CountColor(panel.Image, Color.Blue) > 50000)

        before = panel.Image
        Member(form, "radioValueRange2").Checked = True
        Assert.Equal(1.0F, graph.MaxValue)
        Assert.Equal(-1.0F, graph.MinValue)
        Assert.Equal(0.2F, graph.ValueLabelInterval)
        Assert.NotSame(before, panel.Image)

        ' Back to 100 items a page, from the third page of ten: the last page that still exists.
        Member(form, "radioItemRange2").Checked = True
        graph.SetValue(24, 0, 1, False)
        ' This reaches page 3 of 3 at ten a page. At 100 a page only one page exists, so the
        ' current page is clamped to 1.
        Handle(form, "buttonMoveLast_Click")
        Member(form, "radioItemRange1").Checked = True
        Assert.Equal(100, graph.PageBreakInterval)
        Assert.Equal("1  /  1", Member(form, "labelPageCount").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ChoicesSurviveClosingAndStartingAgain()
        Dim form As Form = Start(MainForm)
        For Each choice As String In {"radioDataManual", "radioCrossBorderFalse", "radioColor2", "radioValueRange2", "radioItemRange2", "radioPreview2"}
            ' The form saves its choices when it closes, and Restart keeps the ini file, so the
            ' next form reads them back.
            Member(form, choice).Checked = True
        Next
        Member(form, "numericDataAutoInterval").Value = 500
        form.Close()

        form = Restart(MainForm)
        For Each choice As String In {"radioDataManual", "radioCrossBorderFalse", "radioColor2", "radioValueRange2", "radioItemRange2", "radioPreview2"}
            Assert.True(Member(form, choice).Checked, choice)
        Next
        Assert.Equal(500D, Member(form, "numericDataAutoInterval").Value)
        Dim graph As AwGraph = Member(form, "awGraph1")
        Assert.False(graph.CrossBorder)
        ' The restored choices reach the graph, not just the radio buttons.
        Assert.Equal(Color.Blue, graph.PlotAreaBackColor)
        Assert.Equal(10, graph.PageBreakInterval)
        form.Close()
    End Sub

    <Fact>
    Public Sub HelpMenuAndExit()
        Dim form As Form = Start(MainForm)
        Dim programFolder As String = Path.GetDirectoryName(MainForm.Assembly.Location)
        Assert.True(File.Exists(Path.Combine(programFolder, "Readme_En.txt")))
        ' Mono reaches no viewer here, so the readme's message shows.
        Assert.Contains("Readme file is not found.", Answering(DialogResult.OK, Sub() Handle(form, "menuHelpReadme_Click")))
        Assert.Equal("", Answering(DialogResult.OK, Sub() Handle(form, "menuHelpWebsite_Click")))

        Dim about As String = Answering(DialogResult.OK, Sub() Handle(form, "menuHelpAbout_Click"))
        Assert.Contains("Standard Edition", about)
        Assert.Contains("Data Version 1.40", about)

        Handle(form, "menuFileExit_Click")
        ' Exit closes and disposes the form itself.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub StandardEditionKeepsOpenSaveAndPreviewDisabled()
        Dim form As Form = Start(MainForm)
        Assert.Equal("Standard Edition", GraphTB.AppValue.EditionName)
        ' In this edition, Open, Save and the preview controls stay disabled.
        For Each control As String In {"menuFileOpen", "menuFileSave", "buttonPreview", "group8"}
            Assert.False(Member(form, control).Enabled, control)
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub IniKeepsEntriesAndMatchesKeysWithoutCase()
        File.Delete(IniFile)
        Dim ini As New AwIni()
        ' A missing key returns the given default.
        Assert.Equal("none", ini.GetValue("FormMain", "radioDataAuto", "none"))

        ini.WriteValue("FormMain", "radioDataAuto", "False")
        ini.WriteValue("Other", "radioDataAuto", "x")
        ini.WriteValue("FormMain", "numericDataAutoInterval", "500")
        ' Sections and keys match without regard to case, so this write replaces the first.
        ini.WriteValue("formmain", "RADIODATAAUTO", "True")

        Assert.Equal("True", ini.GetValue("FormMain", "RadioDataAuto", "False"))
        ' A fresh AwIni reads the same values back from the file.
        Assert.Equal("500", New AwIni().GetValue("FormMain", "NumericDataAutoInterval", "1000"))
        Assert.Equal("x", ini.GetValue("Other", "radioDataAuto", ""))
        Assert.Equal("none", ini.GetValue("FormMain", "radioColor1", "none"))
        ' Two section headers and three keys give five lines, with no duplicate left from the
        ' case-changed write.
        Assert.Equal(5, File.ReadAllLines(IniFile).Length)
    End Sub

End Class
