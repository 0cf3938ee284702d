// Stand-in for CoolPrintPreview.CoolPrintPreviewDialog: Windows Forms' print preview dialog, which shows
// the pages of the Document it is given, where the callers place it before ShowDialog.
using System.Drawing.Printing;
using System.Windows.Forms;

namespace CoolPrintPreview
{
    public class CoolPrintPreviewDialog : PrintPreviewDialog
    {
        public CoolPrintPreviewDialog()
        {
            StartPosition = FormStartPosition.Manual;
            // Mono's preview window only writes "do print here" for its Print button (the tool bar's
            // first), and leaves its preview controller on the document: the document goes to the
            // printer through the standard controller, as Windows Forms' button does.
            foreach (Control control in Controls)
                if (control is ToolBar bar) bar.ButtonClick += (s, e) => { if (e.Button == bar.Buttons[0]) { Document.PrintController = new StandardPrintController(); Document.Print(); } };
            // Mono's preview control prints through a PrintControllerWithStatusDialog it finds on the document
            // (Mono's print dialog leaves one there at OK) as through its own, and keeps its own there: the
            // document's controller is set aside while the dialog shows and put back when it closes, as
            // Windows Forms' preview does.
            PrintController earlier = null;
            Load += (s, e) => { earlier = Document.PrintController; Document.PrintController = null; };
            FormClosed += (s, e) => Document.PrintController = earlier;
        }
    }
}
