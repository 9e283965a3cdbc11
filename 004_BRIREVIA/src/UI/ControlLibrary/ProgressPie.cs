/*
 * Draws a progress value as a pie onto a bitmap, which is shown in a picture box above an optional
 * caption panel. Each setter for the range, value, colours and label visibility stores its value
 * and calls DrawPie. The Resize and BackColorChanged handlers also call DrawPie, so the image is
 * rebuilt from the current state after each change. Each redraw swaps a new bitmap into the
 * picture box and disposes the one it replaces. The constructor runs InitializeComponent before
 * DrawPie because drawing reads the picture box's size.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Design;

namespace BRIREVIA.UI.ControlLibrary
{
    [TypeConverter(typeof(BRIREVIA.UI.ControlLibrary.ProgressPieTypeConverter))]
    public class ProgressPie : UserControl
    {
        /// <summary>
        /// Maximum starts at 100 and Value and Minimum at 0, so the first pie drawn is empty.
        /// </summary>
        private int _maximum = 100;
        private int _value;
        private int _minimum;

        private Color _piebordercolor;
        private Color _piefillcolor;
        private Color _pieemptycolor;

        private PictureBox pictureBox1;
        private Panel pnlLabel;
        private Label lblCaption;
        private PictureBox pictureBox2;
        private IContainer components = null;
        

        public ProgressPie()
        {
            InitializeComponent();
            DrawPie();
        }

        private void DrawPie()
        {
            // A Maximum equal to Minimum would make the sweep divide by zero, and a picture box
            // with no room for the pie cannot be drawn, so the old image stays in place.
            if (_maximum != _minimum && pictureBox1.Width > 10 && pictureBox1.Height > 20)
            {
                // The bitmap follows the picture box's current size, and the pie rectangle is 10
                // pixels narrower and 20 shorter.
                Bitmap bmp = new Bitmap(pictureBox1.Width, pictureBox1.Height);
                // The sweep is the share of the range from Minimum that Value, held inside the
                // range, has reached.
                int sweep = (Math.Min(Math.Max(_value, _minimum), _maximum) - _minimum) * 360 / (_maximum - _minimum);
                // With Minimum 0 and Maximum 100, a Value of 25 gives 25 * 360 / 100 = 90 degrees,
                // and a Value of 150 is clamped to 100, giving 360. Integer division truncates, so
                // Value 1 over 0..7 gives 51 degrees.
                Graphics graphics;
                SolidBrush emptyBrush = new SolidBrush(_pieemptycolor);
                SolidBrush fillBrush = new SolidBrush(_piefillcolor);
                Pen borderPen = new Pen(_piebordercolor);

                graphics = Graphics.FromImage(bmp);
                graphics.Clear(this.BackColor);


                // The loop paints the same pie at y = 9, 8, 7, 6 and 5, stacking copies one pixel
                // apart to give the disc a visible thickness below its top face.
                for (int i = 0; i < 5; i++)
                {
                    graphics.FillPie(emptyBrush,
                    new Rectangle(new Point(5, 9 - i), new Size(bmp.Width - 10, bmp.Height - 20)), 0, 360);
                    graphics.FillPie(fillBrush,
                    new Rectangle(new Point(5, 9 - i), new Size(bmp.Width - 10, bmp.Height - 20)), 0, sweep);
                }
                // The outline at y = 9 traces the lower rim. The top face drawn next covers all of
                // it except the lower curve.
                graphics.DrawEllipse(borderPen,
                new Rectangle(new Point(5, 9) , new Size(bmp.Width - 10, bmp.Height - 20)));

                // The top face at y = 5 is painted last so it covers the stacked layers, and its
                // border is drawn over it.
                graphics.FillPie(emptyBrush,
                    new Rectangle(new Point(5, 5), new Size(bmp.Width - 10, bmp.Height - 20)), 0, 360);
                graphics.FillPie(fillBrush,
                    new Rectangle(new Point(5, 5), new Size(bmp.Width - 10, bmp.Height - 20)), 0, sweep);
                graphics.DrawEllipse(borderPen,
                new Rectangle(new Point(5, 5), new Size(bmp.Width - 10, bmp.Height - 20)));

                graphics.Save();
                // The brushes, pen and graphics are released here. The bitmap is kept, because it
                // becomes the picture box's image and is disposed only when a later redraw
                // replaces it.
                graphics.Dispose();
                emptyBrush.Dispose();
                fillBrush.Dispose();
                borderPen.Dispose();

                try
                {
                    // Any exception from assigning the image is swallowed, and the previous image
                    // stays. Once replaced, the previous image is disposed.
                    Image oldImage = pictureBox1.Image;
                    pictureBox1.Image = bmp;
                    if (oldImage != null)
                        oldImage.Dispose();
                }
                catch
                {
                }
            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]        
        public int Value
        {
            get { return _value; }
            // Value is stored as given, even outside Minimum..Maximum. It is clamped only when the
            // sweep is computed.
            set { _value = value; DrawPie(); }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public int Minimum
        {
            get { return _minimum; }
            // While Minimum and Maximum are set one after the other, they may briefly be equal.
            // Drawing is then skipped and the previous image stays until they differ.
            set { _minimum = value; DrawPie(); }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        [DefaultValue(100)]
        public int Maximum
        {
            get { return _maximum; }
            set { _maximum = value; DrawPie(); }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public bool ShowLabel
        {
            get { return pnlLabel.Visible; }
            // The control's own size does not change, so its Resize handler would not redraw. The
            // explicit call rebuilds the bitmap for the picture box, which may have grown or
            // shrunk now that the panel is shown or hidden.
            set { pnlLabel.Visible = value; DrawPie(); }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string LabelText
        {
            get { return lblCaption.Text; }
            // No redraw is needed, because the caption is a separate label and not part of the
            // bitmap.
            set { lblCaption.Text = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color PieBorderColor
        {
            get { return _piebordercolor; }
            set { _piebordercolor = value; DrawPie(); }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color PieFillColor
        {
            get { return _piefillcolor; }
            set { _piefillcolor = value; DrawPie(); }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color PieEmptyColor
        {
            get { return _pieemptycolor; }
            set { _pieemptycolor = value; DrawPie(); }
        }							      

        #region ".................... EVENTS ..................."

        private void ProgressPie_Resize(object sender, EventArgs e)
        {
            // The picture box fills whatever the bottom panel leaves, so the bitmap is rebuilt to
            // match its new size.
            DrawPie();
        }

        private void ProgressPie_BackColorChanged(object sender, EventArgs e)
        {
            // The picture box takes the new colour, and the pie is redrawn so the bitmap's
            // corners are cleared with it too.
            pictureBox1.BackColor = this.BackColor;
            DrawPie();
        }		
        #endregion

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Docks the pie picture box to fill the area above a 35-pixel caption panel at the bottom,
        /// which holds the label and an icon loaded from resources. It also wires up the Resize and
        /// BackColorChanged handlers.
        /// </summary>
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(ProgressPie));
            this.pnlLabel = new Panel();
            this.lblCaption = new Label();
            this.pictureBox2 = new PictureBox();
            this.pictureBox1 = new PictureBox();
            this.pnlLabel.SuspendLayout();
            ((ISupportInitialize)(this.pictureBox2)).BeginInit();
            ((ISupportInitialize)(this.pictureBox1)).BeginInit();
            this.SuspendLayout();
            // 
            // pnlLabel
            // 
            this.pnlLabel.Controls.Add(this.lblCaption);
            this.pnlLabel.Controls.Add(this.pictureBox2);
            this.pnlLabel.Dock = DockStyle.Bottom;
            this.pnlLabel.Location = new Point(0, 72);
            this.pnlLabel.Name = "pnlLabel";
            this.pnlLabel.Size = new Size(126, 35);
            this.pnlLabel.TabIndex = 1;
            // 
            // lblCaption
            // 
            this.lblCaption.Anchor = AnchorStyles.Bottom;
            this.lblCaption.Font = new Font("Tahoma", 7F, FontStyle.Bold);
            this.lblCaption.ForeColor = Color.FromArgb(148, 148, 148);
            this.lblCaption.Location = new Point(7, 8);
            this.lblCaption.Name = "lblCaption";
            this.lblCaption.Size = new Size(79, 23);
            this.lblCaption.TabIndex = 1;
            this.lblCaption.Text = "میزان پیشرفت";
            this.lblCaption.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // pictureBox2
            // 
            this.pictureBox2.Anchor = AnchorStyles.Bottom;
            this.pictureBox2.Image = (Image)resources.GetObject("pictureBox2.Image");
            this.pictureBox2.Location = new Point(89, 2);
            this.pictureBox2.Name = "pictureBox2";
            this.pictureBox2.Size = new Size(32, 32);
            this.pictureBox2.SizeMode = PictureBoxSizeMode.AutoSize;
            this.pictureBox2.TabIndex = 0;
            this.pictureBox2.TabStop = false;
            // 
            // pictureBox1
            // 
            this.pictureBox1.BackColor = Color.White;
            this.pictureBox1.Dock = DockStyle.Fill;
            this.pictureBox1.Location = new Point(0, 0);
            this.pictureBox1.Name = "pictureBox1";
            this.pictureBox1.Size = new Size(126, 72);
            this.pictureBox1.TabIndex = 0;
            this.pictureBox1.TabStop = false;
            // 
            // ProgressPie
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.White;
            this.Controls.Add(this.pictureBox1);
            this.Controls.Add(this.pnlLabel);
            this.Font = new Font("Tahoma", 8.25F);
            this.Name = "ProgressPie";
            this.RightToLeft = RightToLeft.Yes;
            this.Size = new Size(126, 107);
            this.BackColorChanged += new EventHandler(this.ProgressPie_BackColorChanged);
            this.Resize += new EventHandler(this.ProgressPie_Resize);
            this.pnlLabel.ResumeLayout(false);
            this.pnlLabel.PerformLayout();
            ((ISupportInitialize)(this.pictureBox2)).EndInit();
            ((ISupportInitialize)(this.pictureBox1)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
