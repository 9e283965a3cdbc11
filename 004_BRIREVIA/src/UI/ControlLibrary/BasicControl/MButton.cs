/*
 * A Windows Forms button that sets its own look at construction: white background, black 9-point
 * Tahoma text, hand cursor, right-to-left layout and an 80 by 30 size.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    public class MButton : Button
    {
        #region Initialize
        private System.ComponentModel.IContainer components = null;
        public MButton()
        {
            InitializeComponent();
        }
        public MButton(IContainer container)
        {
            // Joining the container lets that container dispose this button along with its other
            // components.
            container.Add(this);
            InitializeComponent();
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.BackColor = Color.White;
            this.Cursor = Cursors.Hand;
            this.Font = new Font("Tahoma", 9F);
            this.ForeColor = System.Drawing.Color.Black;
            this.RightToLeft = RightToLeft.Yes;
            this.Size = new Size(80, 30);
            this.UseVisualStyleBackColor = false;
            this.ResumeLayout(false);
        }
        #endregion
    }
}
