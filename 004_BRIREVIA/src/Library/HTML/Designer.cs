/*
 * Builds HTML table markup by putting caller-supplied attribute text and inner markup into fixed
 * table, row and cell templates. Create wraps one level per call, so callers nest cell output
 * inside row output inside table output. CreateBlock builds a whole caption-and-text table at
 * once.
 */
namespace BRIREVIA.Library.HTML
{
    public class Designer
    {
        public const string EndTable = "End_Table";
        public const string EndRow = "End_Row";

        #region Class Constant
        private static string Table = "<table @Style>@Content</table>";
        private static string Row = "<tr @Style>@Content</tr>";
        private static string Cell = "<td @Style valign='top'>@Content </td>";
        #endregion

        #region Global Variable
        private static int Alternative = 0;
        #endregion

        #region Class Function
        public static string Create(ObjectType type, string content , string style)
        {
            switch (type)
            {
                case ObjectType.Table:
                    return Table.Replace("@Style", style + " width='100%'").Replace("@Content", content);
                case ObjectType.Row:
                    Alternative ++;
                    return Row.Replace("@Style", style).Replace("@Content", content);
                case ObjectType.Cell:
                    return Cell.Replace("@Style", style).Replace("@Content", content);
            }
            return string.Empty;
        }
        /// <summary>
        /// The first row holds Caption in a bold cell and the second row holds Text in a plain one.
        /// </summary>
        public static string CreateBlock(string Caption, string Text)
        {
            return Table.Replace("@Style", " width='100%'")
                    .Replace("@Content",Row.Replace("@Style", "")
                        .Replace("@Content", Cell.Replace("@Style", "style=\"font-weight: bold\"").Replace("@Content", Caption)) +
                        Row.Replace("@Style", "")
                        .Replace("@Content", Cell.Replace("@Style", "").Replace("@Content", Text)));
        }
        #endregion
    }
}
