using System;
using System.Windows;

namespace DevExpress.Xpf.DemoBase {
    /// <summary>
    /// A demo module shown by the demo shell. Whatever content the derived module sets (its XAML
    /// root) is moved into a DemoModuleControl, which frames it with the description and the code
    /// and XAML viewers; the DemoModuleControl becomes the module's content.
    /// </summary>
    public class DemoModule : DemoModuleBase {
        public DemoModule() {
            DemoModuleControl = new DemoModuleControl() { ModuleType = GetType() };
            Content = DemoModuleControl;
        }
        public DemoModuleControl DemoModuleControl { get; private set; }

        protected override void OnContentChanged(object oldContent, object newContent) {
            base.OnContentChanged(oldContent, newContent);
            if(DemoModuleControl == null || newContent == null || newContent == DemoModuleControl) return;
            // Taking the module's own content out first frees it from this control as parent.
            Content = DemoModuleControl;
            DemoModuleControl.Content = newContent as FrameworkElement;
        }
        /// <summary>Number of description rows the panel reserves: the lines of the description, at least one.</summary>
        public virtual double GetDescriptionRowsCount() {
            string description = DemoModuleControl.Description;
            if(string.IsNullOrEmpty(description)) return 1d;
            return description.Replace("\r", string.Empty).Trim('\n').Split('\n').Length;
        }
        public override void Clear() {
            DemoModuleControl.Clear();
            base.Clear();
        }
    }
}
