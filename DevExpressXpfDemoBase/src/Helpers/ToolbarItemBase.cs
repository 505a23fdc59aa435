/*
 * Base control for toolbar items, holding the owning toolbar and the alignment that picks its
 * panel.
 */
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public class ToolbarItemBase : Control {
        public Toolbar Toolbar { get; internal set; }
        public ToolbarItemAlignment ToolbarAlignment { get; set; }
    }


}
