// Stand-in for CoolPrintPreview.CoolPrintPreviewDialog: Windows Forms' print preview dialog, which shows
// the pages of the Document it is given, where the callers place it before ShowDialog.
using System.Windows.Forms;

namespace CoolPrintPreview
{
    public class CoolPrintPreviewDialog : PrintPreviewDialog
    {
        public CoolPrintPreviewDialog() { StartPosition = FormStartPosition.Manual; }
    }
}
