/*
 * Builds a horizontal toolbar from a flat Items list and animates a selection marker between its
 * radio items. At the end of initialization the items are split by alignment into LeftItems and
 * RightItems, those items are removed from Items, and the first radio item becomes selected. When
 * the template is applied, the three lists are placed into its left, center and right panels.
 * Selecting a radio item disables it, enables the other radio items and runs SelectionStoryboard
 * targeted at the toolbar. Changes to SelectionMovingState slide the marker, and completion of the
 * storyboard calls DoSelectedRadioItemsActions.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Ink;
using System.Windows.Media;
using System.Windows.Media.Animation;
using DevExpress.Xpf.Core;
using System.Windows.Markup;

namespace DevExpress.Xpf.DemoBase.Helpers {
    [ContentProperty("Items")]
    public partial class Toolbar : UniversalControl {
        public static readonly DependencyProperty LeftSideItemProperty = DependencyProperty.Register("LeftSideItem", typeof(ToolbarItemBase), typeof(Toolbar), new PropertyMetadata(null));
        public static readonly DependencyProperty RightSideItemProperty = DependencyProperty.Register("RightSideItem", typeof(ToolbarItemBase), typeof(Toolbar), new PropertyMetadata(null));
        /// <summary>
        /// Each change of this value moves the marker through RaiseSelectionMovingStateChanged.
        /// </summary>
        public static readonly DependencyProperty SelectionMovingStateProperty = DependencyProperty.Register("SelectionMovingState", typeof(double), typeof(Toolbar), new PropertyMetadata(0.0, (d, e) => ((Toolbar)d).RaiseSelectionMovingStateChanged(e)));
        public static readonly DependencyProperty SelectionStoryboardProperty = DependencyProperty.Register("SelectionStoryboard", typeof(Storyboard), typeof(Toolbar), new PropertyMetadata(null));
        public static readonly DependencyProperty StretchStateProperty = DependencyProperty.Register("StretchState", typeof(bool), typeof(Toolbar), new PropertyMetadata(false));
        /// <summary>
        /// The default is null, and the constructor gives every instance its own list, because a
        /// list set as the metadata default would be shared by all toolbars.
        /// </summary>
        public static readonly DependencyProperty ItemsProperty = DependencyProperty.Register("Items", typeof(System.Collections.Generic.List<ToolbarItemBase>), typeof(Toolbar), new PropertyMetadata(null));
        public static readonly DependencyProperty LeftItemsProperty = DependencyProperty.Register("LeftItems", typeof(System.Collections.Generic.List<ToolbarItemBase>), typeof(Toolbar), new PropertyMetadata(null));
        public static readonly DependencyProperty RightItemsProperty = DependencyProperty.Register("RightItems", typeof(System.Collections.Generic.List<ToolbarItemBase>), typeof(Toolbar), new PropertyMetadata(null));
        /// <summary>
        /// Extra width the center items need to stay clear of the right panel, set in
        /// ArrangeOverride.
        /// </summary>
        public static readonly DependencyProperty CenterItemsDisplacementProperty = DependencyProperty.Register("CenterItemsDisplacement", typeof(double), typeof(Toolbar), new PropertyMetadata(0d));
        Grid selection;
        ToolbarRadioItem selectedRadioItem;
        /// <summary>
        /// Distance the marker must still travel, captured when a selection run starts and scaled
        /// by each change of SelectionMovingState.
        /// </summary>
        double selectionWayLength;
        /// <summary>
        /// Radio items in Items order, filled by InitializeItems.
        /// </summary>
        List<ToolbarRadioItem> radioItems = new List<ToolbarRadioItem>();
        Grid roundBackground;
        Grid squareBackground;
        Grid roundCenter;
        Panel rightPanel, centerPanel;
        bool needDoRadioItemActions = true;


        public Toolbar() {
            DefaultStyleKey = typeof(Toolbar);
            Items = new List<ToolbarItemBase>();
            LeftItems = new List<ToolbarItemBase>();
            RightItems = new List<ToolbarItemBase>();
        }
        public ToolbarItemBase LeftSideItem {
            get { return (ToolbarItemBase)GetValue(LeftSideItemProperty); }
            set { SetValue(LeftSideItemProperty, value); }
        }
        public ToolbarItemBase RightSideItem {
            get { return (ToolbarItemBase)GetValue(RightSideItemProperty); }
            set { SetValue(RightSideItemProperty, value); }
        }
        public double SelectionMovingState {
            get { return (double)GetValue(SelectionMovingStateProperty); }
            set { SetValue(SelectionMovingStateProperty, value); }
        }
        public Storyboard SelectionStoryboard {
            get { return (Storyboard)GetValue(SelectionStoryboardProperty); }
            set { SetValue(SelectionStoryboardProperty, value); }
        }
        public bool StretchState {
            get { return (bool)GetValue(StretchStateProperty); }
            set { SetValue(StretchStateProperty, value); }
        }
        public System.Collections.Generic.List<ToolbarItemBase> Items {
            get { return (System.Collections.Generic.List<ToolbarItemBase>)GetValue(ItemsProperty); }
            set { SetValue(ItemsProperty, value); }
        }
        public System.Collections.Generic.List<ToolbarItemBase> LeftItems {
            get { return (System.Collections.Generic.List<ToolbarItemBase>)GetValue(LeftItemsProperty); }
            set { SetValue(LeftItemsProperty, value); }
        }
        public System.Collections.Generic.List<ToolbarItemBase> RightItems {
            get { return (System.Collections.Generic.List<ToolbarItemBase>)GetValue(RightItemsProperty); }
            set { SetValue(RightItemsProperty, value); }
        }
        public double CenterItemsDisplacement {
            get { return (double)GetValue(CenterItemsDisplacementProperty); }
            set { SetValue(CenterItemsDisplacementProperty, value); }
        }

        /// <summary>
        /// Can be called during a run: the storyboard is stopped and a new way length is measured
        /// from the marker's current position.
        /// </summary>
        public void SelectRadioItem(ToolbarRadioItem item, bool doActions) {
            needDoRadioItemActions = doActions;
            selectedRadioItem = item;
            UpdateRadioItemsHovers();
            StartSelectionRun();
        }

        protected override void EndInitCore() {
            InitializeItems();
            // Works on a clone, so the Completed subscription and the target set later affect only
            // this toolbar's copy.
            SelectionStoryboard = SelectionStoryboard.Clone();
            SelectionStoryboard.Completed += OnSelectionStoryBoardCompleted;
            base.EndInitCore();
        }
        protected override Size ArrangeOverride(Size finalSize) {
            finalSize = base.ArrangeOverride(finalSize);
            // Marker alignment is redone on every arrange, so the marker follows the selected item
            // when sizes change.
            if (selectedRadioItem != null) UpdateLayoutForSelection();
            if (this.IsInVisualTree()) {
                // Example: a width of 800 with a 600-wide center panel leaves a margin of 100 on
                // each side. A 150-wide right panel overlaps that margin by 50, so the
                // displacement is (150 - 100) * 2 = 100, while a right panel of 100 or less gives
                // 0.
                double centerSideMargin = (finalSize.Width - centerPanel.ActualWidth) / 2;
                CenterItemsDisplacement = centerSideMargin < rightPanel.ActualWidth ? Math.Max((rightPanel.ActualWidth - centerSideMargin) * 2, 0) : 0;
            }
            return finalSize;
        }

        void InitializeItems() {
            foreach (ToolbarItemBase item in Items) {
                item.Toolbar = this;
                ToolbarRadioItem radio = item as ToolbarRadioItem;
                if (radio != null) radioItems.Add(radio);
                AssignItemByAlignment(item);
            }
            // Removal runs after the loop because changing Items while enumerating it would throw
            // InvalidOperationException. Every item not aligned Left or Right stays in Items.
            RemoveNotCenteredItems();
            // The first radio item in Items order starts out selected, without running any
            // animation.
            if (radioItems != null && radioItems.Count > 0) selectedRadioItem = radioItems[0];
        }
        void AssignItemByAlignment(ToolbarItemBase item) {
            // Alignments other than Left and Right leave the item in the center list.
            switch (item.ToolbarAlignment) {
                case ToolbarItemAlignment.Left:
                    LeftItems.Add(item);
                    break;
                case ToolbarItemAlignment.Right:
                    RightItems.Add(item);
                    break;
            }
        }
        void RemoveNotCenteredItems() {
            foreach (ToolbarItemBase item in LeftItems) Items.Remove(item);
            foreach (ToolbarItemBase item in RightItems) Items.Remove(item);
        }
        void AddItemsToPanel(Panel panel, System.Collections.Generic.List<ToolbarItemBase> items) {
            // A missing panel or list is skipped, so a template that lacks a part still applies.
            if (panel != null && items != null)
                foreach (ToolbarItemBase item in items)
                    panel.Children.Add(item);
        }
        public void DisableAllItems() {
            // The is check matches ToolbarItem and its subclasses. Other item kinds keep their
            // IsEnabled value.
            foreach (ToolbarItemBase item in Items)
                if (item is ToolbarItem) item.IsEnabled = false;
            foreach (ToolbarItemBase item in LeftItems)
                if (item is ToolbarItem) item.IsEnabled = false;
            foreach (ToolbarItemBase item in RightItems)
                if (item is ToolbarItem) item.IsEnabled = false;
        }
        public void EnableAllItems() {
            foreach (ToolbarItemBase item in Items) if (item is ToolbarItem) item.IsEnabled = true;
            foreach (ToolbarItemBase item in LeftItems) if (item is ToolbarItem) item.IsEnabled = true;
            foreach (ToolbarItemBase item in RightItems) if (item is ToolbarItem) item.IsEnabled = true;
            // Afterwards the selected radio item is disabled again, matching
            // UpdateRadioItemsHovers.
            selectedRadioItem.IsEnabled = false;
        }

        void StartSelectionRun() {
            if (SelectionStoryboard == null) return;
            SelectionStoryboard.Stop();
            selectionWayLength = CalculateSelectionWayLength();
            // The storyboard targets the toolbar itself, so its animated properties resolve
            // against this instance.
            Storyboard.SetTarget(SelectionStoryboard, this);
            SelectionStoryboard.Begin();
        }
        double CalculateSelectionWayLength() {
            // Marker origin in the selected item's coordinates: X = 30 with a 100-wide marker and
            // an 80-wide item gives 30 + 20 / 2 = 40, which centres the marker over the item.
            double selectionXCoord = selection.TransformToVisual(selectedRadioItem).Transform(new Point(0, 0)).X;
            return selectionXCoord + (selection.ActualWidth - selectedRadioItem.ActualWidth) / 2;
        }
        void UpdateLayoutForSelection() {
            if (selection == null || selectedRadioItem == null) return;
            // The transform is replaced by a copy before X changes, because a transform coming
            // from the template may be frozen or shared. Once the marker is centered the way
            // length is 0, so repeated arranges leave it in place.
            selection.RenderTransform = ((TranslateTransform)selection.RenderTransform).Clone();
            ((TranslateTransform)selection.RenderTransform).X -= CalculateSelectionWayLength();
        }

        void RaiseSelectionMovingStateChanged(DependencyPropertyChangedEventArgs e) {
            double newX = (double)e.NewValue;
            double oldX = (double)e.OldValue;
            // The check reads the new value, so a reset to 0 leaves the marker where it is. With a
            // way length of 40, a move from 0.25 to 0.5 shifts X by -10.
            if (SelectionMovingState != 0)
                ((TranslateTransform)selection.RenderTransform).X -= selectionWayLength * (newX - oldX);
        }
        void UpdateRadioItemsHovers() {
            foreach (ToolbarRadioItem item in radioItems) item.IsEnabled = true;
            // The selected item is kept disabled so it takes no input while the other radio items
            // do.
            selectedRadioItem.IsEnabled = false;
        }
        void OnSelectionStoryBoardCompleted(object sender, EventArgs e) {
            DoSelectedRadioItemsActions();
        }
        void BindBackgrounds() {
        }
        protected override void OnApplyTemplateOverride() {
            base.OnApplyTemplateOverride();
            // Template parts are found by name. Selection must be a Grid whose RenderTransform is
            // a TranslateTransform, because the marker code casts to both.
            selection = (Grid)GetTemplateChild("Selection");
            roundBackground = (Grid)GetTemplateChild("RoundBackground");
            squareBackground = (Grid)GetTemplateChild("SquareBackground");
            roundCenter = (Grid)GetTemplateChild("RoundCenter");
            centerPanel = (Panel)GetTemplateChild("ItemsPanel");
            AddItemsToPanel(centerPanel, Items);
            AddItemsToPanel((Panel)GetTemplateChild("LeftPanel"), LeftItems);
            rightPanel = (Panel)GetTemplateChild("RightPanel");
            AddItemsToPanel(rightPanel, RightItems);
            BindBackgrounds();
        }
    }
}
