/*
 * Places an indicator over a strip that is split into Count equal slots, so that it covers slot
 * Index. Changes to Count, Index, the control's size or the indicator presenter's size each call
 * UpdateIndexViewer. That method does nothing until OnApplyTemplate has found the
 * IndexViewerPresenter part.
 */
using System;
using System.Windows.Controls;
using System.Windows;
using DevExpress.Xpf.DemoBase.Helpers;
namespace DevExpress.Xpf.DemoBase.Layout {
	public class IndexViewerLayoutControl : Control {
		public static readonly DependencyProperty BackgroundContentProperty = DependencyProperty.Register("BackgroundContent", typeof(object), typeof(IndexViewerLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty IndexViewerContentProperty = DependencyProperty.Register("IndexViewerContent", typeof(object), typeof(IndexViewerLayoutControl), new PropertyMetadata(null));
		public static readonly DependencyProperty CountProperty = DependencyProperty.Register("Count", typeof(int), typeof(IndexViewerLayoutControl), new PropertyMetadata(0, (d, e) => {
			((IndexViewerLayoutControl)d).RaiseCountChanged(e);
		}));
		public static readonly DependencyProperty IndexProperty = DependencyProperty.Register("Index", typeof(int), typeof(IndexViewerLayoutControl), new PropertyMetadata(0, (d, e) => {
			((IndexViewerLayoutControl)d).RaiseIndexChanged(e);
		}));
		ContentPresenter indexViewerPresenter;
		public IndexViewerLayoutControl() {
			DefaultStyleKey = typeof(IndexViewerLayoutControl);
			SizeChanged += OnSizeChanged;
		}
		public object BackgroundContent {
			get { return GetValue(BackgroundContentProperty); }
			set { SetValue(BackgroundContentProperty, value); }
		}
		public object IndexViewerContent {
			get { return GetValue(IndexViewerContentProperty); }
			set { SetValue(IndexViewerContentProperty, value); }
		}
		public int Count {
			get { return (int)GetValue(CountProperty); }
			set { SetValue(CountProperty, value); }
		}
		public int Index {
			get { return (int)GetValue(IndexProperty); }
			set { SetValue(IndexProperty, value); }
		}
		void OnSizeChanged(object sender, SizeChangedEventArgs e) {
			UpdateIndexViewer();
		}
		void OnIndexViewerPresenterSizeChanged(object sender, SizeChangedEventArgs e) {
			UpdateIndexViewer();
		}
		void RaiseCountChanged(DependencyPropertyChangedEventArgs e) {
			UpdateIndexViewer();
		}
		void RaiseIndexChanged(DependencyPropertyChangedEventArgs e) {
			UpdateIndexViewer();
		}
		void UpdateIndexViewer() {
			if(indexViewerPresenter == null) return;
			// A Count of zero or less hides the indicator and avoids the division below.
			if(Count <= 0)
				indexViewerPresenter.Visibility = Visibility.Collapsed;
			else {
				// Example: ActualWidth 300, Count 4 and Index 3 give slot width 75, margin 225 and
				// reversedMargin 0. The presenter is therefore right-aligned with a right margin
				// of 0. Index 0 instead gives left alignment with a left margin of 0.
				double itemActualWidth = ActualWidth / Count;
				double margin = Index * itemActualWidth;
				double reversedMargin = (Count - 1 - Index) * itemActualWidth;
				// Anchoring to the nearer edge keeps the offset small. The width is floored and
				// the offset rounded to whole units.
				bool useMargin = reversedMargin < margin;
				indexViewerPresenter.Width = Math.Floor(itemActualWidth);
				indexViewerPresenter.HorizontalAlignment = useMargin ? HorizontalAlignment.Right : HorizontalAlignment.Left;
				indexViewerPresenter.Margin = useMargin ? new Thickness(0, 0, Math.Round(reversedMargin), 0) : new Thickness(Math.Round(margin), 0, 0, 0);
				indexViewerPresenter.Visibility = Visibility.Visible;
			}
		}
		public override void OnApplyTemplate() {
			base.OnApplyTemplate();
			// The template must provide IndexViewerPresenter as a ContentPresenter; its own size
			// changes also rerun the update.
			indexViewerPresenter = ((ContentPresenter)GetTemplateChild("IndexViewerPresenter"));
			indexViewerPresenter.SizeChanged += OnIndexViewerPresenterSizeChanged;
			UpdateIndexViewer();
		}
	}
}
