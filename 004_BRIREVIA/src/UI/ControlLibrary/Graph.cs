/*
 * Declares enums for graph data-point mark shapes and sizing modes, plus delegate signatures for
 * image changing, saving and removing events.
 */
using System.ComponentModel.Design;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace BRIREVIA.UI.ControlLibrary
{
    public enum GraphDataMark { Circle, Square, Diamond, Cross };

    public enum GraphSizeMode { Stretch, Center };
}
namespace BRIREVIA.UI.ControlLibrary
{
    public delegate void ImageChangingEventHandler(object sender, ImageChangeEventArgs e);
    public delegate void ImageSavingEventHandler(object sender, ImageSaveEventArgs e);
    /// <summary>
    /// The removing handler takes ImageChangeEventArgs, the same argument type as the changing
    /// handler.
    /// </summary>
    public delegate void ImageRemivingEventHandler(object sender, ImageChangeEventArgs e);
}
