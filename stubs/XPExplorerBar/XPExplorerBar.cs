// Stand-in for the third-party XPExplorerBar task pane library, which is not available here.
// Only the members Birthday Reminder's designer and code use: a TaskPane that stacks its Expandos,
// an Expando whose title collapses and expands it and which lays out its Items, and a TaskItem
// that is a clickable link with an image.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace XPExplorerBar
{
    /// <summary>A scrollable pane that stacks its expandos from the top, the hidden ones left out.</summary>
    public class TaskPane : ScrollableControl, ISupportInitialize
    {
        private const int Gap = 12;
        private readonly ExpandoCollection expandos;

        public TaskPane()
        {
            expandos = new ExpandoCollection(this);
            BackColor = Color.FromArgb(123, 162, 231);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        public ExpandoCollection Expandos { get { return expandos; } }

        public void BeginInit() { }
        public void EndInit() { DoLayout(); }

        internal void DoLayout()
        {
            int top = Gap + AutoScrollPosition.Y;
            foreach (Expando expando in expandos)
            {
                if (!expando.Visible) continue;
                expando.SetBounds(Gap, top, ClientSize.Width - 2 * Gap, expando.Height);
                top += expando.Height + Gap;
            }
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            DoLayout();
        }

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            using (var brush = new LinearGradientBrush(ClientRectangle.Width > 0 && ClientRectangle.Height > 0 ? ClientRectangle : new Rectangle(0, 0, 1, 1), BackColor, Color.FromArgb(99, 117, 214), LinearGradientMode.Vertical))
                e.Graphics.FillRectangle(brush, ClientRectangle);
        }

        public class ExpandoCollection : List<Expando>
        {
            private readonly TaskPane owner;
            internal ExpandoCollection(TaskPane owner) { this.owner = owner; }

            public new void AddRange(IEnumerable<Expando> items)
            {
                foreach (Expando expando in items) Add(expando);
            }

            public new void Add(Expando expando)
            {
                base.Add(expando);
                owner.Controls.Add(expando);
                expando.SizeChanged += delegate { owner.DoLayout(); };
                expando.VisibleChanged += delegate { owner.DoLayout(); };
                owner.DoLayout();
            }
        }
    }

    /// <summary>The expando's background settings.</summary>
    public class ExpandoInfo
    {
        public Image NormalBackImage { get; set; }
        public ContentAlignment WatermarkAlignment { get; set; }
    }

    /// <summary>A group with a title bar; a click on the title collapses or expands it.</summary>
    public class Expando : Control, ISupportInitialize
    {
        public const int HeaderHeight = 25;
        private const int ItemMargin = 12;
        private readonly ItemCollection items;
        private readonly ExpandoInfo customSettings = new ExpandoInfo();
        private bool collapsed;
        private int expandedHeight = 100;

        public Expando()
        {
            items = new ItemCollection(this);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.SupportsTransparentBackColor, true);
            BackColor = Color.FromArgb(214, 223, 247);
        }

        /// <summary>
        /// Animate is only stored and never read, so Collapsed changes the height at once, unlike
        /// XPExplorerBar, whose Expando slides open and shut when Animate is set.
        /// </summary>
        public bool Animate { get; set; }
        public bool AutoLayout { get; set; }
        public bool SpecialGroup { get; set; }
        public Image TitleImage { get; set; }
        public Image Watermark { get; set; }
        public ExpandoInfo CustomSettings { get { return customSettings; } }
        public ItemCollection Items { get { return items; } }

        public int ExpandedHeight
        {
            get { return expandedHeight; }
            set { expandedHeight = value; if (!collapsed) Height = value; }
        }

        public bool Collapsed
        {
            get { return collapsed; }
            set
            {
                collapsed = value;
                foreach (Control item in items) item.Visible = !value;
                Height = value ? HeaderHeight : expandedHeight;
                Invalidate();
            }
        }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>With AutoLayout, the expanded height follows the lowest item.</summary>
        internal void FitItems()
        {
            if (!AutoLayout || items.Count == 0) return;
            int bottom = 0;
            foreach (Control item in items) bottom = Math.Max(bottom, item.Bottom);
            ExpandedHeight = bottom + ItemMargin;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Left && e.Y < HeaderHeight) Collapsed = !Collapsed;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            Image back = customSettings.NormalBackImage;
            if (back != null && !collapsed) g.DrawImage(back, 0, HeaderHeight, Width, Height - HeaderHeight);
            if (Watermark != null && !collapsed)
            {
                int x = customSettings.WatermarkAlignment == ContentAlignment.TopLeft ? 0 : Width - Watermark.Width;
                g.DrawImage(Watermark, x, HeaderHeight, Watermark.Width, Watermark.Height);
            }
            Color from = SpecialGroup ? Color.FromArgb(0, 73, 181) : Color.White;
            Color to = SpecialGroup ? Color.FromArgb(40, 91, 197) : Color.FromArgb(199, 211, 247);
            Color text = SpecialGroup ? Color.White : Color.FromArgb(33, 93, 198);
            var header = new Rectangle(0, 0, Math.Max(1, Width), HeaderHeight);
            using (var brush = new LinearGradientBrush(header, from, to, LinearGradientMode.Horizontal))
                g.FillRectangle(brush, header);
            int textLeft = 8;
            if (TitleImage != null)
            {
                g.DrawImage(TitleImage, 4, 2, HeaderHeight - 4, HeaderHeight - 4);
                textLeft = HeaderHeight + 4;
            }
            using (var font = new Font(Font, FontStyle.Bold))
            using (var brush = new SolidBrush(text))
            {
                var format = new StringFormat { LineAlignment = StringAlignment.Center };
                g.DrawString(Text, font, brush, new RectangleF(textLeft, 0, Width - textLeft - 24, HeaderHeight), format);
                g.DrawString(collapsed ? "\u00BB" : "\u00AB", font, brush, new RectangleF(Width - 22, 0, 20, HeaderHeight), format);
            }
        }

        public class ItemCollection : List<Control>
        {
            private const int Spacing = 4;
            private readonly Expando owner;
            internal ItemCollection(Expando owner) { this.owner = owner; }

            public new void AddRange(IEnumerable<Control> controls)
            {
                foreach (Control control in controls) Add(control);
            }

            /// <summary>Places the item under the last one and fits the expando around it.</summary>
            public new void Add(Control control)
            {
                // Each new item is stacked under the lowest one even when AutoLayout is off,
                // unlike XPExplorerBar, where items keep their own positions unless AutoLayout
                // arranges them.
                int top = HeaderHeight + ItemMargin;
                foreach (Control item in this) top = Math.Max(top, item.Bottom + Spacing);
                base.Add(control);
                control.Location = new Point(ItemMargin, top);
                control.Visible = !owner.collapsed;
                owner.Controls.Add(control);
                control.LocationChanged += delegate { owner.FitItems(); };
                control.SizeChanged += delegate { owner.FitItems(); };
                owner.FitItems();
            }
        }
    }

    /// <summary>A link with an image at its left; Click works as on a button.</summary>
    public class TaskItem : Button
    {
        public TaskItem()
        {
            FlatStyle = FlatStyle.Flat;
            FlatAppearance.BorderSize = 0;
            FlatAppearance.MouseOverBackColor = Color.Transparent;
            FlatAppearance.MouseDownBackColor = Color.Transparent;
            ForeColor = Color.FromArgb(33, 93, 198);
            Cursor = Cursors.Hand;
            ImageAlign = ContentAlignment.MiddleLeft;
            TextImageRelation = TextImageRelation.ImageBeforeText;
        }

        protected override void OnMouseEnter(EventArgs e)
        {
            base.OnMouseEnter(e);
            Font = new Font(Font, FontStyle.Underline);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            Font = new Font(Font, FontStyle.Regular);
        }
    }
}
