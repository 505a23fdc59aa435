// Stand-in for DevExpress WinForms' wait indicator (DevExpress.XtraWaitForm.ProgressPanel), written
// from Raven Security's use of it: a control that shows a caption and a description above a
// running marquee bar.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraWaitForm
{
    public class ProgressPanel : Control
    {
        string caption = "", description = "";
        int step;
        readonly Timer timer = new Timer { Interval = 100 };

        public ProgressPanel()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            BackColor = Color.Transparent;
            timer.Tick += (s, e) => { step = (step + 1) % 20; Invalidate(); };
            timer.Start();
        }

        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDescription { get; } = new AppearanceObject();
        public string Caption { get { return caption; } set { caption = value; Invalidate(); } }
        public string Description { get { return description; } set { description = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var captionFont = AppearanceCaption.Font;
            var descFont = AppearanceDescription.Font;
            int top = 4, ch = captionFont.Height, dh = descFont.Height;
            TextRenderer.DrawText(e.Graphics, caption, captionFont, new Point(8, top), ForeColor);
            TextRenderer.DrawText(e.Graphics, description, descFont, new Point(8, top + ch + 2), ForeColor);
            // The running marquee: a short block sliding along under the texts.
            int barY = top + ch + dh + 6, barW = Math.Max(Width - 16, 20);
            using (var pen = new Pen(ForeColor)) e.Graphics.DrawRectangle(pen, 8, barY, barW, 4);
            using (var fill = new SolidBrush(ForeColor))
                e.Graphics.FillRectangle(fill, 8 + step * (barW - barW / 5) / 19, barY, barW / 5, 4);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) timer.Dispose();
            base.Dispose(disposing);
        }
    }
}
