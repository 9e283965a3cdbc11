// BRIREVIA's controls on one form; the tree, combo and graph controls bind a few rows.
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using BRIREVIA.UI.ControlLibrary;
using BRIREVIA.UI.ControlLibrary.BasicControl;
using BRIREVIA.UI.ControlLibrary.Validator;
using BRIREVIA.UI.MessageBox;
using Help = BRIREVIA.UI.ControlLibrary.Help;

namespace BRIREVIA.Example
{
    static class Program
    {
        /// <summary>
        /// Builds a DataTable from a comma-separated column list. Columns named "Name" or
        /// "TextField" get type string and every other column gets int, so "ID,ParentID,Name" gives
        /// int, int, string.
        /// </summary>
        static DataTable Table(string columns, params object[][] rows)
        {
            DataTable table = new DataTable();
            // Names are used exactly as split, so "ID, Name" would create a column " Name" typed
            // int.
            foreach (string column in columns.Split(','))
                table.Columns.Add(column, column == "Name" || column == "TextField" ? typeof(string) : typeof(int));
            // Each row array is matched to the columns by position and must follow their order and
            // types. DBNull.Value leaves a cell empty.
            foreach (object[] row in rows)
                table.Rows.Add(row);
            return table;
        }

        /// <summary>
        /// Windows Forms needs the main thread in a single-threaded apartment.
        /// </summary>
        [STAThread]
        static void Main()
        {
            // Two roots, 1 and 4, have no parent. IDs 2 and 3 sit under 1, and ID 5 sits under 4.
            // The same table feeds both the TreeCombo and the DbTree.
            DataTable wards = Table("ID,ParentID,Name",
                new object[] { 1, DBNull.Value, "داخلی" }, new object[] { 2, 1, "قلب" }, new object[] { 3, 1, "ریه" },
                new object[] { 4, DBNull.Value, "جراحی" }, new object[] { 5, 4, "ارتوپدی" });
            Form form = new Form { Text = "BRIREVIA", ClientSize = new Size(1000, 700), RightToLeft = RightToLeft.Yes, Font = new Font("Tahoma", 9F) };
            // Controls stack downward and start a new column when the panel's height runs out.
            FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown, WrapContents = true };
            form.Controls.Add(panel);

            Help help = new Help { HelpTitle = "راهنمای فرم", HelpContent = "نمونهٔ کنترل‌های BRIREVIA", Width = 300, Height = 24 };
            MenuHeader header = new MenuHeader { Content = "بخش‌ها", ShowPick = true, PickTheme = PickVisualStyle.Green, Width = 300 };
            DateBox date = new DateBox { Width = 300 };
            NumberBox number = new NumberBox { Width = 300 };
            MTextBox name = new MTextBox { Width = 300 };
            ValidatorManager validators = new ValidatorManager(new System.ComponentModel.Container());
            MTextBoxValidator required = new MTextBoxValidator(validators.Container) { ControlToValidate = name, ValidationMessage = "نام لازم است", ErrorProvider = new ErrorProvider() };
            // A name of only spaces trims to length 0 and fails.
            required.Validate += (s, e) => e.IsValid = name.Text.Trim().Length > 0;
            MButton save = new MButton { Text = "ثبت" };
            save.Click += (s, e) =>
            {
                // Old messages are cleared first so a passing run shows none left over from the
                // last click.
                validators.ClearValidationMessages();
                if (validators.Validate(0))
                    MMessageBox.Show(MessageBoxStyle.Successfull);
                else
                    validators.ShowValidationMessages();
            };
            TreeCombo ward = new TreeCombo { DisplayMember = "Name", ValueMember = "ID", ParentIDName = "ParentID", Width = 300 };
            ward.DropDownDataSource = wards;
            // ID 3 is a child of ID 1 in wards.
            ward.SelectedValue = 3;
            ComboWithImage doctor = new ComboWithImage { TextString = "پزشک", Width = 300 };
            // Table types ValueField as int and TextField as string.
            doctor.DropDownDataSource = Table("ValueField,TextField", new object[] { 10, "دکتر احمدی" }, new object[] { 11, "دکتر رضایی" });
            ProgressPie pie = new ProgressPie { Value = 65, PieFillColor = Color.SeaGreen, PieEmptyColor = Color.Gainsboro, PieBorderColor = Color.DarkGreen, LabelText = "پیشرفت ۶۵٪" };
            MenuButton button = new MenuButton { Content = "بیماران", NormalColor = Color.White, HighlightColor = Color.LightBlue, Size = new Size(90, 70) };
            button.ButtonClick += (s, e) => MMessageBox.Show("فهرست بیماران", MessageBoxIcon.Information);
            // In wards, the rows whose ParentID is 1 are IDs 2 and 3.
            DbTree tree = new DbTree { FullLoad = true, ShowPath = true, FormatCondition = "@ParentID", FormatCompareValue = "1", FormatedNodeForeColor = Color.Red };
            tree.DataSource = wards;
            GraphBox graph = new GraphBox { Title = "دمای بیمار", ArgumentAxisTitle = "روز", ValueAxisTitle = "دما", AutoDetectLimitValues = true, Size = new Size(400, 300) };
            graph.ArgumentAxisDataMember = "Day";
            graph.ValueAxisDataMember = "Temp";
            // Days 1 to 4 carry temperatures between 37 and 39. Both columns are int through
            // Table.
            graph.DataSource = Table("Day,Temp", new object[] { 1, 37 }, new object[] { 2, 39 }, new object[] { 3, 38 }, new object[] { 4, 37 });

            // The array order is the order the controls appear in the top-down flow.
            panel.Controls.AddRange(new Control[] { help, header, date, number, name, save, ward, doctor, pie, button, tree, graph });
            // Shows the form and blocks until it is closed.
            Application.Run(form);
        }
    }
}
