// Stand-in for the mshtml interop interfaces (Microsoft.mshtml): the document, body, selection and text
// range members that the callers use, as plain interfaces for whatever browser document implements them.
namespace mshtml
{
    public interface IHTMLElement { }

    public interface IHTMLDocument2
    {
        IHTMLElement body { get; }
        IHTMLSelectionObject selection { get; }
    }

    public interface IHTMLBodyElement
    {
        IHTMLTxtRange createTextRange();
    }

    public interface IHTMLSelectionObject
    {
        object createRange();
    }

    public interface IHTMLTxtRange
    {
        string text { get; set; }
        bool findText(string String, int count = 1073741823, int Flags = 0);
        void moveToPoint(int x, int y);
        int moveStart(string Unit, int Count = 1);
        int moveEnd(string Unit, int Count = 1);
        void collapse(bool Start = true);
        void select();
        void scrollIntoView(bool fStart = true);
        string getBookmark();
        bool moveToBookmark(string Bookmark);
        object queryCommandValue(string cmdID);
        bool execCommand(string cmdID, bool showUI = false, object value = null);
    }
}
