/*
 * Exercises the GraphTB main window through reflection. The window type is loaded by name, and
 * each test starts it through FormDriver, sets its private controls through the dynamic Member
 * helper, and invokes its event handlers by name instead of clicking. Assertions then read the
 * AwGraph control, the page label, dialog texts and saved XML files. Several tests depend on item
 * range 2 giving ten items a page, so 25 items span three pages. FormWithData builds a shared data
 * set, and OpenPreview reads the image of a preview window and then closes that window.
 */
namespace CsTests
{
	using System;
	using System.Drawing;
	using System.IO;
	using System.Linq;
	using System.Reflection;
	using System.Windows.Forms;
	using System.Xml.Linq;
	using Telsano.Graph;
	using VbTests;
	using Xunit;

	/// <summary>
	/// What the C# trial program does, through its own FormMain and handlers.
	/// </summary>
	public class ProgramTests
	{
		/// <summary>
		/// Passing true to Type.GetType makes it throw if the GraphTB assembly or type cannot be
		/// loaded, so the class fails at type initialization rather than each test failing with a
		/// null reference later.
		/// </summary>
		static readonly Type MainForm = Type.GetType("GraphTB.FormMain, GraphTB", true);

		/// <summary>
		/// What this program writes as its AppName
		/// </summary>
		static readonly string ProductName = MainForm.Assembly.GetCustomAttribute<AssemblyProductAttribute>().Product;

		/// <summary>
		/// Returns dynamic so a control's properties, such as Checked, Enabled or Value, can be
		/// read and set without casting to its concrete type.
		/// </summary>
		static dynamic Member(object target, string name)
		{
			return FormDriver.Member(target, name);
		}

		/// <summary>
		/// Invokes a private method of the form by name and returns its result as object; callers
		/// cast it, for example to bool for writeData and readData.
		/// </summary>
		static object Call(object target, string name, params object[] args)
		{
			return FormDriver.CallPrivate(target, name, args);
		}

		[Fact]
		public void StartAsksWhetherToBeginAutomaticInput()
		{
			// Deleting the file named by FormDriver.IniFile makes this start run without choices
			// left by earlier tests.
			File.Delete(FormDriver.IniFile);
			Form form = (Form)Activator.CreateInstance(MainForm);
			// Answering Yes to the start-up question must switch on the timer and select automatic
			// start; the second start below answers No and leaves the timer off.
			Assert.Contains("Do you begin automatic input?", FormDriver.Answering(DialogResult.Yes, () => form.Show()));
			Assert.True(Member(form, "timer1").Enabled);
			Assert.True(Member(form, "radioDataAutoStart").Checked);
			form.Close();

			form = FormDriver.Start(MainForm, DialogResult.No);
			Assert.False(Member(form, "timer1").Enabled);
			form.Close();
		}

		[Fact]
		public void AutomaticInputAddsAnItemEachTick()
		{
			Form form = FormDriver.Start(MainForm);
			AwGraph graph = Member(form, "awGraph1");
			Member(form, "numericDataAutoInterval").Value = 100;
			Member(form, "radioDataAutoStart").Checked = true;
			Assert.Equal(100, Member(form, "timer1").Interval);
			// The ten-second deadline bounds the wait, and Application.DoEvents pumps messages so
			// the Windows Forms timer can tick on this thread.
			DateTime deadline = DateTime.Now.AddSeconds(10);
			while (graph.LastItemIndex < 1 && DateTime.Now < deadline)
			{
				Application.DoEvents();
			}
			Member(form, "radioDataAutoStop").Checked = true;
			Assert.False(Member(form, "timer1").Enabled);
			// Automatically added items are labelled with a time of the form hh:mm:ss.
			Assert.Matches(@"^\d\d:\d\d:\d\d$", graph.GetItemText(1));

			// With ten items a page, the ten direct ticks after the first two items bring the
			// graph to its second page, shown as "2  /  2".
			Member(form, "radioItemRange2").Checked = true;
			for (int tick = 0; tick < 10; tick++)
			{
				FormDriver.Handle(form, "timer1_Tick");
			}
			Assert.Equal("2  /  2", Member(form, "labelPageCount").Text);

			// Value range 2 must keep each of the three new values within -0.8 to 0.8.
			Member(form, "radioValueRange2").Checked = true;
			FormDriver.Handle(form, "timer1_Tick");
			for (int series = 0; series < 3; series++)
			{
				Assert.InRange(graph.GetValue(graph.LastItemIndex, series), -0.8f, 0.8f);
			}
			form.Close();
		}

