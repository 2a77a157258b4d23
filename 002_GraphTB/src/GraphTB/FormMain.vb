' Runs a window that fills a paged graph of three series with points, either from a timer-driven
' random walk or from values typed into text boxes, and saves and loads those points as XML.
' _entryItemIndex and the three current values are shared state: the generators append at that
' index, writeData saves items below it, readData sets it to the number of rows loaded, and Reset
' sets it to zero. On load, setting the radio buttons from the ini store raises their
' CheckedChanged handlers, and those handlers push ranges, colours and paging into the graph. The
' timer starts only through radioDataAutoStart. After each data change the code refreshes the
' graph first and then the page label.
Imports System.IO
Imports System.Text
Imports System.Xml

Imports Telsano.Setting
Imports Telsano.Graph

Namespace GraphTB
Public Class FormMain

#Region "Constant/Variable"

    ' ランダムデータ生成クラス
    Private _random As System.Random = New System.Random()

    ' 現在の値１ 
    Private _currentItemValue1 As Single = 50
    ' 現在の値２
    Private _currentItemValue2 As Single = 0
    ' 現在の値３ 
    Private _currentItemValue3 As Single = -50

    ' 現在の発生項目インデックス
    Private _entryItemIndex As Integer = 0

    ' ランダムデータ生成の初期値
    Private Const RANDOM_DEFAULT As Integer = 9

    ' 発生値相対数１
    Private _itemPlus1 As Integer = CInt(RANDOM_DEFAULT * 1.2)
    ' 発生値相対数２
    Private _itemPlus2 As Integer = CInt(RANDOM_DEFAULT * 0.99)
    ' 発生値相対数３
    Private _itemPlus3 As Integer = CInt(RANDOM_DEFAULT * 0.8)

    ' 発生値相対数１
    Private _itemMinus1 As Integer = -RANDOM_DEFAULT
    ' 発生値相対数２
    Private _itemMinus2 As Integer = -RANDOM_DEFAULT
    ' 発生値相対数３
    Private _itemMinus3 As Integer = -RANDOM_DEFAULT

