/*
 * Shows a demo's description and links over a ruled-paper background made by stacking one line
 * image per 16 pixels of height in the template's TextBackgroundPanel. Whenever the Links list is
 * replaced, its items are regrouped by LinkType into GroupedLinks. OnApplyTemplate hooks the
 * MainContentContainer's size and load events. A size change adds or removes only the line images
 * needed to match the new height. Loading a visible container forces a full rebuild.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Media;
using System.Reflection;
using DevExpress.DemoData.Helpers;
using System.Windows.Markup;

namespace DevExpress.Xpf.DemoBase {
    public class DescriptionPresenter : Control {
        public static readonly DependencyProperty DescriptionProperty;
        public static readonly DependencyProperty LinksProperty;
        public static readonly DependencyProperty GroupedLinksProperty;
        /// <summary>
        /// Null until the template supplies TextBackgroundPanel; the size handler does nothing
        /// while it is null.
        /// </summary>
        StackPanel backgroundPanel;
        /// <summary>
        /// Number of line images currently in backgroundPanel; kept equal to its child count.
        /// </summary>
        int currentLinesCount;
        /// <summary>
        /// Never placed in the tree; only its Source is shared by every line image.
        /// </summary>
        Image lineImage;
        /// <summary>
        /// Set by the loaded handler so the next size computation rebuilds from scratch; cleared
        /// once used.
        /// </summary>
        bool isForceCall;
        /// <summary>
        /// Height in pixels of one ruled line, used both to count lines and as each image's Height.
        /// </summary>
        double linesHeight;

        static DescriptionPresenter() {
            Type ownerType = typeof(DescriptionPresenter);
            DescriptionProperty = DependencyProperty.Register("Description", typeof(string), ownerType, new PropertyMetadata(null));
            // Only replacing the whole Links list rebuilds the grouping; adding items to the same
            // list does not run this callback.
            LinksProperty = DependencyProperty.Register("Links", typeof(List<object>), ownerType, new PropertyMetadata(null, (d, e) => ((DescriptionPresenter)d).OnLinksListChanged(e)));
            GroupedLinksProperty = DependencyProperty.Register("GroupedLinks", typeof(ICollectionView), ownerType, new PropertyMetadata(null));
        }

        public DescriptionPresenter() {
            DefaultStyleKey = typeof(DescriptionPresenter);
            lineImage = new Image() { Source = ImageSourceHelper.GetImageSource(DevExpress.Utils.AssemblyHelper.GetResourceUri(typeof(DescriptionPresenter).Assembly, "DemoInterface/Images/DescriptionBook/DescriptionLinesPattern.png")) };
            isForceCall = false;
            currentLinesCount = 0;
            linesHeight = 16;
        }
        public string Description {
            get { return (string)GetValue(DescriptionProperty); }
            set { SetValue(DescriptionProperty, value); }
        }
        public List<object> Links {
            get { return (List<object>)GetValue(LinksProperty); }
            set { SetValue(LinksProperty, value); }
        }
        public ICollectionView GroupedLinks {
            get { return (ICollectionView)GetValue(GroupedLinksProperty); }
            protected set { SetValue(GroupedLinksProperty, value); }
        }
        public override void OnApplyTemplate() {
            base.OnApplyTemplate();
            backgroundPanel = (StackPanel)GetTemplateChild("TextBackgroundPanel");
            FrameworkElement mainContentContainer = (FrameworkElement)GetTemplateChild("MainContentContainer");
            if(mainContentContainer != null) {
                mainContentContainer.SizeChanged += OnMainContentContainerSizeChanged;
                mainContentContainer.Loaded += OnMainContentContainerLoaded;
            }
        }
        void OnLinksListChanged(DependencyPropertyChangedEventArgs e) {
            if(e.NewValue == null)
                GroupedLinks = null;
            else {
                // At this point Links is the new list, so the view wraps that same list.
                GroupedLinks = new ListCollectionView(Links);
                GroupedLinks.GroupDescriptions.Add(new PropertyGroupDescription("LinkType"));
            }
        }
        void OnMainContentContainerLoaded(object sender, RoutedEventArgs e) {
            // The forced rebuild passes null event args, which the size handler never reads.
            if(((FrameworkElement)sender).Visibility == Visibility.Visible) {
                isForceCall = true;
                OnMainContentContainerSizeChanged(sender, null);
            }
        }
        void OnMainContentContainerSizeChanged(object sender, SizeChangedEventArgs e) {
            if(backgroundPanel == null) return;
            double lines = ((FrameworkElement)sender).ActualHeight / linesHeight;
            // The result equals ceiling(lines) - 1. At 16 px, a height of 100 gives 6.25, which
            // becomes 6. A height of 96 gives exactly 6.0, which becomes 5. A height of 0 gives
            // 0, not -1.
            int currentLinesCount = (int)System.Math.Round(lines);
            currentLinesCount = lines > currentLinesCount ? currentLinesCount : System.Math.Max(currentLinesCount - 1, 0);
            // A forced call discards existing images and draws the full count afresh.
            if(isForceCall) {
                isForceCall = false;
                backgroundPanel.Children.Clear();
                this.currentLinesCount = currentLinesCount;
                AppendImages(this.currentLinesCount);
            }
            else if(currentLinesCount > this.currentLinesCount) {
                AppendImages(currentLinesCount - this.currentLinesCount);
                this.currentLinesCount = currentLinesCount;
            }
            else if(currentLinesCount < this.currentLinesCount) {
                RemoveImages(this.currentLinesCount - currentLinesCount);
                this.currentLinesCount = currentLinesCount;
            }
        }
        void AppendImages(int count) {
            for(int i = 0; i < count; i++) {
                backgroundPanel.Children.Add(new Image() { Source = lineImage.Source, Stretch = Stretch.Fill, HorizontalAlignment = HorizontalAlignment.Stretch, Height = linesHeight });
            }
        }
        void RemoveImages(int count) {
            for(int i = 0; i < count; i++) {
                // Removes from the front; every line image is identical, so position does not
                // matter.
                backgroundPanel.Children.RemoveAt(0);
            }
        }
    }
}
