/*
 * Design-time designer that gives the designed control a smart-tag action list made of one
 * DbTreeActionList for its component.
 */
using System.ComponentModel.Design;
using System.Windows.Forms.Design;

namespace BRIREVIA.UI.ControlLibrary
{
    internal class DbTreeDesigner : ControlDesigner
    {
        // declare the action list variable
        private DesignerActionListCollection actionLists;

        // create-get the action list collection, on first 
        // reference
        public override DesignerActionListCollection ActionLists
        {
            get
            {
                // The collection is built on first access; later calls return the same instance.
                if (null == this.actionLists)
                {
                    this.actionLists = new DesignerActionListCollection();
                    this.actionLists.Add(new DbTreeActionList(this.Component));
                }
                return this.actionLists;
            }
        }
    }
}
