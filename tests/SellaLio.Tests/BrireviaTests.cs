/*
 * Tests BRIREVIA's helper classes and its DbRun data access with xUnit. The first class checks
 * round trips and exact output strings from the crypto, date, error, HTML, XML and extension
 * helpers. The second class rebuilds its scratch tables and procedures through Scratch at the
 * start of every test. Each DbRun test runs inside a MessageBoxCloser, because DbRun reports
 * failures in modal boxes on the calling thread. After each DO or Fill call, results are read from
 * the DbRun instance's state: Successful, ErrorMessage, ScalarResult and TableResult.
 */
using System;
using System.Configuration;
using System.Data;
using System.IO;
using System.Text;
using System.Windows.Forms;
using BRIREVIA.General.Core;
using BRIREVIA.Library.Error;
using BRIREVIA.Library.HTML;
using BRIREVIA.Library.Persia;
using BRIREVIA.Library.SMS;
using DbRun;
using Xunit;

namespace SellaLio.Tests
{
    // BRIREVIA's non-UI jobs: cryptography, Persian dates, error reports, HTML and XML builders,
    // string and enum extensions, and DbRun through the SQL Server stand-in (stubs/start-services).
    public class BrireviaTests
    {
        /// <summary>
        /// Expected strings are built with the platform newline, which is what the error text and
        /// the XML builders end their lines with.
        /// </summary>
        static readonly string NL = Environment.NewLine;

        [Fact]
        public void Cryptography_DecryptOfEncrypt_GivesTextBack()
        {
            // The text mixes non-ASCII letters and digits, so the round trip also covers
            // characters outside ASCII.
            string text = "رمز عبور ۱۴۰۲ بیمارستان";
            string cipher = Cryptography.Encrypt(text);

            // This only shows that the cipher differs from the input; the real check is that
            // Decrypt gives the input back.
            Assert.NotEqual(text, cipher);
            Assert.Equal(text, Cryptography.Decrypt(cipher));
        }

        [Fact]
        public void ShamsiDate_ParsesAndPrintsZeroPadded()
        {
            // The string is split on '/' into year, month and day. ToString pads month and day to
            // two digits, so "1402/1/5" prints as "1402/01/05". The other overload takes the
            // separator to print with.
            ShamsiDate date = new ShamsiDate("1402/1/5");

            Assert.Equal(new[] { 1402, 1, 5 }, new[] { date.Year, date.Month, date.Day });
            Assert.Equal("1402/01/05", date.ToString());
            Assert.Equal("1402-01-05", new ShamsiDate(1402, 1, 5).ToString("-"));
        }

        [Fact]
        public void ShamsiDate_UnparsablePartIsZero_MissingPartThrows()
        {
            // A part that does not parse becomes 0 instead of throwing, so "x" prints as "00". A
            // string with only two parts throws IndexOutOfRangeException when the day is read, so
            // callers must supply all three parts.
            Assert.Equal("1402/00/05", new ShamsiDate("1402/x/5").ToString());
            Assert.Throws<IndexOutOfRangeException>(() => new ShamsiDate("1402/01"));
        }

        [Fact]
        public void ErrorReporting_Write_AppendsEachErrorAsTextToTheErrorFile()
        {
            // A fresh temporary directory per run makes sure the ERROR file starts out absent, so
            // the expected content holds exactly the two writes below.
            string dir = Path.Combine(Path.GetTempPath(), "brirevia-" + Guid.NewGuid());
            Directory.CreateDirectory(dir);
            Error error = new Error { Number = 547, Message = "FK", Module = "Reception", Date = "1402/01/05", Time = "10:30" };

            // Given a directory, ErrorReporting writes to a file named ERROR inside it.
            ErrorReporting reporting = new ErrorReporting(dir);
            // The error is written twice to show that writes append. Each write adds a "@@@" line,
            // then the error's text form, then a newline.
            reporting.Write(error);
            reporting.Write(error);

            // The text form is made of label lines padded to one width. The DateTime line joins
            // Date and Time with " - ".
            string text = error.GetData(ErrorDataType.Text);
            Assert.StartsWith("DateTime        : 1402/01/05 - 10:30" + NL + "Module          : Reception" + NL, text);
            Assert.Contains("Number          : 547" + NL + "Message         : FK" + NL, text);
            // The file has to be read with Encoding.Unicode (UTF-16) for the comparison to match
            // what the writer stored.
            Assert.Equal("@@@" + NL + text + NL + "@@@" + NL + text + NL, File.ReadAllText(Path.Combine(dir, "ERROR"), Encoding.Unicode));
            Directory.Delete(dir, true);
        }

