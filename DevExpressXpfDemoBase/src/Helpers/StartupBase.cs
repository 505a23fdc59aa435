using System;
using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// The demo application's start-up object: the shell reads its size limits, writes the window
    /// caption and keeps the current demo in Bookmark (the navigation fragment, spaces written as
    /// underscores). A derived class in the demo assembly supplies a public static InitDemo.
    /// Title goes to the application's main window when there is one.
    /// </summary>
    public abstract class StartupBase : DependencyObject {
        public static readonly DependencyProperty TitleProperty = DependencyProperty.Register("Title", typeof(string), typeof(StartupBase),
            new PropertyMetadata(string.Empty, (d, e) => ((StartupBase)d).OnTitleChanged()));
        public static readonly DependencyProperty BookmarkProperty = DependencyProperty.Register("Bookmark", typeof(string), typeof(StartupBase),
            new PropertyMetadata(string.Empty, (d, e) => ((StartupBase)d).RaiseBookmarkChanged(e)));
        public static readonly DependencyProperty SaveNavigationHistoryProperty = DependencyProperty.Register("SaveNavigationHistory", typeof(bool), typeof(StartupBase), new PropertyMetadata(false));
        public static readonly DependencyProperty WidthProperty = DependencyProperty.Register("Width", typeof(double), typeof(StartupBase), new PropertyMetadata(1024d));
        public static readonly DependencyProperty HeightProperty = DependencyProperty.Register("Height", typeof(double), typeof(StartupBase), new PropertyMetadata(768d));
        public static readonly DependencyProperty MinWidthProperty = DependencyProperty.Register("MinWidth", typeof(double), typeof(StartupBase), new PropertyMetadata(0d));
        public static readonly DependencyProperty MinHeightProperty = DependencyProperty.Register("MinHeight", typeof(double), typeof(StartupBase), new PropertyMetadata(0d));

        public string Title {
            get { return (string)GetValue(TitleProperty); }
            set { SetValue(TitleProperty, value); }
        }
        public string Bookmark {
            get { return (string)GetValue(BookmarkProperty); }
            set { SetValue(BookmarkProperty, value); }
        }
        /// <summary>Whether bookmark changes are to be kept as navigation history entries.</summary>
        public bool SaveNavigationHistory {
            get { return (bool)GetValue(SaveNavigationHistoryProperty); }
            set { SetValue(SaveNavigationHistoryProperty, value); }
        }
        public double Width {
            get { return (double)GetValue(WidthProperty); }
            set { SetValue(WidthProperty, value); }
        }
        public double Height {
            get { return (double)GetValue(HeightProperty); }
            set { SetValue(HeightProperty, value); }
        }
        public double MinWidth {
            get { return (double)GetValue(MinWidthProperty); }
            set { SetValue(MinWidthProperty, value); }
        }
        public double MinHeight {
            get { return (double)GetValue(MinHeightProperty); }
            set { SetValue(MinHeightProperty, value); }
        }
        public event DependencyPropertyChangedEventHandler BookmarkChanged;

        void RaiseBookmarkChanged(DependencyPropertyChangedEventArgs e) {
            if(BookmarkChanged != null)
                BookmarkChanged(this, e);
        }
        void OnTitleChanged() {
            Window window = Application.Current == null ? null : Application.Current.MainWindow;
            if(window != null) window.Title = Title;
        }
    }
}
