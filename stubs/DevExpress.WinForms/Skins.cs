// Stand-in for DevExpress WinForms' skin switches (DevExpress.Skins.SkinManager,
// DevExpress.LookAndFeel.UserLookAndFeel) and the ribbon gallery component
// (DevExpress.XtraBars.Ribbon.Gallery.GalleryControlGallery), written from Raven Security's use of
// them. Plain WinForms has no skins: the skin calls do nothing.
using System.ComponentModel;

namespace DevExpress.Skins
{
    public static class SkinManager
    {
        public static void EnableFormSkins() { }
    }
}

namespace DevExpress.LookAndFeel
{
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public void SetSkinStyle(string skinName) { }
    }
}

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    public class GalleryControlGallery : Component
    {
    }
}
