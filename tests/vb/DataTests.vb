''' <summary>
''' Save, Open and Preview of the Visual Basic program, reached behind the edition check through
''' the form's own handlers and functions.
''' </summary>
Public Class DataTests

    Private Shared ReadOnly MainForm As Type = GetType(GraphTB.FormMain)

    ' What the program writes as its AppName
    Private Shared ReadOnly ProductName As String = MainForm.Assembly.GetCustomAttribute(Of AssemblyProductAttribute)().Product

    ''' <summary>
    ''' A main window with ten items a page and 25 items from the timer, one value cleared.
    ''' </summary>
    Private Shared Function FormWithData() As Form
        Dim form As Form = Start(MainForm)
        ' With ten items a page, 25 items span three pages (0 to 9, 10 to 19 and 20 to 24), which
        ' the open test reads back as "1  /  3".
        Member(form, "radioItemRange2").Checked = True
        For tick As Integer = 1 To 25
            Handle(form, "timer1_Tick")
        Next
        ' Clearing item 5 of series 1 leaves one unset middle cell for the save and open checks.
        Member(form, "awGraph1").ClearValue(5, 1, False)
        Return form
    End Function

    <Fact>
    Public Sub SaveWritesEveryItemAsARow()
        Dim form As Form = FormWithData()
        Dim fileName As String = Path.GetTempFileName()
        Assert.True(CallPrivate(form, "writeData", fileName))

        Dim saved As XElement = XDocument.Load(fileName).Root
        Assert.Equal(ProductName, saved.Element("AppName").Value)
        Assert.Equal("1.40", saved.Element("DataVersion").Value)
        Dim rows = saved.Element("Data").Elements("d").ToArray()
        Assert.Equal(25, rows.Length)
        Dim graph As AwGraph = Member(form, "awGraph1")
        ' A row holds the item text, a tab, and then the three series values joined by commas. The
        ' cleared middle value leaves an empty field, hence ",,".
        Assert.Equal(graph.GetItemText(5) & vbTab & graph.GetValue(5, 0) & ",," & graph.GetValue(5, 2), rows(5).Value)

        ' An empty name, and a path that treats the temp file as a folder, must both fail with
        ' False instead of throwing.
        Assert.False(CallPrivate(form, "writeData", ""))
        Assert.False(CallPrivate(form, "writeData", Path.Combine(fileName, "no-folder", "data.xml")))
        ' A cancelled dialog leaves nothing to save.
        Assert.StartsWith("Save", Answering(DialogResult.Cancel, Sub() Handle(form, "menuFileSave_Click")))
        form.Close()
    End Sub

    <Fact>
    Public Sub OpenReadsBackWhatSaveWrote()
        Dim form As Form = FormWithData()
        Dim saved As AwGraph = Member(form, "awGraph1")
        Dim fileName As String = Path.GetTempFileName()
        CallPrivate(form, "writeData", fileName)

        Dim opened As Form = Start(MainForm)
        Member(opened, "radioItemRange2").Checked = True
        ' readData is called directly, without the dialog. setupPageNavigation then runs by hand,
        ' so the page label reflects the opened data.
        Assert.True(CallPrivate(opened, "readData", fileName))
        CallPrivate(opened, "setupPageNavigation")
        Dim graph As AwGraph = Member(opened, "awGraph1")
        For item As Integer = 0 To 24
            Assert.Equal(saved.GetItemText(item), graph.GetItemText(item))
            For series As Integer = 0 To 2
                Assert.Equal(saved.GetValue(item, series).ToString(), graph.GetValue(item, series).ToString())
            Next
        Next
        Assert.True(Single.IsNaN(graph.GetValue(5, 1)))
        Assert.Equal("1  /  3", Member(opened, "labelPageCount").Text)

        ' A culture with a decimal comma saves and opens the same values.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Under de-DE the decimal separator is a comma, which the save and open must still
        ' round-trip.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            CallPrivate(form, "writeData", fileName)
            Assert.True(CallPrivate(opened, "readData", fileName))
            Assert.Equal(3, graph.SeriesCount)
            ' The 75 cells are item n \ 3 and series n Mod 3, so n = 7 is item 2, series 1.
            Assert.Equal(Enumerable.Range(0, 75).Select(Function(n) saved.GetValue(n \ 3, n Mod 3).ToString()), Enumerable.Range(0, 75).Select(Function(n) graph.GetValue(n \ 3, n Mod 3).ToString()))
        Finally
            ' The culture is restored in Finally, so a failed assertion does not leave later tests
            ' running under de-DE.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        form.Close()
        opened.Close()
    End Sub

    <Fact>
    Public Sub PreviewDrawsTheCurrentPageOrTheNextOneBelowIt()
        Dim form As Form = FormWithData()
        Handle(form, "buttonMovePrevious_Click")

        Handle(form, "buttonPreview_Click")
        Dim sheet As Image = OpenPreview(GetType(GraphTB.FormPreview01))
        Assert.Equal(New Size(1100, 850), sheet.Size)
        ' More than 300 red pixels show that the series lines reached the sheet.
        Assert.True(CountColor(sheet, Color.Red) > 300)

        Member(form, "radioPreview2").Checked = True
        Handle(form, "buttonPreview_Click")
        sheet = OpenPreview(GetType(GraphTB.FormPreview02))
        Assert.Equal(New Size(850, 1100), sheet.Size)
        ' On the 850 by 1100 sheet, each tier is (1100 - 150) \ 2 = 475 high, at y 50 to 525 and
        ' at y 575 to 1050. A split at 550 separates the two tiers. The lower threshold allows for
        ' the next page holding fewer items.
        Assert.True(CountColor(sheet, Color.Red, New Rectangle(0, 0, 850, 550)) > 300)
        Assert.True(CountColor(sheet, Color.Red, New Rectangle(0, 550, 850, 550)) > 100)
        form.Close()
    End Sub

    ''' <summary>
    ''' The sheet of the open preview window of that type, which is closed.
    ''' </summary>
    Private Shared Function OpenPreview(ByVal previewType As Type) As Image
        ' Single throws unless exactly one preview of that type is open, which is why each preview
        ' is closed once its sheet is read.
        Dim preview As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType() Is previewType)
        ' The PictureBox is the only control that FormPreview01 adds, so it sits at index 0.
        Dim sheet As Image = CType(preview.Controls(0), PictureBox).Image
        preview.Close()
        Return sheet
    End Function

    <Fact>
    Public Sub OpenRefusesOtherFiles()
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        ' The row "t", tab, "1,,3" fills series 0 and 2 and leaves series 1 unset.
        Assert.True(CallPrivate(form, "readData", DataFile(ProductName, "1.40", "t" & vbTab & "1,,3")))
        Assert.Equal(3.0F, graph.GetValue(0, 2))
        Assert.True(Single.IsNaN(graph.GetValue(0, 1)))

        ' The file is refused for another AppName, for another data version, or for a row with no
        ' tab. Text that is not XML and an empty path are refused as well.
        Assert.False(CallPrivate(form, "readData", DataFile("Another", "1.40", "t" & vbTab & "1")))
        Assert.False(CallPrivate(form, "readData", DataFile(ProductName, "1.30", "t" & vbTab & "1")))
        Assert.False(CallPrivate(form, "readData", DataFile(ProductName, "1.40", "no tab")))
        Dim notXml As String = Path.GetTempFileName()
        File.WriteAllText(notXml, "t" & vbTab & "1,2,3")
        Assert.False(CallPrivate(form, "readData", notXml))
        Assert.False(CallPrivate(form, "readData", ""))
        Dim cancelled As String = Answering(DialogResult.Cancel, Sub() Handle(form, "menuFileOpen_Click"))
        Assert.StartsWith("Open", cancelled)
        ' Cancelling the open dialog must not show the open error.
        Assert.DoesNotContain("Could not open the data.", cancelled)
        form.Close()
    End Sub

    Private Shared Function DataFile(ByVal appName As String, ByVal version As String, ByVal row As String) As String
        Dim fileName As String = Path.GetTempFileName()
        ' This writes the smallest document readData accepts: AppName, DataVersion and a single d
        ' row.
        File.WriteAllText(fileName, "<AppData><AppName>" & appName & "</AppName><DataVersion>" & version & "</DataVersion><Data><d>" & row & "</d></Data></AppData>")
        Return fileName
    End Function

    <Fact>
    Public Sub SaveLeavesUnsetCellsEmpty()
        Dim form As Form = Start(MainForm)
        Dim graph As AwGraph = Member(form, "awGraph1")
        ' A single tick gives one item, at index 0.
        Handle(form, "timer1_Tick")
        graph.ClearValue(0, 1, False)
        graph.ClearValue(0, 2, False)
        Dim fileName As String = Path.GetTempFileName()
        CallPrivate(form, "writeData", fileName)
        Dim row As String = XDocument.Load(fileName).Root.Element("Data").Element("d").Value
        ' With series 1 and 2 cleared, the row ends with the value of series 0 followed by two
        ' empty fields.
        Assert.EndsWith(vbTab & graph.GetValue(0, 0) & ",,", row)
        form.Close()
    End Sub

End Class
