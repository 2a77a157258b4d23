/*
 * A Windows Forms window that feeds a three-series line graph (awGraph1) with values that are
 * either generated on a timer as bounded random walks or typed in for a chosen item position, lets
 * the user page through the graph, and saves or loads the plotted items as an XML file.
 * _entryItemIndex is shared by the generators, writeData and readData: it is the next position the
 * timer fills and the number of items saved or loaded. The _currentItemValue fields carry each
 * walk from one tick to the next. Radio buttons push display settings into the graph when they
 * change; AwIni stores their state when the window closes and restores it when it loads. Each data
 * change ends by calling UpdateDisplayPanel and then setupPageNavigation.
 */
namespace GraphTB
{
	using System;
	using System.Drawing;
	using System.ComponentModel;
	using System.Windows.Forms;
	using System.IO;
	using System.Xml;
	using Telsano.IO;
	using Telsano.Setting;
	using Telsano.Graph;

	/// <summary>
	/// FormMain の概要の説明です。
	/// </summary>
	public class FormMain : System.Windows.Forms.Form
	{
		/// <summary>
		/// The first three navigation buttons also clear checkKeepLast; the last one leaves it as
		/// it is.
		/// </summary>
		private System.Windows.Forms.Button	buttonMoveFirst;
		private System.Windows.Forms.Button	buttonMovePrevious;
		private System.Windows.Forms.Button	buttonMoveNext;
		private System.Windows.Forms.Button	buttonMoveLast;
		/// <summary>
		/// Shows the current page and the page count; only setupPageNavigation rewrites it.
		/// </summary>
		private System.Windows.Forms.Label	labelPageCount;
		private System.Windows.Forms.Panel	panelNavi;
		private System.Windows.Forms.Panel		panelPageNumCount;
		private System.Windows.Forms.TextBox	textSeries1;
		private System.Windows.Forms.TextBox	textSeries2;
		private System.Windows.Forms.TextBox	textSeries3;
		private System.Windows.Forms.CheckBox	checkSeries1;
		private System.Windows.Forms.CheckBox	checkSeries2;
		private System.Windows.Forms.CheckBox	checkSeries3;
		/// <summary>
		/// When checked, each new point from the timer or from Input moves the graph to its last
		/// page.
		/// </summary>
		private System.Windows.Forms.CheckBox	checkKeepLast;
		/// <summary>
		/// Drives automatic input; its Interval is copied from numericDataAutoInterval only when
		/// Start becomes checked.
		/// </summary>
		private System.Windows.Forms.Timer		timer1;
		private Telsano.Graph.AwGraph		awGraph1;
		private System.Windows.Forms.Button		buttonReset;
		private System.Windows.Forms.RadioButton	radioDataManual;
		private System.Windows.Forms.RadioButton	radioDataAuto;
		private System.Windows.Forms.RadioButton radioDataAutoStop;
		private System.Windows.Forms.RadioButton radioDataAutoStart;
		private System.Windows.Forms.GroupBox group3;
		private System.Windows.Forms.GroupBox group1;
		private System.Windows.Forms.GroupBox group2;
		private System.Windows.Forms.NumericUpDown numericDataAutoInterval;
		private System.Windows.Forms.MainMenu mainMenu1;
		private System.Windows.Forms.MenuItem menuFile;
		private System.Windows.Forms.MenuItem menuFileExit;
		private System.Windows.Forms.MenuItem menuHelp;
		private System.Windows.Forms.MenuItem menuHelpReadme;
		private System.Windows.Forms.MenuItem menuHelpAbout;
		private System.Windows.Forms.Button buttonPreview;
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.MenuItem menuFileOpen;
		private System.Windows.Forms.MenuItem menuFileSave;
		private System.Windows.Forms.MenuItem menuFileLine1;
		private System.Windows.Forms.Panel panel3;
		private System.Windows.Forms.GroupBox group5;
		private System.Windows.Forms.GroupBox group4;
		private System.Windows.Forms.RadioButton radioCrossBorderFalse;
		private System.Windows.Forms.RadioButton radioCrossBorderTrue;
		private System.Windows.Forms.RadioButton radioColor2;
		private System.Windows.Forms.RadioButton radioColor1;
		private System.Windows.Forms.Label labelSeries1;
		private System.Windows.Forms.Label labelSeries2;
		private System.Windows.Forms.Label labelSeries3;
		private System.Windows.Forms.TextBox textItemText;
		private System.Windows.Forms.GroupBox group8;
		private System.Windows.Forms.GroupBox group7;
		private System.Windows.Forms.GroupBox group6;
		private System.Windows.Forms.Label label3;
		private System.Windows.Forms.Label label2;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.RadioButton radioPreview2;
		private System.Windows.Forms.RadioButton radioPreview1;
		private System.Windows.Forms.RadioButton radioItemRange2;
		private System.Windows.Forms.RadioButton radioItemRange1;
		private System.Windows.Forms.RadioButton radioValueRange2;
		private System.Windows.Forms.RadioButton radioValueRange1;
		private System.Windows.Forms.Label label4;
		private System.Windows.Forms.Button buttonSet;
		/// <summary>
		/// Item position that Input writes to; the designer caps it at 99999 and leaves the minimum
		/// at 0.
		/// </summary>
		private System.Windows.Forms.NumericUpDown numericSetIndex;
		private System.Windows.Forms.MenuItem menuHelpWebsite;
		/// <summary>
		/// 必要なデザイナ変数です。
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		/// <summary>
		/// 使用されているリソースに後処理を実行します。
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Managed components, including timer1, which was created inside components, are
			// released only on an explicit Dispose and not from the finalizer.
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows フォーム デザイナで生成されたコード 
		/// <summary>
		/// デザイナ サポートに必要なメソッドです。このメソッドの内容を
		/// コード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(FormMain));
			this.buttonMoveFirst = new System.Windows.Forms.Button();
			this.buttonMovePrevious = new System.Windows.Forms.Button();
			this.buttonMoveNext = new System.Windows.Forms.Button();
			this.buttonMoveLast = new System.Windows.Forms.Button();
			this.panel1 = new System.Windows.Forms.Panel();
			this.buttonPreview = new System.Windows.Forms.Button();
			this.awGraph1 = new Telsano.Graph.AwGraph();
			this.panelNavi = new System.Windows.Forms.Panel();
			this.panelPageNumCount = new System.Windows.Forms.Panel();
			this.labelPageCount = new System.Windows.Forms.Label();
			this.checkKeepLast = new System.Windows.Forms.CheckBox();
			this.buttonReset = new System.Windows.Forms.Button();
			this.textSeries1 = new System.Windows.Forms.TextBox();
			this.textSeries2 = new System.Windows.Forms.TextBox();
			this.textSeries3 = new System.Windows.Forms.TextBox();
			this.buttonSet = new System.Windows.Forms.Button();
			this.checkSeries1 = new System.Windows.Forms.CheckBox();
			this.checkSeries2 = new System.Windows.Forms.CheckBox();
			this.checkSeries3 = new System.Windows.Forms.CheckBox();
			this.labelSeries1 = new System.Windows.Forms.Label();
			this.labelSeries2 = new System.Windows.Forms.Label();
			this.labelSeries3 = new System.Windows.Forms.Label();
			this.panel2 = new System.Windows.Forms.Panel();
			this.group3 = new System.Windows.Forms.GroupBox();
			this.numericSetIndex = new System.Windows.Forms.NumericUpDown();
			this.label4 = new System.Windows.Forms.Label();
			this.label3 = new System.Windows.Forms.Label();
			this.textItemText = new System.Windows.Forms.TextBox();
			this.group1 = new System.Windows.Forms.GroupBox();
			this.label1 = new System.Windows.Forms.Label();
			this.radioDataManual = new System.Windows.Forms.RadioButton();
			this.radioDataAuto = new System.Windows.Forms.RadioButton();
			this.group2 = new System.Windows.Forms.GroupBox();
			this.radioDataAutoStop = new System.Windows.Forms.RadioButton();
			this.radioDataAutoStart = new System.Windows.Forms.RadioButton();
			this.numericDataAutoInterval = new System.Windows.Forms.NumericUpDown();
			this.label2 = new System.Windows.Forms.Label();
			this.timer1 = new System.Windows.Forms.Timer(this.components);
			this.mainMenu1 = new System.Windows.Forms.MainMenu();
			this.menuFile = new System.Windows.Forms.MenuItem();
			this.menuFileOpen = new System.Windows.Forms.MenuItem();
			this.menuFileSave = new System.Windows.Forms.MenuItem();
			this.menuFileLine1 = new System.Windows.Forms.MenuItem();
			this.menuFileExit = new System.Windows.Forms.MenuItem();
			this.menuHelp = new System.Windows.Forms.MenuItem();
			this.menuHelpReadme = new System.Windows.Forms.MenuItem();
			this.menuHelpWebsite = new System.Windows.Forms.MenuItem();
			this.menuHelpAbout = new System.Windows.Forms.MenuItem();
			this.panel3 = new System.Windows.Forms.Panel();
			this.group8 = new System.Windows.Forms.GroupBox();
			this.radioPreview2 = new System.Windows.Forms.RadioButton();
			this.radioPreview1 = new System.Windows.Forms.RadioButton();
			this.group4 = new System.Windows.Forms.GroupBox();
			this.radioCrossBorderFalse = new System.Windows.Forms.RadioButton();
			this.radioCrossBorderTrue = new System.Windows.Forms.RadioButton();
			this.group5 = new System.Windows.Forms.GroupBox();
			this.radioColor2 = new System.Windows.Forms.RadioButton();
			this.radioColor1 = new System.Windows.Forms.RadioButton();
			this.group7 = new System.Windows.Forms.GroupBox();
			this.radioItemRange2 = new System.Windows.Forms.RadioButton();
			this.radioItemRange1 = new System.Windows.Forms.RadioButton();
			this.group6 = new System.Windows.Forms.GroupBox();
			this.radioValueRange2 = new System.Windows.Forms.RadioButton();
			this.radioValueRange1 = new System.Windows.Forms.RadioButton();
			this.panel1.SuspendLayout();
			this.panelNavi.SuspendLayout();
			this.panelPageNumCount.SuspendLayout();
			this.panel2.SuspendLayout();
			this.group3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.numericSetIndex)).BeginInit();
			this.group1.SuspendLayout();
			this.group2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.numericDataAutoInterval)).BeginInit();
			this.panel3.SuspendLayout();
			this.group8.SuspendLayout();
			this.group4.SuspendLayout();
			this.group5.SuspendLayout();
			this.group7.SuspendLayout();
			this.group6.SuspendLayout();
			this.SuspendLayout();

			this.buttonMoveFirst.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonMoveFirst.Location = new System.Drawing.Point(10, 0);
			this.buttonMoveFirst.Name = "buttonMoveFirst";
			this.buttonMoveFirst.Size = new System.Drawing.Size(28, 24);
			this.buttonMoveFirst.TabIndex = 0;
			this.buttonMoveFirst.Text = "<<";
			this.buttonMoveFirst.Click += new System.EventHandler(this.buttonMoveFirst_Click);
			this.buttonMovePrevious.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonMovePrevious.Location = new System.Drawing.Point(38, 0);
			this.buttonMovePrevious.Name = "buttonMovePrevious";
			this.buttonMovePrevious.Size = new System.Drawing.Size(28, 24);
			this.buttonMovePrevious.TabIndex = 1;
			this.buttonMovePrevious.Text = "<";
			this.buttonMovePrevious.Click += new System.EventHandler(this.buttonMovePrevious_Click);
			this.buttonMoveNext.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonMoveNext.Location = new System.Drawing.Point(175, 0);
			this.buttonMoveNext.Name = "buttonMoveNext";
			this.buttonMoveNext.Size = new System.Drawing.Size(28, 24);
			this.buttonMoveNext.TabIndex = 3;
			this.buttonMoveNext.Text = ">";
			this.buttonMoveNext.Click += new System.EventHandler(this.buttonMoveNext_Click);
			this.buttonMoveLast.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonMoveLast.Location = new System.Drawing.Point(203, 0);
			this.buttonMoveLast.Name = "buttonMoveLast";
			this.buttonMoveLast.Size = new System.Drawing.Size(28, 24);
			this.buttonMoveLast.TabIndex = 4;
			this.buttonMoveLast.Text = ">>";
			this.buttonMoveLast.Click += new System.EventHandler(this.buttonMoveLast_Click);
			this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel1.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.buttonPreview,
			this.awGraph1,
			this.panelNavi,
			this.checkKeepLast,
			this.buttonReset});
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(743, 370);
			this.panel1.TabIndex = 0;
			this.buttonPreview.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonPreview.Location = new System.Drawing.Point(15, 330);
			this.buttonPreview.Name = "buttonPreview";
			this.buttonPreview.Size = new System.Drawing.Size(80, 24);
			this.buttonPreview.TabIndex = 1;
			this.buttonPreview.Text = "Preview";
			this.buttonPreview.Click += new System.EventHandler(this.buttonPreview_Click);
			this.awGraph1.Location = new System.Drawing.Point(15, 15);
			this.awGraph1.Name = "awGraph1";
			this.awGraph1.SeriesCount = 1;
			this.awGraph1.Size = new System.Drawing.Size(710, 300);
			this.awGraph1.TabIndex = 0;
			this.panelNavi.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.panelPageNumCount,
			this.buttonMovePrevious,
			this.buttonMoveLast,
			this.buttonMoveFirst,
			this.buttonMoveNext});
			this.panelNavi.Location = new System.Drawing.Point(251, 330);
			this.panelNavi.Name = "panelNavi";
			this.panelNavi.Size = new System.Drawing.Size(240, 24);
			this.panelNavi.TabIndex = 3;
			this.panelPageNumCount.BackColor = System.Drawing.SystemColors.Window;
			this.panelPageNumCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panelPageNumCount.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.labelPageCount});
			this.panelPageNumCount.Location = new System.Drawing.Point(70, 0);
			this.panelPageNumCount.Name = "panelPageNumCount";
			this.panelPageNumCount.Size = new System.Drawing.Size(100, 24);
			this.panelPageNumCount.TabIndex = 2;
			this.labelPageCount.BackColor = System.Drawing.SystemColors.Window;
			this.labelPageCount.Location = new System.Drawing.Point(8, 5);
			this.labelPageCount.Name = "labelPageCount";
			this.labelPageCount.Size = new System.Drawing.Size(80, 12);
			this.labelPageCount.TabIndex = 0;
			this.labelPageCount.Text = "1  /  1";
			this.labelPageCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.checkKeepLast.Checked = true;
			this.checkKeepLast.CheckState = System.Windows.Forms.CheckState.Checked;
			this.checkKeepLast.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.checkKeepLast.Location = new System.Drawing.Point(510, 334);
			this.checkKeepLast.Name = "checkKeepLast";
			this.checkKeepLast.Size = new System.Drawing.Size(225, 16);
			this.checkKeepLast.TabIndex = 4;
			this.checkKeepLast.Text = "Keep Last Page";
			this.buttonReset.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonReset.Location = new System.Drawing.Point(105, 330);
			this.buttonReset.Name = "buttonReset";
			this.buttonReset.Size = new System.Drawing.Size(80, 24);
			this.buttonReset.TabIndex = 2;
			this.buttonReset.Text = "Reset";
			this.buttonReset.Click += new System.EventHandler(this.buttonReset_Click);
			this.textSeries1.ImeMode = System.Windows.Forms.ImeMode.Disable;
			this.textSeries1.Location = new System.Drawing.Point(70, 25);
			this.textSeries1.Name = "textSeries1";
			this.textSeries1.Size = new System.Drawing.Size(45, 19);
			this.textSeries1.TabIndex = 2;
			this.textSeries1.Text = "50.0";
			this.textSeries1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.textSeries2.ImeMode = System.Windows.Forms.ImeMode.Disable;
			this.textSeries2.Location = new System.Drawing.Point(70, 50);
			this.textSeries2.Name = "textSeries2";
			this.textSeries2.Size = new System.Drawing.Size(45, 19);
			this.textSeries2.TabIndex = 5;
			this.textSeries2.Text = "0.0";
			this.textSeries2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.textSeries3.ImeMode = System.Windows.Forms.ImeMode.Disable;
			this.textSeries3.Location = new System.Drawing.Point(70, 75);
			this.textSeries3.Name = "textSeries3";
			this.textSeries3.Size = new System.Drawing.Size(45, 19);
			this.textSeries3.TabIndex = 8;
			this.textSeries3.Text = "-50.0";
			this.textSeries3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.buttonSet.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.buttonSet.Location = new System.Drawing.Point(265, 64);
			this.buttonSet.Name = "buttonSet";
			this.buttonSet.Size = new System.Drawing.Size(60, 24);
			this.buttonSet.TabIndex = 13;
			this.buttonSet.Text = "Input";
			this.buttonSet.Click += new System.EventHandler(this.buttonSet_Click);
			this.checkSeries1.Checked = true;
			this.checkSeries1.CheckState = System.Windows.Forms.CheckState.Checked;
			this.checkSeries1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.checkSeries1.Location = new System.Drawing.Point(50, 26);
			this.checkSeries1.Name = "checkSeries1";
			this.checkSeries1.Size = new System.Drawing.Size(16, 16);
			this.checkSeries1.TabIndex = 1;
			this.checkSeries1.CheckedChanged += new System.EventHandler(this.checkSeries1_CheckedChanged);
			this.checkSeries2.Checked = true;
			this.checkSeries2.CheckState = System.Windows.Forms.CheckState.Checked;
			this.checkSeries2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.checkSeries2.Location = new System.Drawing.Point(50, 51);
			this.checkSeries2.Name = "checkSeries2";
			this.checkSeries2.Size = new System.Drawing.Size(16, 16);
			this.checkSeries2.TabIndex = 4;
			this.checkSeries2.CheckedChanged += new System.EventHandler(this.checkSeries2_CheckedChanged);
			this.checkSeries3.Checked = true;
			this.checkSeries3.CheckState = System.Windows.Forms.CheckState.Checked;
			this.checkSeries3.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.checkSeries3.Location = new System.Drawing.Point(50, 76);
			this.checkSeries3.Name = "checkSeries3";
			this.checkSeries3.Size = new System.Drawing.Size(16, 16);
			this.checkSeries3.TabIndex = 7;
			this.checkSeries3.CheckedChanged += new System.EventHandler(this.checkSeries3_CheckedChanged);
			this.labelSeries1.BackColor = System.Drawing.Color.Red;
			this.labelSeries1.Location = new System.Drawing.Point(20, 32);
			this.labelSeries1.Name = "labelSeries1";
			this.labelSeries1.Size = new System.Drawing.Size(20, 5);
			this.labelSeries1.TabIndex = 0;
			this.labelSeries1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.labelSeries2.BackColor = System.Drawing.Color.Blue;
			this.labelSeries2.Location = new System.Drawing.Point(20, 57);
			this.labelSeries2.Name = "labelSeries2";
			this.labelSeries2.Size = new System.Drawing.Size(20, 5);
			this.labelSeries2.TabIndex = 3;
			this.labelSeries2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.labelSeries3.BackColor = System.Drawing.Color.Green;
			this.labelSeries3.Location = new System.Drawing.Point(20, 82);
			this.labelSeries3.Name = "labelSeries3";
			this.labelSeries3.Size = new System.Drawing.Size(20, 5);
			this.labelSeries3.TabIndex = 6;
			this.labelSeries3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel2.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.group3,
			this.group1,
			this.group2});
			this.panel2.Location = new System.Drawing.Point(0, 371);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(743, 137);
			this.panel2.TabIndex = 1;
			this.group3.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.numericSetIndex,
			this.label4,
			this.label3,
			this.textItemText,
			this.labelSeries1,
			this.textSeries3,
			this.labelSeries2,
			this.labelSeries3,
			this.buttonSet,
			this.textSeries2,
			this.checkSeries1,
			this.textSeries1,
			this.checkSeries2,
			this.checkSeries3});
			this.group3.Enabled = false;
			this.group3.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group3.Location = new System.Drawing.Point(385, 15);
			this.group3.Name = "group3";
			this.group3.Size = new System.Drawing.Size(340, 105);
			this.group3.TabIndex = 2;
			this.group3.TabStop = false;
			this.group3.Text = "Manual Input";
			this.numericSetIndex.Location = new System.Drawing.Point(200, 67);

			this.numericSetIndex.Maximum = new System.Decimal(new int[] {
																			99999,
																			0,
																			0,
																			0});
			this.numericSetIndex.Name = "numericSetIndex";
			this.numericSetIndex.Size = new System.Drawing.Size(55, 19);
			this.numericSetIndex.TabIndex = 12;
			this.numericSetIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.label4.Location = new System.Drawing.Point(120, 67);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(75, 19);
			this.label4.TabIndex = 11;
			this.label4.Text = "Item Position";
			this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			this.label3.Location = new System.Drawing.Point(120, 32);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(75, 19);
			this.label3.TabIndex = 9;
			this.label3.Text = "Item Value";
			this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			this.textItemText.Location = new System.Drawing.Point(200, 32);
			this.textItemText.Name = "textItemText";
			this.textItemText.Size = new System.Drawing.Size(125, 19);
			this.textItemText.TabIndex = 10;
			this.textItemText.Text = "";
			this.textItemText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.group1.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.label1,
			this.radioDataManual,
			this.radioDataAuto});
			this.group1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group1.Location = new System.Drawing.Point(15, 15);
			this.group1.Name = "group1";
			this.group1.Size = new System.Drawing.Size(165, 105);
			this.group1.TabIndex = 0;
			this.group1.TabStop = false;
			this.group1.Text = "Input Type";
			this.label1.Location = new System.Drawing.Point(26, 45);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(130, 19);
			this.label1.TabIndex = 1;
			this.label1.Text = "(Random Value)";
			this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			this.radioDataManual.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioDataManual.Location = new System.Drawing.Point(20, 70);
			this.radioDataManual.Name = "radioDataManual";
			this.radioDataManual.Size = new System.Drawing.Size(135, 20);
			this.radioDataManual.TabIndex = 2;
			this.radioDataManual.Text = "Manual Input";
			this.radioDataAuto.Checked = true;
			this.radioDataAuto.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioDataAuto.Location = new System.Drawing.Point(20, 25);
			this.radioDataAuto.Name = "radioDataAuto";
			this.radioDataAuto.Size = new System.Drawing.Size(135, 20);
			this.radioDataAuto.TabIndex = 0;
			this.radioDataAuto.TabStop = true;
			this.radioDataAuto.Text = "Automatic Input";
			this.radioDataAuto.CheckedChanged += new System.EventHandler(this.radioDataAuto_CheckedChanged);
			this.group2.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.radioDataAutoStop,
			this.radioDataAutoStart,
			this.numericDataAutoInterval,
			this.label2});
			this.group2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group2.Location = new System.Drawing.Point(195, 15);
			this.group2.Name = "group2";
			this.group2.Size = new System.Drawing.Size(175, 105);
			this.group2.TabIndex = 1;
			this.group2.TabStop = false;
			this.group2.Text = "Automatic Input";
			this.radioDataAutoStop.Appearance = System.Windows.Forms.Appearance.Button;
			this.radioDataAutoStop.Checked = true;
			this.radioDataAutoStop.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioDataAutoStop.Location = new System.Drawing.Point(93, 61);
			this.radioDataAutoStop.Name = "radioDataAutoStop";
			this.radioDataAutoStop.Size = new System.Drawing.Size(60, 24);
			this.radioDataAutoStop.TabIndex = 3;
			this.radioDataAutoStop.TabStop = true;
			this.radioDataAutoStop.Text = "Stop";
			this.radioDataAutoStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.radioDataAutoStart.Appearance = System.Windows.Forms.Appearance.Button;
			this.radioDataAutoStart.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioDataAutoStart.Location = new System.Drawing.Point(22, 61);
			this.radioDataAutoStart.Name = "radioDataAutoStart";
			this.radioDataAutoStart.Size = new System.Drawing.Size(60, 24);
			this.radioDataAutoStart.TabIndex = 2;
			this.radioDataAutoStart.Text = "Start";
			this.radioDataAutoStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.radioDataAutoStart.CheckedChanged += new System.EventHandler(this.radioDataAutoStart_CheckedChanged);
			this.numericDataAutoInterval.Location = new System.Drawing.Point(96, 27);

			this.numericDataAutoInterval.Maximum = new System.Decimal(new int[] {
																				   10000,
																				   0,
																				   0,
																				   0});

			this.numericDataAutoInterval.Minimum = new System.Decimal(new int[] {
																					100,
																					0,
																					0,
																					0});
			this.numericDataAutoInterval.Name = "numericDataAutoInterval";
			this.numericDataAutoInterval.Size = new System.Drawing.Size(56, 19);
			this.numericDataAutoInterval.TabIndex = 1;
			this.numericDataAutoInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;

			this.numericDataAutoInterval.Value = new System.Decimal(new int[] {
																				  1000,
																				  0,
																				  0,
																				  0});
			this.label2.Location = new System.Drawing.Point(8, 27);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(80, 19);
			this.label2.TabIndex = 0;
			this.label2.Text = "Interval (ms)";
			this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			this.timer1.Tick += new System.EventHandler(this.timer1_Tick);

			this.mainMenu1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
			this.menuFile,
			this.menuHelp});
			this.menuFile.Index = 0;
			this.menuFile.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
			this.menuFileOpen,
			this.menuFileSave,
			this.menuFileLine1,
			this.menuFileExit});
			this.menuFile.Text = "&File";
			this.menuFileOpen.Index = 0;
			this.menuFileOpen.Text = "&Open";
			this.menuFileOpen.Click += new System.EventHandler(this.menuFileOpen_Click);
			this.menuFileSave.Index = 1;
			this.menuFileSave.Text = "&Save";
			this.menuFileSave.Click += new System.EventHandler(this.menuFileSave_Click);
			this.menuFileLine1.Index = 2;
			this.menuFileLine1.Text = "-";
			this.menuFileExit.Index = 3;
			this.menuFileExit.Text = "E&xit";
			this.menuFileExit.Click += new System.EventHandler(this.menuFileExit_Click);
			this.menuHelp.Index = 1;
			this.menuHelp.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
			this.menuHelpReadme,
			this.menuHelpWebsite,
			this.menuHelpAbout});
			this.menuHelp.Text = "&Help";
			this.menuHelpReadme.Index = 0;
			this.menuHelpReadme.Text = "&Readme";
			this.menuHelpReadme.Click += new System.EventHandler(this.menuHelpReadme_Click);
			this.menuHelpWebsite.Index = 1;
			this.menuHelpWebsite.Text = "&Website";
			this.menuHelpWebsite.Click += new System.EventHandler(this.menuHelpWebsite_Click);
			this.menuHelpAbout.Index = 2;
			this.menuHelpAbout.Text = "&About";
			this.menuHelpAbout.Click += new System.EventHandler(this.menuHelpAbout_Click);

			this.panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.panel3.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.group8,
			this.group4,
			this.group5,
			this.group7,
			this.group6});
			this.panel3.Location = new System.Drawing.Point(0, 509);
			this.panel3.Name = "panel3";
			this.panel3.Size = new System.Drawing.Size(743, 120);
			this.panel3.TabIndex = 2;
			this.group8.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.radioPreview2,
			this.radioPreview1});
			this.group8.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group8.Location = new System.Drawing.Point(605, 15);
			this.group8.Name = "group8";
			this.group8.Size = new System.Drawing.Size(120, 85);
			this.group8.TabIndex = 4;
			this.group8.TabStop = false;
			this.group8.Text = "Preview Style";
			this.radioPreview2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioPreview2.Location = new System.Drawing.Point(20, 50);
			this.radioPreview2.Name = "radioPreview2";
			this.radioPreview2.Size = new System.Drawing.Size(90, 20);
			this.radioPreview2.TabIndex = 1;
			this.radioPreview2.Text = "e.g. 2 : 2 tiers";
			this.radioPreview1.Checked = true;
			this.radioPreview1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioPreview1.Location = new System.Drawing.Point(20, 25);
			this.radioPreview1.Name = "radioPreview1";
			this.radioPreview1.Size = new System.Drawing.Size(90, 20);
			this.radioPreview1.TabIndex = 0;
			this.radioPreview1.TabStop = true;
			this.radioPreview1.Text = "e.g. 1 : 1 tier";
			this.group4.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.radioCrossBorderFalse,
			this.radioCrossBorderTrue});
			this.group4.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group4.Location = new System.Drawing.Point(15, 15);
			this.group4.Name = "group4";
			this.group4.Size = new System.Drawing.Size(155, 85);
			this.group4.TabIndex = 0;
			this.group4.TabStop = false;
			this.group4.Text = "Data Drawing Position";
			this.radioCrossBorderFalse.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioCrossBorderFalse.Location = new System.Drawing.Point(20, 50);
			this.radioCrossBorderFalse.Name = "radioCrossBorderFalse";
			this.radioCrossBorderFalse.Size = new System.Drawing.Size(125, 20);
			this.radioCrossBorderFalse.TabIndex = 1;
			this.radioCrossBorderFalse.Text = "Cross Not Border";
			this.radioCrossBorderTrue.Checked = true;
			this.radioCrossBorderTrue.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioCrossBorderTrue.Location = new System.Drawing.Point(20, 25);
			this.radioCrossBorderTrue.Name = "radioCrossBorderTrue";
			this.radioCrossBorderTrue.Size = new System.Drawing.Size(125, 20);
			this.radioCrossBorderTrue.TabIndex = 0;
			this.radioCrossBorderTrue.TabStop = true;
			this.radioCrossBorderTrue.Text = "Cross Border";
			this.radioCrossBorderTrue.CheckedChanged += new System.EventHandler(this.radioCrossBorderTrue_CheckedChanged);
			this.group5.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.radioColor2,
			this.radioColor1});
			this.group5.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group5.Location = new System.Drawing.Point(185, 15);
			this.group5.Name = "group5";
			this.group5.Size = new System.Drawing.Size(85, 85);
			this.group5.TabIndex = 1;
			this.group5.TabStop = false;
			this.group5.Text = "Color";
			this.radioColor2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioColor2.Location = new System.Drawing.Point(20, 50);
			this.radioColor2.Name = "radioColor2";
			this.radioColor2.Size = new System.Drawing.Size(55, 20);
			this.radioColor2.TabIndex = 1;
			this.radioColor2.Text = "e.g. 2";
			this.radioColor1.Checked = true;
			this.radioColor1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioColor1.Location = new System.Drawing.Point(20, 25);
			this.radioColor1.Name = "radioColor1";
			this.radioColor1.Size = new System.Drawing.Size(55, 20);
			this.radioColor1.TabIndex = 0;
			this.radioColor1.TabStop = true;
			this.radioColor1.Text = "e.g. 1";
			this.radioColor1.CheckedChanged += new System.EventHandler(this.radioColor1_CheckedChanged);
			this.group7.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.radioItemRange2,
			this.radioItemRange1});
			this.group7.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group7.Location = new System.Drawing.Point(450, 15);
			this.group7.Name = "group7";
			this.group7.Size = new System.Drawing.Size(140, 85);
			this.group7.TabIndex = 3;
			this.group7.TabStop = false;
			this.group7.Text = "Page Items Count";
			this.radioItemRange2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioItemRange2.Location = new System.Drawing.Point(20, 50);
			this.radioItemRange2.Name = "radioItemRange2";
			this.radioItemRange2.Size = new System.Drawing.Size(110, 20);
			this.radioItemRange2.TabIndex = 1;
			this.radioItemRange2.Text = "e.g. 2 : 10 items";
			this.radioItemRange1.Checked = true;
			this.radioItemRange1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioItemRange1.Location = new System.Drawing.Point(20, 24);
			this.radioItemRange1.Name = "radioItemRange1";
			this.radioItemRange1.Size = new System.Drawing.Size(110, 20);
			this.radioItemRange1.TabIndex = 0;
			this.radioItemRange1.TabStop = true;
			this.radioItemRange1.Text = "e.g. 1 : 100 items";
			this.radioItemRange1.CheckedChanged += new System.EventHandler(this.radioItemRange1_CheckedChanged);
			this.group6.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.radioValueRange2,
			this.radioValueRange1});
			this.group6.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.group6.Location = new System.Drawing.Point(285, 15);
			this.group6.Name = "group6";
			this.group6.Size = new System.Drawing.Size(150, 85);
			this.group6.TabIndex = 2;
			this.group6.TabStop = false;
			this.group6.Text = "Value Range";
			this.radioValueRange2.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioValueRange2.Location = new System.Drawing.Point(20, 50);
			this.radioValueRange2.Name = "radioValueRange2";
			this.radioValueRange2.Size = new System.Drawing.Size(125, 20);
			this.radioValueRange2.TabIndex = 1;
			this.radioValueRange2.Text = "e.g. 2 : -1 to 1";
			this.radioValueRange1.Checked = true;
			this.radioValueRange1.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.radioValueRange1.Location = new System.Drawing.Point(20, 25);
			this.radioValueRange1.Name = "radioValueRange1";
			this.radioValueRange1.Size = new System.Drawing.Size(125, 20);
			this.radioValueRange1.TabIndex = 0;
			this.radioValueRange1.TabStop = true;
			this.radioValueRange1.Text = "e.g. 1 : -100 to 100";
			this.radioValueRange1.CheckedChanged += new System.EventHandler(this.radioValueRange1_CheckedChanged);
			this.AutoScale = false;
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 12);
			this.ClientSize = new System.Drawing.Size(744, 629);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
			this.panel3,
			this.panel2,
			this.panel1});
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.Menu = this.mainMenu1;
			this.Name = "FormMain";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Graph Control Trial Box";
			this.Closing += new System.ComponentModel.CancelEventHandler(this.FormMain_Closing);
			this.Load += new System.EventHandler(this.FormMain_Load);
			this.panel1.ResumeLayout(false);
			this.panelNavi.ResumeLayout(false);
			this.panelPageNumCount.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.group3.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.numericSetIndex)).EndInit();
			this.group1.ResumeLayout(false);
			this.group2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.numericDataAutoInterval)).EndInit();
			this.panel3.ResumeLayout(false);
			this.group8.ResumeLayout(false);
			this.group4.ResumeLayout(false);
			this.group5.ResumeLayout(false);
			this.group7.ResumeLayout(false);
			this.group6.ResumeLayout(false);
			this.ResumeLayout(false);
		}
		#endregion

		/// <summary>
		/// Windows Forms and its common dialogs need a single-threaded apartment; Run blocks until
		/// the window closes.
		/// </summary>
		[STAThread]
		static void Main() 
		{
			Application.Run(new FormMain());
		}

		/// <summary>
		/// One generator serves both walk methods for the life of the window.
		/// </summary>
		Random	_random	= new Random();

		/// <summary>
		/// The last value of each series. Each tick adds a random step to it, and buttonReset
		/// restores these starting values, which match the default text of textSeries1 to
		/// textSeries3.
		/// </summary>
		float	_currentItemValue1		= 50.0f;
		float	_currentItemValue2		= 0.0f;
		float	_currentItemValue3		= -50.0f;

		/// <summary>
		/// The next item position that the generators fill, and the number of items writeData
		/// saves. readData sets it to the count of items read, and buttonReset sets it to 0.
		/// </summary>
		int		_entryItemIndex	= 0;

		/// <summary>
		/// Exclusive upper bounds for the integer part of each step in createAutoDataValue1. With
		/// the lower bound at -9, a bound of 11 gives steps averaging about +0.5, a bound of 9
		/// about -0.5 and a bound of 7 about -1.5, so each series drifts up or down.
		/// </summary>
		int		_itemPlus1		= RANDOM_DEFAULT + 2;
		int		_itemPlus2		= RANDOM_DEFAULT;
		int		_itemPlus3		= RANDOM_DEFAULT - 2;
		/// <summary>
		/// The lower bounds are never changed; only the upper bounds flip when a series reaches a
		/// limit.
		/// </summary>
		int		_itemMinus1		= -RANDOM_DEFAULT;
		int		_itemMinus2		= -RANDOM_DEFAULT;
		int		_itemMinus3		= -RANDOM_DEFAULT;

		const int	RANDOM_DEFAULT	= 9;

		/// <summary>
		/// コンストラクタ
		/// </summary>
		public FormMain()
		{
			//
			// Windows フォーム デザイナ サポートに必要です。
			//
			InitializeComponent();
		}

		/// <summary>
		/// 指定したデータを開く
		/// </summary>
		/// <param name="fileName">ファイル名</param>
		private bool readData(string fileName)
		{
			// Any mismatch or exception turns it false.
			bool	succeeded	= true;
			string	elementText;

			int		count	= 0;
		
			// The graph is cleared before the name is checked. An empty name or an unreadable file
			// therefore still leaves an empty graph, and _entryItemIndex then becomes the number
			// of items read before the failure.
			awGraph1.Reset(true);

			if(fileName != "")
			{
				FileStream		fs		= null;
				XmlTextReader	reader	= null;
				try
				{
					fs		= new FileStream(fileName, FileMode.Open, FileAccess.Read);
					reader	= new XmlTextReader(fs);	
					// With no resolver, no external DTD or entity is fetched while reading.
					reader.XmlResolver	= null;
					while(reader.Read())
					{
						// ReadString leaves the reader on the element's end tag, and the next Read
						// steps over it, so each named element is handled once.
						switch(reader.Name)
						{
							case "AppName":
								elementText	= reader.ReadString();
								if(elementText != Application.ProductName)
								{
									succeeded	= false;
								}
								break;

							case "DataVersion":
								elementText	= reader.ReadString();
								if(elementText != AppValue.DataVersion)
								{
									succeeded	= false;
								}
								break;

							// This inner loop reads to the end of the document, so AppName and
							// DataVersion are checked only if they come before Data, which is the
							// order writeData uses.
							case "Data":
								bool	analyzeFlag	= false;
						
								while(reader.Read())
								{
									if(reader.Name == "d")
									{
										string[]	tokens,	subtokens;
										// Each d holds the item text, a tab, then comma-separated
										// series values, e.g. 12:00:01, a tab, then 50.5,,-3 when
										// the second series is missing. A line with no tab makes
										// tokens[1] throw, and the catch marks the load as failed.
										tokens = reader.ReadString().Split('\t');
										subtokens = tokens[1].Split(',');
										// Only the first d sets the series count, and only upward;
										// in later lines, values beyond SeriesCount are ignored.
										if(analyzeFlag == false)
										{
											if(awGraph1.SeriesCount < subtokens.Length)
											{
												awGraph1.SeriesCount	= subtokens.Length;
											}
											analyzeFlag	= true;
										}
										for(int i = 0; i < awGraph1.SeriesCount; i++)
										{
											// Empty slots are skipped so those cells stay unset.
											// Values are parsed with the invariant culture to
											// match writeData.
											if(	(i < subtokens.Length) &&
												subtokens[i] != "")
											{
												awGraph1.SetValue(count, i, float.Parse(subtokens[i], System.Globalization.CultureInfo.InvariantCulture),false);
											}
										}
										awGraph1.SetItemText(count, tokens[0], false);
										// count doubles as the item position, so items land at
										// positions 0, 1, 2 and so on in file order.
										count++;
									}
								}
								break;

							default:
								break;
						}
						if(succeeded == false)
						{
							break;
						}
					}
				}
				catch
				{
					succeeded = false;
				}
				finally
				{
					if(reader != null)
					{
						reader.Close();
					}
					if(fs != null)
					{
						fs.Close();
					}
				}
			}
			else
			{
				succeeded	= false;
			}

			// Runs after a failure too, so the display shows whatever was loaded.
			awGraph1.UpdateDisplayPanel();
			_entryItemIndex		= count;
	
			return	succeeded;
		}

		/// <summary>
		/// 現在のデータを指定したファイルに出力
		/// </summary>
		/// <param name="fileName">ファイル名</param>
		private bool writeData(string fileName)
		{
			bool		succeeded	= true;
			FileStream	fs		= null;
			XmlTextWriter	writer	= null;
		
			if(fileName != "")
			{
				try
				{
					// Create overwrites an existing file and CreateNew makes a new one; either way
					// the file is opened for writing only.
					if(File.Exists(fileName))
					{
						fs	= new FileStream(fileName, System.IO.FileMode.Create, FileAccess.Write);
					}
					else
					{
						fs	= new FileStream(fileName, System.IO.FileMode.CreateNew, FileAccess.Write);
					}
					// Writes UTF-16 with a byte order mark, which XmlTextReader in readData
					// detects.
					writer	= new XmlTextWriter(fs, System.Text.Encoding.Unicode);
					writer.Formatting = Formatting.Indented;

					writer.WriteStartDocument();
					writer.WriteStartElement("AppData");

					writer.WriteElementString("AppName", Application.ProductName);
					writer.WriteElementString("DataVersion", AppValue.DataVersion);

					writer.WriteStartElement("Data");

					// Only positions below _entryItemIndex are written, so items set by Input at
					// or beyond it are not saved.
					for(int i = 0; i < _entryItemIndex; i++)
					{
						string	line	= awGraph1.GetItemText(i) + "\t";
						for(int j = 0; j < awGraph1.SeriesCount; j++)
						{
							float	value	= awGraph1.GetValue(i, j);
							// Equals, unlike ==, treats NaN as equal to NaN, so unset cells are
							// found here and written as empty slots.
							if(value.Equals(float.NaN) == false)
							{
								line	= line + value.ToString(System.Globalization.CultureInfo.InvariantCulture) + ",";
							}
							else
							{
								line	+= ",";
							}
						}
						// Drops one trailing comma. For example, values 1, 2 and NaN build "a", a
						// tab, then 1,2,, and trimming leaves 1,2, whose empty third slot readData
						// leaves unset.
						if(line.EndsWith(","))
						{
							line	= line.Substring(0, line.Length - 1);
						}
						writer.WriteElementString("d", line);
					}
				
					writer.WriteEndElement();
					// Closing the writer inside the try lets a flush error reach the catch.
					writer.Close();
					fs.Close();
				}
				catch
				{
					succeeded	= false;
				}
				finally
				{
					// A stream whose write failed can fail again as it closes, after it has let
					// go of the file; succeeded is false already.
					try
					{
						if(fs != null)
						{
							fs.Close();
						}
					}
					catch
					{
					}
				}
			}
			else
			{
				succeeded = false;
			}
			
			return succeeded;
		}

		/// <summary>
		/// ページ切り替え関係の情報を更新
		/// </summary>
		private void setupPageNavigation()
		{
			// Called after every change that can move the page or change the page count.
			labelPageCount.Text	= awGraph1.CurrentPageNumber.ToString() + "  /  " + awGraph1.PageCount.ToString();
		}

	
		/// <summary>
		/// 自動で描画する値を作成する
		/// CASE 1
		/// </summary>
		private void createAutoDataValue1()
		{
			try
			{
				// Next excludes its upper bound, and the difference of two NextDouble values lies
				// in (-1, 1). With bounds -9 and 11, a step falls in about (-10, 11).
				float	r1	= (float)(_random.Next(_itemMinus1, _itemPlus1) + _random.NextDouble() - _random.NextDouble());
				float	r2	= (float)(_random.Next(_itemMinus2, _itemPlus2) + _random.NextDouble() - _random.NextDouble());
				float	r3	= (float)(_random.Next(_itemMinus3, _itemPlus3) + _random.NextDouble() - _random.NextDouble());

				_currentItemValue1	+= r1;
				_currentItemValue2	+= r2;
				_currentItemValue3	+= r3;

				_currentItemValue1	= (float)Math.Round(_currentItemValue1, 2);
				_currentItemValue2	= (float)Math.Round(_currentItemValue2, 2);
				_currentItemValue3	= (float)Math.Round(_currentItemValue3, 2);

				// Past ±70 a series is pushed back by 9 to 35, and its bias is turned toward the
				// middle. For example, 71.3 minus a draw of 20 gives 51.3, after which steps
				// average about -1.5 until the low limit flips the bias.
				if(_currentItemValue1 <= -70.0f)
				{
					_currentItemValue1	+= _random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27);
					_itemPlus1		= RANDOM_DEFAULT + 2;
				}
				else if(70.0f <= _currentItemValue1)
				{
					_currentItemValue1	-= _random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27);
					_itemPlus1		= RANDOM_DEFAULT - 2;
				}	

				if(_currentItemValue2 <= -70.0f)
				{
					_currentItemValue2	+= _random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27);
					_itemPlus2		= RANDOM_DEFAULT + 2;
				}
				else if(70.0f <= _currentItemValue2)
				{
					_currentItemValue2	-= _random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27);
					_itemPlus2		= RANDOM_DEFAULT - 2;
				}

				if(_currentItemValue3 <= -70.0f)
				{
					_currentItemValue3	+= _random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27);
					_itemPlus3		= RANDOM_DEFAULT + 2;
				}
				else if(70.0f <= _currentItemValue3)
				{
					_currentItemValue3	-= _random.Next(RANDOM_DEFAULT, RANDOM_DEFAULT + 27);
					_itemPlus3		= RANDOM_DEFAULT - 2;
				}

				// Series indexes 0 to 2 match the three series set up in FormMain_Load.
				awGraph1.SetValue(_entryItemIndex, 0, _currentItemValue1, false);			
				awGraph1.SetValue(_entryItemIndex, 1, _currentItemValue2, false);			
				awGraph1.SetValue(_entryItemIndex, 2, _currentItemValue3, false);			
				awGraph1.SetItemText(_entryItemIndex, DateTime.Now.ToString("HH:mm:ss"),
					false);

				if(checkKeepLast.Checked)
				{
					awGraph1.MoveLastPage(false);
				}

				awGraph1.UpdateDisplayPanel();
				setupPageNavigation();
				// Advanced last, so if anything above throws, the same position is filled on the
				// next tick.
				_entryItemIndex++;
			}
			catch
			{
				// No Operation.
			}
		}

		private void createAutoDataValue2()
		{
			try
			{
				// Once scaled by 0.1, steps lie in (-0.1, 0.1). This walk ignores the bias fields.
				float	r1	= (float)(_random.NextDouble() - _random.NextDouble());
				float	r2	= (float)(_random.NextDouble() - _random.NextDouble());
				float	r3	= (float)(_random.NextDouble() - _random.NextDouble());

				_currentItemValue1	+= r1 * 0.1f;
				_currentItemValue2	+= r2 * 0.1f;
				_currentItemValue3	+= r3 * 0.1f;
		
				// Past ±0.7 the value is reset to the limit and moved by the same step. For
				// example, 0.69 plus 0.03 gives 0.72, which becomes 0.7 - 0.03 = 0.67. A value of
				// 50 left over from the other range is pulled near 0.7 on its first tick.
				if(_currentItemValue1 <= -0.7f)
				{
					_currentItemValue1	= -0.7f + r1 * 0.1f;
				} 
				else if(0.7f <= _currentItemValue1)
				{
					_currentItemValue1	= 0.7f - r1 * 0.1f;
				}	

				if(_currentItemValue2 <= -0.7f)
				{
					_currentItemValue2	= -0.7f + r2 * 0.1f;
				}
				else if(0.7f <= _currentItemValue2)
				{
					_currentItemValue2	= 0.7f - r2 * 0.1f;
				}

				if(_currentItemValue3 <= -0.7f)
				{
					_currentItemValue3	= -0.7f + r3 * 0.1f;
				}
				else if(0.7f <= _currentItemValue3)
				{
					_currentItemValue3	= 0.7f - r3 * 0.1f;
				}
				// Rounding comes after the limit check, so stored values have at most four
				// decimals.
				_currentItemValue1	= (float)Math.Round(_currentItemValue1, 4);
				_currentItemValue2	= (float)Math.Round(_currentItemValue2, 4);
				_currentItemValue3	= (float)Math.Round(_currentItemValue3, 4);

				awGraph1.SetValue(_entryItemIndex, 0, _currentItemValue1, false);			
				awGraph1.SetValue(_entryItemIndex, 1, _currentItemValue2, false);			
				awGraph1.SetValue(_entryItemIndex, 2, _currentItemValue3, false);			
				awGraph1.SetItemText(_entryItemIndex, DateTime.Now.ToString("HH:mm:ss"),
					false);

				if(checkKeepLast.Checked)
				{
					awGraph1.MoveLastPage(false);
				}

				awGraph1.UpdateDisplayPanel();
				setupPageNavigation();
				_entryItemIndex++;
			}
			catch
			{
				// No Operation.
			}
		}

		/// <summary>
		/// フォーム表示時の処理
		/// </summary>
		/// <param name="sender">発生元</param>
		/// <param name="e">付随情報</param>
		private void FormMain_Load(object sender, System.EventArgs e)
		{
			// シリーズ数の設定
			awGraph1.SeriesCount		= 3;

			// シリーズ名の設定
			awGraph1.SeriesName[0]		= "Series 1";
			awGraph1.SeriesName[1]		= "Series 2";
			awGraph1.SeriesName[2]		= "Series 3";

			// シリーズの線の色の設定
			awGraph1.SeriesColor[0]		= Color.Red;
			awGraph1.SeriesColor[1]		= Color.Blue;
			awGraph1.SeriesColor[2]		= Color.Green;

			// 前回の設定の復元
			AwIni	ini	= new AwIni();
			// A restored Checked value runs its CheckedChanged handler only when it differs from
			// the current state, and that handler pushes the setting into awGraph1. A parse
			// failure skips the remaining restores and keeps the designer defaults for them.
			try
			{
				radioDataAuto.Checked				= bool.Parse(ini.GetValue(this.Name, "RadioDataAuto", "True"));
				radioDataManual.Checked				= bool.Parse(ini.GetValue(this.Name, "RadioDataManual", "False"));
				// A value outside the control's 100 to 10000 range throws, which also ends the
				// restore here.
				numericDataAutoInterval.Value 		= int.Parse(ini.GetValue(this.Name, "NumericDataAutoInterval", "1000"));
				radioCrossBorderTrue.Checked		= bool.Parse(ini.GetValue(this.Name, "radioCrossBorderTrue", "True"));
				radioCrossBorderFalse.Checked		= bool.Parse(ini.GetValue(this.Name, "radioCrossBorderFalse", "False"));
				radioColor1.Checked					= bool.Parse(ini.GetValue(this.Name, "radioColor1", "True"));
				radioColor2.Checked					= bool.Parse(ini.GetValue(this.Name, "radioColor2", "False"));
				radioValueRange1.Checked			= bool.Parse(ini.GetValue(this.Name, "radioValueRange1", "True"));
				radioValueRange2.Checked			= bool.Parse(ini.GetValue(this.Name, "radioValueRange2", "False"));
				radioItemRange1.Checked				= bool.Parse(ini.GetValue(this.Name, "radioItemRange1", "True"));
				radioItemRange2.Checked				= bool.Parse(ini.GetValue(this.Name, "radioItemRange2", "False"));
				radioPreview1.Checked				= bool.Parse(ini.GetValue(this.Name, "radioPreview1", "True"));
				radioPreview2.Checked				= bool.Parse(ini.GetValue(this.Name, "radioPreview2", "False"));
			}
			catch
			{
				// No Operation.
			}

			// Open, Save, Preview and the preview style group are enabled only for this edition
			// name.
			if(AppValue.EditionName == "Professional Edition")
			{
				menuFileOpen.Enabled	= true;
				menuFileSave.Enabled	= true;
				buttonPreview.Enabled	= true;
				group8.Enabled			= true;
			}
			else
			{
				menuFileOpen.Enabled	= false;
				menuFileSave.Enabled	= false;
				buttonPreview.Enabled	= false;
				group8.Enabled			= false;
			}

			string	message	= "Do you begin automatic input?    ";
			DialogResult	dlgRet;
			dlgRet	= MessageBox.Show(message, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Information);
			// Checking Start runs its handler, which starts timer1 with the current interval.
			if(dlgRet == DialogResult.Yes)
			{
				radioDataAuto.Checked		= true;
				radioDataAutoStart.Checked	= true;
			}		
		}

		private void FormMain_Closing(object sender, System.ComponentModel.CancelEventArgs e)
		{
			// 現在の設定の保存
			AwIni	ini	= new AwIni();
			// Written as True/False and as a whole-number interval, the forms that FormMain_Load
			// parses.
			ini.WriteValue(this.Name, "radioDataAuto", radioDataAuto.Checked.ToString());
			ini.WriteValue(this.Name, "radioDataManual", radioDataManual.Checked.ToString());
			ini.WriteValue(this.Name, "numericDataAutoInterval", numericDataAutoInterval.Value.ToString());
			ini.WriteValue(this.Name, "radioCrossBorderTrue", radioCrossBorderTrue.Checked.ToString());
			ini.WriteValue(this.Name, "radioCrossBorderFalse", radioCrossBorderFalse.Checked.ToString());
			ini.WriteValue(this.Name, "radioColor1", radioColor1.Checked.ToString());
			ini.WriteValue(this.Name, "radioColor2", radioColor2.Checked.ToString());
			ini.WriteValue(this.Name, "radioValueRange1", radioValueRange1.Checked.ToString());
			ini.WriteValue(this.Name, "radioValueRange2", radioValueRange2.Checked.ToString());
			ini.WriteValue(this.Name, "radioItemRange1", radioItemRange1.Checked.ToString());
			ini.WriteValue(this.Name, "radioItemRange2", radioItemRange2.Checked.ToString());
			ini.WriteValue(this.Name, "radioPreview1", radioPreview1.Checked.ToString());
			ini.WriteValue(this.Name, "radioPreview2", radioPreview2.Checked.ToString());
		}

		/// <summary>
		/// [ファイル]-[開く]が選択された時の処理
		/// </summary>
		/// <param name="sender">発生元</param>
		/// <param name="e">付随情報</param>
		private void menuFileOpen_Click(object sender, System.EventArgs e)
		{
			string	fileName	= AwFileDialog.GetOpenFileName("Open", "", "XML files (*.xml)|*.xml|All files (*.*)|*.*");
			// Repaints the area the dialog covered before a possibly long load.
			this.Update();
			// An empty name from the dialog skips the load.
			if(fileName != "")
			{
				Cursor.Current	= Cursors.WaitCursor;
				bool	succeeded	= readData(fileName);
				// Refreshes the page label even after a failure, because readData has already
				// reset the graph.
				setupPageNavigation();
				if(succeeded == false)
				{
					string	message	= "Could not open the data.    ";
					MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
				}
				Cursor.Current	= Cursors.Default;
			}
		}

		/// <summary>
		/// [ファイル]-[保存]時の処理
		/// </summary>
		private void menuFileSave_Click(object sender, System.EventArgs e)
		{
			string	fileName	= AwFileDialog.GetSaveFileName("Save", "", "", "XML files (*.xml)|*.xml|All files (*.*)|*.*");
			this.Update();
			if(fileName != "")
			{
				Cursor.Current	= Cursors.WaitCursor;
				bool	succeeded	= writeData(fileName);
				if(succeeded == false)
				{
					string	message	= "Error occurred during data saving.    ";
					MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
				}
				Cursor.Current	= Cursors.Default;
			}
		}

		/// <summary>
		/// 終了が選択された時の処理
		/// </summary>
		/// <param name="sender">発生源</param>
		/// <param name="e">付随情報</param>
		private void menuFileExit_Click(object sender, System.EventArgs e)
		{
			this.Close();
		}

		/// <summary>
		/// ヘルプを開く
		/// </summary>
		/// <param name="sender">発生源</param>
		/// <param name="e">付随情報</param>
		private void menuHelpReadme_Click(object sender, System.EventArgs e)
		{
			try
			{
				// Process.Start opens the file with its associated program; a missing file or
				// association lands in the catch.
				System.Diagnostics.Process.Start(Application.StartupPath + "\\" + "Readme_En.txt");
			}
			catch
			{
				string	message	= "Readme file is not found.    ";
				MessageBox.Show(message, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
		}

		private void menuHelpWebsite_Click(object sender, System.EventArgs e)
		{
			// A failure to open the site is ignored.
			try
			{
				// ホームページを開く
				System.Diagnostics.Process.Start("http://www.vendor.example/en/");
			}
			catch
			{
				// 何もしない
			}
		}
		/// <summary>
		/// バージョンの表示
		/// </summary>
		private void menuHelpAbout_Click(object sender, System.EventArgs e)
		{
			FormDlgAbout	dlgAbout	= new FormDlgAbout();
			dlgAbout.ShowDialog(this);		
			// A form shown with ShowDialog is only hidden when it closes, so it is disposed here.
			dlgAbout.Dispose();
		}

		/// <summary>
		/// シリーズ名テキストボックスの制御
		/// </summary>
		private void checkSeries1_CheckedChanged(object sender, System.EventArgs e)
		{
			// buttonSet reads Enabled as the include flag for this series.
			textSeries1.Enabled	= checkSeries1.Checked;
		}
		private void checkSeries2_CheckedChanged(object sender, System.EventArgs e)
		{
			textSeries2.Enabled	= checkSeries2.Checked;
		}
		private void checkSeries3_CheckedChanged(object sender, System.EventArgs e)
		{
			textSeries3.Enabled	= checkSeries3.Checked;
		}

		private void buttonPreview_Click(object sender, System.EventArgs e)
		{
			if(radioPreview1.Checked)
			{
				// The preview gets awGraph1.GraphBuild and is shown modeless, so each click opens
				// another window.
				FormPreview01	formPreview01	= new FormPreview01(awGraph1.GraphBuild);
				formPreview01.Show();
			}
			else
			{
				FormPreview02	formPreview02	= new FormPreview02(awGraph1.GraphBuild);
				formPreview02.Show();
			}
		}

		/// <summary>
		/// Writes to the position in numericSetIndex and leaves _entryItemIndex unchanged. A
		/// disabled series, or text that float.Parse rejects in the current culture, clears that
		/// cell instead; e.g. abc in the first box clears series 0.
		/// </summary>
		private void buttonSet_Click(object sender, System.EventArgs e)
		{
			if(textSeries1.Enabled == true)
			{
				try
				{
					awGraph1.SetValue((int)numericSetIndex.Value, 0, float.Parse(textSeries1.Text), false);
				}
				catch
				{
					awGraph1.ClearValue((int)numericSetIndex.Value, 0, false);
				}
			}
			else
			{
				awGraph1.ClearValue((int)numericSetIndex.Value, 0, false);
			}

			if(textSeries2.Enabled == true)
			{
				try
				{
					awGraph1.SetValue((int)numericSetIndex.Value, 1, float.Parse(textSeries2.Text),false);
				}
				catch
				{
					awGraph1.ClearValue((int)numericSetIndex.Value, 1, false);
				}
			}
			else
			{
				awGraph1.ClearValue((int)numericSetIndex.Value, 1, false);
			}

			if(textSeries3.Enabled == true)
			{
				try
				{
					awGraph1.SetValue((int)numericSetIndex.Value, 2, float.Parse(textSeries3.Text), false);
				}
				catch
				{
					awGraph1.ClearValue((int)numericSetIndex.Value, 2, false);
				}
			}
			else
			{
				awGraph1.ClearValue((int)numericSetIndex.Value, 2, false);
			}

			awGraph1.SetItemText((int)numericSetIndex.Value, textItemText.Text, false);

			if(checkKeepLast.Checked)
			{
				awGraph1.MoveLastPage(false);
			}

			awGraph1.UpdateDisplayPanel();
			setupPageNavigation();
		}

		/// <summary>
		/// [リセット]時の処理
		/// </summary>
		private void buttonReset_Click(object sender, System.EventArgs e)
		{
			// The bias fields keep their values, so each walk resumes drifting in the direction it
			// last had.
			_entryItemIndex	= 0;

			awGraph1.Reset(true);

			setupPageNavigation();

			_currentItemValue1	= 50.0f;
			_currentItemValue2	= 0.0f;
			_currentItemValue3 = -50.0f;
		}

		/// <summary>
		/// [<<]時の処理
		/// </summary>
		private void buttonMoveFirst_Click(object sender, System.EventArgs e)
		{
			// Unchecking keeps the chosen page from being replaced by the last page when the next
			// point is added.
			checkKeepLast.Checked	= false;

			awGraph1.MoveFirstPage(true);

			setupPageNavigation();
		}

		/// <summary>
		/// [<]時の処理
		/// </summary>
		private void buttonMovePrevious_Click(object sender, System.EventArgs e)
		{
			checkKeepLast.Checked	= false;

			awGraph1.MovePreviousPage(true);

			setupPageNavigation();
		}

		/// <summary>
		/// [>]時の処理
		/// </summary>
		private void buttonMoveNext_Click(object sender, System.EventArgs e)
		{
			checkKeepLast.Checked	= false;

			awGraph1.MoveNextPage(true);

			setupPageNavigation();
		}

		/// <summary>
		/// [>>]時の処理
		/// </summary>
		private void buttonMoveLast_Click(object sender, System.EventArgs e)
		{
			awGraph1.MoveLastPage(true);

			setupPageNavigation();
		}

		/// <summary>
		/// ラジオボタンの選択状態で自動と手動を切り替える
		/// </summary>
		private void radioDataAuto_CheckedChanged(object sender, System.EventArgs e)
		{
			// Only radioDataAuto is wired, but in a two-button group its CheckedChanged fires for
			// either choice. Leaving automatic mode checks Stop, which unchecks Start, and Start's
			// handler then stops timer1.
			if(radioDataAuto.Checked == false)
			{
				radioDataAutoStop.Checked	= true;
			}
			// Automatic and manual controls are enabled one group at a time.
			group2.Enabled		= radioDataAuto.Checked;
			group3.Enabled		= !radioDataAuto.Checked;
		}

		/// <summary>
		/// ラジオボタンの選択状態で自動の開始と停止を切り替える
		/// </summary>
		private void radioDataAutoStart_CheckedChanged(object sender, System.EventArgs e)
		{
			// The interval is locked while running because it is copied to timer1 only here.
			numericDataAutoInterval.Enabled	= !radioDataAutoStart.Checked;

			if(radioDataAutoStart.Checked)
			{
				timer1.Interval	= (int)numericDataAutoInterval.Value;
				timer1.Start();
			}
			else
			{
				timer1.Stop();
			}
		}

		/// <summary>
		/// データ描画範囲の設定
		/// </summary>
		private void radioCrossBorderTrue_CheckedChanged(object sender, System.EventArgs e)
		{
			// Setting Checked to false in code does not check the other button, so this keeps one
			// of the pair selected.
			if(radioCrossBorderTrue.Checked == false)
			{
				radioCrossBorderFalse.Checked	= true;
			}
			awGraph1.CrossBorder	= radioCrossBorderTrue.Checked;
		}

		/// <summary>
		/// データ色の設定
		/// </summary>
		private void radioColor1_CheckedChanged(object sender, System.EventArgs e)
		{
			if(radioColor1.Checked == false)
			{
				radioColor2.Checked	= true;
			}

			// At least three series are kept before colors are assigned for indexes 0 to 2.
			if(awGraph1.SeriesCount < 3)
			{
				awGraph1.SeriesCount = 3;
			}

			if(radioColor1.Checked)
			{
				awGraph1.SeriesColor[0]	= Color.Red;
				awGraph1.SeriesColor[1]	= Color.Blue;
				awGraph1.SeriesColor[2]	= Color.Green;
				awGraph1.GraphAreaBackColor	= Color.White;
				awGraph1.PlotAreaBackColor	= Color.White;
				awGraph1.ValueLabelColor	= Color.Black;
				awGraph1.ItemLabelColor		= Color.Black;
				awGraph1.PlotAreaBorderLineColor	=Color.Gray;
				awGraph1.ValueBaseLineColor	= Color.Gray;
				awGraph1.ValueScaleLineColor= Color.LightGray;
				awGraph1.ItemScaleLineColor = Color.LightGray;
			}
			else
			{
				awGraph1.SeriesColor[0]	= Color.Magenta;
				awGraph1.SeriesColor[1]	= Color.Cyan;
				awGraph1.SeriesColor[2]	= Color.Lime; 
				awGraph1.GraphAreaBackColor	= Color.Black;
				awGraph1.PlotAreaBackColor	= Color.Blue;
				awGraph1.ValueLabelColor	= Color.White;
				awGraph1.ItemLabelColor		= Color.White;
				awGraph1.PlotAreaBorderLineColor	=Color.White;
				awGraph1.ValueBaseLineColor	= Color.White;
				awGraph1.ValueScaleLineColor= Color.Silver;
				awGraph1.ItemScaleLineColor = Color.Silver;
			}

			// The legend swatches in the manual group follow the current series colors.
			labelSeries1.BackColor	= awGraph1.SeriesColor[0];
			labelSeries2.BackColor	= awGraph1.SeriesColor[1];
			labelSeries3.BackColor	= awGraph1.SeriesColor[2];
		}
		
		/// <summary>
		/// データプロット範囲の設定
		/// </summary>
		private void radioValueRange1_CheckedChanged(object sender, System.EventArgs e)
		{
			if(radioValueRange1.Checked == false)
			{
				radioValueRange2.Checked	= true;
			}

			// timer1_Tick reads this same radio to choose between the two generators, whose limits
			// of ±70 and ±0.7 fit inside these ranges.
			if(radioValueRange1.Checked)
			{
				awGraph1.MaxValue				= 100;
				awGraph1.MinValue				= -100;
				awGraph1.ValueLabelInterval		= 20;
				awGraph1.ValueScaleLineInterval	= 20;
			}
			else
			{
				awGraph1.MaxValue				= 1.0f;
				awGraph1.MinValue				= -1.0f;
				awGraph1.ValueLabelInterval		= 0.2f;
				awGraph1.ValueScaleLineInterval	= 0.2f;
			}
		}

		/// <summary>
		/// 一画面に表示するアイテム数の設定
		/// </summary>
		private void radioItemRange1_CheckedChanged(object sender, System.EventArgs e)
		{
			if(radioItemRange1.Checked == false)
			{
				radioItemRange2.Checked	= true;
			}

			if(radioItemRange1.Checked)
			{
				awGraph1.PageBreakInterval		= 100;
				awGraph1.ItemScaleLineInterval	= 10;
				awGraph1.ItemLabelInterval		= 10;
			}
			else
			{
				awGraph1.PageBreakInterval		= 10;
				awGraph1.ItemScaleLineInterval	= 1;
				awGraph1.ItemLabelInterval		= 1;
			}

			// When fewer pages remain, a current page past the end moves to the last one. For
			// example, 250 items at 10 per page, shown on page 25, become 3 pages at 100 per page,
			// so the graph moves to page 3.
			if(awGraph1.PageCount < awGraph1.CurrentPageNumber)
			{
				awGraph1.MovePage(awGraph1.PageCount, true);
			}

			setupPageNavigation();
		}
		
		/// <summary>
		/// タイマーの動作
		/// </summary>
		private void timer1_Tick(object sender, System.EventArgs e)
		{
			// Picks the generator each tick, so switching ranges while running takes effect on the
			// next tick.
			if(radioValueRange1.Checked == true)
			{
				createAutoDataValue1();			
			}
			else
			{
				createAutoDataValue2();					
			}
		}
	}
}
