using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// GraphBox's settings dialog: a property grid over the graph, so each change redraws it.
    /// </summary>
    public class GraphBoxProperties : Form
    {
        private PropertyGrid propertyGrid1;

        public GraphBoxProperties(GraphBox graph)
        {
            this.propertyGrid1 = new PropertyGrid();
            this.propertyGrid1.Dock = DockStyle.Fill;
            this.propertyGrid1.SelectedObject = graph;
            this.ClientSize = new System.Drawing.Size(320, 420);
            this.Controls.Add(this.propertyGrid1);
            this.Font = new System.Drawing.Font("Tahoma", 9F);
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.Text = "تنظیمات";
        }
    }
}
