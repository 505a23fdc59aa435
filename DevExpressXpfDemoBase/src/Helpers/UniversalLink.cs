/*
 * Sets up a link element so it opens a web link: a browser-hosted app prepares a hyperlink, and
 * any other app handles clicks by calling ExecuteWebLink.
 */
using System;
using System.Windows;
using System.Windows.Interop;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public class UniversalLink : UniversalLinkBase {
        protected override void BindActions(DependencyObject activeElement) {
            if (BrowserInteropHelper.IsBrowserHosted)
                PrepareHyperLink(activeElement);
            else
                SubscribeToClick(activeElement);
        }
        public override void OnLinkClick(object sender, EventArgs e) {
            ExecuteWebLink();
        }
    }
}
