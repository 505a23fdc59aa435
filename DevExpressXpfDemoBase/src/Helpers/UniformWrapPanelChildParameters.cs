using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>Panel parameters of a child of UniformWrapPanelLayoutCalculator: consecutive children with the same Group form one group.</summary>
    public class UniformWrapPanelChildParameters : CustomPanelChildParameters {
        public static readonly DependencyProperty GroupProperty =
            DependencyProperty.Register("Group", typeof(object), typeof(UniformWrapPanelChildParameters), new PropertyMetadata(null));
        public object Group {
            get { return GetValue(GroupProperty); }
            set { SetValue(GroupProperty, value); }
        }
        /// <summary>The group of parameters, or null for null or other parameter kinds.</summary>
        public static object GetGroupOrNull(CustomPanelChildParameters parameters) {
            UniformWrapPanelChildParameters uniformParameters = parameters as UniformWrapPanelChildParameters;
            return uniformParameters == null ? null : uniformParameters.Group;
        }
    }
}
