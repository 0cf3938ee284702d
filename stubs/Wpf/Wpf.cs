// Stand-in for WPF (PresentationCore, PresentationFramework, WindowsFormsIntegration), which Mono lacks:
// the colours, brushes and elements the main window's carousel view is themed with, ElementHost as a plain
// Windows Forms control that holds its child, and WPF's SaveFileDialog on the Windows Forms one.
using System.Collections;

namespace System.Windows.Media
{
    public struct Color
    {
        public byte A, R, G, B;
        public static Color FromArgb(byte a, byte r, byte g, byte b) { return new Color { A = a, R = r, G = g, B = b }; }
    }

    public static class Colors
    {
        public static Color White { get { return Color.FromArgb(255, 255, 255, 255); } }
    }

    public abstract class Brush { }

    public class SolidColorBrush : Brush
    {
        public SolidColorBrush(Color color) { Color = color; }
        public Color Color { get; set; }
    }

    public static class Brushes
    {
        public static SolidColorBrush White { get { return new SolidColorBrush(Colors.White); } }
        public static SolidColorBrush DarkBlue { get { return new SolidColorBrush(Color.FromArgb(255, 0, 0, 139)); } }
    }

    public class GradientStop
    {
        public Color Color { get; set; }
    }
}

namespace System.Windows.Controls
{
    public class TextBlock
    {
        public string Text { get; set; }
        public System.Windows.Media.Brush Foreground { get; set; }
    }

    namespace Primitives
    {
        public class Selector
        {
            public IEnumerable ItemsSource { get; set; }
            public int SelectedIndex { get; set; } = -1;
        }
    }
}

namespace System.Windows.Forms.Integration
{
    public class ElementHost : Control
    {
        public object Child { get; set; }
    }
}

namespace Microsoft.Win32
{
    public class SaveFileDialog
    {
        readonly System.Windows.Forms.SaveFileDialog _dialog = new System.Windows.Forms.SaveFileDialog();
        public string Title { get { return _dialog.Title; } set { _dialog.Title = value; } }
        public string InitialDirectory { get { return _dialog.InitialDirectory; } set { _dialog.InitialDirectory = value; } }
        public string Filter { get { return _dialog.Filter; } set { _dialog.Filter = value; } }
        public string FileName { get { return _dialog.FileName; } set { _dialog.FileName = value; } }
        public bool? ShowDialog() { return _dialog.ShowDialog() == System.Windows.Forms.DialogResult.OK; }
    }
}
