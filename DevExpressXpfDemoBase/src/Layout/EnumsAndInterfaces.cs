namespace DevExpress.Xpf.DemoBase.Layout {
    /// <summary>
    /// Unlike TranslationDirection, this has Back and no vertical directions.
    /// </summary>
    public enum Direction {
        Left = 0,
        Right = 1,
        Back = 2,
    }
    public interface IMaximized {
        bool Maximized {
            get;
            set;
        }

    }
}
