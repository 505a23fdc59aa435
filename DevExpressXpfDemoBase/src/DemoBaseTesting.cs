using System;
using System.Collections.Generic;
using System.Windows;
using DevExpress.Xpf.Core;
using DevExpress.Xpf.DemoBase;
using DevExpress.Xpf.DemoBase.Helpers;
using DevExpress.Xpf.DemoBase.Native;
using System.Windows.Controls;
using DevExpress.Xpf.DemoBase.Helpers.Native;
using System.Windows.Input;
using DevExpress.Xpf.DemoBase.DemoTesting;
#if SL
using System.Windows.Controls.Primitives;
#endif
using DevExpress.Xpf.Core.Native;


namespace DevExpress.Xpf.DemoBase {
    public class DemoBaseTesting : IDemoBaseTesting {
        static Predicate<FrameworkElement> findRichTextBox = fe => fe is RichTextBox;
        static Func<EventHandler, Delegate> toEventHandlerDelegate = h => (EventHandler)h;

        #region IBaseTesting members

        public Theme DefaultTheme {
            get {
                return DemoBase.DemoBaseParts.DefaultTheme;
            }
        }
        public FrameworkElement DemoModule {
            get {
                return DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.DemoModule;
            }
        }

        public string DemoModuleDescription {
            get {
                DemoModuleControl demoModuleControl = ((DemoModule)DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.DemoModule).DemoModuleControl;
                RichTextBox textBox = (RichTextBox)LayoutHelper.FindElement(demoModuleControl.DescriptionPresenter, findRichTextBox);
                return RichTextBoxHelper.GetText(textBox);
            }
        }
        public bool FirstModuleLoaded {
            get {
                return DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo != null && DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.FirstModuleAppear;
            }
        }

        public IList<GroupDescription> Groups {
            get {
                return new List<GroupDescription>(((DemoStaticInfo)DemoBase.DemoBasePartsBase.Parts.DemoStaticInfo).demos.Keys);
            }
        }

        public IList<DemoDescription> GetDemos(GroupDescription group) {
            return ((DemoStaticInfo)DemoBase.DemoBasePartsBase.Parts.DemoStaticInfo).demos[group];
        }

        public EventInstanceBase DemoModuleAppearEvent {
            get {
                return new EventInstance("DemoAppear", DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo, toEventHandlerDelegate);
            }
        }

        public System.Exception DemoModuleException {
            get {
                return DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.DemoModuleException;
            }
        }

        public GroupDescription CurrentGroup {
            get { return CurrentDemo == null ? null : CurrentDemo.ModuleGroup; }
        }

        public DemoDescription CurrentDemo {
            get {
                if(DemoBase.DemoBasePartsBase.Parts.DemoStaticInfo == null || DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo == null)
                    return null;
                return DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.DemoDescription;
            }
        }

        public EventInstanceBase DemoModuleUnloadedEvent {
            get {
                return new EventInstance("DemoUnloaded", DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo, toEventHandlerDelegate);
            }
        }
        Theme[] ExcludedThemes { get; set; }
        public bool CanSwitchToTheme(Theme theme) {
            if(theme == DefaultTheme || ExcludedThemes.Exists(theme))
                return false;
            return true;
        }

        public bool HasGroup(GroupDescription group) {
            return ((DemoStaticInfo)DemoBase.DemoBasePartsBase.Parts.DemoStaticInfo).demos.ContainsKey(group);
        }

        public bool IsDemoModuleDescriptionReadyToShow {
            get {
                return !((DemoModule)DemoModule).DemoModuleControl.IsAboutShown && !DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.IsAboutShown && !((DemoModule)DemoModule).DemoModuleControl.IsAboutMoving;
            }
        }

        public bool IsDemoModuleDescriptionReadyToHide {
            get {
                return ((DemoModule)DemoModule).DemoModuleControl.IsAboutShown && DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.IsAboutShown && !((DemoModule)DemoModule).DemoModuleControl.IsAboutMoving;
            }
        }

        public void ShowDemoModuleDescription() {
            DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.IsAboutShown = true;
        }

