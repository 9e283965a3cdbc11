/*
 * A designer component that, as shown, owns only an empty child container and disposes it along
 * with itself; it adds no behaviour of its own.
 */
using System.ComponentModel;
using System.Windows.Forms;
namespace BRIREVIA.UI.ControlLibrary.BasicControl
{
    public class CustomValidationManager : Component
    {
        private System.ComponentModel.IContainer components = null;
        public CustomValidationManager()
        {
            InitializeComponent();

        }

        /// <summary>
        /// Adding itself to the supplied container means this component is disposed whenever that
        /// container is.
        /// </summary>
        public CustomValidationManager(IContainer container)
        {
            container.Add(this);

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
        private void InitializeComponent()
        {
            components = new Container();
        }
    }
}
