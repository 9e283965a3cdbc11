namespace BRIREVIA.UI.ControlLibrary {
    partial class TreeCombo {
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
            this.btn = new Janus.Windows.EditControls.UIButton();
            this.SuspendLayout();
            // 
            // btn
            // 
            this.btn.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Button;
            this.btn.Dock = System.Windows.Forms.DockStyle.Fill;
            this.btn.Location = new System.Drawing.Point(0, 0);
            this.btn.Name = "btn";
            this.btn.ShowFocusRectangle = false;
            this.btn.Size = new System.Drawing.Size(519, 26);
            this.btn.TabIndex = 0;
            this.btn.TextHorizontalAlignment = Janus.Windows.EditControls.TextAlignment.Center;
            this.btn.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005;
            this.btn.Click += new System.EventHandler(this.btn_Click);
            // 
            // TreeCombo
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.btn);
            this.Name = "TreeCombo";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Size = new System.Drawing.Size(519, 26);
            this.ResumeLayout(false);

        }

        #endregion

        private Janus.Windows.EditControls.UIButton btn;
    }
}
