/*
 * Shows the rows of a DataTable as a tree, linking each row to its parent by matching a parent-key
 * column against a node-key column; a node's Name holds its key and its Text comes from an @Column
 * expression. Setting DataSource or FullLoad rebuilds the tree. By default only rows with a null
 * parent are added, and a node's children are read from the table each time it is selected, while
 * FullLoad builds every level at once. Selection updates a path label and is passed on through
 * AfterSelect, and a timer shows a hidden toolbar while the mouse is near the top edge.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Collections.Generic;
using System.Linq;

namespace BRIREVIA.UI.ControlLibrary
{
    [DefaultEvent("AfterSelect")]
    [Designer(typeof(DbTreeDesigner))]
    public partial class DbTree : UserControl
    {
        /// <summary>
        /// True while pnlToolbar is shown; timer1_Tick checks it so Show, Hide and Refresh run only
        /// when the state changes, not on every tick.
        /// </summary>
        private bool toolbarShow = false;

        #region Declerations

        /// <summary>
        /// Read directly by the loaders each time, so rows added later appear only when a node's
        /// children are reloaded or the tree is rebuilt.
        /// </summary>
        private System.Data.DataTable _datasource;
        private bool _usegeneralparent;
        /// <summary>
        /// Text, key and colour of the optional general parent node; the key becomes that node's
        /// Name, which tree_AfterSelect compares against.
        /// </summary>
        private string _generalparenttext;
        private string _generalparentkey;
        private Color _generalparentcolor;
        /// <summary>
        /// Parsed per row with ExpressionParse; a node gets _formatednodeforecolor only when the
        /// result equals _formatcomparevalue exactly (ordinal, case-sensitive).
        /// </summary>
        private string _formatcondition = "";
        private Color _formatednodeforecolor;
        private string _formatcomparevalue;

        /// <summary>
        /// _nodename gives each node's key, stored in TreeNode.Name, and _parentnodename gives its
        /// parent's key, where DBNull marks a top-level row. Both columns must exist, or the
        /// DataRow indexer throws while loading.
        /// </summary>
        private string _nodename = "ID";
        private string _parentnodename = "ParentID";
        private string _nodetextexpression = "@Name";
        /// <summary>
        /// Chooses LoadAllNodes over the lazy LoadTreeRoot and LoadTreeNodes pair.
        /// </summary>
        private bool _fullload = false;
        private StringCompareOperators _formatcompareoperator = StringCompareOperators.Equal;
        public DbTree()
        {
            // Builds the child controls only; no rows are loaded until DataSource is set.
            InitializeComponent();
        }

        /// <summary>
        /// Raised at the end of tree_AfterSelect, after the path label and child nodes are updated;
        /// the sender passed on is the inner TreeView, not this control.
        /// </summary>
        public event TreeViewEventHandler AfterSelect;

        private string ExpressionParse(string expression, DataRow row)
        {
            string result = expression;
            // Longer column names go first, so @ID does not replace the start of @IDName.
            foreach (DataColumn col in row.Table.Columns.Cast<DataColumn>().OrderByDescending(c => c.ColumnName.Length))
                if (expression.Contains("@" + col.ColumnName))
                    result = result.Replace("@" + col.ColumnName, row[col].ToString());
            return result;
        }

        /// <summary>
        /// Rebuilds the tree with the top-level rows only, those whose parent column is DBNull;
        /// deeper levels are added later by LoadTreeNodes as nodes are selected.
        /// </summary>
        private void LoadTreeRoot()
        {
            TreeNode node = null;
            Cursor.Current = Cursors.WaitCursor;
            tree.Nodes.Clear();
            if (_usegeneralparent)
            {
                // Added first so it is Nodes[0] and the top-level rows can be hung beneath it.
                tree.Nodes.Add(_generalparentkey, _generalparenttext);
                tree.Nodes[0].ForeColor = _generalparentcolor;
            }
            if (_datasource != null)
                foreach (DataRow row in _datasource.Rows)
                {
                    if (row[_parentnodename] == DBNull.Value)
                    {
                        if (_usegeneralparent)
                            node = tree.Nodes[0].Nodes.Add(row[_nodename].ToString(), ExpressionParse(_nodetextexpression, row));
                        else
                            node = tree.Nodes.Add(row[_nodename].ToString(), ExpressionParse(_nodetextexpression, row));
                        // Example: FormatCondition "@Active" with FormatCompareValue "False"
                        // colours the rows whose Active column prints as "False".
                        if (ExpressionParse(_formatcondition, row) == _formatcomparevalue)
                            node.ForeColor = _formatednodeforecolor;
                    }
                }
            // Setting SelectedNode raises AfterSelect, so without a general parent the first row's
            // children load at once. tree_AfterSelect skips the general parent, hence the explicit
            // Expand below.
            if (tree.Nodes.Count > 0)
                tree.SelectedNode = tree.Nodes[0];
            if (_usegeneralparent)
                tree.Nodes[0].Expand();
            Cursor.Current = Cursors.Default;

        }

        /// <summary>
        /// Replaces the parent's children with the rows whose parent column equals parent.Name. It
        /// runs on every selection in lazy mode, so reselecting a node rebuilds its children and
        /// drops any grandchildren loaded beneath them.
        /// </summary>
        private void LoadTreeNodes(TreeNode parent)
        {
            TreeNode node = null;

            Cursor.Current = Cursors.WaitCursor;
            parent.Nodes.Clear();
            if (_datasource != null)
            {
                // Single quotes are doubled so the key stays a valid filter literal: key A'1 gives
                // the filter ParentID='A''1'.
                DataRow[] rows = _datasource.Select(_parentnodename + "='" + parent.Name.Replace("'", "''") + "'");
                for (int i = 0; i < rows.Length; i++)
                {
                    DataRow row = rows[i];
                    node = parent.Nodes.Add(row[_nodename].ToString(), ExpressionParse(_nodetextexpression, row));
                    if (ExpressionParse(_formatcondition, row) == _formatcomparevalue)
                        node.ForeColor = _formatednodeforecolor;
                }

            }
            // Shows the children just loaded; a node with no matching rows is left with no
            // children.
            parent.Expand();
            Cursor.Current = Cursors.Default;

        }
        #endregion

        #region Properties

        /// <summary>
        /// Assigning rebuilds the tree at once with the current settings, so NodeName,
        /// ParentNodeName, NodeTextExpression and the format and general parent properties must be
        /// set first; their setters do not reload rows.
        /// </summary>
        [Browsable(true)]
        [Description("")]
        [Category("RALVIRA")]
        public System.Data.DataTable DataSource
        {
            get { return _datasource; }
            set
            {
                _datasource = value;
                if (_fullload)
                    LoadAllNodes();
                else
                    LoadTreeRoot();
            }
        }

        /// <summary>
        /// Returns the selected node's key, or the general parent key when that is selected;
        /// tree.SelectedNode is null on an empty tree, so a selection is required.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string SelectedNodeName
        {
            get { return tree.SelectedNode.Name; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string SelectedNodeText
        {
            get { return tree.SelectedNode.Text; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue("ID")]
        [Description("")]
        public string NodeName
        {
            get { return _nodename; }
            set { _nodename = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue("ParentID")]
        [Description("")]
        public string ParentNodeName
        {
            get { return _parentnodename; }
            set { _parentnodename = value; }
        }

        /// <summary>
        /// This setter and the three below clear every node and re-add only the general parent when
        /// enabled; data rows return only when DataSource or FullLoad is set again.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public bool UseGeneralParent
        {
            get { return _usegeneralparent; }
            set
            {
                _usegeneralparent = value;
                tree.Nodes.Clear();
                if (_usegeneralparent)
                {
                    tree.Nodes.Add(_generalparentkey, _generalparenttext);
                    tree.Nodes[0].ForeColor = _generalparentcolor;
                }

            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string GeneralParentText
        {
            get { return _generalparenttext; }
            set
            {
                _generalparenttext = value;
                tree.Nodes.Clear();
                if (_usegeneralparent)
                {
                    tree.Nodes.Add(_generalparentkey, _generalparenttext);
                    tree.Nodes[0].ForeColor = _generalparentcolor;
                }

            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string GeneralParentKey
        {
            get { return _generalparentkey; }
            set
            {
                _generalparentkey = value;
                tree.Nodes.Clear();
                if (_usegeneralparent)
                {
                    tree.Nodes.Add(_generalparentkey, _generalparenttext);
                    tree.Nodes[0].ForeColor = _generalparentcolor;
                }

            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color GeneralParentColor
        {
            get { return _generalparentcolor; }
            set
            {
                _generalparentcolor = value;
                tree.Nodes.Clear();
                if (_usegeneralparent)
                {
                    tree.Nodes.Add(_generalparentkey, _generalparenttext);
                    tree.Nodes[0].ForeColor = _generalparentcolor;
                }

            }
        }

        /// <summary>
        /// Read only while nodes are created, so changing it leaves existing node text as it is.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue("@Name")]
        [Description("نام فیلدها با @ شروع می شوند")]
        public string NodeTextExpression
        {
            get { return _nodetextexpression; }
            set { _nodetextexpression = value; }
        }

        /// <summary>
        /// Setting it rebuilds the whole tree right away in the chosen mode, even when the value is
        /// unchanged.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(false)]
        [Description("")]
        public bool FullLoad
        {
            get { return _fullload; }
            set
            {
                _fullload = value;
                if (_fullload)
                    LoadAllNodes();
                else
                    LoadTreeRoot();
            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(false)]
        [Description("")]
        public bool RightToLeftLayout
        {
            get { return tree.RightToLeftLayout; }
            set { tree.RightToLeftLayout = value; }
        }

        #region Path

        /// <summary>
        /// tree_AfterSelect keeps the label text current even while the label is hidden.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(false)]
        [Description("")]
        public bool ShowPath
        {
            get { return lblPath.Visible; }
            set
            {
                lblPath.Visible = value;
            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color PathAreaBackcolor
        {
            get { return lblPath.BackColor; }
            set
            {
                lblPath.BackColor = value;
            }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color PathAreaForeColor
        {
            get { return lblPath.ForeColor; }
            set
            {
                lblPath.ForeColor = value;
            }
        }

        /// <summary>
        /// Also the separator whose length tree_AfterSelect strips after the general parent text.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string PathSaparator
        {
            get { return tree.PathSeparator; }
            set { tree.PathSeparator = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public int PathAreaHeight
        {
            get { return lblPath.Height; }
            set { lblPath.Height = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public System.Drawing.ContentAlignment PathAreaTextAlign
        {
            get { return lblPath.TextAlign; }
            set { lblPath.TextAlign = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public System.Windows.Forms.BorderStyle PathArea
        {
            get { return lblPath.BorderStyle; }
            set { lblPath.BorderStyle = value; }
        }

        #endregion

        #region look and handler properties

        /// <summary>
        /// Colours both the tree and the control itself, but the getter reports the tree's colour.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public override Color BackColor
        {
            get { return tree.BackColor; }
            set { tree.BackColor = value; base.BackColor = value; }
        }

        /// <summary>
        /// Applies to the tree only; the path label uses PathAreaForeColor.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public override Color ForeColor
        {
            get { return tree.ForeColor; }
            set { tree.ForeColor = value; }
        }

        /// <summary>
        /// This and the next two properties are read only while nodes are loaded, so existing nodes
        /// keep their colour until they are reloaded.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string FormatCondition
        {
            get { return _formatcondition; }
            set { _formatcondition = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Color FormatedNodeForeColor
        {
            get { return _formatednodeforecolor; }
            set { _formatednodeforecolor = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string FormatCompareValue
        {
            get { return _formatcomparevalue; }
            set { _formatcomparevalue = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(StringCompareOperators.Equal)]
        [Description("")]
        public StringCompareOperators FormatCompareOperator
        {
            get { return _formatcompareoperator; }
            set { _formatcompareoperator = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public bool Scrollable
        {
            get { return tree.Scrollable; }
            set { tree.Scrollable = value; }
        }

        #region Buttons
        #region 1
        /// <summary>
        /// The buttons sit on pnlToolbar, which timer1_Tick shows only near the top edge; since a
        /// control's Visible reflects its parents, this getter reads false while the toolbar is
        /// hidden.
        /// </summary>
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(true)]
        [Description("")]
        public bool Button1Visible
        {
            get { return menuButton1.Visible; }
            set { menuButton1.Visible = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image Button1Image
        {
            get { return menuButton1.ButtonImage; }
            set { menuButton1.ButtonImage = value; }
        }
        #endregion

        #region 2
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(true)]
        [Description("")]
        public bool Button2Visible
        {
            get { return menuButton2.Visible; }
            set { menuButton2.Visible = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image Button2Image
        {
            get { return menuButton2.ButtonImage; }
            set { menuButton2.ButtonImage = value; }
        }
        #endregion

        #region 3
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(true)]
        [Description("")]
        public bool Button3Visible
        {
            get { return menuButton3.Visible; }
            set { menuButton3.Visible = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image Button3Image
        {
            get { return menuButton3.ButtonImage; }
            set { menuButton3.ButtonImage = value; }
        }
        #endregion

        #region 4
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(true)]
        [Description("")]
        public bool Button4Visible
        {
            get { return menuButton4.Visible; }
            set { menuButton4.Visible = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image Button4Image
        {
            get { return menuButton4.ButtonImage; }
            set { menuButton4.ButtonImage = value; }
        }
        #endregion

        #region 5
        [Category("RALVIRA")]
        [Browsable(true)]
        [DefaultValue(true)]
        [Description("")]
        public bool Button5Visible
        {
            get { return menuButton5.Visible; }
            set { menuButton5.Visible = value; }
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image Button5Image
        {
            get { return menuButton5.ButtonImage; }
            set { menuButton5.ButtonImage = value; }
        }
        #endregion
        #endregion

        #endregion

        #endregion

        #region Methods
        /// <summary>
        /// Rebuilds the whole tree in one pass: top-level rows are added as in LoadTreeRoot, and
        /// each other row goes under the node whose Name matches its parent key. Each search walks
        /// the nodes added so far, so n rows can take about n²/2 node visits.
        /// </summary>
        private void LoadAllNodes()
        {
            TreeNode node = null;
            Cursor.Current = Cursors.WaitCursor;
            tree.Nodes.Clear();
            if (_usegeneralparent)
            {
                tree.Nodes.Add(_generalparentkey, _generalparenttext);
                tree.Nodes[0].ForeColor = _generalparentcolor;
            }
            if (_datasource != null)
            {
                TreeNode candidate = null;
                foreach (DataRow row in _datasource.Rows)
                {
                    if (row[_parentnodename] == DBNull.Value)
                    {
                        if (_usegeneralparent)
                            node = tree.Nodes[0].Nodes.Add(row[_nodename].ToString(), ExpressionParse(_nodetextexpression, row));
                        else
                            node = tree.Nodes.Add(row[_nodename].ToString(), ExpressionParse(_nodetextexpression, row));
                    }
                    else
                    {
                        // Depth-first search from the top-level nodes for the node whose Name
                        // equals this row's parent key. The parent's row must come before its
                        // child's row in the table; otherwise no node is found, node stays null
                        // and the row is left out.
                        node = null;
                        // The stack also holds the general parent, so a row whose parent value
                        // equals _generalparentkey goes under it. With duplicate keys the first
                        // node popped wins.
                        Stack<TreeNode> pending = new Stack<TreeNode>();
                        foreach (TreeNode n in tree.Nodes)
                            pending.Push(n);
                        while (pending.Count > 0)
                        {
                            candidate = pending.Pop();
                            if (candidate.Name == row[_parentnodename].ToString())
                            {
                                node = candidate.Nodes.Add(row[_nodename].ToString(), ExpressionParse(_nodetextexpression, row));
                                break;
                            }
                            if (candidate.Nodes.Count > 0)
                                foreach (TreeNode n in candidate.Nodes)
                                    pending.Push(n);
                        }
                    }
                    // The colour test runs for every row whose node was added.
                    if (node != null && ExpressionParse(_formatcondition, row) == _formatcomparevalue)
                        node.ForeColor = _formatednodeforecolor;
                }
            }
            // AfterSelect fires here, but tree_AfterSelect skips LoadTreeNodes because _fullload
            // is set, so the built levels are kept. Unlike LoadTreeRoot, the general parent is not
            // expanded.
            if (tree.Nodes.Count > 0)
                tree.SelectedNode = tree.Nodes[0];
            Cursor.Current = Cursors.Default;

        }
        #endregion

        #region Event Methods
        /// <summary>
        /// Polls the mouse on each timer1 tick. Example with the control at screen (100,200), width
        /// 308 and a 40-pixel toolbar: cursor (150,203) lies in the top 5 pixels and shows the
        /// toolbar, (150,230) keeps it shown, and (150,250) hides it.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            Point cursor = Cursor.Position;
            Point origin = this.PointToScreen(new Point(0, 0));
            if ((cursor.X >= origin.X && cursor.X <= origin.X + Width) && (cursor.Y >= origin.Y && cursor.Y <= origin.Y + 5))
            {
                if (!toolbarShow)
                {
                    toolbarShow = true;
                    this.pnlToolbar.Show();
                    pnlToolbar.Refresh();
                }
            }
            else if (toolbarShow)
            {
                if (!(cursor.X >= origin.X && cursor.X <= origin.X + Width && cursor.Y >= origin.Y && cursor.Y <= origin.Y + pnlToolbar.Height))
                {
                    toolbarShow = false;
                    this.pnlToolbar.Hide();
                    pnlToolbar.Refresh();
                }
            }
        }

        /// <summary>
        /// Updates the path label, loads the node's children in lazy mode, then passes the event
        /// on.
        /// </summary>
        private void tree_AfterSelect(object sender, TreeViewEventArgs e)
        {
            // Below the general parent, FullPath starts with its text and separator, which are cut
            // off: text All with separator \ turns All\A\B into A\B.
            if (_usegeneralparent && e.Node.Name == _generalparentkey)
                lblPath.Text = _generalparenttext;
            else if (_usegeneralparent && e.Node.Level > 0)
                lblPath.Text = tree.SelectedNode.FullPath.Remove(0, _generalparenttext.Length + tree.PathSeparator.Length);
            else
                lblPath.Text = tree.SelectedNode.FullPath;
            // Skipped in full-load mode, where children already exist, and for the general parent,
            // since reloading it would replace the top-level rows with the rows whose parent
            // column equals its key.
            if (!(_fullload || (_usegeneralparent && tree.SelectedNode.Name == _generalparentkey)))
                LoadTreeNodes(e.Node);
            if (AfterSelect != null)
                AfterSelect(sender, e);
        }

        #endregion
    }

}
