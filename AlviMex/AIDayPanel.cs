/*
 * Draws one calendar day cell by hand: a rounded body and header filled with gradients, a border
 * whose colour and width follow the active and selected flags, the title, an optional 12x12 icon
 * and word-trimmed description text. Property setters store values but never repaint; drawing
 * happens only after Invalidate (RePaint), and OnPaint draws only while _InLoad or MessageSupress
 * is true or in design mode. WndProc switches MessageSupress on when it receives a specific window
 * message. Clicks, double clicks, drag-over and drops on the inner panel and its hidden child
 * controls are all re-raised as day-panel events that carry this control.
 */
#region Using Directives

using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

#endregion

namespace AlviMex
{   
    [ToolboxItem(false),DesignTimeVisible(false)]
    public partial class AIDayPanel : System.Windows.Forms.UserControl
    {
        /// <summary>
        /// Paint styles are set before InitializeComponent, so the control is double-buffered and
        /// user-painted before any child control exists.
        /// </summary>
        public AIDayPanel()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            SetStyle(ControlStyles.UserPaint, true);
            SetStyle(ControlStyles.DoubleBuffer, true);
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);

            this.DoubleBuffered = true;

            InitializeComponent();
        }

        /// <summary>
        /// _FromColor and _ToColor form the header gradient; the BlendColor setter overwrites
        /// _ToColor.
        /// </summary>
        private Color _FromColor = Color.FromArgb(250, 250, 250);
        private Color _ToColor = Color.FromArgb(230, 230, 230);

        /// <summary>
        /// Body gradient colours, which no property changes; _ToColorS is the border colour for a
        /// selected day and is set through SelectedBorderColor.
        /// </summary>
        private Color _FromColorB = Color.FromArgb(250, 250, 250);
        private Color _ToColorB = Color.FromArgb(235, 236, 227);
        private Color _ToColorS = Color.Blue;

        /// <summary>
        /// Public flag read by OnPaint; while it is true the cell paints even when MessageSupress
        /// is false.
        /// </summary>
        public bool _InLoad = true;

        /// <summary>
        /// Message id compared in WndProc; the message's LParam must also equal this value for it
        /// to count.
        /// </summary>
        private int _DayWinMessage = 99999;

        private string _DayTitle = "";
        private string _DayDescr = "";

        bool _IsActiveDay = true;

        Color _ImageTransparentColor = Color.White;
        Color _BlendColor = Color.FromArgb(230,230,230);
        Color _SelectedBorderColor = Color.Blue;

        Font _HeaderFont = new Font("Microsoft Sans Serif", 7);
        Font _DescrFont = new Font("Microsoft Sans Serif", 7);

        Color _HeaderForeColor = Color.Black;
        Color _DescrForeColor = Color.Black;

        /// <summary>
        /// Set to true by WndProc and never reset in this class; once it is true, OnPaint always
        /// draws.
        /// </summary>
        public bool MessageSupress = false;
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
        }

        [Category("Day Panel")]
        [Description("The title string for the Day Item")]
        public string Title 
        {
            get { return _DayTitle; }
            set { _DayTitle = value; }
        }

        [Category("Day Panel")]
        [Description("The Description string for the Day Item")]
        public string Description 
        {
            get { return _DayDescr; }
            set
            {
                _DayDescr = value;
                // The tooltip text uses Title as it is at this moment, so Title must be set first;
                // a later Title change reaches the tooltip only through ResetToolTip.
                toolTip1.SetToolTip(backPanel, Title + " : " +  value);
            }
        }

        /// <summary>
        /// Inactive days skip both gradient fills and get a light grey border, which overrides the
        /// selected colour but not its 2-pixel width.
        /// </summary>
        [Category("Day Panel")]
        [Description("If this day is active (part of the selected month)")]
        public bool IsActiveDay
        {
            get { return _IsActiveDay; }
            set{
                _IsActiveDay = value;
            }
        }

        private bool _IsSelectedDay = false;

        [Category("Day Panel")]
        [Description("If this day is selected")]
        public bool IsSelectedDay
        {
            get { return _IsSelectedDay; }
            set { 
                _IsSelectedDay = value;
                // Rebuilds the header font with the same family and size but only Bold or Regular,
                // so any other style set through HeaderFont is dropped; setting HeaderFont
                // afterwards replaces this bold state.
                if (value == true)
                {
                    _HeaderFont = new Font(_HeaderFont.FontFamily, _HeaderFont.Size, FontStyle.Bold);
                }
                else
                {
                    _HeaderFont = new Font(_HeaderFont.FontFamily, _HeaderFont.Size, FontStyle.Regular);
                }
            }
        }

        private DateTime _Date;

        [Category("Day Panel")]
        [Description("The date the Day Panel relates to (do not alter this value, it is set by AICalendar automatically)")]
        public DateTime Date
        {
            get { return _Date; }
            set { _Date = value; }
        }

        private Bitmap DayImage;

        [Category("Day Panel")]
        [Description("The image for the Day Panel")]
        public Bitmap Image
        {
            get { return DayImage; }
            // OnPaint calls MakeTransparent on this bitmap itself, so the Bitmap the caller passed
            // in is altered in place.
            set { DayImage = value; }
        }

        [Category("Day Panel")]
        [Description("The transparent colour for the Day Panel image")]
        public Color ImageTransparentColor
        {
            get { return _ImageTransparentColor; }
            set { _ImageTransparentColor = value; }
        }

        [Category("Day Panel")]
        [Description("The blend colour for the Day Panel")]
        public Color BlendColor
        {
            get { return _BlendColor; }
            set {
                // Also becomes the end colour of the header gradient.
                _BlendColor = value;
                _ToColor = value;
            }
        }

        [Category("Day Panel")]
        [Description("The selected border colour for the Day Panel")]
        public Color SelectedBorderColor
        {
            get { return _SelectedBorderColor; }
            set {
                // Also becomes the border colour used while IsSelectedDay is true.
                _SelectedBorderColor = value;
                _ToColorS = value;
            }
        }

        [Category("Day Panel")]
        [Description("The Header Font")]
        public Font HeaderFont
        {
            get { return _HeaderFont; }
            set { _HeaderFont = value; }
        }

        [Category("Day Panel")]
        [Description("The Description Font")]
        public Font DescriptionFont
        {
            get { return _DescrFont; }
            set { _DescrFont = value; }
        }

        [Category("Day Panel")]
        [Description("The Header ForeColor")]
        public Color HeaderForeColor
        {
            get { return _HeaderForeColor; }
            set { _HeaderForeColor = value; }
        }

        [Category("Day Panel")]
        [Description("The Description ForeColor")]
        public Color DescriptionForeColor
        {
            get { return _DescrForeColor; }
            set { _DescrForeColor = value; }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            // Skips all drawing unless MessageSupress or _InLoad is true or the designer is
            // hosting the control; base.OnPaint is not called on either path.
            if (MessageSupress == false && _InLoad == false && DesignMode == false)
            {
                // do nothing here
                return;
            }

            Graphics g = e.Graphics;
            int Width = this.Width;
            int Height = this.Height;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighSpeed;

            //paint border
            GraphicsPath path = new GraphicsPath();
            int x = 1;
            int y = 1;

            // The corner arc diameter is about one eighteenth of the inner height: Height 167
            // gives 165 / 18 = 9, while Height 60 gives 58 / 18 = 3, which is below 4 and so
            // becomes 2.
            int d = (Height - x * 2) / 18;
            if (d < 4)
            {
                d = 2;
            }

            // Fixed header band height; the header gradient and the separator line are measured
            // from it, not from the control height.
            int HeaderHeight = 31;

            // Four corner arcs inset by one pixel, with the bottom edge at Height - 2; the region
            // built from the path fills it as a closed shape.
            path.AddArc(x, y, d, d, 180, 90);
            path.AddArc(Width - x - d, y, d, d, 270, 90);
            path.AddArc(Width - x - d, Height - y * 2 - d, d, d, 0, 90);
            path.AddArc(x, Height - y * 2 - d, d, d, 90, 90);
            path.AddLine(x, Height - y * 2 - d, x, y + d / 2);
            Region r = new Region(path);

            // The body gradient runs diagonally from _ToColorB at the top-left to _FromColorB at
            // the bottom-right.
            LinearGradientBrush linGrBrush = new
              LinearGradientBrush(
              new Rectangle(0, 0, Width, Height),
              _ToColorB,
              _FromColorB,
              LinearGradientMode.ForwardDiagonal);

            if (IsActiveDay == true)
            {
                g.FillRegion(linGrBrush, r);
            }

            //paint header
            GraphicsPath path2 = new GraphicsPath();
            // The header shape reuses the two top corners and its bottom edge sits at HeaderHeight
            // - 2 - d / 2, which is 31 - 2 - 4 = 25 for d = 9.
            path2.AddArc(x, y, d, d, 180, 90);
            path2.AddArc(Width - x - d, y, d, d, 270, 90);

            path2.AddLine(Width - x, y + d / 2, Width - x, HeaderHeight - y * 2 - d / 2);
            path2.AddLine(Width - x, HeaderHeight - y * 2 - d / 2, x, HeaderHeight - y * 2 - d / 2);
            path2.AddLine(x, (Height / 6) - y * 2 - d / 2, x, y + d / 2);
            Region r2 = new Region(path2);

            LinearGradientBrush linGrBrush2 = new
              LinearGradientBrush(
              new Rectangle(0, 0, Width, HeaderHeight),
              _FromColor,
              _ToColor,
              LinearGradientMode.ForwardDiagonal);

            if (IsActiveDay == true)
            {
                g.FillRegion(linGrBrush2, r2);
            }

            // Border colour priority: inactive grey wins over the selected colour, which wins over
            // the default dark grey.
            Color lc = Color.FromArgb(90, 90, 90);
            if (IsSelectedDay == true)
            {
                lc = _ToColorS;
            }
            if (IsActiveDay == false)
            {
                lc = Color.FromArgb(190, 190, 190);
            }

            Pen p = new Pen(lc);
            if (IsSelectedDay == true)
            {
                p.Width = 2f;
            }

            // The border is stroked separately from the filled region as four arcs and four
            // straight edges, so it shows even on inactive days, where no fill is drawn.
            g.DrawArc(p, x, y, d, d, 180, 90);
            g.DrawArc(p, Width - x - d, y, d, d, 270, 90);
            g.DrawArc(p, Width - x - d, Height - y * 2 - d, d, d, 0, 90);
            g.DrawArc(p, x, Height - y * 2 - d, d, d, 90, 90);

            g.DrawLine(p, x + d / 2, y, Width - x - d / 2, y);
            g.DrawLine(p, x + d / 2, Height - y * 2, Width - x - d / 2, Height - y * 2);

            g.DrawLine(p, x, y + d / 2, x, Height - y * 2 - d / 2);
            g.DrawLine(p, Width - x, y + d / 2, Width - x, Height - y * 2 - d / 2);

            Pen p2 = new Pen(Color.FromArgb(150,150,150)); 
            // The separator under the header is drawn at the same height as the header region's
            // bottom edge.
            g.DrawLine(p2, Width - x, HeaderHeight - y * 2 - d / 2, x, HeaderHeight - y * 2 - d / 2);

            StringFormat ss = new StringFormat();
            ss.Trimming = System.Drawing.StringTrimming.EllipsisCharacter;

            Pen pen = new Pen(_HeaderForeColor);
            // The title is drawn at the fixed point (5, 5) in the header font and colour; the
            // hidden DayLabel from the designer is not used for this.
            g.DrawString(_DayTitle, _HeaderFont, pen.Brush, 5, 5, ss);

            if (DayImage != null)
            {

                // On each paint, pixels of _ImageTransparentColor become transparent in the bitmap
                // itself; the image is then scaled into a 12x12 box that starts 20 pixels from the
                // right edge.
                DayImage.MakeTransparent(_ImageTransparentColor);
                g.DrawImage(DayImage, new Rectangle(this.Width - 20, 7, 12, 12));
            }

            // LineLimit shows only lines that fit completely in the rectangle, and EllipsisWord
            // trims the last shown line at a word boundary.
            StringFormat s2 = new StringFormat();
            s2.Trimming = System.Drawing.StringTrimming.EllipsisWord;
            s2.FormatFlags = StringFormatFlags.LineLimit;

            // The description gets the area below the header, less margins: Height 167 gives 167 -
            // 31 - 6 - 1 = 129; the value is clamped to 1 so a very short control never yields a
            // zero or negative rectangle.
            int height = this.Height - HeaderHeight - 6 - y;
            if (height < 1)
            {
                height = 1;
            }
            Pen pend = new Pen(_DescrForeColor);
            g.DrawString(_DayDescr, _DescrFont, pend.Brush, new RectangleF(5, HeaderHeight + 1, this.Width - 10, height), s2);
        }

        /// <summary>
        /// Rebuilds the tooltip text from the current Title and Description, switching the tooltip
        /// off around the change and back on afterwards.
        /// </summary>
        public void ResetToolTip()
        {
            toolTip1.Active = false;
            toolTip1.SetToolTip(backPanel, Title + " : " + Description);
            toolTip1.Active = true;
        }

        /// <summary>
        /// Only deactivates the tooltip; its text stays registered, and the next MouseHover on
        /// backPanel activates it again.
        /// </summary>
        public void RemoveToolTip()
        {
            toolTip1.Active = false;
        }

        public void RePaint()
        {
            // Queues a repaint; whether anything is drawn still depends on the check at the start
            // of OnPaint.
            Invalidate();
        }

        private void backPanel_MouseHover(object sender, EventArgs e)
        {
            toolTip1.Active = true;
        }

        /// <summary>
        /// Each panel event keeps a private delegate field behind explicit add and remove
        /// accessors; the raising handlers check that field for null, so nothing happens when there
        /// are no subscribers.
        /// </summary>
        public delegate void DayPanelClickHandler(System.Object sender, System.EventArgs e, AIDayPanelEventArgs DayPanelArgs);
        DayPanelClickHandler DayPanelClickEvent;

        [Category("Calendar")]
        [Description("Raised when a Day Panel is clicked")]
        public event DayPanelClickHandler DayPanelClick
        {
            add
            {
                DayPanelClickEvent += value;
            }
            remove
            {
                DayPanelClickEvent -= value;
            }
        }

        /// <summary>
        /// Wired to Click on backPanel and on all three child controls, so a click anywhere in the
        /// cell raises DayPanelClick with this control as sender, not the child that was clicked.
        /// </summary>
        private void panel1_Click(object sender, EventArgs e)
        {
            if (DayPanelClickEvent != null)
            {
                DayPanelClickEvent(this, e, new AIDayPanelEventArgs(this));
            }
        }

        public delegate void DayPanelDoubleClickHandler(System.Object sender, System.EventArgs e, AIDayPanelEventArgs DayPanelArgs);
        DayPanelDoubleClickHandler DayPanelDoubleClickEvent;

        [Category("Day Panel")]
        [Description("Raised when a Day Panel is double clicked")]
        public event DayPanelDoubleClickHandler DayPanelDoubleClick
        {
            add
            {
                DayPanelDoubleClickEvent += value;
            }
            remove
            {
                DayPanelDoubleClickEvent -= value;
            }
        }

        /// <summary>
        /// Shared double-click handler for the panel and its children, with the same sender rule as
        /// the click handler.
        /// </summary>
        private void backPanel_DoubleClick(object sender, EventArgs e)
        {
            if (DayPanelDoubleClickEvent != null)
            {
                DayPanelDoubleClickEvent(this, e, new AIDayPanelEventArgs(this));
            }
        }

        public delegate void DayPanelDragOverHandler(System.Object sender, System.Windows.Forms.DragEventArgs e, AIDayPanelEventArgs DayPanelArgs);
        DayPanelDragOverHandler DayPanelDragOverEvent;

        [Category("Day Panel")]
        [Description("Raised when the user drags an item over a Day Panel")]
        public event DayPanelDragOverHandler DayPanelDragOver
        {
            add
            {
                DayPanelDragOverEvent += value;
            }
            remove
            {
                DayPanelDragOverEvent -= value;
            }
        }

        /// <summary>
        /// The original DragEventArgs is passed through, so a subscriber that sets Effect controls
        /// the drop cursor for this cell.
        /// </summary>
        private void backPanel_DragOver(object sender, DragEventArgs e)
        {
            if (DayPanelDragOverEvent != null)
            {
                DayPanelDragOverEvent(this, e, new AIDayPanelEventArgs(this));
            }
        }

        public delegate void DayPanelDragDropHandler(System.Object sender, System.Windows.Forms.DragEventArgs e, AIDayPanelEventArgs DayPanelArgs);
        DayPanelDragDropHandler DayPanelDragDropEvent;

        [Category("Day Panel")]
        [Description("Raised when the user drag drops an item onto a Day Panel")]
        public event DayPanelDragDropHandler DayPanelDragDrop
        {
            add
            {
                DayPanelDragDropEvent += value;
            }
            remove
            {
                DayPanelDragDropEvent -= value;
            }
        }

        /// <summary>
        /// Raises DayPanelDragDrop for a drop on the panel or any of its children, passing the drop
        /// data unchanged.
        /// </summary>
        private void backPanel_DragDrop(object sender, DragEventArgs e)
        {
            if (DayPanelDragDropEvent != null)
            {
                DayPanelDragDropEvent(this, e, new AIDayPanelEventArgs(this));
            }
        }

        protected override void WndProc(ref Message messg)
        {
            // A message counts only when both Msg and LParam equal _DayWinMessage; it turns
            // MessageSupress on and is still passed to base.WndProc.
            if (messg.Msg == _DayWinMessage && messg.LParam == (IntPtr)_DayWinMessage)
            {
                MessageSupress = true;
            }
            base.WndProc(ref messg);
        }
    }
}
