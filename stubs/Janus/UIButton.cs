// Stands in for Janus.Windows.EditControls.UIButton and its enums (Janus WinForms controls, not served by any feed).
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.EditControls
{
    public enum ButtonStyle { Button }

    public enum TextAlignment { Near, Center, Far }

    public enum ImageHorizontalAlignment { Center, Right }

    /// <summary>
    /// A WinForms button with Janus's property names; the alignments map to the button's own.
    /// </summary>
    public class UIButton : Button
    {
        private TextAlignment _textalignment = TextAlignment.Center;
        private ImageHorizontalAlignment _imagealignment = ImageHorizontalAlignment.Center;

        public ButtonStyle ButtonStyle { get; set; }

        public UI.VisualStyle VisualStyle { get; set; }

        /// <summary>
        /// ImageSize is only stored in this stub, and the Button draws its Image at the image's own
        /// size, unlike Janus, which draws the image at this size.
        /// </summary>
        public Size ImageSize { get; set; }

        public bool ShowFocusRectangle { get; set; } = true;

        public TextAlignment TextHorizontalAlignment
        {
            get { return _textalignment; }
            set
            {
                _textalignment = value;
                TextAlign = value == TextAlignment.Near ? ContentAlignment.MiddleLeft
                    : value == TextAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
            }
        }

        public ImageHorizontalAlignment ImageHorizontalAlignment
        {
            get { return _imagealignment; }
            set
            {
                _imagealignment = value;
                ImageAlign = value == ImageHorizontalAlignment.Right ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
            }
        }

        protected override bool ShowFocusCues
        {
            get { return ShowFocusRectangle && base.ShowFocusCues; }
        }
    }
}