        [Fact]
        public void Error_GetData_Xml_IsOneErrorElement()
        {
            // Only Number, Message and Tag are set. Every unset field still produces its element,
            // empty, in a fixed order, and DateTime still carries the " - " separator.
            string xml = new Error { Number = 2, Message = "m", Tag = "t" }.GetData(ErrorDataType.XML);

            Assert.Equal("<Error><DateTime> - </DateTime><Module></Module><Tag>t</Tag><User></User><Computer></Computer>" +
                "<WindowsUser></WindowsUser><WindoesVersion></WindoesVersion><Source></Source><Number>2</Number><Message>m</Message></Error>", xml);
        }

        [Fact]
        public void Html_Designer_And_TableCell_FillTheirTemplates()
        {
            // Create wraps its content according to ObjectType. A cell puts the given attributes
            // before valign='top' and adds a space after the content. A row opens with "<tr >". A
            // table puts its attributes before width='100%'.
            string cell = Designer.Create(ObjectType.Cell, "نام", "class='c'");
            string row = Designer.Create(ObjectType.Row, cell, "");

            Assert.Equal("<table border='1' width='100%'><tr ><td class='c' valign='top'>نام </td></tr></table>",
                Designer.Create(ObjectType.Table, row, "border='1'"));
            // CreateBlock builds a two-row table: the caption in a bold cell, then the text in a
            // plain cell.
            Assert.Equal("<table  width='100%'><tr ><td style=\"font-weight: bold\" valign='top'>C </td></tr><tr ><td  valign='top'>T </td></tr></table>",
                Designer.CreateBlock("C", "T"));
            // TableCell renders without valign and without the trailing space. When no attributes
            // are given, a space still stands before the '>'.
            Assert.Equal("<td class='c'>x</td>", new TableCell("x", "class='c'").GetHTML());
            Assert.Equal("<td >x</td>", new TableCell("x").GetHTML());
        }

        [Fact]
        public void Xml_Tag_RendersIndentedWithAttributes()
        {
            // ToString(level) indents each child four spaces deeper than its parent and ends every
            // line with a newline. A tag with no value and no children closes itself.
            BRIREVIA.XML.XMLTag root = new BRIREVIA.XML.XMLTag("Patient");
            root.Properties.Add("id", "7");
            root.Tags.Add(new BRIREVIA.XML.XMLTag("Name", "علی"));
            // The string overload of Tags.Add adds an empty child tag by name, which renders as
            // "<Empty/>".
            root.Tags.Add("Empty");
            // A value wins over children.
            BRIREVIA.XML.XMLTag both = new BRIREVIA.XML.XMLTag("Both", "v");
            both.Tags.Add("Child");
            root.Tags.Add(both);

            Assert.Equal("<Patient id=\"7\">" + NL + "    <Name>علی</Name>" + NL + "    <Empty/>" + NL + "    <Both>v</Both>" + NL + "</Patient>" + NL,
                root.ToString(0));
            // Child tags can also be looked up by name through the Tags indexer.
            Assert.Equal("علی", root.Tags["Name"].Value);
        }

