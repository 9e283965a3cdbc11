using System.Collections.Generic;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// TreeCombo's drop-down: a borderless form with a filter box over the tree. The owner fills
    /// Tree and then calls Populate; typing in txtFilter keeps the nodes whose text contains it.
    /// </summary>
    public class PopupTreeUI : Form
    {
        public TreeView Tree;
        public TextBox txtFilter;
        private List<TreeNode> _nodes = new List<TreeNode>();

        public PopupTreeUI()
        {
            this.Tree = new TreeView();
            this.txtFilter = new TextBox();
            this.Tree.Dock = DockStyle.Fill;
            this.Tree.HideSelection = false;
            this.Tree.RightToLeft = RightToLeft.Yes;
            this.Tree.RightToLeftLayout = true;
            this.txtFilter.Dock = DockStyle.Top;
            this.txtFilter.RightToLeft = RightToLeft.Yes;
            this.txtFilter.TextChanged += new System.EventHandler(txtFilter_TextChanged);
            this.ClientSize = new System.Drawing.Size(300, 250);
            this.Controls.Add(this.Tree);
            this.Controls.Add(this.txtFilter);
            this.Font = new System.Drawing.Font("Tahoma", 9F);
            this.FormBorderStyle = FormBorderStyle.None;
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.Manual;
            this.TopMost = true;
        }

        /// <summary>
        /// Keeps a copy of the whole tree for the filter and opens every node.
        /// </summary>
        public void Populate()
        {
            _nodes.Clear();
            foreach (TreeNode node in Tree.Nodes)
                _nodes.Add((TreeNode)node.Clone());
            Tree.ExpandAll();
        }

        /// <summary>
        /// A node whose text contains the filter stays with all its children; another stays only
        /// with the children that match. The first leaf left is selected.
        /// </summary>
        void txtFilter_TextChanged(object sender, System.EventArgs e)
        {
            Tree.BeginUpdate();
            Tree.Nodes.Clear();
            foreach (TreeNode node in _nodes)
            {
                TreeNode match = Filter(node);
                if (match != null)
                    Tree.Nodes.Add(match);
            }
            Tree.ExpandAll();
            Tree.EndUpdate();
            TreeNode leaf = Tree.Nodes.Count > 0 ? Tree.Nodes[0] : null;
            while (leaf != null && leaf.Nodes.Count > 0)
                leaf = leaf.Nodes[0];
            Tree.SelectedNode = leaf;
        }

        private TreeNode Filter(TreeNode node)
        {
            if (node.Text.Contains(txtFilter.Text))
                return (TreeNode)node.Clone();
            TreeNode copy = new TreeNode(node.Text);
            copy.Name = node.Name;
            foreach (TreeNode child in node.Nodes)
            {
                TreeNode match = Filter(child);
                if (match != null)
                    copy.Nodes.Add(match);
            }
            return copy.Nodes.Count > 0 ? copy : null;
        }
    }
}
