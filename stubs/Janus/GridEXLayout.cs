// Stands in for Janus.Windows.GridEX.GridEXLayout (Janus WinForms controls, not served by any feed).
namespace Janus.Windows.GridEX
{
    /// <summary>
    /// A grid's columns as the designer stores them. The stand-in's LayoutString is plain text, one
    /// "Name=Value" a line: Column=key;caption[;Button], RowCheck=True (a check box per row),
    /// AllowDelete=True (the Delete key removes the selected rows).
    /// </summary>
    public class GridEXLayout
    {
        public string LayoutString { get; set; }
    }
}