		[Fact]
		public void ManualInputWritesOrClearsTheItem()
		{
			Form form = FormDriver.Start(MainForm);
			AwGraph graph = Member(form, "awGraph1");
			Member(form, "radioDataManual").Checked = true;
			Assert.True(Member(form, "group3").Enabled);

			// Series 1 and 2 of item 150 are pre-filled, so the NaN results below show that Set
			// cleared them: "abc" cannot be parsed and series 3 is unchecked.
			graph.SetValue(150, 1, 7, false);
			graph.SetValue(150, 2, 7, false);
			Member(form, "numericSetIndex").Value = 150;
			Member(form, "textSeries1").Text = "12.5";
			Member(form, "textSeries2").Text = "abc";
			Member(form, "checkSeries3").Checked = false;
			Member(form, "textItemText").Text = "noon";
			FormDriver.Handle(form, "buttonSet_Click");

			Assert.Equal(12.5f, graph.GetValue(150, 0));
			Assert.True(float.IsNaN(graph.GetValue(150, 1)));
			Assert.True(float.IsNaN(graph.GetValue(150, 2)));
			Assert.Equal("noon", graph.GetItemText(150));
			Assert.Equal("2  /  2", Member(form, "labelPageCount").Text);
			form.Close();
		}

		[Fact]
		public void ResetEmptiesTheGraphAndRestartsTheWalks()
		{
			Form form = FormDriver.Start(MainForm);
			AwGraph graph = Member(form, "awGraph1");
			// Thirty ticks fill the graph before the reset, so the checks that follow show the
			// reset emptied it, with LastItemIndex at -1 and one page.
			for (int tick = 0; tick < 30; tick++)
			{
				FormDriver.Handle(form, "timer1_Tick");
			}
			FormDriver.Handle(form, "buttonReset_Click");
			Assert.Equal(-1, graph.LastItemIndex);
			Assert.Equal("1  /  1", Member(form, "labelPageCount").Text);

			FormDriver.Handle(form, "timer1_Tick");
			Assert.Equal(0, graph.LastItemIndex);
			// The first tick after a reset lands within 39 to 61 for series 0 and -61 to -39 for
			// series 2.
			Assert.InRange(graph.GetValue(0, 0), 39f, 61f);
			Assert.InRange(graph.GetValue(0, 2), -61f, -39f);
			form.Close();
		}

		[Fact]
		public void PageButtonsMoveWithinThePages()
		{
			Form form = FormDriver.Start(MainForm);
			AwGraph graph = Member(form, "awGraph1");
			CheckBox keepLast = Member(form, "checkKeepLast");
			Member(form, "radioItemRange2").Checked = true;
			// A value at index 24 makes 25 items, and at ten a page that is three pages: 0–9,
			// 10–19 and 20–24.
			graph.SetValue(24, 0, 1, false);

			FormDriver.Handle(form, "buttonMoveLast_Click");
			Assert.Equal("3  /  3", Member(form, "labelPageCount").Text);
			Assert.True(keepLast.Checked);
			// Next on the last page stays at "3  /  3" but clears checkKeepLast. Previous also
			// clears it. Previous on page 1 stays at page 1.
			FormDriver.Handle(form, "buttonMoveNext_Click");
			Assert.Equal("3  /  3", Member(form, "labelPageCount").Text);
			Assert.False(keepLast.Checked);

			keepLast.Checked = true;
			FormDriver.Handle(form, "buttonMovePrevious_Click");
			Assert.Equal("2  /  3", Member(form, "labelPageCount").Text);
			Assert.False(keepLast.Checked);
			FormDriver.Handle(form, "buttonMoveFirst_Click");
			FormDriver.Handle(form, "buttonMovePrevious_Click");
			Assert.Equal("1  /  3", Member(form, "labelPageCount").Text);
			form.Close();
		}

		[Fact]
		public void OptionsRedrawTheGraph()
		{
			Form form = FormDriver.Start(MainForm);
			AwGraph graph = Member(form, "awGraph1");
			Image before = graph.DisplayPanel.Image;
			Member(form, "radioCrossBorderFalse").Checked = true;
			Assert.False(graph.CrossBorder);
			Assert.NotSame(before, graph.DisplayPanel.Image);

			Member(form, "radioColor2").Checked = true;
			Assert.Equal(Color.Magenta, Member(form, "labelSeries1").BackColor);
			// More than 50,000 blue pixels must appear once colour scheme 2 is chosen.
			Assert.True(FormDriver.CountColor(graph.DisplayPanel.Image, Color.Blue) > 50000);

			Member(form, "radioValueRange2").Checked = true;
			Assert.Equal(1f, graph.MaxValue);
			Assert.Equal(0.2f, graph.ValueScaleLineInterval);

			Member(form, "radioItemRange2").Checked = true;
			graph.SetValue(24, 0, 1, false);
			FormDriver.Handle(form, "buttonMoveLast_Click");
			// Item range 1 fits all 25 items on one page, so the label drops back to "1  /  1"
			// from page 3.
			Member(form, "radioItemRange1").Checked = true;
			Assert.Equal("1  /  1", Member(form, "labelPageCount").Text);
			form.Close();
		}