        [Fact]
        public void Xml_Tag_EscapesAttributeValues()
        {
            BRIREVIA.XML.XMLTag tag = new BRIREVIA.XML.XMLTag("Drug");
            tag.Properties.Add("name", "\"A\" & <B>");

            // The output is parsed back with XElement, so escaping is checked by the round trip
            // rather than by any one exact escaped form.
            Assert.Equal("\"A\" & <B>", (string)System.Xml.Linq.XElement.Parse(tag.ToString(0)).Attribute("name"));
        }

        [Fact]
        public void Xml_Tag_EscapesTextValues()
        {
            string xml = new BRIREVIA.XML.XMLTag("Dose", "a < b & c").ToString(0);

            // As with attributes, the text is checked by parsing the output, not by its escaped
            // spelling.
            Assert.Equal("a < b & c", System.Xml.Linq.XElement.Parse(xml).Value);
        }

        [Fact]
        public void Xml2_Tag_RendersChildrenInline_OrOnLinesWithLevelFormatting()
        {
            // These tags write their children inline with no indentation. A tag with no value
            // prints an open and close pair instead of closing itself. PreText goes in front of
            // the root tag.
            BRIREVIA.XML2.XMLTag root = new BRIREVIA.XML2.XMLTag("a");
            root.Tags.Add(new BRIREVIA.XML2.XMLTag("b", "1"));
            root.Tags.Add(new BRIREVIA.XML2.XMLTag("c"));
            root.PreText = "<?x?>";

            Assert.Equal("<?x?><a><b>1</b><c></c></a>" + NL, root.ToString());
            // With UseLevelFormatting on, the children move onto a line of their own between the
            // root's open and close tags. They stay unindented and side by side on that line.
            root.UseLevelFormatting = true;
            Assert.Equal("<?x?><a>" + NL + "<b>1</b><c></c>" + NL + "</a>" + NL, root.ToString());
        }

        [Fact]
        public void StringAndEnumExtensions()
        {
            // UniCodeQuoted adds the N prefix that SQL Server uses for Unicode string literals,
            // while Quoted and DoubleQuoted only wrap the text.
            Assert.Equal("'a'", "a".Quoted());
            Assert.Equal("\"a\"", "a".DoubleQuoted());
            Assert.Equal("N'نام'", "نام".UniCodeQuoted());
            // FarsiNum replaces each ASCII digit with its Arabic-Indic form and leaves every other
            // character as it is.
            Assert.Equal("٠١٢٣٤٥٦٧٨٩ x", "0123456789 x".FarsiNum());
            // ToInt32 and ToNumeralString both read the enum member's underlying value: 8 as an
            // int, 16 as a string.
            Assert.Equal(8, DeliveryStatus.رسیده_به_مخابرات.ToInt32());
            Assert.Equal("16", DeliveryStatus.نرسیده_به_مخابرات.ToNumeralString());
        }

        [Theory]
        [InlineData("1234567", 3, "1,234,567")]
        [InlineData("123456", 3, "123,456")]
        [InlineData("12345", 2, "1,23,45")]
        [InlineData("7", 3, "7")]
        public void GroupNumber_PutsACommaEveryGroupDigitsFromTheRight(string number, int group, string expected)
        {
            // Groups are counted from the right. For example, "12345" with a group of 2 splits
            // into 45, 23 and 1, giving "1,23,45". A number no longer than one group gets no
            // comma.
            Assert.Equal(expected, number.GroupNumber(group));
        }
    }

    // DbRun through the SQL Server stand-in, on scratch tables and procedures (MariaDB's dialect for
    // the procedures) that each test makes anew through DbRun itself.
    public class BrireviaDbRunTests
    {
        /// <summary>
        /// Every test except the unreachable-server one connects with the SMSManagerCS connection
        /// string from the application configuration.
        /// </summary>
        static readonly string ConnectionString = ConfigurationManager.ConnectionStrings["SMSManagerCS"].ConnectionString;
        /// <summary>
        /// This is the fixed message DbRun reports for a foreign-key violation in place of the
        /// server's own text.
        /// </summary>
        const string FkMessage = "رکورد مورد نظر با جدول دیگری در ارتباط است";

