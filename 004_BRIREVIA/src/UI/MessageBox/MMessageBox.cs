using System.Windows.Forms;

namespace BRIREVIA.UI.MessageBox
{
    /// <summary>
    /// The library's message box. Each Show is the modal System.Windows.Forms.MessageBox and
    /// returns the button the user pressed.
    /// </summary>
    public static class MMessageBox
    {
        public static DialogResult Show(string text)
        {
            return Show(text, string.Empty, MessageBoxButtons.OK, MessageBoxIcon.None);
        }
        public static DialogResult Show(string text, MessageBoxIcon icon)
        {
            return Show(text, string.Empty, MessageBoxButtons.OK, icon);
        }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon)
        {
            return System.Windows.Forms.MessageBox.Show(text, caption, buttons, icon);
        }
        /// <summary>
        /// DeleteRecord (Delete) asks Yes/No before a delete; Successfull tells that the operation
        /// succeeded.
        /// </summary>
        public static DialogResult Show(MessageBoxStyle style)
        {
            if (style == MessageBoxStyle.DeleteRecord)
                return Show("آیا از حذف رکورد اطمینان دارید؟", "حذف", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            return Show("عملیات با موفقیت انجام شد", MessageBoxIcon.Information);
        }
    }
}
