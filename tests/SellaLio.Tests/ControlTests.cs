/*
 * Tests the BRIREVIA WinForms controls by driving them the way a user would. Show adds each
 * control to one shared form and pumps messages until the control has a handle and a layout. Type
 * and Press feed window messages straight into the control's WndProc, and Raise calls protected
 * On... methods to reach handlers the controls wire privately. Popups are found with Shown.
 * WithDialog runs a call that blocks on a modal dialog while a timer inspects and answers that
 * dialog. xUnit disposes the class after each test, and Dispose then tears down every form this
 * thread opened.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using BRIREVIA.UI.ControlLibrary;
using BRIREVIA.UI.ControlLibrary.BasicControl;
using BRIREVIA.UI.ControlLibrary.Validator;
using BRIREVIA.UI.MessageBox;
using Xunit;
using Help = BRIREVIA.UI.ControlLibrary.Help;

namespace SellaLio.Tests
{
    // BRIREVIA's WinForms controls on a shown form (run under xvfb-run). Typing and keys go to the
    // control's WndProc as the window system's messages; clicks the controls wire to private handlers
    // are raised through the protected On... methods; a timer on the test's thread answers each modal
    // dialog, so none is left waiting.
    public class ControlTests : IDisposable
    {
        /// <summary>
        /// The form starts at the screen origin with a manual position, so the screen points the
        /// hover test computes land on the control.
        /// </summary>
        readonly Form _form = new Form { ClientSize = new Size(900, 700), StartPosition = FormStartPosition.Manual, Location = Point.Empty };

        // Closes the form and the drop-downs the controls made on this thread.
        public void Dispose()
        {
            // The list is copied before disposing, because disposing a form removes it from
            // OpenForms. Forms owned by other threads are left alone.
            foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => !f.InvokeRequired).ToList())
                form.Dispose();
            _form.Dispose();
        }

        /// <summary>
        /// Showing the form creates handles for the controls, and pumping lets layout messages run
        /// before the test reads any state. Several calls can share one form.
        /// </summary>
        T Show<T>(T control) where T : Control
        {
            _form.Controls.Add(control);
            _form.Show();
            Pump();
            return control;
        }

        /// <summary>
        /// Runs DoEvents with 10 ms sleeps for at least the given time. It lets popups open and
        /// timer-driven effects such as hover take place.
        /// </summary>
        static void Pump(int milliseconds = 50)
        {
            DateTime end = DateTime.Now.AddMilliseconds(milliseconds);
            do { Application.DoEvents(); System.Threading.Thread.Sleep(10); } while (DateTime.Now < end);
        }

        /// <summary>
        /// WndProc is protected, so it is reached through reflection. The message carries the
        /// control's handle and the char or key code in wParam; lParam is zero.
        /// </summary>
        static void Send(Control control, int message, int wParam)
        {
            control.GetType().GetMethod("WndProc", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(control, new object[] { Message.Create(control.Handle, message, (IntPtr)wParam, IntPtr.Zero) });
        }

        static void Type(Control control, string text)
        {
            foreach (char c in text)
                Send(control, 0x0102, c); // WM_CHAR
        }

        /// <summary>
        /// Only a key-down message is sent; no key-up follows.
        /// </summary>
        static void Press(Control control, Keys key)
        {
            Send(control, 0x0100, (int)key); // WM_KEYDOWN
        }

        /// <summary>
        /// The exact EventArgs type selects the right overload, for example OnNodeMouseClick taking
        /// TreeNodeMouseClickEventArgs. Calling it runs the same handlers a real event would.
        /// </summary>
        static void Raise(Control control, string onEvent, EventArgs e)
        {
            control.GetType().GetMethod(onEvent, BindingFlags.Instance | BindingFlags.NonPublic, null, new[] { e.GetType() }, null)
                .Invoke(control, new object[] { e });
        }

        /// <summary>
        /// Single fails the test unless exactly one visible form of that type is open on this
        /// thread. This catches a popup that did not open.
        /// </summary>
        static T Shown<T>() where T : Form
        {
            return Application.OpenForms.OfType<T>().Single(f => f.Visible && !f.InvokeRequired);
        }

        // Runs open, which shows a modal dialog; once the dialog is up a timer hands it to answer and
        // closes it if answer did not. An assertion failing inside answer fails the test afterwards.
        static void WithDialog(Action open, Action<Form> answer)
        {
            // An exception thrown in a Tick handler would come out of the modal loop rather than
            // the test. It is kept here and rethrown once open returns.
            Exception failure = null;
            bool answered = false;
            using (Timer timer = new Timer { Interval = 50 })
            {
                timer.Tick += (s, e) =>
                {
                    Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal && f.Visible && !f.InvokeRequired);
                    if (dialog == null)
                        return;
                    // The timer stops before the answer runs, so a later tick cannot handle the
                    // same dialog a second time.
                    timer.Stop();
                    answered = true;
                    try { answer(dialog); }
                    catch (Exception ex) { failure = ex; }
                    // If the answer only read the dialog, closing it here ends the modal loop so
                    // that open can return.
                    if (dialog.Visible)
                        dialog.Close();
                };
                timer.Start();
                open();
            }
            if (failure != null)
                throw new Xunit.Sdk.XunitException("In the dialog: " + failure);
            // If answered is still false, open returned without ever showing a modal dialog.
            Assert.True(answered, "no dialog was shown");
        }

        // Mono's message box keeps its text in this field; its caption is the form's Text.
        static string MessageText(Form box)
        {
            return (string)box.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(box);
        }

        /// <summary>
        /// Columns are split on commas. Name, TextField and Temp are strings and every other column
        /// is an int. Rows are added by position, so each row must match the column order and
        /// types.
        /// </summary>
        static DataTable Table(string columns, params object[][] rows)
        {
            DataTable table = new DataTable();
            foreach (string column in columns.Split(','))
                table.Columns.Add(column, column == "Name" || column == "TextField" || column == "Temp" ? typeof(string) : typeof(int));
            foreach (object[] row in rows)
                table.Rows.Add(row);
            return table;
        }

        // Two wards with their sections; the parent column is null for a ward.
        static DataTable Wards()
        {
            return Table("ID,ParentID,Name",
                new object[] { 1, DBNull.Value, "داخلی" }, new object[] { 2, 1, "قلب" }, new object[] { 3, 1, "ریه" },
                new object[] { 4, DBNull.Value, "جراحی" }, new object[] { 5, 4, "ارتوپدی" });
        }

        static string[] Texts(TreeNodeCollection nodes)
        {
            return nodes.Cast<TreeNode>().Select(n => n.Text).ToArray();
        }

        // ---- DateBox, NumberBox, MTextBox and its validators, MButton ----

        [Fact]
        public void DateBox_TypedDateStepsByDayAndOpensItsHelp()
        {
            // The box starts on today's Persian date as yyyy/MM/dd. Today is worked out here with
            // PersianCalendar so the test holds on any day.
            DateBox box = Show(new DateBox());
            PersianCalendar calendar = new PersianCalendar();
            DateTime now = DateTime.Now;
            string today = string.Format("{0:0000}/{1:00}/{2:00}", calendar.GetYear(now), calendar.GetMonth(now), calendar.GetDayOfMonth(now));
            Assert.Equal(today, box.Text);

            box.SelectAll();
            // Eight typed digits fill year, month and day, and the box adds the separators:
            // "14021229" becomes 1402/12/29.
            Type(box, "14021229");
            Assert.Equal(new[] { 1402, 12, 29 }, new[] { box.Year, box.Month, box.Day });
            Assert.Equal("29 اسفند 1402", box.FullDateString);
            // 1402/12/29 is the last day of 1402, as the year-end case further down shows, so the
            // next day is 1403/01/01.
            box.Tomorrow();
            Assert.Equal("1403/01/01", box.Text);
            box.Yesterday();
            Assert.Equal("1402/12/29", box.DateString);

            // The first context-menu item goes back to today; the last one opens the help form.
            box.ContextMenuStrip.Items[0].PerformClick();
            Assert.Equal(today, box.DateString);
            box.ContextMenuStrip.Items[box.ContextMenuStrip.Items.Count - 1].PerformClick();
            Pump();
            DateBoxHelpUI help = Shown<DateBoxHelpUI>();
            // Escape disposes the help form rather than only hiding it.
            Press(help, Keys.Escape);
            Pump();
            Assert.True(help.IsDisposed);
        }

        [Theory]
        [InlineData("1403/05/10", "EndOfYear", "1403/12/30")] // 1403 is a leap year
        [InlineData("1402/05/10", "EndOfYear", "1402/12/29")]
        [InlineData("1403/06/10", "EndOfMonth", "1403/06/31")]
        [InlineData("1403/07/10", "EndOfMonth", "1403/07/30")]
        [InlineData("1403/06/10", "BeginOfMonth", "1403/06/01")]
        [InlineData("1403/06/10", "BeginOfYear", "1403/01/01")]
        public void DateBox_JumpsWithinMonthAndYear(string date, string jump, string expected)
        {
            DateBox box = Show(new DateBox { Text = date });
            // The jump is called by its name through reflection, so one theory covers all four
            // public methods.
            typeof(DateBox).GetMethod(jump).Invoke(box, null);
            Assert.Equal(expected, box.Text);
        }

        [Theory]
        [InlineData("1403/06/31", Keys.PageDown, "1403/05/31")]
        [InlineData("1403/01/15", Keys.PageDown, "1402/12/15")]
        [InlineData("1403/06/31", Keys.PageUp, "1403/07/30")] // the day is cut to the month's last
        [InlineData("1402/12/29", Keys.PageUp, "1403/01/29")]
        [InlineData("1403/06/31", Keys.Up, "1403/07/01")]
        [InlineData("1403/07/01", Keys.Down, "1403/06/31")]
        public void DateBox_KeysStepDaysAndMonths(string date, Keys key, string expected)
        {
            DateBox box = Show(new DateBox { Text = date });
            // PageDown and PageUp move a month back or forward, cutting the day to the new month's
            // length. Down and Up move a day back or forward across month ends: 1403/06/31 plus
            // one day is 1403/07/01.
            Press(box, key);
            Assert.Equal(expected, box.Text);
        }

        [Fact]
        public void DateBox_BlankPartsKeepTheDate()
        {
            DateBox box = Show(new DateBox { Text = "1403/05/10" });
            // The blank month and day leave the earlier values in place, so the full string still
            // shows day 10 of month 5 in 1403.
            box.Text = "1403/  /";
            Assert.Equal("10 مرداد 1403", box.FullDateString);
        }

        [Fact]
        public void DateBox_DateValueIsTheShownPersianDate()
        {
            // DateValue is the Gregorian date: 20 March 2024 shows as 1403/01/01, and one day on
            // maps back to 21 March.
            DateBox box = Show(new DateBox { DateValue = new DateTime(2024, 3, 20) });
            Assert.Equal("1403/01/01", box.Text);
            box.Tomorrow();
            Assert.Equal(new DateTime(2024, 3, 21), box.DateValue);
        }

        [Theory]
        [InlineData("1402/06/31", 7, "1402/07/30")]
        [InlineData("1402/06/31", 12, "1402/12/29")]
        public void DateBox_MonthCutsTheDayToItsLast(string date, int month, string expected)
        {
            DateBox box = Show(new DateBox { Text = date });
            // Setting Month keeps the day unless the new month is shorter. Day 31 becomes 30 in
            // month 7, and 29 in month 12 of 1402.
            box.Month = month;
            Assert.Equal(expected, box.Text);
        }

        [Fact]
        public void NumberBox_TypingKeepsDigitsAndOnePoint()
        {
            NumberBox box = Show(new NumberBox());
            // Of ".12a.5.", the point typed before any digit, the letter and the second point are
            // dropped. The digits are shown in Arabic-Indic form.
            Type(box, ".12a.5.");
            Assert.Equal("١٢.٥", box.Text);
            Assert.Equal(12.5, box.DoubleValue);
            // A text with a fraction gives 0 for LongValue rather than the whole part.
            Assert.Equal(0L, box.LongValue);
            // Two backspaces remove the "5" and the point, which leaves 12.
            Type(box, "\b\b");
            Assert.Equal(12, box.IntValue);
        }

        [Theory]
        [InlineData("-1,250", 1250L, 1250, (short)1250, 1250.0)] // signs and separators are dropped
        [InlineData("٣.٥.٢", 0L, 0, (short)0, 3.52)]
        [InlineData("40000", 40000L, 40000, (short)0, 40000.0)] // too big for a short
        public void NumberBox_ReadsPastedText(string text, long asLong, int asInt, short asShort, double asDouble)
        {
            // Text set directly is read without the sign and the separators, so "-1,250" reads as
            // 1250. In "٣.٥.٢" only the first point counts, so the double value is 3.52 while the
            // whole-number reads give 0. 40000 is out of range for a short, so ShortValue gives 0.
            NumberBox box = Show(new NumberBox { Text = text });
            Assert.Equal(asLong, box.LongValue);
            Assert.Equal(asInt, box.IntValue);
            Assert.Equal(asShort, box.ShortValue);
            Assert.Equal(asDouble, box.DoubleValue, 6);
        }

        [Fact]
        public void MTextBox_ValidatorsFailThenPass()
        {
            // The manager and all validators share one Container. Validate(series) runs only the
            // validators whose Series matches and returns whether all of them passed.
            Container components = new Container();
            ValidatorManager manager = new ValidatorManager(components);
            ErrorProvider errors = new ErrorProvider();
            MTextBox name = Show(new MTextBox());
            MTextBox mobile = Show(new MTextBox { Top = 30 });
            MTextBoxValidator required = new MTextBoxValidator(components) { Series = 1, ControlToValidate = name, ErrorProvider = errors, ValidationMessage = "نام لازم است" };
            required.Validate += (s, e) => e.IsValid = name.Text.Trim().Length > 0;
            MTextBoxValidator pattern = new MTextBoxValidator(components) { Series = 1, ControlToValidate = mobile, ErrorProvider = errors, ValidationMessage = "شماره همراه نادرست است" };
            pattern.Validate += (s, e) => e.IsValid = Regex.IsMatch(mobile.Text, @"^09\d{9}$");

            // The name is empty, and "0912" is short of 09 followed by nine digits, so both
            // series-1 validators fail.
            Type(mobile, "0912");
            Assert.False(manager.Validate(1));
            // Each failed validator's message is set on the ErrorProvider against its own control.
            manager.ShowValidationMessages();
            Assert.Equal("نام لازم است", errors.GetError(name));
            Assert.Equal("شماره همراه نادرست است", errors.GetError(mobile));

            Type(name, "علی");
            // The mobile box now reads "09121234567": eleven digits, which matches the pattern.
            Type(mobile, "1234567");
            // This series-2 validator has no control and always fails. Series 1 still passes,
            // which shows the series are checked independently.
            new MTextBoxValidator(components) { Series = 2, ErrorProvider = errors }.Validate += (s, e) => e.IsValid = false;
            Assert.False(manager.Validate(2));
            Assert.True(manager.Validate(1));
            manager.ClearValidationMessages();
            Assert.Equal("", errors.GetError(mobile));
        }

        [Fact]
        public void MTextBox_ShowsItsOwnErrorInColoursAndEscapeSelectsAll()
        {
            MTextBox box = Show(new MTextBox());
            // Besides the manager's validators, MTextBox has its own Validate event, and IsValid
            // reports that event's result.
            box.Validate += (s, e) => e.IsValid = box.Text.Length > 0;
            Assert.False(box.IsValid().IsValid);
            box.ShowValidationError("لازم است");
            Assert.Equal(new[] { Color.LightPink, Color.Red }, new[] { box.BackColor, box.ForeColor });
            box.ClearValidationError();
            Assert.Equal(new[] { Color.White, Color.Black }, new[] { box.BackColor, box.ForeColor });

            // The Escape character typed after the five letters selects the whole text.
            Type(box, "تهران\u001b");
            Assert.True(box.IsValid().IsValid);
            Assert.Equal(5, box.SelectionLength);
        }

        [Fact]
        public void MButton_ShowsItsLookAndClicks()
        {
            MButton button = Show(new MButton { Text = "ثبت" });
            int clicks = 0;
            button.Click += (s, e) => clicks++;
            button.PerformClick();
            Assert.Equal(1, clicks);
            Assert.Equal(new Size(80, 30), button.Size);
            Assert.Equal(RightToLeft.Yes, button.RightToLeft);
            Assert.Equal(Color.White, button.BackColor);
        }

        // ---- TreeCombo and ComboWithImage with their drop-downs ----

        static TreeCombo NewTreeCombo()
        {
            // The columns are bound by name, and ParentIDName names the column that links a row to
            // its parent row.
            return new TreeCombo { DisplayMember = "Name", ValueMember = "ID", ParentIDName = "ParentID" };
        }

        [Fact]
        public void TreeCombo_FilterAndChooseNode()
        {
            TreeCombo combo = Show(NewTreeCombo());
            combo.DropDownDataSource = Wards();
            ((Button)combo.Controls[0]).PerformClick();
            Pump();
            PopupTreeUI popup = Shown<PopupTreeUI>();
            Assert.Equal(new[] { "داخلی", "جراحی" }, Texts(popup.Tree.Nodes));
            Assert.Equal(new[] { "قلب", "ریه" }, Texts(popup.Tree.Nodes[0].Nodes));

            // Filtering keeps the matching section and the ward above it, and drops the other ward
            // entirely.
            Type(popup.txtFilter, "ریه");
            Assert.Equal(new[] { "داخلی" }, Texts(popup.Tree.Nodes));
            Assert.Equal(new[] { "ریه" }, Texts(popup.Tree.Nodes[0].Nodes));
            // Enter takes the remaining leaf and closes the popup. SelectedValue comes back as the
            // string "3".
            Type(popup.txtFilter, "\r");
            Assert.False(popup.Visible);
            Assert.Equal("3", combo.SelectedValue);
            Assert.Equal("ریه", combo.Text);
        }

        [Fact]
        public void TreeCombo_OnlyALeafIsChosenAndAValueShowsItsText()
        {
            TreeCombo combo = Show(NewTreeCombo());
            combo.DropDownDataSource = Wards();
            // An int value is matched against the ID column, and the combo shows the matching
            // row's name.
            combo.SelectedValue = 5;
            Assert.Equal("ارتوپدی", combo.Text);

            ((Button)combo.Controls[0]).PerformClick();
            Pump();
            PopupTreeUI popup = Shown<PopupTreeUI>();
            TreeNode ward = popup.Tree.Nodes[0];
            // Clicking a ward that has sections leaves the popup open and the value unchanged.
            // Only a leaf is taken.
            Raise(popup.Tree, "OnNodeMouseClick", new TreeNodeMouseClickEventArgs(ward, MouseButtons.Left, 1, 0, 0));
            Assert.True(popup.Visible);
            Assert.Equal(5, combo.SelectedValue);
            Raise(popup.Tree, "OnNodeMouseClick", new TreeNodeMouseClickEventArgs(ward.Nodes[0], MouseButtons.Left, 1, 0, 0));
            Assert.False(popup.Visible);
            // A value picked in the popup is a string, whereas the value assigned earlier kept its
            // int type.
            Assert.Equal("2", combo.SelectedValue);
            Assert.Equal("قلب", combo.Text);

            // A value found in no row clears the shown text.
            combo.SelectedValue = 9;
            Assert.Equal("", combo.Text);
        }

        [Fact]
        public void TreeCombo_ATextValueShowsItsText()
        {
            TreeCombo combo = Show(new TreeCombo { DisplayMember = "Name", ValueMember = "Name", ParentIDName = "ParentID" });
            combo.DropDownDataSource = Wards();
            combo.SelectedValue = "ریه";
            Assert.Equal("ریه", combo.Text);
        }

        static DataTable Doctors()
        {
            // The third doctor has an empty text, which the Enter test uses as a row that cannot
            // be taken.
            return Table("ValueField,TextField", new object[] { 10, "دکتر احمدی" }, new object[] { 11, "دکتر رضایی" }, new object[] { 12, "" });
        }

        /// <summary>
        /// Opens the grid popup from the combo's drop-down button and moves the current cell to the
        /// given row.
        /// </summary>
        static PopupGridUI OpenGrid(ComboWithImage combo, int row)
        {
            ((Button)combo.Controls[0]).PerformClick();
            Pump();
            PopupGridUI popup = Shown<PopupGridUI>();
            popup.gridEX1.CurrentCell = popup.gridEX1.Rows[row].Cells[0];
            return popup;
        }

        [Fact]
        public void ComboWithImage_ChoosingARowSetsValueAndRaisesValueChanged()
        {
            ComboWithImage combo = Show(new ComboWithImage { TextString = "پزشک" });
            combo.DropDownDataSource = Doctors();
            int changes = 0;
            combo.ValueChanged += () => changes++;

            PopupGridUI popup = OpenGrid(combo, 1);
            Assert.Equal(3, popup.gridEX1.RowCount);
            // A click takes the current row: row 1 gives value "11" and its text, and ValueChanged
            // fires once.
            Raise(popup.gridEX1, "OnClick", EventArgs.Empty);
            Assert.False(popup.Visible);
            Assert.Equal("11", combo.SelectedValue);
            Assert.Equal("دکتر رضایی", combo.TextString);
            Assert.Equal(1, changes);
        }

        [Fact]
        public void ComboWithImage_EnterTakesARowWithTextAndEscapeTakesNone()
        {
            ComboWithImage combo = Show(new ComboWithImage());
            combo.DropDownDataSource = Doctors();
            int changes = 0;
            combo.ValueChanged += () => changes++;

            PopupGridUI popup = OpenGrid(combo, 2);
            // Enter on the row with empty text leaves the popup open with no value. On row 0,
            // Enter takes "10".
            Type(popup.gridEX1, "\r");
            Assert.True(popup.Visible);
            Assert.Null(combo.SelectedValue);
            popup.gridEX1.CurrentCell = popup.gridEX1.Rows[0].Cells[0];
            Type(popup.gridEX1, "\r");
            Assert.False(popup.Visible);
            Assert.Equal("10", combo.SelectedValue);

            popup = OpenGrid(combo, 1);
            // Escape closes the popup and keeps "10", so ValueChanged has fired only once over the
            // whole test.
            Type(popup.gridEX1, "\u001b");
            Assert.False(popup.Visible);
            Assert.Equal("10", combo.SelectedValue);
            Assert.Equal(1, changes);
        }

        [Fact]
        public void ComboWithImage_ClosingItsFormDisposesThePopup()
        {
            ComboWithImage combo = Show(new ComboWithImage());
            combo.DropDownDataSource = Doctors();
            PopupGridUI popup = OpenGrid(combo, 0);
            // Disposing the form that hosts the combo also disposes the popup it opened.
            _form.Dispose();
            Assert.True(popup.IsDisposed);
        }

        // ---- DbTree ----

        static TreeView TreeOf(DbTree tree)
        {
            // DbTree's first child holds its TreeView and the Label that shows the selected path.
            return tree.Controls[0].Controls.OfType<TreeView>().Single();
        }

        static Label PathOf(DbTree tree)
        {
            return tree.Controls[0].Controls.OfType<Label>().Single();
        }

        [Fact]
        public void DbTree_BuildsTreeWithPathAndFormatColour()
        {
            // The format condition colours nodes whose ParentID equals "1" red, so ward 1's
            // sections turn red but the ward itself does not. The path is joined with " > ".
            DbTree tree = Show(new DbTree { ShowPath = true, PathSaparator = " > ", FormatCondition = "@ParentID", FormatCompareValue = "1", FormatedNodeForeColor = Color.Red });
            tree.DataSource = Wards();
            TreeView view = TreeOf(tree);
            Assert.Equal(new[] { "داخلی", "جراحی" }, Texts(view.Nodes));
            // The first node is selected on load, and SelectedNodeName reports its ID as a string.
            Assert.Equal("1", tree.SelectedNodeName);
            Assert.Equal("داخلی", tree.SelectedNodeText);
            // Selecting a node loads its children; the other ward's are not loaded yet.
            Assert.Equal(new[] { "قلب", "ریه" }, Texts(view.Nodes[0].Nodes));
            Assert.Empty(view.Nodes[1].Nodes);
            Assert.Equal(Color.Red, view.Nodes[0].Nodes[1].ForeColor);
            Assert.NotEqual(Color.Red, view.Nodes[0].ForeColor);

            view.SelectedNode = view.Nodes[0].Nodes[1];
            Assert.Equal("3", tree.SelectedNodeName);
            Assert.Equal("ریه", tree.SelectedNodeText);
            Assert.Equal("داخلی > ریه", PathOf(tree).Text);
        }

        [Fact]
        public void DbTree_FullLoadUnderAGeneralParent()
        {
            // The general parent adds one root with the given text. FullLoad builds every level at
            // once, so ward 4's section exists before anything is selected.
            DbTree tree = Show(new DbTree { GeneralParentKey = "all", GeneralParentText = "همه بخش‌ها", UseGeneralParent = true, FullLoad = true, ShowPath = true });
            tree.DataSource = Wards();
            TreeView view = TreeOf(tree);
            Assert.Equal(new[] { "همه بخش‌ها" }, Texts(view.Nodes));
            Assert.Equal(new[] { "داخلی", "جراحی" }, Texts(view.Nodes[0].Nodes));
            Assert.Equal(new[] { "ارتوپدی" }, Texts(view.Nodes[0].Nodes[1].Nodes));
            Assert.Equal("همه بخش‌ها", PathOf(tree).Text);

            view.SelectedNode = view.Nodes[0].Nodes[1].Nodes[0];
            Assert.Equal("5", tree.SelectedNodeName);
            // The path leaves out the general parent and joins the ward and section with a
            // backslash, since no separator is set here.
            Assert.Equal("جراحی\\ارتوپدی", PathOf(tree).Text);
        }

        [Fact]
        public void DbTree_FullLoadSkipsRowsWhoseParentIsNotLoaded()
        {
            DbTree tree = Show(new DbTree { FullLoad = true, FormatCondition = "@ParentID", FormatCompareValue = "9", FormatedNodeForeColor = Color.Red });
            // Both rows with ParentID 9 point at an ID that no row has. They are left out of the
            // tree, so the colour rule that would match them never applies.
            tree.DataSource = Table("ID,ParentID,Name", new object[] { 5, 9, "ارتوپدی" }, new object[] { 1, DBNull.Value, "داخلی" }, new object[] { 6, 9, "قلب" });
            TreeView view = TreeOf(tree);
            Assert.Equal(new[] { "داخلی" }, Texts(view.Nodes));
            Assert.NotEqual(Color.Red, view.Nodes[0].ForeColor);
        }

        // ---- GraphBox and its settings dialog ----

        [Fact]
        public void GraphBox_DrawsValuesAndItsSettingsDialogChangesIt()
        {
            // Setting Arguments and Values draws GraphImage at the control's size.
            GraphBox graph = Show(new GraphBox { Size = new Size(400, 300), Title = "دمای بیمار" });
            graph.Arguments = new float[] { 1, 2, 3 };
            graph.Values = new float[] { 37, 39, 38 };
            Image drawn = graph.GraphImage;
            Assert.Equal(graph.Size, drawn.Size);

            // The first context-menu item of the inner control opens a dialog whose PropertyGrid
            // edits the graph. Title is found two levels below the root grid item, under its
            // category. Setting it through the descriptor goes through the property setter, so the
            // graph redraws.
            WithDialog(graph.Controls[0].ContextMenuStrip.Items[0].PerformClick, dialog =>
            {
                PropertyGrid grid = dialog.Controls.OfType<PropertyGrid>().Single();
                Assert.Same(graph, grid.SelectedObject);
                GridItem root = grid.SelectedGridItem;
                while (root.Parent != null)
                    root = root.Parent;
                GridItem title = root.GridItems.Cast<GridItem>().SelectMany(c => c.GridItems.Cast<GridItem>()).Single(i => i.Label == "Title");
                title.PropertyDescriptor.SetValue(grid.SelectedObject, "فشار خون");
            });
            Assert.Equal("فشار خون", graph.Title);
            Assert.NotSame(drawn, graph.GraphImage);
        }

        [Fact]
        public void GraphBox_FindsAxisLimitsFromValuesAndGuides()
        {
            // By default the value axis runs from 0 to 100. With auto-detect on, the guide lines
            // count too: the lowest value 2.3 gives 2 and the highest guide 9.5 gives 10.
            GraphBox graph = Show(new GraphBox { Arguments = new float[] { 1, 2 }, Values = new[] { 2.3f, 7.8f }, HorizontalGuideLines = new[] { 9.5f } });
            Assert.Equal(new[] { 0f, 100f }, new[] { graph.ValueAxisMinimum, graph.ValueAxisMaximum });
            graph.AutoDetectLimitValues = true;
            Assert.Equal(new[] { 2f, 10f }, new[] { graph.ValueAxisMinimum, graph.ValueAxisMaximum });
        }

        [Fact]
        public void GraphBox_DataSourceTakesOverTheArraysUntilReset()
        {
            // With both member names set, DataSource replaces the arrays, and the string Temp
            // values are parsed as floats. ResetData clears the data source and the values.
            GraphBox graph = Show(new GraphBox { Arguments = new float[] { 5, 6 }, Values = new float[] { 1, 1 }, ArgumentAxisDataMember = "Day", ValueAxisDataMember = "Temp" });
            graph.DataSource = Table("Day,Temp", new object[] { 1, "37.5" }, new object[] { 2, "39" }, new object[] { 3, "38" });
            Assert.Equal(new float[] { 1, 2, 3 }, graph.Arguments);
            Assert.Equal(new[] { 37.5f, 39f, 38f }, graph.Values);
            graph.ResetData();
            Assert.Null(graph.DataSource);
            Assert.Null(graph.Values);
        }

        [Fact]
        public void GraphBox_TakesTheTableBeforeItsColumnsAndSkipsRowsThatDoNotParse()
        {
            GraphBox graph = Show(new GraphBox());
            // The columns are named after the table is given, and the arrays are filled once both
            // are known. The row whose Temp is empty is skipped together with its argument, so
            // both arrays stay paired: 1, 3 and 37, 38.
            graph.DataSource = Table("Day,Temp", new object[] { 1, "37" }, new object[] { 2, "" }, new object[] { 3, "38" });
            graph.ArgumentAxisDataMember = "Day";
            graph.ValueAxisDataMember = "Temp";
            Assert.Equal(new float[] { 1, 3 }, graph.Arguments);
            Assert.Equal(new float[] { 37, 38 }, graph.Values);
        }

        [Fact]
        public void GraphBox_DrawsEmptyAndUnequalArrays()
        {
            // An empty table gives empty arrays. After the reset, arrays of unequal length (two
            // values against zero, then three arguments) are accepted and drawn.
            GraphBox graph = Show(new GraphBox { ArgumentAxisDataMember = "Day", ValueAxisDataMember = "Temp", DataSource = Table("Day,Temp") });
            Assert.Empty(graph.Arguments);
            graph.ResetData();
            graph.Values = new float[] { 37, 38 };
            graph.Arguments = new float[0];
            graph.Arguments = new float[] { 1, 2, 3 };
            Assert.Equal(3, graph.Arguments.Length);
        }

        [Fact]
        public void GraphBox_DrawsValuesAboveFloatPrecisionWithoutHanging()
        {
            // The graph is built on another task with a ten-second wait, so a hang fails the test
            // instead of stopping the test run.
            var draw = System.Threading.Tasks.Task.Run(() => new GraphBox { Arguments = new float[] { 1, 2 }, Values = new float[] { 20000000, 20000003 }, AutoDetectLimitValues = true });
            Assert.True(draw.Wait(TimeSpan.FromSeconds(10)));
        }

        [Fact]
        public void GraphBox_DisposesTheImageItReplaces()
        {
            GraphBox graph = Show(new GraphBox());
            Image old = graph.GraphImage;
            graph.Title = "دما";
            // Setting Title draws a new image and disposes the old one. Reading Width from a
            // disposed System.Drawing image throws ArgumentException.
            Assert.Throws<ArgumentException>(() => old.Width);
        }

        // ---- ProgressPie, MenuButton, MenuHeader ----

        [Fact]
        public void ProgressPie_RedrawsForAValueButNotForAZeroMaximum()
        {
            // Setting a value draws a new image. With a zero maximum the last image stays, and
            // hiding the label hides its panel.
            ProgressPie pie = Show(new ProgressPie { LabelText = "پیشرفت" });
            PictureBox picture = pie.Controls.OfType<PictureBox>().Single();
            Image empty = picture.Image;
            pie.Value = 40;
            Assert.NotSame(empty, picture.Image);
            Image drawn = picture.Image;
            pie.Maximum = 0;
            Assert.Same(drawn, picture.Image);
            pie.ShowLabel = false;
            Assert.False(pie.Controls.OfType<Panel>().Single().Visible);
        }

        [Fact]
        public void ProgressPie_DisposesOldImageAndSurvivesNoRoomForThePie()
        {
            ProgressPie pie = Show(new ProgressPie());
            Image old = pie.Controls.OfType<PictureBox>().Single().Image;
            pie.Value = 30;
            Assert.Throws<ArgumentException>(() => old.Width);
            // At these heights there is little room left for the pie; the test only requires that
            // resizing does not throw.
            pie.Height = 45;
            pie.Height = 35;
        }

        [Fact]
        public void ProgressPie_SweepsFromMinimumAndClampsTheValue()
        {
            // With the value equal to the minimum the sweep is empty, so the sampled point shows
            // the empty colour. -50 is below the minimum and is clamped, so the sample stays empty
            // too.
            ProgressPie pie = Show(new ProgressPie { PieFillColor = Color.Red, PieEmptyColor = Color.Blue, Minimum = 50, Value = 50 });
            Bitmap image = (Bitmap)pie.Controls.OfType<PictureBox>().Single().Image;
            Assert.Equal(Color.Blue.ToArgb(), image.GetPixel(63, 45).ToArgb());
            pie.Value = -50;
            image = (Bitmap)pie.Controls.OfType<PictureBox>().Single().Image;
            Assert.Equal(Color.Blue.ToArgb(), image.GetPixel(63, 15).ToArgb());
        }

        [Fact]
        public void MenuButton_ClickAnywhereRaisesButtonClickAndHoverHighlights()
        {
            // A click on the inner label raises ButtonClick with the MenuButton as the sender.
            MenuButton button = Show(new MenuButton { Content = "بیماران", NormalColor = Color.White, HighlightColor = Color.LightBlue });
            object sender = null;
            button.ButtonClick += (s, e) => sender = s;
            Panel face = (Panel)button.Controls[0];
            Raise(face.Controls.OfType<Label>().Single(), "OnClick", EventArgs.Empty);
            Assert.Same(button, sender);

            // Hovering is tested by moving the real cursor over the button and then far outside
            // it, pumping long enough each time for the colour to change.
            Cursor.Position = button.PointToScreen(new Point(20, 20));
            Pump(400);
            Assert.Equal(Color.LightBlue, face.BackColor);
            Cursor.Position = button.PointToScreen(new Point(300, 300));
            Pump(400);
            Assert.Equal(Color.White, face.BackColor);
        }

        [Fact]
        public void MenuButton_HidingTheTextGivesTheImageItsRoom()
        {
            MenuButton button = Show(new MenuButton());
            Panel image = button.Controls[0].Controls.OfType<Panel>().Single();
            button.ShowText = false;
            // Once the text is hidden, the image panel takes the button's height less 10.
            Assert.Equal(button.Height - 10, image.Height);
        }

        [Fact]
        public void MenuHeader_ShowsItsTextAndPickTheme()
        {
            MenuHeader header = Show(new MenuHeader { Content = "بخش‌ها", ShowPick = true, PickTheme = PickVisualStyle.Red });
            Assert.Contains(header.Controls[0].Controls[0].Controls.OfType<Label>(), l => l.Text == "بخش‌ها" && l.Visible);
            // The Red theme sets both pick colours. Setting PickColor by hand switches the theme
            // to None.
            Assert.Equal(new[] { Color.FromArgb(223, 79, 57), Color.FromArgb(155, 40, 23) }, new[] { header.PickColor, header.PickShadowColor });
            header.PickColor = Color.Blue;
            Assert.Equal(PickVisualStyle.None, header.PickTheme);
        }

        // ---- MMessageBox and Help ----

        [Fact]
        public void MMessageBox_ShowsItsTextAndGivesTheAnswer()
        {
            string text = null, caption = null;
            DialogResult answer = DialogResult.None;
            // This Show overload takes the text to display; the answer only reads that text back.
            WithDialog(() => MMessageBox.Show("پرونده ذخیره شد"), box => text = MessageText(box));
            Assert.Equal("پرونده ذخیره شد", text);

            // The Delete style brings its own text and caption, and clicking Yes makes Show return
            // DialogResult.Yes.
            WithDialog(() => answer = MMessageBox.Show(MessageBoxStyle.Delete), box =>
            {
                text = MessageText(box);
                caption = box.Text;
                box.Controls.OfType<Button>().Single(b => b.Text == "Yes").PerformClick();
            });
            Assert.Equal("آیا از حذف رکورد اطمینان دارید؟", text);
            Assert.Equal("حذف", caption);
            Assert.Equal(DialogResult.Yes, answer);
        }

        [Fact]
        public void Help_ClickShowsTheContentUnderItsTitle()
        {
            Help help = Show(new Help { HelpTitle = "راهنمای پیامک", HelpContent = "الگو را انتخاب کنید" });
            Label title = help.Controls.OfType<Label>().Single();
            string text = null, caption = null;
            // Clicking the title shows the content in a message box whose caption is the help
            // title.
            WithDialog(() => Raise(title, "OnClick", EventArgs.Empty), box => { text = MessageText(box); caption = box.Text; });
            Assert.Equal("الگو را انتخاب کنید", text);
            Assert.Equal("راهنمای پیامک", caption);
            help.HelpTitle = "";
            // An empty HelpTitle falls back to the default text on the label.
            Assert.Equal("راهنما", title.Text);
        }
    }
}
