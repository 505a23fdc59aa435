/*
 * Builds the frame around a demo module and fills its code and XAML viewers on demand. ShowCode
 * and ShowXaml set ViewState, whose change callback asks for the visual state of that name. They
 * read the module's source text into a cached field only when it is not cached yet, then push it
 * to the viewers. OnApplyTemplateOverride finds the viewers and pushes the same cache, so the text
 * appears whichever of the two runs first. Clear empties the cache and the viewers.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows;
using System.Windows.Data;
using DevExpress.Utils;
using DevExpress.Xpf.DemoBase.DemoBase;
using DevExpress.Xpf.DemoBase.Helpers;

namespace DevExpress.Xpf.DemoBase {
    /// <summary>
    /// Frame of one demo module: the module's content, its description and links, and the code
    /// and XAML viewers. ViewState says which pane is shown (also as the visual state of the same
    /// name); the module's source texts are read from the module assembly's embedded resources
    /// ("&lt;Type&gt;.xaml" and "&lt;Type&gt;.xaml.cs" or ".xaml.vb") the first time they are shown, and
    /// LoadState is InProgress meanwhile. The about pane is shown and hidden without animation, so
    /// IsAboutMoving stays false.
    /// </summary>
    public class DemoModuleControl : DemoBasePartUniversalControl {
        /// <summary>
        /// DemoModule sets this to the module's own root element; Clear sets it back to null.
        /// </summary>
        public static readonly DependencyProperty ContentProperty = DependencyProperty.Register("Content", typeof(FrameworkElement), typeof(DemoModuleControl), new PropertyMetadata(null));
        public static readonly DependencyProperty DescriptionProperty = DependencyProperty.Register("Description", typeof(string), typeof(DemoModuleControl), new PropertyMetadata(null));
        public static readonly DependencyProperty LinksProperty = DependencyProperty.Register("Links", typeof(List<object>), typeof(DemoModuleControl), new PropertyMetadata(null));
        public static readonly DependencyProperty OptionsTopTextProperty = DependencyProperty.Register("OptionsTopText", typeof(string), typeof(DemoModuleControl), new PropertyMetadata(string.Empty));
        public static readonly DependencyProperty IsAboutShownProperty = DependencyProperty.Register("IsAboutShown", typeof(bool), typeof(DemoModuleControl), new PropertyMetadata(false));
        /// <summary>
        /// Every change of the value requests a visual state update with transitions; assigning the
        /// value it already holds is no change, so nothing is requested.
        /// </summary>
        public static readonly DependencyProperty ViewStateProperty = DependencyProperty.Register("ViewState", typeof(DemoModuleView), typeof(DemoModuleControl),
            new PropertyMetadata(DemoModuleView.Demo, (d, e) => ((DemoModuleControl)d).GoToState(true)));
        /// <summary>
        /// Complete by default; ShowCode and ShowXaml set InProgress only while their synchronous
        /// work runs, so listeners see InProgress and then Complete within one call.
        /// </summary>
        public static readonly DependencyProperty LoadStateProperty = DependencyProperty.Register("LoadState", typeof(DemoModuleControlLoadState), typeof(DemoModuleControl), new PropertyMetadata(DemoModuleControlLoadState.Complete));
        /// <summary>
        /// Cache of the module's code text: null until it is first read and again after Clear, so
        /// the resource is read at most once between clears.
        /// </summary>
        string codeText;
        /// <summary>
        /// Cache of the XAML text, kept by the same rule.
        /// </summary>
        string xamlText;

        public DemoModuleControl() {
            DefaultStyleKey = typeof(DemoModuleControl);
        }
        public FrameworkElement Content {
            get { return (FrameworkElement)GetValue(ContentProperty); }
            set { SetValue(ContentProperty, value); }
        }
        public string Description {
            get { return (string)GetValue(DescriptionProperty); }
            set { SetValue(DescriptionProperty, value); }
        }
        public List<object> Links {
            get { return (List<object>)GetValue(LinksProperty); }
            set { SetValue(LinksProperty, value); }
        }
        public string OptionsTopText {
            get { return (string)GetValue(OptionsTopTextProperty); }
            set { SetValue(OptionsTopTextProperty, value); }
        }
        public bool IsAboutShown {
            get { return (bool)GetValue(IsAboutShownProperty); }
            set { SetValue(IsAboutShownProperty, value); }
        }
        public DemoModuleView ViewState {
            get { return (DemoModuleView)GetValue(ViewStateProperty); }
            private set { SetValue(ViewStateProperty, value); }
        }
        public DemoModuleControlLoadState LoadState {
            get { return (DemoModuleControlLoadState)GetValue(LoadStateProperty); }
            private set { SetValue(LoadStateProperty, value); }
        }
        /// <summary>The type of the module framed here; its assembly holds the source texts.</summary>
        public Type ModuleType { get; set; }
        public bool IsAboutMoving { get { return false; } }
        /// <summary>
        /// Template parts: null before the template is applied or when it has no part of that name;
        /// the viewers are checked for null wherever they are used.
        /// </summary>
        public CodeViewControl CodeTextViewer { get; private set; }
        public CodeViewControl XamlTextViewer { get; private set; }
        public FrameworkElement DescriptionPresenter { get; private set; }

        public void ShowDemo() {
            ViewState = DemoModuleView.Demo;
        }
        public void ShowCode() {
            // InProgress is set before ViewState changes, so the switch to the Code state happens
            // while loading is reported.
            LoadState = DemoModuleControlLoadState.InProgress;
            ViewState = DemoModuleView.Code;
            // The extension follows the language at the time of the first read; a later language
            // change keeps the cached text until Clear.
            if(codeText == null)
                codeText = ReadSourceText(CodeLanguage == CodeLanguage.VB ? ".xaml.vb" : ".xaml.cs");
            // Pushes the text even when the viewers do not exist yet; OnApplyTemplateOverride
            // pushes it again once they do.
            UpdateViewers();
            LoadState = DemoModuleControlLoadState.Complete;
        }
        public void ShowXaml() {
            LoadState = DemoModuleControlLoadState.InProgress;
            ViewState = DemoModuleView.Xaml;
            if(xamlText == null)
                xamlText = ReadSourceText(".xaml");
            UpdateViewers();
            LoadState = DemoModuleControlLoadState.Complete;
        }
        /// <summary>Lets go of the module's content, texts and bindings once the module is taken away.</summary>
        public void Clear() {
            // Removes every binding set on this control, so none of them keeps updating it after
            // the module is gone.
            BindingOperations.ClearAllBindings(this);
            Content = null;
            Links = null;
            // With both caches null again, the next ShowCode or ShowXaml reads the resources anew.
            codeText = xamlText = null;
            // Passes the now empty texts to the viewers.
            UpdateViewers();
        }
        CodeLanguage CodeLanguage {
            // C# is the fallback when the shell's static info is not set.
            get { return Parts.DemoStaticInfo == null ? CodeLanguage.CS : Parts.DemoStaticInfo.CodeLanguage; }
        }
        string ReadSourceText(string extension) {
            // A control without ModuleType gets an empty text; being non-null, it is cached like a
            // real one.
            if(ModuleType == null) return string.Empty;
            // For a module type named OrdersDemo and ".xaml.cs", the resource name is
            // "OrdersDemo.xaml.cs".
            string fileName = ModuleType.Name + extension;
            using(Stream stream = AssemblyHelper.GetEmbeddedResourceStream(ModuleType.Assembly, fileName, false)) {
                // A missing resource yields a readable notice in place of the source, such as
                // "OrdersDemo.xaml is not included in" followed by the assembly name; it is cached
                // too, so the lookup is not repeated until Clear.
                if(stream == null) return string.Format("{0} is not included in {1}.", fileName, ModuleType.Assembly.GetName().Name);
                using(StreamReader reader = new StreamReader(stream))
                    return reader.ReadToEnd();
            }
        }
        /// <summary>
        /// Called after every change of the cached texts and after the template is applied; a null
        /// text is shown as empty, and the code viewer takes the current language.
        /// </summary>
        void UpdateViewers() {
            if(CodeTextViewer != null) {
                CodeTextViewer.CodeLanguage = CodeLanguage;
                CodeTextViewer.CodeText = codeText ?? string.Empty;
            }
            if(XamlTextViewer != null) {
                // The XAML viewer always shows XAML, whatever the code language.
                XamlTextViewer.CodeLanguage = CodeLanguage.XAML;
                XamlTextViewer.CodeText = xamlText ?? string.Empty;
            }
        }
        protected override void GoToStateCore(bool useTransitions) {
            base.GoToStateCore(useTransitions);
            // The template needs visual states named exactly like the DemoModuleView values (Demo,
            // Code, Xaml); VisualStateManager ignores a name it does not find.
            VisualStateManager.GoToState(this, ViewState.ToString(), useTransitions);
        }
        protected override void OnApplyTemplateOverride() {
            base.OnApplyTemplateOverride();
            // Parts are looked up again on each template application, so a new template replaces
            // the old viewers; a part of another type reads as null through the as cast.
            CodeTextViewer = GetTemplateChild("CodeTextViewer") as CodeViewControl;
            XamlTextViewer = GetTemplateChild("XamlTextViewer") as CodeViewControl;
            DescriptionPresenter = GetTemplateChild("DescriptionPresenter") as FrameworkElement;
            // Fills the newly found viewers with the texts already cached, for example after
            // ShowCode ran before the template existed.
            UpdateViewers();
        }
    }
}