        // DbRun shows each error in a modal message box; this closes those opened on this thread
        // and counts them.
        sealed class MessageBoxCloser : IDisposable
        {
            /// <summary>
            /// A Windows Forms timer ticks through the message loop of the thread that created it.
            /// It therefore fires while a modal box on that thread is pumping messages.
            /// </summary>
            readonly Timer _timer = new Timer { Interval = 100 };
            public int Closed;
            public MessageBoxCloser()
            {
                _timer.Tick += (s, e) =>
                {
                    // OpenForms is copied into an ArrayList first, because closing a form removes
                    // it from the collection being walked.
                    foreach (Form form in new System.Collections.ArrayList(Application.OpenForms))
                        if (form.Modal && !form.InvokeRequired) { form.Close(); Closed++; }
                };
                _timer.Start();
            }
            public void Dispose() { _timer.Dispose(); }
        }

        /// <summary>
        /// The child table is dropped before its parent because of the foreign key. Every statement
        /// is asserted with ErrorMessage as the failure text, so a setup failure shows DbRun's
        /// reason. The same instance is returned for the test to use.
        /// </summary>
        static DbRun.DbRun Scratch()
        {
            DbRun.DbRun db = new DbRun.DbRun(ConnectionString);
            foreach (string sql in new[] {
                "DROP TABLE IF EXISTS [T_BriDbRun_Child]",
                "DROP TABLE IF EXISTS [T_BriDbRun_Parent]",
                "CREATE TABLE [T_BriDbRun_Parent] ([Id] INT PRIMARY KEY, [Name] NVARCHAR(50))",
                "CREATE TABLE [T_BriDbRun_Child] ([Id] INT PRIMARY KEY, [ParentId] INT, FOREIGN KEY ([ParentId]) REFERENCES [T_BriDbRun_Parent] ([Id]))",
                "DROP PROCEDURE IF EXISTS P_BriDbRun_Add",
                "CREATE PROCEDURE P_BriDbRun_Add(IN p_Id INT, IN p_Name NVARCHAR(50)) INSERT INTO [T_BriDbRun_Parent] ([Id], [Name]) VALUES (p_Id, p_Name)",
                "DROP PROCEDURE IF EXISTS P_BriDbRun_Names",
                "CREATE PROCEDURE P_BriDbRun_Names(IN p_From INT) SELECT [Name] FROM [T_BriDbRun_Parent] WHERE [Id] >= p_From ORDER BY [Id]" })
            {
                db.DO(sql);
                Assert.True(db.Successful, db.ErrorMessage);
            }
            return db;
        }

        /// <summary>
        /// Count uses its own DbRun instance, so it sees only what has been committed, not a
        /// transaction still open on the test's instance.
        /// </summary>
        static int Count(string table)
        {
            DbRun.DbRun db = new DbRun.DbRun(ConnectionString);
            db.DO("SELECT COUNT(*) FROM [" + table + "]", RunMode.Scalar);
            return Convert.ToInt32(db.ScalarResult);
        }

