/*
 * A drop-down picker made of two buttons, either of which opens a reusable grid popup just below
 * the control. Clicking or pressing Enter on a record row whose TextField is not empty does four
 * things: it copies that TextField into the text button, stores its ValueField as a string in
 * SelectedValue, hides the popup and raises ValueChanged. The grid's rows come from
 * DropDownDataSource, which must provide those two columns. The appearance properties pass
 * straight through to the buttons and the grid.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    [DefaultEvent("ValueChanged")]
    public partial class ComboWithImage : UserControl
    {
        public delegate void ValueChangedEventHandler();
        /// <summary>
        /// Raised with no arguments and only after a pick in the grid. Assigning SelectedValue or
        /// TextString in code does not raise it.
        /// </summary>
        public event ValueChangedEventHandler ValueChanged;
        private PopupGridUI popup;
        /// <summary>
        /// Holds the ValueField text of the last picked row, or whatever object was assigned
        /// through SelectedValue. It is null until one of these happens.
        /// </summary>
        private object _selectedvalue = null;

        public ComboWithImage()
        {
            InitializeComponent();
            // Created once and reused; every close path calls Hide, not Close, so the grid and its
            // data persist between openings. It is disposed with the control.
            popup = new PopupGridUI();
            this.Disposed += delegate { popup.Dispose(); };
            popup.Deactivate += new EventHandler(popup_Deactivate);
            popup.gridEX1.Click += new EventHandler(gridEX1_Click);
            popup.KeyPress += new KeyPressEventHandler(popup_KeyPress);
        }

        void popup_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter accepts the current row as a click would; Escape closes without
            // changing the selection.
            if (e.KeyChar == '\r')
                gridEX1_Click(popup.gridEX1, null);
            else if (e.KeyChar == (char)Keys.Escape)
                popup.Hide();
        }

        /// <summary>
        /// Group rows, other non-record rows and rows with an empty TextField are ignored and leave
        /// the popup open. The popup is hidden before ValueChanged fires, so handlers run with it
        /// already closed.
        /// </summary>
        void gridEX1_Click(object sender, EventArgs e)
        {
            if (popup.gridEX1.CurrentRow != null
                && popup.gridEX1.CurrentRow.RowType == Janus.Windows.GridEX.RowType.Record
                && !string.IsNullOrEmpty(
                popup.gridEX1.GetValue("TextField").ToString()))
            {
                popup.Hide();
                btnText.Text = popup.gridEX1.GetValue("TextField").ToString();
                _selectedvalue = popup.gridEX1.GetValue("ValueField").ToString();
                if (ValueChanged != null)
                    ValueChanged();
            }
        }

        /// <summary>
        /// Hiding on Deactivate closes the popup when the user clicks outside it, and the current
        /// selection is kept.
        /// </summary>
        void popup_Deactivate(object sender, EventArgs e)
        {
            popup.Hide();
        }

        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public object SelectedValue
        {
            // Setting the value only stores it. The text button is not looked up or changed, so
            // TextString has to be set alongside it.
            get { return _selectedvalue; }
            set { _selectedvalue = value; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Janus.Windows.UI.VisualStyle VisualStyle
        {
            get { return this.btnButton.VisualStyle; }
            set
            {
                this.btnButton.VisualStyle = this.btnText.VisualStyle = value;

                // The grid has its own style enum, so each of the five handled values is mapped by
                // name. Any other value restyles the buttons but leaves the grid's style as it
                // was.
                switch (value)
                {
                    case Janus.Windows.UI.VisualStyle.Office2003:
                        popup.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003;
                        break;
                    case Janus.Windows.UI.VisualStyle.VS2005:
                        popup.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005;
                        break;
                    case Janus.Windows.UI.VisualStyle.Office2007:
                        popup.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
                        break;
                    case Janus.Windows.UI.VisualStyle.Default:
                        popup.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Default;
                        break;
                    case Janus.Windows.UI.VisualStyle.Standard:
                        popup.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Standard;
                        break;

                }
            }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image TextImage
        {
            get { return this.btnText.Image; }
            set { this.btnText.Image = value; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Image ButtonImage
        {
            get { return this.btnButton.Image; }
            set { this.btnButton.Image = value; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Size TextImageSize
        {
            get { return this.btnText.ImageSize; }
            set { this.btnText.ImageSize = value; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public Size ButtonImageSize
        {
            get { return this.btnButton.ImageSize; }
            set { this.btnButton.ImageSize = value; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public string TextString
        {
            get { return this.btnText.Text; }
            set { this.btnText.Text = value; }
        }
        [Category("RALVIRA")]
        [Browsable(true)]
        [Description("")]
        public System.Data.DataTable DropDownDataSource
        {
            // The as cast yields null whenever the grid holds something other than a DataTable.
            get { return popup.gridEX1.DataSource as System.Data.DataTable; }
            set { popup.gridEX1.DataSource = value; }
        }

        /// <summary>
        /// PointToScreen(0, Height) is the screen point of the control's bottom-left corner. For a
        /// control at screen (100, 200) with height 35, the popup opens at (100, 235), with the
        /// control's width.
        /// </summary>
        private void btn_Click(object sender, EventArgs e)
        {
            // button1 sits below the control's designed 35-pixel height, so giving it focus leaves
            // neither visible button focused while the popup is open.
            this.button1.Focus();
            popup.Width = this.Width;
            popup.Location = this.PointToScreen(new Point(0, this.Height));
            popup.Show();
        }
    }
}
