// Stand-in for DevExpress WinForms' appearance settings (DevExpress.Utils.AppearanceObject), written
// from Raven Security's use of it: the back colour and font the designer sets (the stand-in
// ProgressPanel paints with the fonts).
using System.Drawing;

namespace DevExpress.Utils
{
    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseFont { get; set; }
    }

    public class AppearanceObject
    {
        public Color BackColor { get; set; }
        public Font Font { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
    }
}