        [Fact]
        public void DO_Text_RunsEachMode()
        {
            using (var closer = new MessageBoxCloser())
            {
                DbRun.DbRun db = Scratch();
                const string insert = "INSERT INTO [T_BriDbRun_Parent] ([Id], [Name]) VALUES (@Id, @Name)";

                // Three Parameter forms appear: name, type and value; name and value; and name and
                // type alone. Names are given without the @ that the SQL text uses.
                db.DO(insert, RunMode.None, new Parameter("Id", SqlDbType.Int, 1), new Parameter("Name", "علی"));
                // A typed parameter given no value sends NULL.
                db.DO(insert, RunMode.NonQuery, new Parameter("Id", 2), new Parameter("Name", SqlDbType.NVarChar));
                // After the two inserts the count is 2. ExecuteScalar and Scalar both serve as
                // scalar modes in these tests.
                db.DO("SELECT COUNT(*) FROM [T_BriDbRun_Parent]", RunMode.ExecuteScalar);
                Assert.Equal(2, Convert.ToInt32(db.ScalarResult));
                // Reader mode loads the returned rows into TableResult. Row 1 holds the NULL that
                // was sent for the untyped-value parameter.
                db.DO("SELECT [Id], [Name] FROM [T_BriDbRun_Parent] ORDER BY [Id]", RunMode.Reader);

                Assert.True(db.Successful);
                Assert.Equal("علی", db.TableResult.Rows[0]["Name"]);
                Assert.Equal(DBNull.Value, db.TableResult.Rows[1]["Name"]);
                // No box was closed, so none of the four calls failed.
                Assert.Equal(0, closer.Closed);
            }
        }

        [Fact]
        public void DO_StoredProcedure_RunsEachMode()
        {
            using (new MessageBoxCloser())
            {
                DbRun.DbRun db = Scratch();

                // The stored-procedure overload takes the mode first, then the procedure name,
                // then the parameters.
                db.DO(RunMode.None, "P_BriDbRun_Add", new Parameter("Id", 1), new Parameter("Name", "علی"));
                db.DO(RunMode.None, "P_BriDbRun_Add", new Parameter("Id", SqlDbType.Int, 2), new Parameter("Name", SqlDbType.NVarChar, "رضا"));
                // In scalar mode the result is the first column of the first row; with From set to
                // 2, only the second name is returned.
                db.DO(RunMode.Scalar, "P_BriDbRun_Names", new Parameter("From", 2));
                Assert.Equal("رضا", db.ScalarResult);
                // With From set to 1, both rows come back in Id order.
                db.DO(RunMode.Reader, "P_BriDbRun_Names", new Parameter("From", 1));

                Assert.True(db.Successful);
                Assert.Equal(new object[] { "علی", "رضا" }, new[] { db.TableResult.Rows[0][0], db.TableResult.Rows[1][0] });
            }
        }

        [Fact]
        public void Fill_BothForms_AppendToTheCallersRows()
        {
            using (new MessageBoxCloser())
            {
                DbRun.DbRun db = Scratch();
                db.DO(RunMode.None, "P_BriDbRun_Add", new Parameter("Id", 1), new Parameter("Name", "علی"));
                db.DO(RunMode.None, "P_BriDbRun_Add", new Parameter("Id", 2), new Parameter("Name", "رضا"));
                // The table already holds a "given" row, to show that Fill adds to the caller's
                // rows rather than replacing them.
                DataTable table = new DataTable();
                table.Columns.Add("Name", typeof(string));
                table.Rows.Add("given");

                // The procedure form takes the table first; the text form takes the SQL first.
                // Afterwards the rows read: "given", then Id 2's name, then Id 1's name.
                db.Fill(ref table, "P_BriDbRun_Names", new Parameter("From", 2));
                db.Fill("SELECT [Name] FROM [T_BriDbRun_Parent] WHERE [Id] = @Id", ref table, new Parameter("Id", SqlDbType.Int, 1));

                Assert.True(db.Successful);
                Assert.Equal(new object[] { "given", "رضا", "علی" }, new[] { table.Rows[0][0], table.Rows[1][0], table.Rows[2][0] });
            }
        }

