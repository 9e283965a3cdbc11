using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    partial class DbTree
    {
        private System.ComponentModel.IContainer components = null;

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
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(DbTree));
            this.panel1 = new System.Windows.Forms.Panel();
            this.pnlToolbar = new System.Windows.Forms.Panel();
            this.menuButton5 = new BRIREVIA.UI.ControlLibrary.MenuButton();
            this.menuButton4 = new BRIREVIA.UI.ControlLibrary.MenuButton();
            this.menuButton3 = new BRIREVIA.UI.ControlLibrary.MenuButton();
            this.menuButton2 = new BRIREVIA.UI.ControlLibrary.MenuButton();
            this.menuButton1 = new BRIREVIA.UI.ControlLibrary.MenuButton();
            this.tree = new System.Windows.Forms.TreeView();
            this.lblPath = new System.Windows.Forms.Label();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.panel1.SuspendLayout();
            this.pnlToolbar.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.Color.DarkGray;
            this.panel1.Controls.Add(this.pnlToolbar);
            this.panel1.Controls.Add(this.tree);
            this.panel1.Controls.Add(this.lblPath);
            this.panel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel1.Location = new System.Drawing.Point(0, 0);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(308, 283);
            this.panel1.TabIndex = 0;
            // 
            // pnlToolbar
            // 
            this.pnlToolbar.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.pnlToolbar.BackColor = System.Drawing.Color.White;
            this.pnlToolbar.Controls.Add(this.menuButton5);
            this.pnlToolbar.Controls.Add(this.menuButton4);
            this.pnlToolbar.Controls.Add(this.menuButton3);
            this.pnlToolbar.Controls.Add(this.menuButton2);
            this.pnlToolbar.Controls.Add(this.menuButton1);
            this.pnlToolbar.Location = new System.Drawing.Point(3, 3);
            this.pnlToolbar.Name = "pnlToolbar";
            this.pnlToolbar.Size = new System.Drawing.Size(302, 40);
            this.pnlToolbar.TabIndex = 1;
            this.pnlToolbar.Visible = false;
            // 
            // menuButton5
            // 
            this.menuButton5.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.menuButton5.BackColor = System.Drawing.Color.White;
            this.menuButton5.ButtonImage = ((System.Drawing.Image)(resources.GetObject("menuButton5.ButtonImage")));
            this.menuButton5.Content = "MenuButton";
            this.menuButton5.Cursor = System.Windows.Forms.Cursors.Hand;
            this.menuButton5.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.menuButton5.Location = new System.Drawing.Point(52, 3);
            this.menuButton5.Name = "menuButton5";
            this.menuButton5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.menuButton5.ShowImage = true;
            this.menuButton5.ShowText = false;
            this.menuButton5.Size = new System.Drawing.Size(35, 34);
            this.menuButton5.TabIndex = 0;
            // 
            // menuButton4
            // 
            this.menuButton4.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.menuButton4.BackColor = System.Drawing.Color.White;
            this.menuButton4.ButtonImage = ((System.Drawing.Image)(resources.GetObject("menuButton4.ButtonImage")));
            this.menuButton4.Content = "MenuButton";
            this.menuButton4.Cursor = System.Windows.Forms.Cursors.Hand;
            this.menuButton4.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.menuButton4.Location = new System.Drawing.Point(93, 3);
            this.menuButton4.Name = "menuButton4";
            this.menuButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.menuButton4.ShowImage = true;
            this.menuButton4.ShowText = false;
            this.menuButton4.Size = new System.Drawing.Size(35, 34);
            this.menuButton4.TabIndex = 0;
            // 
            // menuButton3
            // 
            this.menuButton3.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.menuButton3.BackColor = System.Drawing.Color.White;
            this.menuButton3.ButtonImage = ((System.Drawing.Image)(resources.GetObject("menuButton3.ButtonImage")));
            this.menuButton3.Content = "MenuButton";
            this.menuButton3.Cursor = System.Windows.Forms.Cursors.Hand;
            this.menuButton3.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.menuButton3.Location = new System.Drawing.Point(134, 3);
            this.menuButton3.Name = "menuButton3";
            this.menuButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.menuButton3.ShowImage = true;
            this.menuButton3.ShowText = false;
            this.menuButton3.Size = new System.Drawing.Size(35, 34);
            this.menuButton3.TabIndex = 0;
            // 
            // menuButton2
            // 
            this.menuButton2.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.menuButton2.BackColor = System.Drawing.Color.White;
            this.menuButton2.ButtonImage = ((System.Drawing.Image)(resources.GetObject("menuButton2.ButtonImage")));
            this.menuButton2.Content = "MenuButton";
            this.menuButton2.Cursor = System.Windows.Forms.Cursors.Hand;
            this.menuButton2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.menuButton2.Location = new System.Drawing.Point(175, 3);
            this.menuButton2.Name = "menuButton2";
            this.menuButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.menuButton2.ShowImage = true;
            this.menuButton2.ShowText = false;
            this.menuButton2.Size = new System.Drawing.Size(35, 34);
            this.menuButton2.TabIndex = 0;
            // 
            // menuButton1
            // 
            this.menuButton1.Anchor = System.Windows.Forms.AnchorStyles.Top;
            this.menuButton1.BackColor = System.Drawing.Color.White;
            this.menuButton1.ButtonImage = ((System.Drawing.Image)(resources.GetObject("menuButton1.ButtonImage")));
            this.menuButton1.Content = "MenuButton";
            this.menuButton1.Cursor = System.Windows.Forms.Cursors.Hand;
            this.menuButton1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.menuButton1.Location = new System.Drawing.Point(216, 3);
            this.menuButton1.Name = "menuButton1";
            this.menuButton1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.menuButton1.ShowImage = true;
            this.menuButton1.ShowText = false;
            this.menuButton1.Size = new System.Drawing.Size(35, 34);
            this.menuButton1.TabIndex = 0;
            // 
            // tree
            // 
            this.tree.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tree.FullRowSelect = true;
            this.tree.ItemHeight = 20;
            this.tree.Location = new System.Drawing.Point(0, 0);
            this.tree.Name = "tree";
            this.tree.Size = new System.Drawing.Size(308, 247);
            this.tree.TabIndex = 0;
            this.tree.AfterSelect += new System.Windows.Forms.TreeViewEventHandler(this.tree_AfterSelect);
            // 
            // lblPath
            // 
            this.lblPath.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.lblPath.Location = new System.Drawing.Point(0, 247);
            this.lblPath.Name = "lblPath";
            this.lblPath.Size = new System.Drawing.Size(308, 36);
            this.lblPath.TabIndex = 2;
            this.lblPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            this.lblPath.Visible = false;
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // DbTree
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.White;
            this.Controls.Add(this.panel1);
            this.Name = "DbTree";
            this.Size = new System.Drawing.Size(308, 283);
            this.panel1.ResumeLayout(false);
            this.pnlToolbar.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.TreeView tree;
        private System.Windows.Forms.Panel pnlToolbar;
        private MenuButton menuButton1;
        private MenuButton menuButton5;
        private MenuButton menuButton4;
        private MenuButton menuButton3;
        private MenuButton menuButton2;
        private System.Windows.Forms.Label lblPath;
        private System.Windows.Forms.Timer timer1;

    }
}
