/*
 * Every change that affects placement (Content, IsOpen, RightOffset, a newly applied template or a
 * new Popup) goes through UpdateHost. UpdateHost moves the content either into the template's
 * inline presenter or into a presenter the control creates as the popup's child. Both presenters
 * bind ContentTemplate back to this control, so a template change reaches whichever presenter is
 * in use.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Shows Content while IsOpen is true: inline, through the template's "ContentPresenter"
    /// part, or, once a Popup is given, inside that popup (so it can lie above everything). The
    /// content is kept RightOffset away from the right edge. A popup that closes itself (for
    /// example StaysOpen false and an outside click) sets IsOpen back to false.
    /// </summary>
    public class PopupControl : Control {
        public static readonly DependencyProperty ContentProperty = DependencyProperty.Register("Content", typeof(object), typeof(PopupControl),
            new PropertyMetadata(null, (d, e) => ((PopupControl)d).UpdateHost()));
        public static readonly DependencyProperty ContentTemplateProperty = DependencyProperty.Register("ContentTemplate", typeof(DataTemplate), typeof(PopupControl), new PropertyMetadata(null));
        /// <summary>
        /// Binding two-way by default lets OnPopupClosed report a self-closed popup back to a bound
        /// source without extra binding settings.
        /// </summary>
        public static readonly DependencyProperty IsOpenProperty = DependencyProperty.Register("IsOpen", typeof(bool), typeof(PopupControl),
            new FrameworkPropertyMetadata(false, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, (d, e) => ((PopupControl)d).UpdateHost()));
        public static readonly DependencyProperty RightOffsetProperty = DependencyProperty.Register("RightOffset", typeof(double), typeof(PopupControl),
            new PropertyMetadata(0d, (d, e) => ((PopupControl)d).UpdateHost()));
        /// <summary>
        /// Null before the template is applied, or when the template has no "ContentPresenter"
        /// part; UpdateHost then skips the inline case.
        /// </summary>
        ContentPresenter inlinePresenter;
        /// <summary>
        /// Exists only while a Popup is set; it is created in the Popup setter and becomes the
        /// popup's Child.
        /// </summary>
        ContentPresenter popupPresenter;
        Popup popup;

        public PopupControl() {
            DefaultStyleKey = typeof(PopupControl);
        }
        public object Content {
            get { return GetValue(ContentProperty); }
            set { SetValue(ContentProperty, value); }
        }
        public DataTemplate ContentTemplate {
            get { return (DataTemplate)GetValue(ContentTemplateProperty); }
            set { SetValue(ContentTemplateProperty, value); }
        }
        public bool IsOpen {
            get { return (bool)GetValue(IsOpenProperty); }
            set { SetValue(IsOpenProperty, value); }
        }
        public double RightOffset {
            get { return (double)GetValue(RightOffsetProperty); }
            set { SetValue(RightOffsetProperty, value); }
        }
        public Popup Popup {
            get { return popup; }
            set {
                // Setting the same popup again returns early, so Closed is never subscribed twice.
                if(popup == value) return;
                // The old popup is closed and loses its child and Closed handler, so it no longer
                // shows the content or changes IsOpen.
                if(popup != null) {
                    popup.Closed -= OnPopupClosed;
                    popup.IsOpen = false;
                    popup.Child = null;
                }
                popup = value;
                popupPresenter = null;
                if(popup != null) {
                    popupPresenter = new ContentPresenter();
                    // A binding rather than a copy, because ContentTemplateProperty has no change
                    // callback to push new templates.
                    popupPresenter.SetBinding(ContentPresenter.ContentTemplateProperty, new Binding("ContentTemplate") { Source = this });
                    popup.Child = popupPresenter;
                    // Placement is relative to this control; UpdateHost sets the horizontal shift
                    // from RightOffset.
                    popup.PlacementTarget = this;
                    popup.Placement = PlacementMode.Relative;
                    popup.Closed += OnPopupClosed;
                }
                UpdateHost();
            }
        }
        public override void OnApplyTemplate() {
            base.OnApplyTemplate();
            // The old part gives up the content before the new template's part is looked up, so
            // the content never has two presenters.
            if(inlinePresenter != null) inlinePresenter.Content = null;
            inlinePresenter = GetTemplateChild("ContentPresenter") as ContentPresenter;
            if(inlinePresenter != null)
                inlinePresenter.SetBinding(ContentPresenter.ContentTemplateProperty, new Binding("ContentTemplate") { Source = this });
            UpdateHost();
        }
        void UpdateHost() {
            // An element can have one parent only, so the content lives either inline or in the popup.
            if(popup == null) {
                if(inlinePresenter != null) {
                    inlinePresenter.Content = Content;
                    inlinePresenter.Margin = new Thickness(0, 0, RightOffset, 0);
                    // A closed inline host keeps its content and is only collapsed.
                    inlinePresenter.Visibility = IsOpen ? Visibility.Visible : Visibility.Collapsed;
                }
                return;
            }
            // The inline presenter is cleared first; otherwise the content would still be inside
            // it when the popup presenter receives it.
            if(inlinePresenter != null) inlinePresenter.Content = null;
            popupPresenter.Content = Content;
            // A negative offset moves the popup left: a RightOffset of 20 shifts it 20 units left
            // of the control's left edge.
            popup.HorizontalOffset = -RightOffset;
            popup.IsOpen = IsOpen;
        }
        void OnPopupClosed(object sender, EventArgs e) {
            // Setting IsOpen false runs UpdateHost, which sets the already closed popup's IsOpen
            // to false again.
            if(IsOpen) IsOpen = false;
        }
    }
}