        [Fact]
        public void Transaction_CommitKeepsRows_RollbackDropsThem()
        {
            using (new MessageBoxCloser())
            {
                DbRun.DbRun db = Scratch();
                const string insert = "INSERT INTO [T_BriDbRun_Parent] ([Id], [Name]) VALUES (@Id, N'x')";

                // Id 1 is committed in the first transaction. Ids 2 and 3 are inserted in the
                // second, one by text and one by procedure, so both call forms join the open
                // transaction.
                db.BeginTransaction();
                db.DO(insert, RunMode.None, new Parameter("Id", 1));
                db.CommitTransaction();
                db.BeginTransaction();
                db.DO(insert, RunMode.None, new Parameter("Id", 2));
                db.DO(RunMode.None, "P_BriDbRun_Add", new Parameter("Id", 3), new Parameter("Name", "y"));
                db.DO("SELECT COUNT(*) FROM [T_BriDbRun_Parent]", RunMode.Scalar);
                // The count runs on the same instance inside the transaction, so it sees the
                // uncommitted rows: 1 + 2 = 3.
                Assert.Equal(3, Convert.ToInt32(db.ScalarResult));
                db.RollbackTransaction();

                // After the rollback, the separate connection in Count finds only the committed Id
                // 1.
                Assert.Equal(1, Count("T_BriDbRun_Parent"));
            }
        }

        [Fact]
        public void DO_ForeignKeyViolation_ReportsDbRunsOwnMessage()
        {
            using (var closer = new MessageBoxCloser())
            {
                DbRun.DbRun db = Scratch();
                int raised = 0;
                db.Error += (s, e) => raised++;

                // No parent row has Id 99, so the insert breaks the foreign key.
                db.DO("INSERT INTO [T_BriDbRun_Child] ([Id], [ParentId]) VALUES (1, @ParentId)", RunMode.None, new Parameter("ParentId", 99));

                Assert.False(db.Successful);
                // The reported message is DbRun's fixed text, not the server's.
                Assert.Equal(FkMessage, db.ErrorMessage);
                Assert.Equal(1, raised);
                // One failed call raises the Error event once and shows one box.
                Assert.Equal(1, closer.Closed);
                Assert.Equal(0, Count("T_BriDbRun_Child"));
                // The next call clears the error.
                db.DO("SELECT 1", RunMode.Scalar);
                Assert.True(db.Successful);
            }
        }

        [Fact]
        public void UnreachableServer_IsReportedByEachCall_NotThrown()
        {
            using (var closer = new MessageBoxCloser())
            {
                // The connection string names a server the test expects to be unreachable. The
                // two-second connect timeout keeps each failing call short.
                DbRun.DbRun db = new DbRun.DbRun("Data Source=127.0.0.1,1;User ID=sa;Password=health;Connect Timeout=2");
                DataTable table = new DataTable();

                // Each of the four call forms reports the failure through Successful instead of
                // throwing, and shows one box, which gives the count of 4.
                db.DO("SELECT 1");
                Assert.False(db.Successful);
                db.DO(RunMode.Scalar, "P_BriDbRun_Names");
                Assert.False(db.Successful);
                db.Fill(ref table, "P_BriDbRun_Names");
                Assert.False(db.Successful);
                db.Fill("SELECT 1", ref table);
                Assert.False(db.Successful);
                Assert.Equal(4, closer.Closed);
            }
        }

        [Fact]
        public void Fill_OtherError_ReportsTheServersMessage()
        {
            using (var closer = new MessageBoxCloser())
            {
                DbRun.DbRun db = Scratch();
                int raised = 0;
                db.Error += (s, e) => raised++;
                DataTable table = new DataTable();

                // An error other than a foreign-key violation passes the server's message through.
                // It names the missing table and is compared without regard to case.
                db.Fill("SELECT * FROM [T_BriDbRun_Missing]", ref table);

                Assert.False(db.Successful);
                Assert.Contains("T_BriDbRun_Missing", db.ErrorMessage, StringComparison.OrdinalIgnoreCase);
                Assert.Equal(1, raised);
                Assert.Equal(1, closer.Closed);
                // A failed Fill leaves the caller's table without rows.
                Assert.Equal(0, table.Rows.Count);
            }
        }
    }
}
