// Stand-in for DevExpress WinForms' skin switches (DevExpress.Skins.SkinManager,
// DevExpress.LookAndFeel.UserLookAndFeel) and the ribbon gallery component
// (DevExpress.XtraBars.Ribbon.Gallery.GalleryControlGallery), written from Raven Security's use of
// them. Plain WinForms has no skins: the chosen skin is only recorded.
using System.ComponentModel;

namespace DevExpress.Skins
{
    public static class SkinManager
    {
        public static bool FormSkinsEnabled { get; private set; }
        public static void EnableFormSkins() { FormSkinsEnabled = true; }
    }
}

namespace DevExpress.LookAndFeel
{
    public class UserLookAndFeel
    {
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel();
        public string SkinName { get; private set; } = "DevExpress Style";
        public void SetSkinStyle(string skinName) { SkinName = skinName; }
    }
}

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    public class GalleryControlGallery : Component
    {
    }
}
