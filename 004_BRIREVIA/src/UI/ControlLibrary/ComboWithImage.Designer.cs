namespace BRIREVIA.UI.ControlLibrary {
    partial class ComboWithImage {
        /// <summary> 
        /// Required designer variable.
        /// </summary> 
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary> 
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param> 
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary> 
        private void InitializeComponent() {
            this.btnButton = new Janus.Windows.EditControls.UIButton();
            this.btnText = new Janus.Windows.EditControls.UIButton();
            this.button1 = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // btnButton
            // 
            this.btnButton.Cursor = System.Windows.Forms.Cursors.Hand;
            this.btnButton.Dock = System.Windows.Forms.DockStyle.Left;
            this.btnButton.ImageSize = new System.Drawing.Size(48, 48);
            this.btnButton.Location = new System.Drawing.Point(0, 0);
            this.btnButton.Name = "btnButton";
            this.btnButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.btnButton.ShowFocusRectangle = false;
            this.btnButton.Size = new System.Drawing.Size(31, 35);
            this.btnButton.TabIndex = 0;
            this.btnButton.TabStop = false;
            this.btnButton.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005;
            this.btnButton.Click += new System.EventHandler(this.btn_Click);
            // 
            // btnText
            // 
            this.btnText.Cursor = System.Windows.Forms.Cursors.Hand;
            this.btnText.Dock = System.Windows.Forms.DockStyle.Fill;
            this.btnText.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Right;
            this.btnText.ImageSize = new System.Drawing.Size(48, 48);
            this.btnText.Location = new System.Drawing.Point(31, 0);
            this.btnText.Name = "btnText";
            this.btnText.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.btnText.ShowFocusRectangle = false;
            this.btnText.Size = new System.Drawing.Size(252, 35);
            this.btnText.TabIndex = 0;
            this.btnText.TabStop = false;
            this.btnText.TextHorizontalAlignment = Janus.Windows.EditControls.TextAlignment.Far;
            this.btnText.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005;
            this.btnText.Click += new System.EventHandler(this.btn_Click);
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(124, 50);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(75, 23);
            this.button1.TabIndex = 0;
            this.button1.TabStop = false;
            this.button1.UseVisualStyleBackColor = true;
            // 
            // ComboWithImage
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.btnText);
            this.Controls.Add(this.btnButton);
            this.Controls.Add(this.button1);
            this.Name = "ComboWithImage";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Size = new System.Drawing.Size(283, 35);
            this.ResumeLayout(false);

        }

        #endregion

        private Janus.Windows.EditControls.UIButton btnButton;
        private Janus.Windows.EditControls.UIButton btnText;
        private System.Windows.Forms.Button button1;
    }
}
