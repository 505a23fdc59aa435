// Stand-in for DevExpress.Web.ASPxClasses.Design.ClientSideEventsEditor (DevExpress, not served by
// any registry): the design-time editor type named in an [Editor] attribute; nothing calls it.
using System.Drawing.Design;

namespace DevExpress.Web.ASPxClasses.Design {
    public class ClientSideEventsEditor : UITypeEditor {
    }
}
