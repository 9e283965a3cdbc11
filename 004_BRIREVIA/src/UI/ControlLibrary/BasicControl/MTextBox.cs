/*
 * A right-to-left text box implementing IBasicControl. IsValid raises the Validate event with
 * arguments that start out valid and returns whatever the handlers leave in them.
 * ShowValidationError and ClearValidationError swap between the error colors and the saved normal
 * colors. The right-click menu has a single item that writes the current text to a file the user
 * picks. Enter sends a Tab keystroke to move focus onward, and Escape selects all the text.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using BRIREVIA.UI.ControlLibrary.Validator;

namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    [DefaultEvent("Validate")]
    public sealed class MTextBox : TextBox, IBasicControl
    {
        private SaveFileDialog saveFileDialog1;
        private ContextMenuStrip contextMenuStrip1;
        private ToolStripMenuItem toolStripMenuItem1;
        /// <summary>
        /// The context menu is created inside this container, so disposing it in Dispose releases
        /// the menu too.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        /// <summary>
        /// Builds the save dialog and the one-item menu, sets white on black, right-to-left layout
        /// and a 200-character limit, and wires the menu click and KeyPress handlers.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.saveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.contextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.toolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
            this.contextMenuStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // saveFileDialog1
            // 
            this.saveFileDialog1.Filter = "Text File (*.txt)|*.txt";
            // 
            // contextMenuStrip1
            // 
            this.contextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripMenuItem1});
            this.contextMenuStrip1.Name = "contextMenuStrip1";
            this.contextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.contextMenuStrip1.Size = new System.Drawing.Size(113, 26);
            this.contextMenuStrip1.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.contextMenuStrip1_ItemClicked);
            // 
            // toolStripMenuItem1
            // 
            this.toolStripMenuItem1.Name = "toolStripMenuItem1";
            this.toolStripMenuItem1.Size = new System.Drawing.Size(112, 22);
            this.toolStripMenuItem1.Text = "ذخیره...";
            // 
            // MTextBox
            // 
            this.BackColor = System.Drawing.Color.White;
            this.ContextMenuStrip = this.contextMenuStrip1;
            this.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.ForeColor = System.Drawing.Color.Black;
            this.MaxLength = 200;
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.MTextBox_KeyPress);
            this.contextMenuStrip1.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private Color _errorbackcolor = Color.LightPink;
        private Color _errorforecolor = Color.Red;
        private TextBoxContentType _contenttype = TextBoxContentType.General;

        /// <summary>
        /// These are the colors that ClearValidationError restores. They are captured at
        /// construction and again each time ShowValidationError runs.
        /// </summary>
        private Color _original_forecolor;
        private Color _original_backcolor;
        public MTextBox()
            : base()
        {
            this.InitializeComponent();
            // This is captured after InitializeComponent, so the saved colors are the white and
            // black it sets rather than the TextBox defaults.
            this._original_backcolor = this.BackColor;
            this._original_forecolor = this.ForeColor;
        }
        /// <summary>
        /// Registering with the container first means that disposing the container also disposes
        /// this control.
        /// </summary>
        public MTextBox(IContainer container)
        {
            ///
            /// Required for Windows.Forms Class Composition Designer support
            ///
            container.Add(this);
            this.InitializeComponent();

            this._original_backcolor = this.BackColor;
            this._original_forecolor = this.ForeColor;
        }

        #region Validation
        public event ValidationEventHandler Validate;
        /// <summary>
        /// With no subscribers the control reports valid; otherwise each handler may change the
        /// shared arguments, and the final state is returned.
        /// </summary>
        public ValidationEventArgs IsValid()
        {
            ValidationEventArgs e = new ValidationEventArgs(true);
            if (Validate != null)
                Validate(this, e);
            return e;
        }
        private string _validationcaption;
        public string ValidationCaption
        {
            get { return _validationcaption; }
            set { _validationcaption = value; }
        }
        private CustomValidationManager _customvalidationmanager;
        public CustomValidationManager CustomValidationManager
        {
            get { return _customvalidationmanager; }
            set { _customvalidationmanager = value; }
        }
        public void ShowValidationError(string validationformattedmessage)
        {
            // The current colors are saved before the error colors are applied. Two calls in a row
            // without ClearValidationError in between record the error colors as the originals.
            _original_backcolor = this.BackColor;
            _original_forecolor = this.ForeColor;
            this.BackColor = _errorbackcolor;
            this.ForeColor = _errorforecolor;
        }
        public void ClearValidationError()
        {
            this.BackColor = this._original_backcolor;
            this.ForeColor = this._original_forecolor;
        }
        #endregion Validation

        #region Properties
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color ErrorBackColor
        {
            get { return _errorbackcolor; }
            set { _errorbackcolor = value; }
        }

        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public Color ErrorForeColor
        {
            get { return _errorforecolor; }
            set { _errorforecolor = value; }
        }

        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public TextBoxContentType ContentType
        {
            get
            {
                return _contenttype;
            }
            set
            {
                _contenttype = value;
            }
        }
        #endregion Properties

        private void contextMenuStrip1_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            // The single Save item is matched by its designer name.
            if (e.ClickedItem.Name == "toolStripMenuItem1")
            {
                if (saveFileDialog1.ShowDialog() == DialogResult.OK)
                {                    
                    // The user-chosen file is created or overwritten with the whole text.
                    System.IO.StreamWriter sw = new System.IO.StreamWriter(this.saveFileDialog1.FileName);
                    sw.Write(this.Text);
                    sw.Flush();
                    sw.Close();
                }
            }
        }

        private void MTextBox_KeyPress(object sender, KeyPressEventArgs e)
        {
            switch (e.KeyChar)
            {
                // Turning Enter into Tab moves focus to the next control in tab order.
                case (char)Keys.Enter:
                    SendKeys.Send("{Tab}");
                    break;
                case (char)Keys.Escape:
                    this.SelectAll();
                    break;
            }
        }
    }
}
