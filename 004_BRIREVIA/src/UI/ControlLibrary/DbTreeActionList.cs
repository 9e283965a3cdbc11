using System.ComponentModel;
using System.ComponentModel.Design;

namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// The designer's smart-tag list for a DbTree; it adds no items of its own.
    /// </summary>
    internal class DbTreeActionList : DesignerActionList
    {
        public DbTreeActionList(IComponent component) : base(component)
        {
        }
    }
}