		[Fact]
		public void ChoicesSurviveClosingAndStartingAgain()
		{
			string[] choices = { "radioDataManual", "radioCrossBorderFalse", "radioColor2", "radioValueRange2", "radioItemRange2", "radioPreview2" };
			Form form = FormDriver.Start(MainForm);
			foreach (string choice in choices)
			{
				Member(form, choice).Checked = true;
			}
			// NumericUpDown.Value is decimal, hence the 500m in the comparison after restart.
			Member(form, "numericDataAutoInterval").Value = 500;
			form.Close();

			form = FormDriver.Restart(MainForm);
			foreach (string choice in choices)
			{
				Assert.True(Member(form, choice).Checked, choice);
			}
			Assert.Equal(500m, Member(form, "numericDataAutoInterval").Value);
			// Restoring item range 2 must also restore the graph's PageBreakInterval of ten.
			Assert.Equal(10, Member(form, "awGraph1").PageBreakInterval);
			form.Close();
		}

		[Fact]
		public void HelpMenuAndExit()
		{
			Form form = FormDriver.Start(MainForm);
			Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(MainForm.Assembly.Location), "Readme_En.txt")));
			Assert.Contains("Readme file is not found.", FormDriver.Answering(DialogResult.OK, () => FormDriver.Handle(form, "menuHelpReadme_Click")));
			Assert.Equal("", FormDriver.Answering(DialogResult.OK, () => FormDriver.Handle(form, "menuHelpWebsite_Click")));
			Assert.Contains("Standard Edition", FormDriver.Answering(DialogResult.OK, () => FormDriver.Handle(form, "menuHelpAbout_Click")));

			FormDriver.Handle(form, "menuFileExit_Click");
			Assert.True(form.IsDisposed);
		}

		[Fact]
		public void StandardEditionKeepsOpenSaveAndPreviewDisabled()
		{
			Form form = FormDriver.Start(MainForm);
			foreach (string control in new[] { "menuFileOpen", "menuFileSave", "buttonPreview", "group8" })
			{
				Assert.False(Member(form, control).Enabled, control);
			}
			form.Close();
		}

		/// <summary>
		/// A main window with ten items a page and 25 items from the timer, one value cleared.
		/// </summary>
		static Form FormWithData()
		{
			Form form = FormDriver.Start(MainForm);
			Member(form, "radioItemRange2").Checked = true;
			for (int tick = 0; tick < 25; tick++)
			{
				FormDriver.Handle(form, "timer1_Tick");
			}
			Member(form, "awGraph1").ClearValue(5, 1, false);
			return form;
		}

		[Fact]
		public void SaveAndOpenKeepValuesGapsAndTexts()
		{
			Form form = FormWithData();
			AwGraph saved = Member(form, "awGraph1");
			string fileName = Path.GetTempFileName();
			Assert.True((bool)Call(form, "writeData", fileName));
			XElement data = XDocument.Load(fileName).Root;
			Assert.Equal(ProductName, data.Element("AppName").Value);
			Assert.Equal(25, data.Element("Data").Elements("d").Count());
			// Each d row is the item text, a tab, then the three values joined by commas. The
			// cleared value leaves an empty field, as in "text\tv0,,v2".
			Assert.Equal(saved.GetItemText(5) + "\t" + saved.GetValue(5, 0) + ",," + saved.GetValue(5, 2), data.Element("Data").Elements("d").ElementAt(5).Value);
			// An empty path and a path that treats the temporary file as a folder must both make
			// writeData return false.
			Assert.False((bool)Call(form, "writeData", ""));
			Assert.False((bool)Call(form, "writeData", Path.Combine(fileName, "no-folder", "data.xml")));

			Form opened = FormDriver.Start(MainForm);
			Member(opened, "radioItemRange2").Checked = true;
			Assert.True((bool)Call(opened, "readData", fileName));
			// setupPageNavigation is called after readData so the page label counts the 25 opened
			// items: "1  /  3".
			Call(opened, "setupPageNavigation");
			AwGraph graph = Member(opened, "awGraph1");
			for (int item = 0; item < 25; item++)
			{
				Assert.Equal(saved.GetItemText(item), graph.GetItemText(item));
				for (int series = 0; series < 3; series++)
				{
					Assert.Equal(saved.GetValue(item, series).ToString(), graph.GetValue(item, series).ToString());
				}
			}
			Assert.Equal("1  /  3", Member(opened, "labelPageCount").Text);

			// A culture with a decimal comma saves and opens the same values.
			System.Globalization.CultureInfo culture = System.Threading.Thread.CurrentThread.CurrentCulture;
			// The de-DE culture writes decimals with a comma, the same character that separates
			// values in a row. The round trip must still give three series and equal values for
			// all 75 cells.
			System.Threading.Thread.CurrentThread.CurrentCulture = new System.Globalization.CultureInfo("de-DE");
			try
			{
				Call(form, "writeData", fileName);
				Assert.True((bool)Call(opened, "readData", fileName));
				Assert.Equal(3, graph.SeriesCount);
				// Each n maps to item n / 3 and series n % 3; for example, n = 7 gives item 2,
				// series 1.
				Assert.Equal(Enumerable.Range(0, 75).Select(n => saved.GetValue(n / 3, n % 3).ToString()), Enumerable.Range(0, 75).Select(n => graph.GetValue(n / 3, n % 3).ToString()));
			}
			finally
			{
				// The culture is restored in finally so later tests run under the original one
				// even if an assertion fails.
				System.Threading.Thread.CurrentThread.CurrentCulture = culture;
			}
			form.Close();
			opened.Close();
		}

		[Fact]
		public void OpenRefusesOtherFiles()
		{
			Form form = FormDriver.Start(MainForm);
			AwGraph graph = Member(form, "awGraph1");
			// An empty middle field opens as NaN, while the third field opens as 3.
			Assert.True((bool)Call(form, "readData", DataFile(ProductName, "1.40", "t\t1,,3")));
			Assert.True(float.IsNaN(graph.GetValue(0, 1)));
			Assert.Equal(3f, graph.GetValue(0, 2));

			// A different AppName, DataVersion 1.30, a row without a tab, a file that is not XML
			// and an empty path must each make readData return false.
			Assert.False((bool)Call(form, "readData", DataFile("Another", "1.40", "t\t1")));
			Assert.False((bool)Call(form, "readData", DataFile(ProductName, "1.30", "t\t1")));
			Assert.False((bool)Call(form, "readData", DataFile(ProductName, "1.40", "no tab")));
			string notXml = Path.GetTempFileName();
			File.WriteAllText(notXml, "t\t1,2,3");
			Assert.False((bool)Call(form, "readData", notXml));
			Assert.False((bool)Call(form, "readData", ""));
			// With Cancel answered, the dialog texts returned for Open and Save must start with
			// "Open" and "Save".
			Assert.StartsWith("Open", FormDriver.Answering(DialogResult.Cancel, () => FormDriver.Handle(form, "menuFileOpen_Click")));
			Assert.StartsWith("Save", FormDriver.Answering(DialogResult.Cancel, () => FormDriver.Handle(form, "menuFileSave_Click")));
			form.Close();
		}

		static string DataFile(string appName, string version, string row)
		{
			string fileName = Path.GetTempFileName();
			File.WriteAllText(fileName, "<AppData><AppName>" + appName + "</AppName><DataVersion>" + version + "</DataVersion><Data><d>" + row + "</d></Data></AppData>");
			return fileName;
		}

		[Fact]
		public void PreviewOpensTheChosenStyle()
		{
			Form form = FormWithData();
			// FormWithData leaves the graph on page 3 of 3, so Previous moves to page 2 before the
			// preview.
			FormDriver.Handle(form, "buttonMovePrevious_Click");
			FormDriver.Handle(form, "buttonPreview_Click");
			Assert.Equal(new Size(1100, 850), OpenPreview("FormPreview01").Size);

			Member(form, "radioPreview2").Checked = true;
			FormDriver.Handle(form, "buttonPreview_Click");
			Image sheet = OpenPreview("FormPreview02");
			// More than 100 red pixels must fall within the 850 by 550 area that starts 550 pixels
			// down the sheet.
			Assert.True(FormDriver.CountColor(sheet, Color.Red, new Rectangle(0, 550, 850, 550)) > 100);
			form.Close();
		}

		/// <summary>
		/// The sheet of the open preview window of that class, which is closed.
		/// </summary>
		static Image OpenPreview(string className)
		{
			// Single throws unless exactly one open form has that class name.
			Form preview = Application.OpenForms.Cast<Form>().Single(f => f.GetType().Name == className);
			// The preview's first control is cast to PictureBox, and its image is taken before the
			// window is closed.
			Image sheet = ((PictureBox)preview.Controls[0]).Image;
			preview.Close();
			return sheet;
		}
	}
}
