/*
 * A month-view calendar control that shows one week per row panel, Monday first, with day panels
 * docked left in each row, plus month navigation and a hand-painted rounded gradient frame.
 * SetDisplayDate stores the year and month and calls DoRedraw, which finds the Monday on or before
 * the 1st, works out the row count, fills or reuses the day panels through AddAllDayPanels and
 * AddDayPanel, resizes the rows and invalidates them. The arrow buttons and the context menu both
 * go through SetDisplayDate and then raise CalendarMonthChange. Painting is gated by _InLoad,
 * MessageSupress and _InUpdate: a redraw clears MessageSupress and posts _CalWinMessage to itself,
 * and WndProc sets the flag again when that queued message arrives. Day panel clicks, double
 * clicks and drags are re-raised as calendar events that carry the panel.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;
using System.Runtime.InteropServices;

namespace AlviMex
{
    [ToolboxBitmap(typeof(AICalendar), "AICalendar.bmp")]
    public partial class AICalendar : System.Windows.Forms.UserControl
    {
        #region CALENDAR Events
        /// <summary>
        /// Handlers receive the calendar as sender, the EventArgs from the day panel, and an
        /// AICalendarEventArgs built around the clicked panel.
        /// </summary>
        public delegate void AICalendarDayClickHandler(object sender, System.EventArgs e, AICalendarEventArgs DayPanelArgs);
        [Category("Calendar"), Description("Raised when a Day Panel is clicked")]
        public event AICalendarDayClickHandler CalendarDayClick;
        private void DayPanelClick(object sender, System.EventArgs e, AIDayPanelEventArgs DayPanelArgs)
        {
            // Clears the selected flag on every panel in the rows in use, so at most one panel is
            // marked selected after this handler.
            this.ResetSelectedDayPanels();
            DayPanelArgs.DayPanel.IsSelectedDay = true;
            // The previous selection is kept so that it can be repainted without its selected
            // border; it is null before the first click.
            AIDayPanel PrevSelectedDayPanel = _SelectedDayPanel;
            _SelectedDayPanel = DayPanelArgs.DayPanel;

            if (_SelectExpand)
            {
                // The expanded row changes only when the click lands in a different row panel; a
                // second click in the same row just repaints the two panels.
                if (_CurrentRow != (Panel)DayPanelArgs.DayPanel.Parent)
                {
                    _CurrentRow = (Panel)DayPanelArgs.DayPanel.Parent;
                    // _InLoad false with MessageSupress false makes OnPaint return early, and
                    // _InUpdate true makes OnInvalidated skip base handling, so nothing is drawn
                    // while the heights change.
                    _InLoad = false;
                    MessageSupress = false;
                    _InUpdate = true;
                    CalBackPanel.Visible = false;
                    this.SuspendAll();
                    // With _CurrentRow set, DoResizeRows gives this row two height shares and
                    // every other row one.
                    this.DoResizeRows();
                    this.ResumeAll();
                    _InUpdate = false;
                    // Painting is re-enabled directly here instead of waiting for a posted
                    // _CalWinMessage as DoRedraw does.
                    MessageSupress = true;
                    CalBackPanel.Visible = true;
                }
                else
                {
                    if (PrevSelectedDayPanel != null) PrevSelectedDayPanel.Invalidate();
                    _SelectedDayPanel.Invalidate();
                }
            }
            
            // Reads the same flag through the property, so this branch is the non-expanding case
            // of the check above.
            if (SelectExpand == false)
            {
                if (PrevSelectedDayPanel != null) PrevSelectedDayPanel.Invalidate();
                _SelectedDayPanel.Invalidate();
            }

            // _SelectedDayPanel was just set to the clicked panel, so the event carries that
            // panel.
            if (CalendarDayClick != null) CalendarDayClick(this, e, new AICalendarEventArgs(_SelectedDayPanel));
        }
        public delegate void AICalendarDayDoubleClickHandler(object sender, System.EventArgs e, AICalendarEventArgs DayPanelArgs);
        [Category("Calendar"), Description("Raised when a Day Panel is double clicked")]
        public event AICalendarDayDoubleClickHandler CalendarDayDayDoubleClick;
        /// <summary>
        /// Forwards the stored selection rather than DayPanelArgs.DayPanel, so the panel passed on
        /// is the one the preceding click selected.
        /// </summary>
        private void DayPanelDoubleClick(object sender, System.EventArgs e, AIDayPanelEventArgs DayPanelArgs)
        {
            if (CalendarDayDayDoubleClick != null) CalendarDayDayDoubleClick(this, e, new AICalendarEventArgs(_SelectedDayPanel));
        }
        public delegate void AICalendarDragOverHandler(object sender, DragEventArgs e, AICalendarEventArgs DayPanelArgs);
        [Category("Calendar"), Description("Raised when the user drags an item over a Day Panel")]
        public event AICalendarDragOverHandler AICalendarDragOver;
        /// <summary>
        /// The DragEventArgs object is passed through unchanged, so a handler can set its Effect
        /// for the panel under the cursor.
        /// </summary>
        private void DayPanelDragOver(object sender, DragEventArgs e, AIDayPanelEventArgs DayPanelArgs)
        {
            if (AICalendarDragOver != null) AICalendarDragOver(this, e, new AICalendarEventArgs(DayPanelArgs.DayPanel));
        }
        public delegate void AICalendarDragDropHandler(object sender, DragEventArgs e, AICalendarEventArgs DayPanelArgs);
        [Category("Calendar"), Description("Raised when the user drag drops an item onto a Day Panel")]
        public event AICalendarDragDropHandler AICalendarDragDrop;
        /// <summary>
        /// Raised with the panel that received the drop; the drop data stays in e.
        /// </summary>
        private void DayPanelDragDrop(object sender, DragEventArgs e, AIDayPanelEventArgs DayPanelArgs)
        {
            if (AICalendarDragDrop != null) AICalendarDragDrop(this, e, new AICalendarEventArgs(DayPanelArgs.DayPanel));
        }
        #endregion

        #region MONTH CHANGE Events
        /// <summary>
        /// Raised only by the arrow buttons and the context menu, after the new month has been
        /// drawn; SetDisplayDate alone does not raise it.
        /// </summary>
        public delegate void AICalendarMonthChangeHandler(object sender, System.EventArgs e);
        [Category("Calendar"), Description("Raised when the user changes month")]
        public event AICalendarMonthChangeHandler CalendarMonthChange;
        #endregion

        #region Internal Variables
        /// <summary>
        /// Number of week rows in use, set by FindNumRows: 4 to 6 depending on month length and the
        /// weekday of the 1st. Most loops over the rows stop at this count.
        /// </summary>
        private int _NumRows = 5;    // default is 5
        /// <summary>
        /// Holds the row count from before the latest FindNumRows call.
        /// </summary>
        private int _PreNumRows = 5;
        /// <summary>
        /// While true, OnInvalidated returns without calling the base method.
        /// </summary>
        private bool _InUpdate = false;
        /// <summary>
        /// When true, OnPaint draws the frame. It is cleared at the start of a redraw and set again
        /// by WndProc on the posted _CalWinMessage, or directly after a row expand.
        /// </summary>
        private bool MessageSupress = false;
        /// <summary>
        /// Set at the end of OnLoad and cleared by the first OnPaint that gets past the early
        /// return.
        /// </summary>
        private bool _InloadTrans = false;
        /// <summary>
        /// Indexed by month minus one, e.g. month 8 gives "Aug"; used for the header text and the
        /// menu labels.
        /// </summary>
        private string[] MonthsOfYear = {"Jan", "Feb", "March", "April","May","June","July","Aug","Sept","Oct","Nov","Dec"};
        private bool _SelectExpand = false;
        private AIDayPanel _SelectedDayPanel;
        /// <summary>
        /// Header text and colour saved while the label briefly shows "..refreshing" during
        /// DoRedraw.
        /// </summary>
        private string _PrevTitle = "";
        private Color _PrevColor = Color.Black;
        /// <summary>
        /// True until the first arrow-button navigation or row expand. While true, OnPaint draws
        /// whatever MessageSupress holds, and InLoadAll copies the flag into every day panel.
        /// </summary>
        private bool _InLoad = true;
        /// <summary>
        /// With false, DoRedraw returns at once in the designer, so no day panels are built at
        /// design time.
        /// </summary>
        private bool _PaintDayPanelsDuringDesignMode = false;
        #endregion

        #region Predefinition of Style colors
        /// <summary>
        /// Each style owns four colours: the non-B pair fills the header band and the B pair fills
        /// the body; UpdateColours copies one set into the fields below.
        /// </summary>
        private Color XPBlendFrom = Color.FromArgb(231, 233, 237);
        private Color XPBlendTo = Color.FromArgb(250, 250, 250);
        private Color VistaBlendFrom = Color.FromArgb(126, 153, 233);
        private Color VistaBlendTo = Color.FromArgb(250, 250, 250);
        private Color AI1BlendFrom = Color.FromArgb(194, 194, 252);
        private Color AI1BlendTo = Color.FromArgb(250, 250, 250);
        private Color BusinessBlendFrom = Color.FromArgb(250, 250, 250);
        private Color BusinessBlendTo = Color.FromArgb(230, 230, 230);

        private Color XPBlendFromB = Color.FromArgb(248, 248, 250);
        private Color XPBlendToB = Color.FromArgb(250, 250, 250);
        private Color VistaBlendFromB = Color.FromArgb(202, 204, 244);
        private Color VistaBlendToB = Color.FromArgb(250, 250, 250);
        private Color AI1BlendFromB = Color.FromArgb(244, 244, 251);
        private Color AI1BlendToB = Color.FromArgb(250, 250, 250);
        private Color BusinessBlendFromB = Color.FromArgb(250, 250, 250);
        private Color BusinessBlendToB = Color.FromArgb(235, 236, 227);
        #endregion

        #region Fields
        /// <summary>
        /// UpdateColours runs only from the StyleType setter, so these business-style values are
        /// the ones painted until StyleType is assigned, even though _StyleType starts as _VISTA.
        /// </summary>
        private Color _FromColor = Color.FromArgb(250, 250, 250);
        private Color _ToColor = Color.FromArgb(230, 230, 230);

        private Color _FromColorB = Color.FromArgb(250, 250, 250);
        private Color _ToColorB = Color.FromArgb(235, 236, 227);
        /// <summary>
        /// Height in pixels of the header band that OnPaint fills with the non-B gradient.
        /// </summary>
        private int _TopPanelHeight = 45;
        /// <summary>
        /// Message id posted to the control itself at the end of a redraw; WndProc only acts when
        /// both Msg and LParam equal it.
        /// </summary>
        private int _CalWinMessage = 88888;
        /// <summary>
        /// Message id posted to each day panel handle in InvalidateAll, with the same value in all
        /// three arguments.
        /// </summary>
        private int _DayWinMessage = 99999;
        private AIStyleTypes _StyleType = AIStyleTypes._VISTA;
        /// <summary>
        /// Row panel shown at double height when SelectExpand is on; null means all rows share the
        /// height evenly. Every navigation resets it to null.
        /// </summary>
        private Panel _CurrentRow = null;
        /// <summary>
        /// Month and year default to the current date when the control is constructed, but nothing
        /// is drawn until SetDisplayDate or another redraw runs.
        /// </summary>
        private int _CurrentMonth = DateTime.Now.Month;
        private int _CurrentYear = DateTime.Now.Year;
        #endregion

        /// <summary>
        /// Opaque and user-paint styles, together with the empty OnPaintBackground, leave every
        /// pixel to OnPaint; double buffering draws each frame off screen before showing it.
        /// </summary>
        public AICalendar()
        {
            this.SetStyle(ControlStyles.Opaque, true);
            this.SetStyle(ControlStyles.AllPaintingInWmPaint, true);
            this.SetStyle(ControlStyles.UserPaint, true);
            this.SetStyle(ControlStyles.DoubleBuffer, true);
            this.SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            InitializeComponent();
            // Clips the control to the rounded outline so the corners outside the arcs are neither
            // drawn nor hit-tested.
            this.Region = GetControlRegion(false);
            _StyleType = AIStyleTypes._VISTA;
        }
        /// <summary>
        /// Image 0 goes on the next-month button and image 1 on the prior-month button, each with
        /// white turned transparent; the image list must hold at least two images.
        /// </summary>
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);

            //make the image transparent
            Bitmap bmpTemp = (Bitmap)imageList1.Images[0];
            bmpTemp.MakeTransparent(Color.White);
            Bitmap bmpTemp2 = (Bitmap)imageList1.Images[1];
            bmpTemp2.MakeTransparent(Color.White);
            btnNextMonth.Image = bmpTemp;
            btnPriorMonth.Image = bmpTemp2;
            _InloadTrans = true;
        }

        #region Properties
        [Category("Style Options"), Description("The style type to apply to the component design")]
        public AIStyleTypes StyleType
        {
            // The setter recomputes the gradient colours but does not invalidate, so the new style
            // appears on the next paint.
            get { return _StyleType; }
            set { _StyleType = value; UpdateColours(); }
        }
        [Category("Calendar Options"), Description("The current month for the Calendar")]
        public int CurrentMonth
        {
            // Only stores the value, with no range check or redraw; call SetDisplayDate to show
            // it. A value outside 1 to 12 makes the DateTime constructor in DoRedraw throw.
            get { return _CurrentMonth; }
            set { _CurrentMonth = value; }
        }

        [Category("Calendar Options"), Description("The current year for the Calendar")]
        public int CurrentYear
        {
            // Only stores the value; the arrow buttons change it as the month wraps.
            get { return _CurrentYear; }
            set { _CurrentYear = value; }
        }

        [Category("Calendar Options"), Description("If the row should expand when a Day cell is selected. Note: v4.1 causes excessive flicker")]
        public bool SelectExpand
        {
            // Read by DayPanelClick to decide whether the clicked row expands, and by DoResizeRows
            // to skip its early return.
            get { return _SelectExpand; }
            set { _SelectExpand = value; }
        }
        [Category("Calendar Options"), Description("Get the currently selected Day Panel")]
        [Browsable(false)]
        public AIDayPanel SelectedDayPanel
        {
            // Null until a day panel has been clicked.
            get { return _SelectedDayPanel; }
        }
        private Color _SelectedBorderColor = Color.Blue;
        [Category("Calendar Options"), Description("Set the default selected border colour for all Day Panels (changing this value will update all Day Panels)")]
        public Color SelectedBorderColor
        {
            get { return _SelectedBorderColor; }
            // Pushes the colour to the panels in the rows in use and also clears their selected
            // flag.
            set { _SelectedBorderColor = value; ResetAllDayPanelSelectedColor(value); }
        }
        [Category("Calendar Options"), Description("The Header Font")]
        public Font HeaderFont
        {
            get { return HeaderLabel.Font; }
            set { HeaderLabel.Font = value; }
        }
        [Category("Calendar Options"), Description("The Header ForeColor")]
        public Color HeaderForeColor
        {
            get { return HeaderLabel.ForeColor; }
            set { HeaderLabel.ForeColor = value; }
        }

        [Category("Calendar Options"), Description("Specifies whether the control will paint Day Panels at design time. Setting value to false will help prevent flicker during form design")]
        public bool PaintDayPanelsDuringDesignMode
        {
            get { return _PaintDayPanelsDuringDesignMode; }
            // Acts only in the designer: true builds the day panels through DoRedraw, false
            // removes them all. At run time the value is just stored.
            set {
                _PaintDayPanelsDuringDesignMode = value;
                if (value == true)
                {
                    if (this.DesignMode == true)
                    {
                        this.DoRedraw();
                    }
                }
                else
                {
                    if (this.DesignMode == true)
                    {
                        this.DoClearControls();
                    }
                }
            }
            
        }
        private bool _withContextMenu = true;
        [Category("Calendar Options"), Description("Whether to use the built in context menu for extra navigation features")]
        public bool WithContextMenu
        {
            get { return _withContextMenu; }
            // Attaches or detaches the built-in navigation menu as the control's ContextMenuStrip.
            set
            {
                _withContextMenu = value;
                if (value == true)
                {
                    this.ContextMenuStrip = menuNavigate;
                }
                else
                {
                    this.ContextMenuStrip = null;
                }
            }
        }
        #endregion

        #region PRIVATE METHODS
        /// <summary>
        /// Every child of a row is cast to AIDayPanel, so rows must hold only day panels; rows past
        /// _NumRows are left unchanged.
        /// </summary>
        private void InLoadAll(bool IsInLoad)
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            for (int xx = 0; xx < _NumRows; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    ((AIDayPanel)Rows[xx].Controls[xxx])._InLoad = IsInLoad;
                }
            }
        }
        /// <summary>
        /// Shared by all three forward items; the item's Tag supplies the number of months.
        /// </summary>
        private void menuForward1_Click(object sender, EventArgs e)
        {
            this.DoMenuNavigate(1, sender, e);
        }
        /// <summary>
        /// aType 0 means backward, any other value forward. The Tag string "1" to "3" becomes the
        /// month offset; e.g. in January the backward item tagged "2" gives -2, and AddMonths lands
        /// on November of the previous year.
        /// </summary>
        private void DoMenuNavigate(int aType, object sender, System.EventArgs e)
        {
            DateTime qDate = new DateTime(this.CurrentYear, this.CurrentMonth, 1);
            object oVal = ((ToolStripMenuItem)sender).Tag;
            int months = System.Convert.ToInt16(oVal);
            if (aType == 0) months = -months;
            qDate = qDate.AddMonths(months);
            // Navigation always drops the expanded row so the new month starts with even row
            // heights.
            _CurrentRow = null;
            SetDisplayDate(qDate.Year, qDate.Month);
            if (CalendarMonthChange != null) CalendarMonthChange(this, e);
        }
        private void menuBack1_Click(object sender, EventArgs e)
        {
            this.DoMenuNavigate(0, sender, e);
        }

        /// <summary>
        /// Only forwards to the base class.
        /// </summary>
        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
        }
        /// <summary>
        /// Relabels the forward items with the next three months and the backward items with the
        /// previous three, each as short name plus year; e.g. from December the first forward item
        /// reads "Jan" and the next year.
        /// </summary>
        private void UpdateMenu()
        {
            ToolStripMenuItem[] menus = { menuForward1, menuForward2, menuForward3 };
            DateTime qDate = new DateTime(CurrentYear, CurrentMonth, 1);
            for (int xx = 0; xx < 3; xx++)
            {
                qDate = qDate.AddMonths(1);
                menus[xx].Text = this.GetMonthShortName(qDate.Month) + " " + qDate.Year.ToString();
            }
            ToolStripMenuItem[] menus2 = { this.menuBack1, this.menuBack2, this.menuBack3 };
            qDate = new DateTime(CurrentYear, CurrentMonth, 1);
            for (int xx = 0; xx < 3; xx++)
            {
                qDate = qDate.AddMonths(-1);
                menus2[xx].Text = GetMonthShortName(qDate.Month) + " " + qDate.Year.ToString();
            }
        }
        /// <summary>
        /// Picks one colour set by style. Excel matches no branch, so choosing it keeps whatever
        /// colours were set before.
        /// </summary>
        private void UpdateColours()
        {
            if (_StyleType == AIStyleTypes._XP)
            {
                _FromColor = XPBlendFrom;
                _ToColor = XPBlendTo;
                _FromColorB = XPBlendFromB;
                _ToColorB = XPBlendToB;
            }
            if (_StyleType == AIStyleTypes._VISTA)
            {
                _FromColor = VistaBlendFrom;
                _ToColor = VistaBlendTo;
                _FromColorB = VistaBlendFromB;
                _ToColorB = VistaBlendToB;
            }
            if (_StyleType == AIStyleTypes._BUSINESS)
            {
                _FromColor = BusinessBlendFrom;
                _ToColor = BusinessBlendTo;
                _FromColorB = BusinessBlendFromB;
                _ToColorB = BusinessBlendToB;
            }
            if (_StyleType == AIStyleTypes._AI1)
            {
                _FromColor = AI1BlendFrom;
                _ToColor = AI1BlendTo;
                _FromColorB = AI1BlendFromB;
                _ToColorB = AI1BlendToB;
            }
        }
        /// <summary>
        /// Restores a reused panel's look before it is given a new date; the description is
        /// assigned only when it is not already empty.
        /// </summary>
        private void ResetDayDetails(AIDayPanel aDay)
        {
            aDay.BlendColor = Color.FromArgb(230, 230, 230);
            aDay.Image = null;
            aDay.SelectedBorderColor = Color.Blue;
            aDay.HeaderForeColor = Color.Black;
            aDay.DescriptionForeColor = Color.Black;
            aDay.HeaderFont = new Font("Microsoft Sans Serif", 7);
            aDay.DescriptionFont = new Font("Microsoft Sans Serif", 7);
            if (aDay.Description != "") aDay.Description = "";
            aDay.Invalidate();
        }
        /// <summary>
        /// A row holding fewer than seven panels gets a new panel on every call while it fills from
        /// Monday; a full row has the panel at index 6 - aPos reused instead.
        /// </summary>
        private void AddDayPanel(int aPos, Panel aRow, DateTime aDate, bool IsActive)
        {
            AIDayPanel aDP;
            if (aRow.Controls.Count != 7)
            {
                aDP = new AIDayPanel();
            }
            else
            {
                // Each new panel is moved to child index 0, and left-docked controls are laid out
                // from the highest index, so Monday ends at index 6 and Sunday at index 0; 6 -
                // aPos maps the weekday to that index.
                aDP = (AIDayPanel)aRow.Controls[6 - aPos];
                this.ResetDayDetails(aDP);
            }
            aDP.Title = aDate.Day.ToString();
            aDP.Dock = DockStyle.Left;
            // Integer division, e.g. a 225 pixel back panel gives cells 32 wide with 1 pixel left
            // over.
            if (aDP.Width != (CalBackPanel.Width / 7)) aDP.Width = (CalBackPanel.Width / 7);

            aDP.IsActiveDay = IsActive;
            aDP.Date = aDate;
            // Events are wired only when the panel is created, so a reused panel keeps a single
            // subscription to each handler.
            if (aRow.Controls.Count != 7)
            {
                aDP.DayPanelClick += new AIDayPanel.DayPanelClickHandler(DayPanelClick);
                aDP.DayPanelDoubleClick += new AIDayPanel.DayPanelDoubleClickHandler(DayPanelDoubleClick);
                aDP.DayPanelDragOver += new AIDayPanel.DayPanelDragOverHandler(DayPanelDragOver);
                aDP.DayPanelDragDrop += new AIDayPanel.DayPanelDragDropHandler(DayPanelDragDrop);
                aRow.Controls.Add(aDP);
                aRow.Controls.SetChildIndex(aDP, 0);
            }
        }
        /// <summary>
        /// Empties all six rows, so the next DoRedraw builds fresh panels through the create path
        /// of AddDayPanel.
        /// </summary>
        private void DoClearControls()
        {
            Panel[] Rows = {CalRow1,CalRow2,CalRow3,CalRow4,CalRow5,CalRow6};
            for (int xx = 0; xx < 6; xx++)
            {
                Rows[xx].Controls.Clear();
            }
        }
        /// <summary>
        /// Suspends layout on the group panel, back panel, each row and every day panel in all six
        /// rows; it must be paired with ResumeAll.
        /// </summary>
        private void SuspendAll()
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            
            this.aiGroupPanel1.SuspendLayout();
            CalBackPanel.SuspendLayout();

            for (int xx = 0; xx < 6; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    Rows[xx].Controls[xxx].SuspendLayout();
                }
                Rows[xx].SuspendLayout();
            }
        }
        /// <summary>
        /// Resumes the back and group panels first, then every day panel and row, which matches the
        /// set suspended by SuspendAll.
        /// </summary>
        private void ResumeAll()
        {
            Panel[] Rows = {CalRow1,CalRow2,CalRow3,CalRow4,CalRow5,CalRow6};
            
            CalBackPanel.ResumeLayout();
            this.aiGroupPanel1.ResumeLayout();

            for (int xx = 0; xx < 6; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    Rows[xx].Controls[xxx].ResumeLayout();
                }
                Rows[xx].ResumeLayout();
            }
        }
        /// <summary>
        /// Clears the MessageSupress flag on every day panel in all six rows, not just the rows in
        /// use.
        /// </summary>
        private void ResetAllSupress()
        {
            Panel[] Rows = {CalRow1,CalRow2,CalRow3,CalRow4,CalRow5,CalRow6};
            for (int xx = 0; xx < 6; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    ((AIDayPanel)Rows[xx].Controls[xxx]).MessageSupress = false;
                }
            }
        }
        /// <summary>
        /// Height is split into _NumRows shares, or _NumRows + 1 when a row is expanded so that row
        /// can take two. E.g. a 257 pixel panel with 5 rows gives 51 each; with an expanded row it
        /// gives 42 and 84. Only the first _NumRows rows are sized in the loop.
        /// </summary>
        private void DoResizeRows()
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            int NewHeight = (_NumRows + 1);
            if (_CurrentRow == null) NewHeight = _NumRows;
            // Skips the work when the first row already has the computed height, unless
            // SelectExpand is on.
            if (Rows[0].Height == CalBackPanel.Height / NewHeight && SelectExpand == false) return;
            // In a 5-row month the unused sixth row shrinks to 1 pixel instead of keeping its
            // previous height.
            if (_NumRows == 5) CalRow6.Height = 1;
            for (int xx = 0; xx < _NumRows; xx++)
            {
                if (_CurrentRow != null)
                {
                    if (_CurrentRow == Rows[xx])
                        Rows[xx].Height = (CalBackPanel.Height / NewHeight) * 2;
                    else
                        Rows[xx].Height = CalBackPanel.Height / NewHeight;
                }
                else
                {
                    Rows[xx].Height = CalBackPanel.Height / NewHeight;
                }
            }
        }
        /// <summary>
        /// Sets every panel in the rows in use to a seventh of its row's width; it returns early
        /// when the first panel of row 1 already has that width. Both branches do the same work.
        /// </summary>
        private void DoResizePanels()
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            if (Rows[0].Controls.Count > 0 && ((AIDayPanel)Rows[0].Controls[0]).Width == (Rows[0].Width / 7)) return;
            if (_CurrentRow != null)
            {
                for (int xx = 0; xx < _NumRows; xx++)
                {
                    for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                    {
                        ((AIDayPanel)Rows[xx].Controls[xxx]).Width = (Rows[xx].Width / 7);
                    }
                }
            }
            else
            {
                for (int xx = 0; xx < _NumRows; xx++)
                {
                    for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                    {
                        ((AIDayPanel)Rows[xx].Controls[xxx]).Width = (Rows[xx].Width / 7);
                    }
                }
            }
        }
        /// <summary>
        /// For each panel in the rows in use, resets the tooltip, posts _DayWinMessage to its
        /// handle at run time and invalidates it. Reading Handle creates the window handle if the
        /// panel has none yet.
        /// </summary>
        private void InvalidateAll()
        {
            Panel[] Rows = {CalRow1,CalRow2,CalRow3,CalRow4,CalRow5,CalRow6};
            if (_CurrentRow != null)
            {
                for (int xx = 0; xx < _NumRows; xx++)
                {
                    for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                    {
                        AIDayPanel aDP = (AIDayPanel)Rows[xx].Controls[xxx];
                        aDP.ResetToolTip();
                        if (this.DesignMode == false) PostMessage(aDP.Handle, _DayWinMessage, _DayWinMessage, _DayWinMessage);
                        
                        aDP.Invalidate();
                    }
                }
            }
            else
            {
                for (int xx = 0; xx < _NumRows; xx++)
                {
                    for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                    {
                        AIDayPanel aDP = (AIDayPanel)Rows[xx].Controls[xxx];
                        aDP.ResetToolTip();
                        if (this.DesignMode == false) PostMessage(aDP.Handle, _DayWinMessage, _DayWinMessage, _DayWinMessage);
                        aDP.Invalidate();
                    }
                }
            }
        }
        /// <summary>
        /// Walks _NumRows * 7 consecutive days from the given Monday, filling seven per row. Days
        /// outside _CurrentMonth are marked inactive; e.g. if the 1st is a Wednesday, the first
        /// Monday and Tuesday come from the previous month and are inactive.
        /// </summary>
        private void AddAllDayPanels(DateTime aNearestDate)
        {
            Panel[] Rows = {CalRow1,CalRow2,CalRow3,CalRow4,CalRow5,CalRow6};
            int RowToUse = 0;
            int dayCount = 0;
            bool isActiveDay = true;
            for (int xx = 0; xx < (_NumRows * 7); xx++)
            {
                if (_CurrentMonth == aNearestDate.Month)
                {
                    isActiveDay = true;
                }
                else
                {
                    isActiveDay = false;
                }

                this.AddDayPanel(dayCount, Rows[RowToUse], aNearestDate, isActiveDay);

                aNearestDate = aNearestDate.AddDays(1);
                dayCount++;
                if (dayCount == 7)
                {
                    dayCount = 0;
                    RowToUse++;
                }
            }
        }

        /// <summary>
        /// Rebuilds the whole grid for _CurrentYear and _CurrentMonth; in the designer it runs only
        /// when PaintDayPanelsDuringDesignMode is true.
        /// </summary>
        private void DoRedraw()
        {
            if (this.DesignMode && _PaintDayPanelsDuringDesignMode == false) return;

            // Resets the tooltip on each existing panel before their dates change.
            this.SetUpdateStatusForDayPanels(true);
            //All dates are relative to the first of the month
            DateTime qDateMonthStart = new DateTime(_CurrentYear, _CurrentMonth, 1);

            //Update the Month/Year description
            HeaderLabel.Text = (MonthsOfYear[qDateMonthStart.Month - 1] + ", " + qDateMonthStart.Year.ToString());
            DateTime qFirstMonday;
            // The grid always starts on the Monday on or before the 1st.
            this.FindNearestMonday(qDateMonthStart, out qFirstMonday);
            // Writes straight into _NumRows, so the loops below already use the new month's row
            // count.
            this.FindNumRows(qDateMonthStart, qFirstMonday, out _NumRows);
            _PrevTitle = HeaderLabel.Text;
            _PrevColor = HeaderLabel.ForeColor;
            // Shows "..refreshing" in gray and forces the label to paint it now with Update,
            // before the real title is restored a few lines later.
            HeaderLabel.ForeColor = Color.Gray;
            HeaderLabel.Text = "..refreshing";
            HeaderLabel.Update();
            // At run time OnPaint is blocked until the posted message returns, invalidations are
            // swallowed through _InUpdate, and layout is suspended so the panel changes apply in
            // one pass.
            if (this.DesignMode == false)
            {
                MessageSupress = false;
                _InUpdate = true;
                this.ResetAllSupress();
                this.SuspendAll();
            }
            HeaderLabel.Text = _PrevTitle;
            HeaderLabel.ForeColor = _PrevColor;
            // Clears the previous selection on the existing panels before they receive new dates.
            this.ResetAllDayPanelSelectedColor(this.SelectedBorderColor);
            this.AddAllDayPanels(qFirstMonday);
            // The body stays hidden while the panels are refilled and the rows resized, then is
            // shown again once they are invalidated.
            CalBackPanel.Visible = false;
            DoResizeRows();
            if (this.DesignMode == false) this.ResumeAll();
            InvalidateAll();
            CalBackPanel.Visible = true;
            // The message is queued, so WndProc sets MessageSupress true only after this method
            // and the current message finish, and the frame is painted after the layout work.
            if (this.DesignMode == false) PostMessage(this.Handle, _CalWinMessage, _CalWinMessage, _CalWinMessage);
            _InUpdate = false;

            // Runs after _InUpdate is cleared so OnInvalidated lets it through; only the body
            // rectangle is repainted.
            this.Invalidate(new Rectangle(CalBackPanel.Location.X, CalBackPanel.Location.Y, CalBackPanel.Width, CalBackPanel.Height));
            this.UpdateMenu();
        }
        /// <summary>
        /// Steps back one day at a time, at most six steps; a start date that is already a Monday
        /// is returned as is.
        /// </summary>
        private void FindNearestMonday(DateTime aStartDate, out DateTime aFirstMondayDate)
        {
            while (aStartDate.DayOfWeek != DayOfWeek.Monday)
            {
                aStartDate = aStartDate.AddDays(-1);
            }
            aFirstMondayDate = aStartDate;
        }
        /// <summary>
        /// Counts days from aDate until the month changes, so passing the 1st gives the month
        /// length, e.g. 30 for April.
        /// </summary>
        private int GetDaysInMonth(DateTime aDate)
        {
            int aMonth = aDate.Month;
            int numDays = 0;
            DateTime loopDate = aDate;
            while (aMonth == loopDate.Month)
            {
                loopDate = loopDate.AddDays(1);
                numDays++;
            }
            return numDays;
        }
        /// <summary>
        /// Rows = ceiling((days in month + days from Monday to the 1st) / 7). E.g. a 31-day month
        /// starting on Sunday gives (31 + 6) / 7 = 5.29, so 6 rows; a 28-day February starting on
        /// Monday gives 4. The decimal type keeps the fraction before the ceiling.
        /// </summary>
        private void FindNumRows(DateTime aStartDate, DateTime aFirstMonday, out int aNumRows)
        {
            _PreNumRows = _NumRows;
            TimeSpan ts = aStartDate - aFirstMonday;
            decimal intervals = this.GetDaysInMonth(aStartDate);
            aNumRows = (int)Math.Ceiling((intervals + ts.Days) / 7);
        }
        /// <summary>
        /// Clears the selected flag only in the rows in use.
        /// </summary>
        private void ResetSelectedDayPanels()
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            for (int xx = 0; xx < _NumRows; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    ((AIDayPanel)Rows[xx].Controls[xxx]).IsSelectedDay = false;
                }
            }
        }
        private void ResetAllDayPanelSelectedColor(Color aColor)
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            for (int xx = 0; xx < _NumRows; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    ((AIDayPanel)Rows[xx].Controls[xxx]).SelectedBorderColor = aColor;
                    ((AIDayPanel)Rows[xx].Controls[xxx]).IsSelectedDay = false;
                }
            }
        }
        /// <summary>
        /// Resets the tooltip on each panel in the rows in use.
        /// </summary>
        private void SetUpdateStatusForDayPanels(bool InUpdate)
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            for (int xx = 0; xx < _NumRows; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    ((AIDayPanel)Rows[xx].Controls[xxx]).ResetToolTip();
                }
            }
        }
        /// <summary>
        /// Covers all six rows and takes the width from the back panel rather than from each row.
        /// </summary>
        private void AdjustAllDayWidths()
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            for (int xx = 0; xx < 6; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    Rows[xx].Controls[xxx].Width = (CalBackPanel.Width / 7);
                }
            }
        }

        #endregion

        #region PUBLIC METHODS
        /// <summary>
        /// Linear scan of the rows in use. It compares the full DateTime, so the time part must
        /// match the midnight dates set by DoRedraw; it returns the last match, or null when the
        /// date is not on screen.
        /// </summary>
        public AIDayPanel GetPanel(DateTime aDate)
        {
            Panel[] Rows = { CalRow1, CalRow2, CalRow3, CalRow4, CalRow5, CalRow6 };
            AIDayPanel aDayPanel = null;
            for (int xx = 0; xx < this._NumRows; xx++)
            {
                for (int xxx = 0; xxx < Rows[xx].Controls.Count; xxx++)
                {
                    if (((AIDayPanel)Rows[xx].Controls[xxx]).Date == aDate)
                    {
                        aDayPanel = (AIDayPanel)Rows[xx].Controls[xxx];
                    }
                }
            }
            return aDayPanel;
        }
        /// <summary>
        /// Repeats DoRedraw's suspend, hide, resize, invalidate and post sequence for the current
        /// size without changing any dates; unlike DoRedraw it posts the message in the designer
        /// too.
        /// </summary>
        public void AdjustToFit()
        {
            this.SetUpdateStatusForDayPanels(true);
            MessageSupress = false;
            _InUpdate = true;
            ResetAllSupress();
            this.SuspendAll();
            CalBackPanel.Visible = false;
            this.AdjustAllDayWidths();
            DoResizeRows();
            ResumeAll();
            InvalidateAll();
            CalBackPanel.Visible = true;
            PostMessage(this.Handle, _CalWinMessage, _CalWinMessage, _CalWinMessage);
            _InUpdate = false;
            this.Invalidate(new Rectangle(CalBackPanel.Location.X, CalBackPanel.Location.Y, CalBackPanel.Width, CalBackPanel.Height));

        }
        /// <summary>
        /// aMonth is 1-based; 0 or 13 throws IndexOutOfRangeException.
        /// </summary>
        public string GetMonthShortName(int aMonth)
        {
            return MonthsOfYear[aMonth - 1].ToString();
        }
        /// <summary>
        /// Does not reset _CurrentRow or raise CalendarMonthChange; the navigation handlers do both
        /// themselves.
        /// </summary>
        public void SetDisplayDate(int aYear, int aMonth)
        {
            CurrentYear = aYear;
            CurrentMonth = aMonth;
            DoRedraw();
        }
        /// <summary>
        /// Because new panels are inserted at index 0, the last child of the first row is its
        /// Monday cell; with an empty first row the index is -1 and the lookup throws.
        /// </summary>
        public AIDayPanel GetFirstDay()
        {
            AIDayPanel aReturnDay;
            aReturnDay = (AIDayPanel)CalRow1.Controls[CalRow1.Controls.Count - 1];
            return aReturnDay;
        }
        /// <summary>
        /// Index 0 of the last row in use is its Sunday cell; for a 4-row month neither branch
        /// matches and null is returned.
        /// </summary>
        public AIDayPanel GetLastDay()
        {
            AIDayPanel aReturnDay = null;
            if (_NumRows == 6)
            {
                aReturnDay = (AIDayPanel)CalRow6.Controls[0];
            }
            if (_NumRows == 5)
            {
                aReturnDay = (AIDayPanel)CalRow5.Controls[0];
            }
            return aReturnDay;
        }
        #endregion

        #region DISPLAY

        /// <summary>
        /// Corner diameter t = (height - 2) / 33, e.g. 322 gives 9; anything below 4 becomes 2. The
        /// arcs run clockwise from top-left, and the closing line goes up the left edge.
        /// </summary>
        private GraphicsPath GetControlPath()
        {
            int w = this.Width;
            int h = this.Height;

            GraphicsPath gP = new GraphicsPath();
            int margin = 1;
            int sindex = 1;
            int t = (h - (margin * 2)) / 33;
            if (t < 4) t = 2;

            //draw the rounded rectangle
            gP.AddArc(margin, sindex, t, t, 180, 90);
            gP.AddArc(w - margin - t, sindex, t, t, 270, 90);
            gP.AddArc(w - margin - t, h - sindex * 2 - t, t, t, 0, 90);
            gP.AddArc(margin, h - sindex * 2 - t, t, t, 90, 90);
            gP.AddLine(margin, h - sindex * 2 - t, margin, sindex + t / 2);

            return gP;
        }
        /// <summary>
        /// Turns the rounded outline into the clipping region used by the constructor and OnResize.
        /// </summary>
        private Region GetControlRegion(bool ForPainting)
        {
            GraphicsPath gP = GetControlPath();
            Region r = new Region(gP);
            return r;
        }
        
        protected override void OnPaint(PaintEventArgs e)
        {
            
            // Draws only when MessageSupress is true, during the initial load, or in the designer;
            // otherwise the frame keeps what was last drawn.
            if (this.MessageSupress == false && _InLoad == false && this.DesignMode == false) return;
            if (_InloadTrans == true) { _InloadTrans = false; }
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.HighQuality;
            int w = this.Width;
            int h = this.Height;
            GraphicsPath outlinePath = new GraphicsPath();
            int margin = 1;  // enough for the dark bit at the right and bottom edge of the box..
            int sindex = 1;
            // Uses /30 and a size shrunk by one pixel, so the painted outline sits just inside the
            // /33 clipping region; e.g. height 322 gives t = 10.
            int t = (h - (margin * 2)) / 30;
            w--;
            h--;
            if (t < 4) t = 2;
            int TopHeight = _TopPanelHeight;

            //draw the rounded rectangle
            outlinePath.AddArc(margin, sindex, t, t, 180, 90);
            outlinePath.AddArc(w - margin - t, sindex, t, t, 270, 90);
            outlinePath.AddArc(w - margin - t, h - sindex * 2 - t, t, t, 0, 90);
            outlinePath.AddArc(margin, h - sindex * 2 - t, t, t, 90, 90);
            outlinePath.AddLine(margin, h - sindex * 2 - t, margin, sindex + t / 2);

            Region outlineRegion = new Region(outlinePath);
            // Body gradient runs diagonally from _ToColorB to _FromColorB; the blend of factors 0
            // to 1 at positions 0 to 1 keeps it linear.
            LinearGradientBrush brush = new LinearGradientBrush(new Rectangle(0, 0, w, h), this._ToColorB, this._FromColorB, LinearGradientMode.ForwardDiagonal);

            float[] factors = { 0f, 1f };
            float[] positions = { 0f, 1f };

            Blend oBlend = new Blend();
            oBlend.Factors = factors;
            oBlend.Positions = positions;

            brush.Blend = oBlend;

            Pen oPen2 = new Pen(Color.White);
            g.FillRegion(brush, outlineRegion);
            // draw top panel..

            GraphicsPath pPath = new GraphicsPath();
            pPath.AddArc(margin, sindex, t, t, 180, 90);
            pPath.AddArc(w - margin - t, sindex, t, t, 270, 90);
            // The header path closes with straight lines at TopHeight - 2, so only its top corners
            // are rounded.
            pPath.AddLine(w - margin, sindex + t / 2, w - margin, TopHeight - sindex * 2);
            pPath.AddLine(w - margin, TopHeight - sindex * 2, margin, TopHeight - sindex * 2);
            pPath.AddLine(margin, TopHeight - sindex * 2, margin, sindex + t / 2);

            Region pRegion = new Region(pPath);
            LinearGradientBrush pBrush = new LinearGradientBrush(new Rectangle(0, 0, w, TopHeight), _FromColor, _ToColor, LinearGradientMode.ForwardDiagonal);
            g.FillRegion(pBrush, pRegion);

            oPen2 = new Pen(Color.Gray);
            // The gray outline and the light separator under the header are drawn last so they sit
            // over both fills.
            g.DrawPath(oPen2, outlinePath);
            oPen2 = new Pen(Color.FromArgb(210, 210, 210));
            g.DrawLine(oPen2, w - margin, TopHeight - sindex * 2, margin, TopHeight - sindex * 2);
        }

        /// <summary>
        /// Leaving this empty means the background is never erased, which with the Opaque style
        /// leaves all drawing to OnPaint.
        /// </summary>
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            // DO NOT REMOVE THIS METHOD
            // This is done to prevent flicker during refresh...
        }

        protected override void OnInvalidated(InvalidateEventArgs e)
        {
            // Skips the base handling, including raising the Invalidated event, while a redraw or
            // row expand is under way.
            if (_InUpdate == true) 
                return;
            base.OnInvalidated(e);
        }


        #endregion

        #region EVENTS

        private void btnNextMonth_Click(object sender, EventArgs e)
        {
            // The first navigation turns off load mode in the calendar and in every day panel,
            // after which painting depends on MessageSupress.
            if (_InLoad == true)
            {
                InLoadAll(false);
            }
            _InLoad = false;
            int NewMonth = CurrentMonth;
            NewMonth++;
            // December rolls over to January and the year goes up by one.
            if (NewMonth == 13)
            {
                NewMonth = 1;
                CurrentYear += 1;
            }
            CurrentMonth = NewMonth;
            _CurrentRow = null;
            SetDisplayDate(CurrentYear, CurrentMonth);
            if (CalendarMonthChange != null) CalendarMonthChange(this, e);
        }

        private void btnPriorMonth_Click(object sender, EventArgs e)
        {
            if (_InLoad == true)
            {
                InLoadAll(false);
            }
            _InLoad = false;
            int NewMonth = CurrentMonth;
            NewMonth--;
            // January rolls back to December and the year goes down by one.
            if (NewMonth == 0)
            {
                NewMonth = 12;
                CurrentYear -= 1;
            }
            CurrentMonth = NewMonth;
            _CurrentRow = null;
            SetDisplayDate(CurrentYear, CurrentMonth);
            if (CalendarMonthChange != null) CalendarMonthChange(this, e);
        }
        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            // Rebuilds the clipping region for the new size.
            Region = GetControlRegion(false);

            // cansel out the artefacts...
            this.Invalidate(new Rectangle(0, 0, this.Width, this.Height / 4), false); // clear top
            this.Invalidate(new Rectangle(0, 0, this.Width / 4, this.Height), false); // clear left

            this.Invalidate(new Rectangle(this.Width - this.Width / 4, 1, this.Width / 4, this.Height), false); // clear right

            this.Invalidate(new Rectangle(0, this.Height - this.Height / 4, this.Width, this.Height / 4), false); // clear bottom
        }

        protected override void WndProc(ref Message messg)
        {
            // Only a message whose Msg and LParam both equal _CalWinMessage re-enables painting;
            // every message is still passed on to the base.
            if (messg.Msg == _CalWinMessage && messg.LParam == (IntPtr)_CalWinMessage)
            {
                MessageSupress = true;
            }
            base.WndProc(ref messg);
        }
        #region IMPORT
        // Stands in for user32.dll's PostMessage, which Mono lacks: the message is queued on the
        // control's thread and delivered through its window target, as a posted message is.
        public static int PostMessage(IntPtr hWnd, int wMsg, int wParam, int lParam)
        {
            Control target = Control.FromHandle(hWnd);
            // A handle that belongs to no control is dropped and 0 is returned without queueing.
            if (target == null) return 0;
            // BeginInvoke queues the delegate and returns at once, so the caller continues and
            // gets 1 before the message is handled.
            target.BeginInvoke((MethodInvoker)delegate
            {
                Message messg = Message.Create(hWnd, wMsg, (IntPtr)wParam, (IntPtr)lParam);
                // Going through WindowTarget sends the message down the control's normal WndProc
                // path, where the calendar's override can see it.
                target.WindowTarget.OnMessage(ref messg);
            });
            return 1;
        }
        #endregion
        #endregion

        #region THEMING
        public enum AIStyleTypes
        {
            _XP,
            _VISTA,
            _AI1,
            _BUSINESS,
            /// <summary>
            /// Excel has no colour set in UpdateColours.
            /// </summary>
            Excel
        }
        #endregion
    }
}
