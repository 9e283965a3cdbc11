/*
 * User control showing an image above a text label, with a clickable surface. A designer-enabled
 * timer polls the cursor position and switches panel1 between NormalColor and HighlightColor as
 * the cursor enters or leaves. Clicks on the control, panel1, the picture or the label are all
 * re-raised as ButtonClick with the control as sender. ShowText and ShowImage toggle visibility
 * and resize the image panel.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
namespace BRIREVIA.UI.ControlLibrary
{
    [DefaultEvent("ButtonClick")]
    public partial class MenuButton : UserControl
    {
        /// <summary>
        /// Records whether the highlight is applied, so the colour changes and Refresh calls happen
        /// only on transitions, not on every tick.
        /// </summary>
        bool _over;
        /// <summary>
        /// Both colours are Color.Empty until assigned.
        /// </summary>
        Color _highlightcolor, _normalcolor;
        public MenuButton()
        {
            InitializeComponent();
            _over = false;
        }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public Color HighlightColor
        {
            get { return _highlightcolor; }
            set
            {
                // No repaint happens here; the new colour shows the next time the cursor enters.
                _highlightcolor = value;
            }
        }
        [Browsable(true), Description(""), Category("RALVIRA")]
        public Color NormalColor
        {
            get { return _normalcolor; }
            set 
            { 
                _normalcolor = value;
                // Applied at once, even if the cursor is over the control when this is set.
                panel1.BackColor = _normalcolor;
            }
        }
        [Description(""), Category("RALVIRA"), Browsable(true)]
        public string Content
        {
            get { return lblText.Text; }
            set { lblText.Text = value; }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private void timer1_Tick(object sender, EventArgs e)
        {
            // A disabled control drops any highlight and skips hit-testing.
            if (!this.Enabled)
            {
                if (_over)
                {
                    _over = false;
                    panel1.BackColor = _normalcolor;
                    this.Refresh();
                }
            }
            else
            {
                Point cursor = Cursor.Position;
                // The control's top-left corner in screen coordinates. With an origin X of 100 and
                // a Width of 116, X values 100 to 215 are inside and 216 is outside.
                Point origin = this.PointToScreen(new Point(0, 0));
                // The left and top edges are inside; the pixel just past the right and bottom
                // edges is outside.
                if (cursor.X >= (origin.X) && cursor.X < (origin.X + this.Width) && cursor.Y >= origin.Y && cursor.Y < (origin.Y + this.Height))
                {
                    if (!_over)
                    {
                        _over = true;
                        panel1.BackColor = _highlightcolor;
                        this.Refresh();
                    }
                }
                else
                {
                    if (_over)
                    {
                        _over = false;
                        panel1.BackColor = _normalcolor;
                        this.Refresh();
                    }
                }
            }
        }

        private event EventHandler buttonClick;
        /// <summary>
        /// Routes to the private backing event so that MenuButton_Click can invoke it.
        /// </summary>
        public event EventHandler ButtonClick { add { buttonClick += value; } remove { buttonClick -= value; } }
        /// <summary>
        /// Passes this, not the inner sender, so handlers always see the MenuButton whichever child
        /// was clicked.
        /// </summary>
        private void MenuButton_Click(object sender, EventArgs e)
        {
            if (buttonClick != null)
                buttonClick(this, e);
        }

        /// <summary>
        /// Leaves a 10-pixel margin and, when the label is visible, the label's height. With the
        /// designer's 161 height and 20-pixel label, this gives 131, matching panel2's designed
        /// height.
        /// </summary>
        private void SetSize()
        {
            if (lblText.Visible)
                panel2.Height = this.Height - lblText.Height - 10;
            else
                panel2.Height = this.Height - 10;
        }
        [Category("RALVIRA"), Browsable(true), Description("")]
        public Image ButtonImage
        {
            get { return picImage.Image; }
            set { picImage.Image = value; }
        }

        [Description(""), Category("RALVIRA"), Browsable(true)]
        public bool ShowText
        {
            get { return lblText.Visible; }
            // Resizes after the change so the image panel takes over or gives back the label's
            // space.
            set { lblText.Visible = value;SetSize(); }
        }
        [Category("RALVIRA"), Description(""), Browsable(true)]
        public bool ShowImage
        {
            get { return panel2.Visible; }
            // SetSize still recalculates panel2's height while it is hidden.
            set { panel2.Visible = value;SetSize(); }
        }
    }
}
