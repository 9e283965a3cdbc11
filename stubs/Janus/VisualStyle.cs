// Stands in for Janus.Windows.UI.VisualStyle (Janus WinForms controls, not served by any feed).
namespace Janus.Windows.UI
{
    /// <summary>
    /// The look of a Janus control. The stand-in keeps the value; the controls draw as WinForms does.
    /// </summary>
    public enum VisualStyle { Default, Standard, Office2003, VS2005, Office2007 }
}
