/*
 * A click anywhere on the docked label opens help. lblTitle_Click reads UseHelpFile at each click
 * and either passes HelpFile to WinForms' Help.ShowHelp or shows HelpContent in an MMessageBox
 * captioned with the label's current text. After construction only the HelpTitle setter changes
 * that text.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using BRIREVIA.UI.MessageBox;

namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// A help bar for the top of a form. It shows HelpTitle, or "راهنما" without one; a click
    /// opens HelpFile when UseHelpFile is set, otherwise shows HelpContent.
    /// </summary>
    public class Help : UserControl
    {
        private Label lblTitle;
        private string _helptitle;

        public Help()
        {
            this.lblTitle = new Label();
            this.lblTitle.Cursor = Cursors.Hand;
            this.lblTitle.Dock = DockStyle.Fill;
            this.lblTitle.Text = "راهنما";
            this.lblTitle.TextAlign = ContentAlignment.MiddleLeft;
            this.lblTitle.Click += new EventHandler(lblTitle_Click);
            this.Controls.Add(this.lblTitle);
            // The label sets no font of its own, so it inherits this Tahoma 9 from the control as
            // an ambient property.
            this.Font = new Font("Tahoma", 9F);
        }

        [Browsable(true), Category("RALVIRA"), Description("")]
        public Color Formcolor { get; set; }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public string HelpContent { get; set; }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public string HelpFile { get; set; }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public int HelpId { get; set; }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public bool SetToFormSize { get; set; }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public bool UseHelpFile { get; set; }
        [Browsable(true), Category("RALVIRA"), Description("")]
        public string HelpTitle
        {
            get { return _helptitle; }
            set
            {
                _helptitle = value;
                // A null or empty title falls back to the default text, so the message box caption
                // is never empty, while _helptitle keeps the value given and the getter returns it
                // unchanged.
                lblTitle.Text = string.IsNullOrEmpty(value) ? "راهنما" : value;
            }
        }

        private void lblTitle_Click(object sender, EventArgs e)
        {
            // The call below is fully qualified because inside this class the simple name Help
            // means the class itself, not System.Windows.Forms.Help.
            if (UseHelpFile)
                System.Windows.Forms.Help.ShowHelp(this, HelpFile);
            else
                MMessageBox.Show(HelpContent, lblTitle.Text, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}
