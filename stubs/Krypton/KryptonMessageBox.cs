// Stand-in for Krypton's KryptonMessageBox: shows the question through the Windows Forms MessageBox.
// Answer, when set (by a test), is returned instead of showing the box.
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public static class KryptonMessageBox
    {
        public static DialogResult? Answer;

        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon)
        {
            if (Answer.HasValue) return Answer.Value;
            return MessageBox.Show(text, caption, buttons, icon);
        }
    }
}
