using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// ComboWithImage's drop-down: a borderless form holding the grid of choices. KeyPreview lets
    /// the combo see Enter and Escape pressed in the grid.
    /// </summary>
    public class PopupGridUI : Form
    {
        public Janus.Windows.GridEX.GridEX gridEX1;

        public PopupGridUI()
        {
            this.gridEX1 = new Janus.Windows.GridEX.GridEX();
            this.gridEX1.Dock = DockStyle.Fill;
            this.gridEX1.ReadOnly = true;
            this.gridEX1.RightToLeft = RightToLeft.Yes;
            this.ClientSize = new System.Drawing.Size(283, 200);
            this.Controls.Add(this.gridEX1);
            this.Font = new System.Drawing.Font("Tahoma", 9F);
            this.FormBorderStyle = FormBorderStyle.None;
            this.KeyPreview = true;
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.Manual;
            this.TopMost = true;
        }
    }
}
