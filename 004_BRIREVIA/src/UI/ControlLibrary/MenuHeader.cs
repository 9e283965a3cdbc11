/*
 * A header strip control that shows one line of bold text, an optional small two-square marker at
 * its left, and a one-pixel shadow line along its bottom. Every public property writes straight
 * through to an inner panel or label, so only ShowPick and PickTheme keep their own fields.
 * PickTheme sets both marker colors from a preset, while setting either color by hand returns
 * PickTheme to None.
 */
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    public class MenuHeader : UserControl
    {
        #region Fields
        private bool _showpick = false;
        private PickVisualStyle _picktheme = PickVisualStyle.None;
        #endregion
        #region Initialize
        private System.ComponentModel.IContainer components = null;
        public MenuHeader()
        {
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

        /// <summary>
        /// panel1 fills the control, and panel2 is one pixel shorter, so panel1's color shows only
        /// as the bottom line. lblPickFore is added to panel2 first and so sits on top, one pixel
        /// up and left of lblPickBack, which leaves a pixel of lblPickBack's color showing as the
        /// marker's shadow. lblHeader fills the rest of panel2 behind both squares.
        /// </summary>
        private void InitializeComponent()
        {
            this.panel1 = new System.Windows.Forms.Panel();
            this.panel2 = new System.Windows.Forms.Panel();
            this.lblPickFore = new System.Windows.Forms.Label();
            this.lblPickBack = new System.Windows.Forms.Label();
            this.lblHeader = new System.Windows.Forms.Label();
            this.panel1.SuspendLayout();
            this.panel2.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.Controls.Add(this.panel2);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel1.Location = new System.Drawing.Point(0, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(292, 24);
            this.panel1.TabIndex = 0;
            // 
            // panel2
            // 
            this.panel2.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.panel2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(231)))), ((int)(((byte)(238)))));
            this.panel2.Controls.Add(this.lblPickFore);
            this.panel2.Controls.Add(this.lblPickBack);
            this.panel2.Controls.Add(this.lblHeader);
            this.panel2.Location = new System.Drawing.Point(0, 0);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(292, 23);
            this.panel2.TabIndex = 1;
            // 
            // lblPickFore
            // 
            this.lblPickFore.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.lblPickFore.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(197)))), ((int)(((byte)(197)))), ((int)(((byte)(197)))));
            this.lblPickFore.Location = new System.Drawing.Point(7, 6);
            this.lblPickFore.Name = "lblPickFore";
            this.lblPickFore.Size = new System.Drawing.Size(10, 10);
            this.lblPickFore.TabIndex = 4;
            this.lblPickFore.Visible = false;
            // 
            // lblPickBack
            // 
            this.lblPickBack.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.lblPickBack.BackColor = System.Drawing.Color.Gray;
            this.lblPickBack.Location = new System.Drawing.Point(8, 7);
            this.lblPickBack.Name = "lblPickBack";
            this.lblPickBack.Size = new System.Drawing.Size(10, 10);
            this.lblPickBack.TabIndex = 3;
            this.lblPickBack.Visible = false;
            // 
            // lblHeader
            // 
            this.lblHeader.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(221)))), ((int)(((byte)(231)))), ((int)(((byte)(238)))));
            this.lblHeader.Dock = System.Windows.Forms.DockStyle.Fill;
            this.lblHeader.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.lblHeader.ForeColor = System.Drawing.Color.DarkBlue;
            this.lblHeader.Location = new System.Drawing.Point(0, 0);
            this.lblHeader.Name = "lblHeader";
            this.lblHeader.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.lblHeader.Size = new System.Drawing.Size(292, 23);
            this.lblHeader.TabIndex = 2;
            this.lblHeader.Text = "منوی اصلی";
            this.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // MenuHeader
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(197)))), ((int)(((byte)(197)))), ((int)(((byte)(197)))));
            this.Controls.Add(this.panel1);
            this.Name = "MenuHeader";
            this.Size = new System.Drawing.Size(292, 24);
            this.panel1.ResumeLayout(false);
            this.panel2.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Label lblHeader;
        private System.Windows.Forms.Label lblPickFore;
        private System.Windows.Forms.Label lblPickBack;
        #endregion

        #region Properties
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string Content
        {
            get { return lblHeader.Text; }
            set { lblHeader.Text = value; }
        }
        /// <summary>
        /// Hides Control.BackColor. Inside this class, InitializeComponent included, this.BackColor
        /// reaches panel1, so the control's own background stays at its default underneath panel1.
        /// </summary>
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public new Color BackColor
        {
            get { return panel1.BackColor; }
            set { panel1.BackColor = value; }
        }
        /// <summary>
        /// Shares panel1 with BackColor, so setting either one changes the bottom line.
        /// </summary>
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public Color ShadowColor
        {
            get { return this.BackColor; }
            set { this.BackColor = value; }
        }
        [Browsable(true)]
        [Description("")]
        [Category("RALVIRA")]
        public Color TextColor
        {
            get { return lblHeader.ForeColor; }
            set { lblHeader.ForeColor = value; }
        }
        [DefaultValue(false)]
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public bool ShowPick
        {
            get { return _showpick; }
            // One chained assignment keeps both squares and the field equal.
            set { lblPickBack.Visible = lblPickFore.Visible = _showpick = value; }
        }
        [Browsable(true)]
        [Category("RALVIRA")]
        [Description("")]
        public Color PickShadowColor
        {
            get { return lblPickBack.BackColor; }
            set { lblPickBack.BackColor = value; _picktheme = PickVisualStyle.None; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color PickColor
        {
            get { return lblPickFore.BackColor; }
            set { lblPickFore.BackColor = value; _picktheme = PickVisualStyle.None; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(PickVisualStyle.None)]
        [Description("")]
        public PickVisualStyle PickTheme
        {
            get { return _picktheme; }
            // None is recorded but leaves both colors as they were; Gray repeats the colors
            // already set in InitializeComponent.
            set
            {
                _picktheme = value;
                switch (value)
                {
                    case PickVisualStyle.Gray:
                        lblPickBack.BackColor = Color.FromArgb(128, 128, 128);
                        lblPickFore.BackColor = Color.FromArgb(197, 197, 197);
                        break;
                    case PickVisualStyle.Red:
                        lblPickBack.BackColor = Color.FromArgb(155, 40, 23);
                        lblPickFore.BackColor = Color.FromArgb(223, 79, 57);
                        break;
                    case PickVisualStyle.Green:
                        lblPickBack.BackColor = Color.FromArgb(56, 106, 6);
                        lblPickFore.BackColor = Color.FromArgb(96, 181, 11);
                        break;
                }
            }
        }
        #endregion
    }
}