        public void HideDemoModuleDescription() {
            DemoBase.DemoBasePartsBase.Parts.DemoValuableInfo.IsAboutShown = false;
        }

        public bool IsDemoModuleDescriptionHidden {
            get {
                return !((DemoModule)DemoModule).DemoModuleControl.IsAboutShown;
            }
        }

        public void ShowXaml() {
            DemoBase.DemoBasePartsBase.Parts.DemoToolbarControl.SelectXamlItem();
        }

        public void ShowCode() {
            DemoBase.DemoBasePartsBase.Parts.DemoToolbarControl.SelectCodeItem();
        }

        public void ShowDemo() {
            DemoBase.DemoBasePartsBase.Parts.DemoToolbarControl.SelectDemoItem();
        }

        public string XamlText {
            get {
                return ((DemoModule)DemoModule).DemoModuleControl.XamlTextViewer.GetDisplayedText();
            }
        }

        public string CodeText {
            get {
                return ((DemoModule)DemoModule).DemoModuleControl.CodeTextViewer.GetDisplayedText();
            }
        }

        public bool IsThemeSelectorHidden {
            get {
                return !DemoBase.DemoBasePartsBase.Parts.DemoVisualInfo.IsThemeSelectorShown;
            }
        }

        public void ShowThemeSelector() {
            DemoBase.DemoBasePartsBase.Parts.DemoVisualInfo.IsThemeSelectorShown = true;
        }

        public void SetCurrentGroup(GroupDescription group) {}
        public void SetCurrentDemo(DemoDescription demo) {
            DemoBase.DemoBaseParts.LoadDemo(demo);
        }

        public void SelectTheme(Theme theme) {
            DemoBase.DemoBasePartsBase.Parts.DemoPivotalControl.SelectTheme(theme);
        }

        public EventInstanceBase ThemeSelectedEvent {
            get {
                return new EventInstance("ThemeSelected", DemoBase.DemoBasePartsBase.Parts.DemoVisualInfo, toEventHandlerDelegate);
            }
        }

        public bool IsXamlShowed {
            get {
                DemoModuleControl control = ((DemoModule)DemoModule).DemoModuleControl;
                if(control.ViewState != DemoBase.DemoModuleView.Xaml)
                    return false;
                if(control.LoadState != DemoModuleControlLoadState.Complete)
                    return false;
                if(!control.XamlTextViewer.IsTemplateApplied)
                    return false;
                return true;
            }
        }

        public bool IsDemoShowed {
            get {
                DemoModuleControl control = ((DemoModule)DemoModule).DemoModuleControl;
                return control.ViewState == DemoBase.DemoModuleView.Demo && control.LoadState == DemoModuleControlLoadState.Complete;
            }
        }

        public bool IsCodeShowed {
            get {
                DemoModuleControl control = ((DemoModule)DemoModule).DemoModuleControl;
                if(control.ViewState != DemoBase.DemoModuleView.Code)
                    return false;
                if(control.LoadState != DemoModuleControlLoadState.Complete)
                    return false;
                if(!control.CodeTextViewer.IsTemplateApplied)
                    return false;
                return true;
            }
        }

        #endregion
        public DemoBaseTesting() {
            DemoBase.DemoBaseParts.DefaultTheme = Theme.Default;
            ExcludedThemes = new Theme[] { DemoBase.DemoBaseParts.DemoTheme };
        }
        public void ResetFocus() {
            DemoBase.DemoBasePartsBase.Parts.DemoMainControl.Focus();
            FocusManager.SetFocusedElement(Application.Current.MainWindow, DemoBase.DemoBasePartsBase.Parts.DemoMainControl);
        }
        public string IsModuleLoadNormal() {
            return string.Empty;
        }
        public void CloseApplication() {
#if !SL
            if(System.Windows.Interop.BrowserInteropHelper.IsBrowserHosted)
                return;
            foreach(Window w in Application.Current.Windows) {
                w.Close();
            }
#endif
        }
        public bool WaitBuildTester {
            get {
                return DemoHelper.IsClickOnce;
            }
        }
    }
}
