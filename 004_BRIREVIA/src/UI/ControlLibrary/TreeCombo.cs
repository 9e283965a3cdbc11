/*
 * A drop-down that shows a flat DataTable as a tree in a popup and lets the user pick a leaf. Each
 * row becomes a node keyed by its ValueMember text and labelled with its DisplayMember text,
 * placed under the node whose key equals its ParentIDName value. Picking a leaf copies its label
 * to the button and its key, as a string, to SelectedValue. ShowText works the other way, finding
 * the label for an assigned value. The three member names must name columns of the table before
 * DropDownDataSource is set, because its setter builds the tree at once.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    public partial class TreeCombo : UserControl
    {
        private PopupTreeUI popup;
        private DataTable _dropdowndatasource;
        private object _selectedvalue;
        private string _displaymember;
        private string _valuemember;
        private string _parentidname;

        public TreeCombo()
        {
            InitializeComponent();
            popup = new PopupTreeUI();
            this.Disposed += delegate { popup.Dispose(); };
            popup.Deactivate += new EventHandler(popup_Deactivate);
            popup.Tree.AfterSelect += new TreeViewEventHandler(Tree_AfterSelect);
            popup.Tree.NodeMouseDoubleClick += new TreeNodeMouseClickEventHandler(Tree_NodeMouseDoubleClick);
            popup.Tree.NodeMouseClick += new TreeNodeMouseClickEventHandler(Tree_NodeMouseClick);
            popup.Tree.KeyPress += new KeyPressEventHandler(Tree_KeyPress);
            popup.txtFilter.KeyPress += new KeyPressEventHandler(txtFilter_KeyPress);
            popup.Shown += new EventHandler(popup_Shown);
        }

        /// <summary>
        /// Form.Shown fires only the first time a form is displayed, and this popup is only ever
        /// hidden, so this rebuild runs once. Later data reaches the tree through the
        /// DropDownDataSource setter.
        /// </summary>
        void popup_Shown(object sender, EventArgs e)
        {
            LoadData();
        }

        /// <summary>
        /// Rows with a DBNull parent become roots. Any other row triggers a depth-first search,
        /// with an explicit stack starting again from the roots, for the first node whose Name
        /// equals the parent value's text, and the row is added under it. Parents must therefore
        /// precede their children in Rows. Rows 1 (no parent), 2 (parent 1) and 3 (parent 2) give
        /// 1&gt;2&gt;3, but if row 3 came before row 2 it would find no parent and be skipped.
        /// </summary>
        private void LoadData()
        {
            if (_dropdowndatasource != null)
            {
                TreeNode node = null;
                popup.Tree.Nodes.Clear();

                foreach (DataRow dr in _dropdowndatasource.Rows)
                {
                    if (dr[_parentidname] == DBNull.Value)
                        popup.Tree.Nodes.Add(dr[_valuemember].ToString(), dr[_displaymember].ToString());
                    else
                    {
                        Stack<TreeNode> stack = new Stack<TreeNode>();
                        foreach (TreeNode item in popup.Tree.Nodes)
                        {
                            stack.Push(item);
                        }
                        while (stack.Count > 0)
                        {
                            node = stack.Pop();
                            if (node.Name == dr[_parentidname].ToString())
                            {
                                node.Nodes.Add(dr[_valuemember].ToString(), dr[_displaymember].ToString());
                                break;
                            }
                            else if (node.Nodes.Count > 0)
                            {
                                foreach (TreeNode item in node.Nodes)
                                {
                                    stack.Push(item);
                                }
                            }
                        }
                    }
                }
                popup.Populate();
            }
        }

        void txtFilter_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter in the filter box accepts the selected node even if it has children, unlike
            // the tree's click and key paths. Handled stops the Enter from reaching the box.
            if (e.KeyChar == '\r' &&
                popup.Tree.SelectedNode != null)
            {
                e.Handled = true;
                popup.txtFilter.SelectAll();
                btn.Text = popup.Tree.SelectedNode.Text;
                _selectedvalue = popup.Tree.SelectedNode.Name;
                popup.Hide();
            }
        }

        void Tree_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Escape closes without undoing anything, so a leaf reached by moving the selection
            // stays chosen.
            if (e.KeyChar == (char)Keys.Escape)
                popup.Hide();
            else if (e.KeyChar == '\r' &&
                popup.Tree.SelectedNode != null &&
                popup.Tree.SelectedNode.Nodes.Count == 0)
            {
                // Only the text is copied here, because Tree_AfterSelect already stored this
                // leaf's value when it became selected.
                btn.Text = popup.Tree.SelectedNode.Text;
                popup.Hide();
            }
        }

        void Tree_NodeMouseClick(object sender, TreeNodeMouseClickEventArgs e)
        {
            if (e.Node.Nodes.Count == 0 &&
               e.Button == MouseButtons.Left)
            {
                btn.Text = e.Node.Text;
                _selectedvalue = e.Node.Name;
                popup.Hide();
            }

        }

        void Tree_NodeMouseDoubleClick(object sender, TreeNodeMouseClickEventArgs e)
        {
            if (e.Node.Nodes.Count == 0)
            {
                btn.Text = e.Node.Text;
                _selectedvalue = e.Node.Name;
                popup.Hide();
            }
        }

        /// <summary>
        /// Selection moving onto a leaf, by mouse or arrow keys, updates the button text and the
        /// value at once without closing the popup.
        /// </summary>
        void Tree_AfterSelect(object sender, TreeViewEventArgs e)
        {
            if (popup.Tree.SelectedNode != null &&
                popup.Tree.SelectedNode.Nodes.Count == 0)
            {
                btn.Text = popup.Tree.SelectedNode.Text;
                _selectedvalue = popup.Tree.SelectedNode.Name;
            }
        }

        void popup_Deactivate(object sender, EventArgs e)
        {
            popup.Hide();
        }

        /// <summary>
        /// Called from every setter except Text's. With no value or no table, the text is cleared.
        /// </summary>
        private void ShowText()
        {
            if (_selectedvalue != null && _dropdowndatasource != null)
            {
                // The value is inserted as a quoted string with single quotes doubled, e.g.
                // ValueMember "ID" and value 5 give "ID='5'"; exactly one match sets the text,
                // otherwise it is cleared.
                DataRow[] drs = _dropdowndatasource.Select(_valuemember + "='" + _selectedvalue.ToString().Replace("'", "''") + "'");
                if (drs.Length == 1)
                    btn.Text = drs[0][_displaymember].ToString();
                else
                    btn.Text = "";
            }
            else
                btn.Text = "";
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public DataTable DropDownDataSource
        {
            get { return _dropdowndatasource; }
            // Rebuilds the tree and then refreshes the button text from the new table.
            set { _dropdowndatasource = value; LoadData(); ShowText(); }
        }
        [Browsable(true)]
        [Description("")]
        [Category("RALVIRA")]
        public override string Text { get { return btn.Text; } set { btn.Text = value; } }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public object SelectedValue { get { return _selectedvalue; } set { _selectedvalue = value; ShowText(); } }
        /// <summary>
        /// Changing a member name refreshes only the button text. The tree keeps the nodes built
        /// under the old names until LoadData runs again.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string DisplayMember { get { return _displaymember; } set { _displaymember = value;  ShowText(); } }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string ValueMember { get { return _valuemember; } set { _valuemember = value; ShowText(); } }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string ParentIDName { get { return _parentidname; } set { _parentidname = value; ShowText(); } }

        /// <summary>
        /// Opens the popup directly beneath the control at its width. Every path in this class
        /// hides the popup rather than closing it.
        /// </summary>
        private void btn_Click(object sender, EventArgs e)
        {
            popup.Location = this.PointToScreen(new Point(0, this.Height));
            popup.Width = this.Width;
            popup.Show();
        }

    }
}
