using System.Windows.Forms;
namespace BRIREVIA.UI.ControlLibrary
{
    partial class DbTree
    {
      
       
    }
}