#End Region

    Public Sub New()
        ' InitializeComponent creates the graph, radios and timer that every handler below uses,
        ' so it must run before anything else touches them.
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' XML ファイルからデータの読み込み
    ''' </summary>
    ''' <param name="fileName">XML ファイル名</param>
    ''' <returns>読み込み結果</returns>
    Private Function readData(ByVal fileName As String) As Boolean

        ' Starts True and is only ever cleared. An empty name, a mismatched AppName or
        ' DataVersion, or any exception makes the result False.
        Dim returnValue As Boolean = True

        ' Counts the "d" rows read. Each row is stored at this item index, and at the end the
        ' count becomes _entryItemIndex so that saving and auto generation continue after the last
        ' loaded row.
        Dim dIndex As Integer = 0

        ' The graph is cleared before any check, so a failed or empty-name call still leaves an
        ' empty graph. menuFileOpen_Click relies on this when it refreshes the page label after a
        ' failure.
        Me.awGraph1.Reset(True)

        ' With no name, nothing is read; dIndex stays 0, so _entryItemIndex is reset to match the
        ' cleared graph.
        If fileName = "" Then

            returnValue = False

        Else

            Dim fs1 As FileStream = Nothing
            Dim xmlTextReader1 As XmlTextReader = Nothing

            Try

                Dim xmlString As String

                fs1 = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                xmlTextReader1 = New XmlTextReader(fs1)
                ' With no resolver, external DTDs and entities named in the file are not fetched.
                xmlTextReader1.XmlResolver = Nothing

                ' Walks every node in document order. The header elements are checked as they are
                ' met, and a mismatch ends the walk at the check below, before a later Data
                ' element can load any rows.
                Do While xmlTextReader1.Read

                    Dim nodeName As String = xmlTextReader1.Name

                    Select Case nodeName

                        Case "AppName"

                            xmlString = xmlTextReader1.ReadString()

                            ' The file must carry the running application's product name, which
                            ' writeData stores in the same element.
                            If xmlString <> System.Windows.Forms.Application.ProductName Then

                                returnValue = False

                            End If

                        Case "DataVersion"

                            xmlString = xmlTextReader1.ReadString()

                            If xmlString <> AppValue.DataVersion Then

                                returnValue = False

                            End If

                        ' Once Data is reached, this inner loop reads to the end of the document
                        ' and takes every element named "d". The outer loop then finds nothing
                        ' left to read and ends.
                        Case "Data"

                            ' Only the first row may widen the graph; later rows are read against
                            ' whatever SeriesCount that row produced.
                            Dim firstRowRead As Boolean = False

                            Do While xmlTextReader1.Read

                                If xmlTextReader1.Name = "d" Then

                                    Dim dataLine As String = xmlTextReader1.ReadString()
                                    ' A row is "label<TAB>v1,v2,v3". For "12:00:01<TAB>50.5,,-3",
                                    ' the label is "12:00:01" and the values are {"50.5", "",
                                    ' "-3"}. A row with no tab fails here, and the rows already
                                    ' loaded stay in the graph.
                                    Dim dataItems() As String = dataLine.Split(ControlChars.Tab)
                                    Dim dataVals() As String = dataItems(1).Split(","c)

                                    If Not firstRowRead Then

                                        ' SeriesCount only grows here: a file with two values per
                                        ' row keeps the three series set in FormMain_Load.
                                        If Me.awGraph1.SeriesCount < dataVals.Length Then

                                            Me.awGraph1.SeriesCount = dataVals.Length

                                        End If

                                        firstRowRead = True

                                    End If

                                    Dim i As Integer

                                    ' The loop runs over the graph's series, not the row, so
                                    ' entries beyond SeriesCount are ignored and missing entries
                                    ' leave their points untouched.
                                    For i = 0 To Me.awGraph1.SeriesCount - 1

                                        If i < dataVals.Length Then

                                            ' An empty entry is how writeData records a NaN value,
                                            ' so it is skipped and the point stays as Reset left
                                            ' it.
                                            If dataVals(i) <> "" Then

                                                ' The invariant culture matches writeData's output,
                                                ' so "50.5" reads the same whatever decimal
                                                ' separator the user's locale uses. Non-numeric text
                                                ' throws and ends the load with False.
                                                Me.awGraph1.SetValue(dIndex, i, Single.Parse(dataVals(i), System.Globalization.CultureInfo.InvariantCulture), False)

                                            End If

                                        End If

                                    Next

                                    ' The item label is the text before the tab, stored at the
                                    ' same index as the row's values.
                                    Me.awGraph1.SetItemText(dIndex, dataItems(0), False)

                                    dIndex += 1

                                End If

                            Loop

                    End Select

                    If Not returnValue Then

                        Exit Do

                    End If

                Loop

            Catch

                ' A missing file, malformed XML or a bad row all end up here. Rows loaded before
                ' the failure remain in the graph and are counted in dIndex.
                returnValue = False

            Finally

                ' The reader is closed before the stream it wraps.
                If xmlTextReader1 IsNot Nothing Then xmlTextReader1.Close()
                If fs1 IsNot Nothing Then fs1.Close()

            End Try

        End If

        ' One refresh after all rows, whatever the outcome, so the graph shows exactly what was
        ' loaded.
        Me.awGraph1.UpdateDisplayPanel()

        ' Set even on failure, so the next generated or saved item follows the last row actually
        ' loaded.
        Me._entryItemIndex = dIndex

        Return returnValue

    End Function

    ''' <summary>
    ''' XML ファイルへのデータの書き込み
    ''' </summary>
    ''' <param name="fileName">XML ファイル名</param>
    ''' <returns>書き込み結果</returns>
    Private Function writeData(ByVal fileName As String) As Boolean

        Dim returnValue As Boolean = True

        ' An empty name returns False without opening any file.
        If fileName <> "" Then

            Dim fs1 As FileStream = Nothing
            Dim xmlTextWriter1 As XmlTextWriter

            Try

                ' Create truncates an existing file. CreateNew throws if a file appears between
                ' the check and the open, and that is caught below as a failure.
                If File.Exists(fileName) Then

                    fs1 = New FileStream(fileName, FileMode.Create, FileAccess.Write)

                Else

                    fs1 = New FileStream(fileName, FileMode.CreateNew, FileAccess.Write)

                End If

                ' Encoding.Unicode writes UTF-16 with a matching XML declaration.
                xmlTextWriter1 = New XmlTextWriter(fs1, System.Text.Encoding.Unicode)
                xmlTextWriter1.Formatting = Formatting.Indented

                xmlTextWriter1.WriteStartDocument()
                ' The layout is an AppData root holding AppName, DataVersion and Data, with one
                ' "d" element per item. readData checks the first two by name and reads rows only
                ' from elements named "d".
                xmlTextWriter1.WriteStartElement("AppData")

                xmlTextWriter1.WriteElementString("AppName", System.Windows.Forms.Application.ProductName)
                xmlTextWriter1.WriteElementString("DataVersion", AppValue.DataVersion)

                xmlTextWriter1.WriteStartElement("Data")

                Dim i As Integer = 0

                Dim itemLine As String

                Dim j As Integer

                Dim val As Single

                ' Only items 0 to _entryItemIndex - 1 are written. Points placed by buttonSet at
                ' or beyond that index are not saved.
                For i = 0 To Me._entryItemIndex - 1

                    ' The tab separates the label from the comma list, matching the split in
                    ' readData.
                    itemLine = Me.awGraph1.GetItemText(i) & vbTab

                    For j = 0 To Me.awGraph1.SeriesCount - 1

                        val = Me.awGraph1.GetValue(i, j)

                        ' Single.Equals treats NaN as equal to NaN, whereas the = operator never
                        ' is, so NaN values become empty entries that readData skips.
                        If Not val.Equals(Single.NaN) Then

                            itemLine &= val.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

                        Else

                            itemLine &= ","

                        End If

                    Next

                    ' Drops the final comma. Values 1, NaN, NaN give "1,,," and become "1,,". That
                    ' still splits into three entries, so the series positions survive the round
                    ' trip.
                    If itemLine.EndsWith(",") Then

                        itemLine = itemLine.Substring(0, itemLine.Length - 1)

                    End If

                    xmlTextWriter1.WriteElementString("d", itemLine)

                Next

                ' Ends Data. Closing the writer then ends the still-open AppData element and the
                ' document.
                xmlTextWriter1.WriteEndElement()

                xmlTextWriter1.Close()
                fs1.Close()

            Catch

                returnValue = False

            Finally

                ' A stream whose write failed can fail again as it closes, after it has let go
                ' of the file; the result is False already.
                Try

                    If fs1 IsNot Nothing Then fs1.Close()

                Catch

                End Try

            End Try

        Else

            ' No name means nothing to write, which counts as a failure for the caller's message.
            returnValue = False

        End If

        Return returnValue

    End Function

    ''' <summary>
    ''' Graph ページ配置のセットアップ
    ''' </summary>
    Private Sub setupPageNavigation()

        ' Shows the graph's current page over its page count, for example "2  /  5". Every handler
        ' that adds data or moves pages calls this after the graph is updated.
        Me.labelPageCount.Text = Me.awGraph1.CurrentPageNumber.ToString & "  /  " & Me.awGraph1.PageCount.ToString

    End Sub

    ''' <summary>
    ''' 自動データ生成
    ''' </summary>
    ''' <remarks>Data 1</remarks>
    Private Sub createAutoDataValue1()

        ' Any exception silently skips the rest of the tick, including the index increment, so the
        ' next tick reuses the same item index.
        Try

            ' Random.Next(min, max) excludes max. The first steps therefore have integer parts
            ' -9..10, -9..8 and -9..6 (from _itemPlus 11, 9 and 7), plus a difference of two
            ' NextDouble values in (-1, 1). On average series 1 drifts up by 0.5 and series 3 down
            ' by 1.5 per tick.
            Dim plusValue1 As Single = CSng(Me._random.Next(Me._itemMinus1, Me._itemPlus1) + Me._random.NextDouble - Me._random.NextDouble)
            Dim plusValue2 As Single = CSng(Me._random.Next(Me._itemMinus2, Me._itemPlus2) + Me._random.NextDouble - Me._random.NextDouble)
            Dim plusValue3 As Single = CSng(Me._random.Next(Me._itemMinus3, Me._itemPlus3) + Me._random.NextDouble - Me._random.NextDouble)

            Me._currentItemValue1 += plusValue1
            Me._currentItemValue2 += plusValue2
            Me._currentItemValue3 += plusValue3

            ' Rounding to two decimals keeps the stored and saved values short.
            Me._currentItemValue1 = CSng(Math.Round(Me._currentItemValue1, 2))
            Me._currentItemValue2 = CSng(Math.Round(Me._currentItemValue2, 2))
            Me._currentItemValue3 = CSng(Math.Round(Me._currentItemValue3, 2))

            ' At -70 or below, the value is pushed up by 9..35 and the step's upper bound becomes
            ' 11, giving steps -9..10 that lean upward. At 70 or above, it is pushed down by 9..35
            ' and the bound becomes 7, giving steps that lean downward. For example, 72.3 minus a
            ' draw of 20 becomes 52.3. The lean persists until the opposite limit is hit, and a
            ' value still past the limit is pushed again on the next tick.
            If Me._currentItemValue1 <= -70 Then

                Me._currentItemValue1 += Me._random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27)
                Me._itemPlus1 = RANDOM_DEFAULT + 2

            ElseIf 70 <= Me._currentItemValue1 Then

                Me._currentItemValue1 -= Me._random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27)
                Me._itemPlus1 = RANDOM_DEFAULT - 2

            End If

            If Me._currentItemValue2 <= -70 Then

                Me._currentItemValue2 += Me._random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27)
                Me._itemPlus2 = RANDOM_DEFAULT + 2

            ElseIf 70 <= Me._currentItemValue2 Then

                Me._currentItemValue2 -= Me._random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27)
                Me._itemPlus2 = RANDOM_DEFAULT - 2

            End If

            If Me._currentItemValue3 <= -70 Then

                Me._currentItemValue3 += Me._random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27)
                Me._itemPlus3 = RANDOM_DEFAULT + 2

            ElseIf 70 <= Me._currentItemValue3 Then

                Me._currentItemValue3 -= Me._random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27)
                Me._itemPlus3 = RANDOM_DEFAULT - 2

            End If

            ' Series indexes 0 to 2 exist because FormMain_Load sets three series and
            ' radioColor1_CheckedChanged raises the count to at least three. The item label is the
            ' wall-clock time.
            Me.awGraph1.SetValue(Me._entryItemIndex, 0, Me._currentItemValue1, False)
            Me.awGraph1.SetValue(Me._entryItemIndex, 1, Me._currentItemValue2, False)
            Me.awGraph1.SetValue(Me._entryItemIndex, 2, Me._currentItemValue3, False)
            Me.awGraph1.SetItemText(Me._entryItemIndex, DateTime.Now.ToString("HH:mm:ss"), False)

            ' With Keep Last checked, each new point moves the view to the last page so it stays
            ' visible.
            If Me.checkKeepLast.Checked Then

                Me.awGraph1.MoveLastPage(False)

            End If

            Me.awGraph1.UpdateDisplayPanel()

            Me.setupPageNavigation()

            ' Advanced only after the point is stored, so _entryItemIndex always equals the number
            ' of generated or loaded items.
            Me._entryItemIndex += 1

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' 自動データ生成
    ''' </summary>
    ''' <remarks>Data 2</remarks>
    Private Sub createAutoDataValue2()

        Try

            ' Each step is the difference of two NextDouble values, scaled below to lie between
            ' -0.1 and 0.1, centred on zero.
            Dim plusValue1 As Single = CSng(Me._random.NextDouble - Me._random.NextDouble)
            Dim plusValue2 As Single = CSng(Me._random.NextDouble - Me._random.NextDouble)
            Dim plusValue3 As Single = CSng(Me._random.NextDouble - Me._random.NextDouble)

            Me._currentItemValue1 += plusValue1 * 0.1F
            Me._currentItemValue2 += plusValue2 * 0.1F
            Me._currentItemValue3 += plusValue3 * 0.1F

            ' Crossing ±0.7 replaces the value with the limit offset by this tick's step. For
            ' example, 0.65 plus 0.08 gives 0.73, which becomes 0.7 - 0.08 = 0.62. Values left at
            ' 50 or -50 by the other mode collapse to about ±0.7 on the first tick here.
            If Me._currentItemValue1 <= -0.7F Then

                Me._currentItemValue1 = -0.7F + plusValue1 * 0.1F

            ElseIf 0.7F <= Me._currentItemValue1 Then

                Me._currentItemValue1 = 0.7F - plusValue1 * 0.1F

            End If

            If Me._currentItemValue2 <= -0.7F Then

                Me._currentItemValue2 = -0.7F + plusValue2 * 0.1F

            ElseIf 0.7F <= Me._currentItemValue2 Then

                Me._currentItemValue2 = 0.7F - plusValue2 * 0.1F

            End If

            If Me._currentItemValue3 <= -0.7F Then

                Me._currentItemValue3 = -0.7F + plusValue3 * 0.1F

            ElseIf 0.7F <= Me._currentItemValue3 Then

                Me._currentItemValue3 = 0.7F - plusValue3 * 0.1F

            End If

            ' Rounding happens after the limit check, to four decimals, which suits the -1..1
            ' scale set by radioValueRange2.
            Me._currentItemValue1 = CSng(Math.Round(Me._currentItemValue1, 4))
            Me._currentItemValue2 = CSng(Math.Round(Me._currentItemValue2, 4))
            Me._currentItemValue3 = CSng(Math.Round(Me._currentItemValue3, 4))

            Me.awGraph1.SetValue(Me._entryItemIndex, 0, Me._currentItemValue1, False)
            Me.awGraph1.SetValue(Me._entryItemIndex, 1, Me._currentItemValue2, False)
            Me.awGraph1.SetValue(Me._entryItemIndex, 2, Me._currentItemValue3, False)
            Me.awGraph1.SetItemText(Me._entryItemIndex, DateTime.Now.ToString("HH:mm:ss"), False)

            If Me.checkKeepLast.Checked Then

                Me.awGraph1.MoveLastPage(False)

            End If

            Me.awGraph1.UpdateDisplayPanel()

            Me.setupPageNavigation()

            ' Same ordering as in createAutoDataValue1: the index moves only once the point is in
            ' the graph.
            Me._entryItemIndex += 1

        Catch

        End Try

    End Sub

#Region "Event Handler"

    ' FormMain の Load イベント処理
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Graph の初期化と設定

        ' 値の系列の数 
        Me.awGraph1.SeriesCount = 3
        ' 系列の名称
        Me.awGraph1.SeriesName(0) = "Series 1"
        Me.awGraph1.SeriesName(1) = "Series 2"
        Me.awGraph1.SeriesName(2) = "Series 3"
        ' 系列の色
        Me.awGraph1.SeriesColor(0) = Color.Red
        Me.awGraph1.SeriesColor(1) = Color.Blue
        Me.awGraph1.SeriesColor(2) = Color.Green

        ' Ini 設定の読み込み
        Dim awIni1 As AwIni = New AwIni()

        ' One Try covers every read, so the first unparsable value leaves it and all later
        ' settings at their designer state.
        Try

            ' Setting Checked to a different value raises CheckedChanged. The handlers below then
            ' apply the matching cross-border, colour, range and paging settings to the graph.
            Me.radioDataAuto.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "RadioDataAuto", "True"))
            Me.radioDataManual.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "RadioDataManual", "False"))

            ' The interval is in milliseconds and is read by radioDataAutoStart_CheckedChanged
            ' when the timer starts. A value outside the control's range throws and ends the
            ' reads.
            Me.numericDataAutoInterval.Value = Integer.Parse(awIni1.GetValue(Me.Name, "NumericDataAutoInterval", "1000"))

            Me.radioCrossBorderTrue.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioCrossBorderTrue", "True"))
            Me.radioCrossBorderFalse.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioCrossBorderFalse", "False"))

            Me.radioColor1.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioColor1", "True"))
            Me.radioColor2.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioColor2", "False"))

            Me.radioValueRange1.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioValueRange1", "True"))
            Me.radioValueRange2.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioValueRange2", "False"))

            Me.radioItemRange1.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioItemRange1", "True"))
            Me.radioItemRange2.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioItemRange2", "False"))

            Me.radioPreview1.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioPreview1", "True"))
            Me.radioPreview2.Checked = Boolean.Parse(awIni1.GetValue(Me.Name, "radioPreview2", "False"))

        Catch

            ' Do nothing

        End Try

        ' Setting
        ' Menu - Open and  Save Enabled
        If AppValue.EditionName = "Professional Edition" Then

            ' File open, file save, preview and the preview-style group are enabled only for the
            ' one edition name compared here.
            Me.menuFileOpen.Enabled = True
            Me.menuFileSave.Enabled = True

            ' Button - Preview Enabled
            Me.buttonPreview.Enabled = True

            ' Group - Preview Style Enabled
            Me.group8.Enabled = True

        Else

            Me.menuFileOpen.Enabled = False
            Me.menuFileSave.Enabled = False

            Me.buttonPreview.Enabled = False

            Me.group8.Enabled = False

        End If

        Dim message As String = "Do you begin automatic input?    "

        ' Answering Yes selects auto mode first and then Start. The Start handler takes the timer
        ' interval from numericDataAutoInterval, so generation begins at once.
        Dim result As DialogResult = MessageBox.Show(message, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)

        If result = System.Windows.Forms.DialogResult.Yes Then

            Me.radioDataAuto.Checked = True
            Me.radioDataAutoStart.Checked = True

        End If

    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Each setting is written back under its own key, so the next FormMain_Load can restore
        ' the pairs of radios and the interval.
        Dim awIni1 As AwIni = New AwIni()

        awIni1.WriteValue(Me.Name, "radioDataAuto", Me.radioDataAuto.Checked.ToString())
        awIni1.WriteValue(Me.Name, "radioDataManual", Me.radioDataManual.Checked.ToString())

        awIni1.WriteValue(Me.Name, "numericDataAutoInterval", Me.numericDataAutoInterval.Value.ToString())

        awIni1.WriteValue(Me.Name, "radioCrossBorderTrue", Me.radioCrossBorderTrue.Checked.ToString())
        awIni1.WriteValue(Me.Name, "radioCrossBorderFalse", Me.radioCrossBorderFalse.Checked.ToString())

        awIni1.WriteValue(Me.Name, "radioColor1", Me.radioColor1.Checked.ToString())
        awIni1.WriteValue(Me.Name, "radioColor2", Me.radioColor2.Checked.ToString())

        awIni1.WriteValue(Me.Name, "radioValueRange1", Me.radioValueRange1.Checked.ToString())
        awIni1.WriteValue(Me.Name, "radioValueRange2", Me.radioValueRange2.Checked.ToString())

        awIni1.WriteValue(Me.Name, "radioItemRange1", Me.radioItemRange1.Checked.ToString())
        awIni1.WriteValue(Me.Name, "radioItemRange2", Me.radioItemRange2.Checked.ToString())

        awIni1.WriteValue(Me.Name, "radioPreview1", Me.radioPreview1.Checked.ToString())
        awIni1.WriteValue(Me.Name, "radioPreview2", Me.radioPreview2.Checked.ToString())

    End Sub

    Private Sub menuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileOpen.Click

        ' An empty name means the dialog was cancelled, and nothing is loaded.
        Dim fileName As String = AwFileDialog.GetOpenFileName("Open", "", "XML files (*.xml)|*.xml|All files (*.*)|*.*")

        ' Repaints the area the closed dialog covered before a possibly long load blocks the UI
        ' thread.
        Me.Update()

        If fileName <> "" Then

            Cursor.Current = Cursors.WaitCursor

            ' readData replaces the graph's contents and _entryItemIndex, so new generated points
            ' follow the loaded rows.
            Dim result As Boolean = Me.readData(fileName)

            ' Runs even after a failed read, because readData has already cleared the graph.
            Me.setupPageNavigation()

            If Not result Then

                Dim message As String = "Could not open the data.    "

                MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            End If

            Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub menuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileSave.Click

        ' As with Open, an empty name means the user cancelled.
        Dim fileName As String = AwFileDialog.GetSaveFileName("Save", "", "", "XML files (*.xml)|*.xml|All files (*.*)|*.*")

        Me.Update()

        If fileName <> "" Then

            Cursor.Current = Cursors.WaitCursor

            ' writeData saves items only below _entryItemIndex, which the generators and readData
            ' maintain.
            If Not Me.writeData(fileName) Then

                Dim message As String = "Error occurred during data saving.    "

                MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            End If

            Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub menuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFileExit.Click

        ' Closing raises FormClosing, which saves the UI settings.
        Me.Close()

    End Sub

    Private Sub menuHelpReadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpReadme.Click

        Try

            ' The shell opens the text file from the startup folder with its associated program. A
            ' missing file throws and shows the message.
            Process.Start(Application.StartupPath & "\Readme_En.txt")

        Catch

            Dim message As String = "Readme file is not found.    "

            MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try

    End Sub

    Private Sub menuHelpWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpWebsite.Click

        Try

            ' The shell opens the product web page in the default browser, and any failure is
            ' ignored.
            Process.Start("http://www.telsano.com/en/")

        Catch

            ' Do nothing

        End Try

    End Sub

    Private Sub menuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuHelpAbout.Click

        Dim fdAbout As FormDlgAbout = New FormDlgAbout()

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        fdAbout.ShowDialog(Me)
        fdAbout.Dispose()

    End Sub

    Private Sub checkSeries1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSeries1.CheckedChanged

        ' buttonSet_Click uses this Enabled state to choose between setting a value and clearing
        ' the point.
        Me.textSeries1.Enabled = Me.checkSeries1.Checked

    End Sub

    Private Sub checkSeries2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSeries2.CheckedChanged

        Me.textSeries2.Enabled = Me.checkSeries2.Checked

    End Sub

    Private Sub checkSeries3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSeries3.CheckedChanged

        Me.textSeries3.Enabled = Me.checkSeries3.Checked

    End Sub

    Private Sub buttonPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPreview.Click

        ' Previews take the graph's own build object and open modeless, so several can be open
        ' at once.
        If Me.radioPreview1.Checked Then

            Dim formPreview01 As FormPreview01 = New FormPreview01(Me.awGraph1.GraphBuild)

            formPreview01.Show()

        Else

            Dim formPreview02 As FormPreview02 = New FormPreview02(Me.awGraph1.GraphBuild)

            formPreview02.Show()

        End If

    End Sub

    ''' <summary>
    ''' Writes one item at the index in numericSetIndex, without changing _entryItemIndex.
    ''' </summary>
    Private Sub buttonSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSet.Click

        ' Series 1
        If Me.textSeries1.Enabled Then

            Try

                ' Parses in the current culture, unlike the file format. Empty or invalid text
                ' lands in Catch and clears the point instead of leaving the old value.
                Me.awGraph1.SetValue(Convert.ToInt32(Me.numericSetIndex.Value), 0, Single.Parse(Me.textSeries1.Text), False)

            Catch

                Me.awGraph1.ClearValue(Convert.ToInt32(Me.numericSetIndex.Value), 0, False)

            End Try

        Else

            Me.awGraph1.ClearValue(Convert.ToInt32(Me.numericSetIndex.Value), 0, False)

        End If

        ' Series 2
        If Me.textSeries2.Enabled Then

            Try

                Me.awGraph1.SetValue(Convert.ToInt32(Me.numericSetIndex.Value), 1, Single.Parse(Me.textSeries2.Text), False)

            Catch

                Me.awGraph1.ClearValue(Convert.ToInt32(Me.numericSetIndex.Value), 1, False)

            End Try

        Else

            Me.awGraph1.ClearValue(Convert.ToInt32(Me.numericSetIndex.Value), 1, False)

        End If

        ' Series 3
        If Me.textSeries3.Enabled Then

            Try

                Me.awGraph1.SetValue(Convert.ToInt32(Me.numericSetIndex.Value), 2, Single.Parse(Me.textSeries3.Text), False)

            Catch

                Me.awGraph1.ClearValue(Convert.ToInt32(Me.numericSetIndex.Value), 2, False)

            End Try

        Else

            Me.awGraph1.ClearValue(Convert.ToInt32(Me.numericSetIndex.Value), 2, False)

        End If

        ' The label is set even when all three values were cleared.
        Me.awGraph1.SetItemText(Convert.ToInt32(Me.numericSetIndex.Value), Me.textItemText.Text, False)

        If Me.checkKeepLast.Checked Then

            Me.awGraph1.MoveLastPage(False)

        End If

        Me.awGraph1.UpdateDisplayPanel()

        Me.setupPageNavigation()

    End Sub

    Private Sub buttonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReset.Click

        ' Restores the starting values of the random walk. The _itemPlus bounds changed by
        ' createAutoDataValue1 are not reset.
        Me._entryItemIndex = 0

        Me.awGraph1.Reset(True)

        Me.setupPageNavigation()

        Me._currentItemValue1 = 50
        Me._currentItemValue2 = 0
        Me._currentItemValue3 = -50

    End Sub

    Private Sub buttonMoveFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMoveFirst.Click

        ' Manual paging unchecks Keep Last so the next point does not jump the view back to the
        ' end. Moving to the last page below leaves the option alone.
        Me.checkKeepLast.Checked = False

        Me.awGraph1.MoveFirstPage(True)

        Me.setupPageNavigation()

    End Sub

    Private Sub buttonMovePrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMovePrevious.Click

        Me.checkKeepLast.Checked = False

        Me.awGraph1.MovePreviousPage(True)

        Me.setupPageNavigation()

    End Sub

    Private Sub buttonMoveNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMoveNext.Click

        Me.checkKeepLast.Checked = False

        Me.awGraph1.MoveNextPage(True)

        Me.setupPageNavigation()

    End Sub

    Private Sub buttonMoveLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMoveLast.Click

        Me.awGraph1.MoveLastPage(True)

        Me.setupPageNavigation()

    End Sub

    Private Sub radioDataAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioDataAuto.CheckedChanged

        ' Leaving auto mode checks Stop, whose handler stops the timer. The auto and manual groups
        ' are enabled in opposition.
        If Not Me.radioDataAuto.Checked Then

            Me.radioDataAutoStop.Checked = True

        End If

        Me.group2.Enabled = Me.radioDataAuto.Checked
        Me.group3.Enabled = Not Me.radioDataAuto.Checked

    End Sub

    Private Sub radioDataAutoStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioDataAutoStart.CheckedChanged

        ' The interval box is locked while running because the timer reads it only here. For
        ' example, 1000 gives one point per second.
        Me.numericDataAutoInterval.Enabled = Not Me.radioDataAutoStart.Checked

        If Me.radioDataAutoStart.Checked Then

            Me.timer1.Interval = Convert.ToInt32(Me.numericDataAutoInterval.Value)

            Me.timer1.Start()

        Else

            Me.timer1.Stop()

        End If

    End Sub

    ''' <summary>
    ''' Each pair of radios is handled only through its first button. When that button is cleared,
    ''' its partner is forced on, so loading False for both from the ini store still leaves one
    ''' checked.
    ''' </summary>
    Private Sub radioCrossBorderTrue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioCrossBorderTrue.CheckedChanged

        If Not Me.radioCrossBorderTrue.Checked Then

            Me.radioCrossBorderFalse.Checked = True

        End If

        Me.awGraph1.CrossBorder = Me.radioCrossBorderTrue.Checked

    End Sub

    Private Sub radioColor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioColor1.CheckedChanged

        If Not Me.radioColor1.Checked Then

            Me.radioColor2.Checked = True

        End If

        ' SeriesColor(2) below needs at least three series.
        If Me.awGraph1.SeriesCount < 3 Then

            Me.awGraph1.SeriesCount = 3

        End If


        If Me.radioColor1.Checked Then

            ' White Background - Red, Blue, Green

            ' 系列の色
            Me.awGraph1.SeriesColor(0) = Color.Red
            Me.awGraph1.SeriesColor(1) = Color.Blue
            Me.awGraph1.SeriesColor(2) = Color.Green

            ' 全体の背景色
            Me.awGraph1.GraphAreaBackColor = Color.White
            ' プロット領域の背景色
            Me.awGraph1.PlotAreaBackColor = Color.White
            ' Value ラベルの色
            Me.awGraph1.ValueLabelColor = Color.Black
            ' Item ラベルの色
            Me.awGraph1.ItemLabelColor = Color.Black
            ' プロット領域の枠の色
            Me.awGraph1.PlotAreaBorderLineColor = Color.Gray
            ' Value 基準点の線の色
            Me.awGraph1.ValueBaseLineColor = Color.Gray

            ' Value スケール線の色
            Me.awGraph1.ValueScaleLineColor = Color.LightGray

            ' Item スケール線の色
            Me.awGraph1.ItemScaleLineColor = Color.LightGray

        Else

            ' Black Background - Magenta, Cyan, Lime

            ' 系列の色
            Me.awGraph1.SeriesColor(0) = Color.Magenta
            Me.awGraph1.SeriesColor(1) = Color.Cyan
            Me.awGraph1.SeriesColor(2) = Color.Lime

            ' 全体の背景色
            Me.awGraph1.GraphAreaBackColor = Color.Black
            ' プロット領域の背景色
            Me.awGraph1.PlotAreaBackColor = Color.Blue
            ' Value ラベルの色
            Me.awGraph1.ValueLabelColor = Color.White
            ' Item ラベルの色
            Me.awGraph1.ItemLabelColor = Color.White
            ' プロット領域の枠の色
            Me.awGraph1.PlotAreaBorderLineColor = Color.White
            ' Value 基準点の線の色
            Me.awGraph1.ValueBaseLineColor = Color.White
            ' Value スケール線の色
            Me.awGraph1.ValueScaleLineColor = Color.Silver
            ' Item スケール線の色
            Me.awGraph1.ItemScaleLineColor = Color.Silver

        End If

        ' The legend labels take the graph's series colours so they match the lines.
        Me.labelSeries1.BackColor = Me.awGraph1.SeriesColor(0)
        Me.labelSeries2.BackColor = Me.awGraph1.SeriesColor(1)
        Me.labelSeries3.BackColor = Me.awGraph1.SeriesColor(2)

    End Sub

    Private Sub radioValueRange1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioValueRange1.CheckedChanged

        If Not Me.radioValueRange1.Checked Then

            Me.radioValueRange2.Checked = True

        End If

        ' Range 1 spans -100..100 with a label every 20, which fits createAutoDataValue1's ±70
        ' limits. Range 2 spans -1..1 every 0.2, which fits the ±0.7 limits. timer1_Tick picks the
        ' generator from this same radio.
        If Me.radioValueRange1.Checked Then

            ' 値の最大値
            Me.awGraph1.MaxValue = 100
            ' 値の最小値
            Me.awGraph1.MinValue = -100

            ' Value ラベルの表示間隔
            Me.awGraph1.ValueLabelInterval = 20.0F
            ' Value スケール線の表示間隔
            Me.awGraph1.ValueScaleLineInterval = 20.0F

        Else

            ' 値の最大値
            Me.awGraph1.MaxValue = 1
            ' 値の最小値
            Me.awGraph1.MinValue = -1

            ' Value ラベルの表示間隔
            Me.awGraph1.ValueLabelInterval = 0.2F
            ' Value スケール線の表示間隔
            Me.awGraph1.ValueScaleLineInterval = 0.2F

        End If

    End Sub

    Private Sub radioItemRange1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioItemRange1.CheckedChanged

        If Not Me.radioItemRange1.Checked Then

            Me.radioItemRange2.Checked = True

        End If

        ' Range 1 puts 100 items on a page with a line and label every 10. Range 2 puts 10 on a
        ' page with every item labelled.
        If Me.radioItemRange1.Checked Then

            ' 改ページ間隔
            Me.awGraph1.PageBreakInterval = 100
            ' Item スケール線の表示間隔
            Me.awGraph1.ItemScaleLineInterval = 10
            ' Item ラベルの表示間隔
            Me.awGraph1.ItemLabelInterval = 10

        Else

            ' 改ページ間隔
            Me.awGraph1.PageBreakInterval = 10
            ' Item スケール線の表示間隔
            Me.awGraph1.ItemScaleLineInterval = 1
            ' Item ラベルの表示間隔
            Me.awGraph1.ItemLabelInterval = 1

        End If

        ' Going from 10 to 100 items per page lowers the page count, so a current page past the
        ' new end is moved to the last one.
        If Me.awGraph1.PageCount < Me.awGraph1.CurrentPageNumber Then

            Me.awGraph1.MovePage(Me.awGraph1.PageCount, True)

        End If

        Me.setupPageNavigation()

    End Sub

    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick

        ' The generator follows the value range, so generated points stay inside the displayed
        ' scale.
        If Me.radioValueRange1.Checked Then

            Me.createAutoDataValue1()

        Else

            Me.createAutoDataValue2()

        End If

    End Sub

#End Region

End Class
End Namespace
