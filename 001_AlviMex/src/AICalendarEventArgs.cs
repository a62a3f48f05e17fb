namespace AlviMex
{
    /// <summary>
    /// Carries the day panel that a calendar event (click, double click, drag) is about.
    /// </summary>
    public class AICalendarEventArgs : System.EventArgs
    {
        private AIDayPanel _DayPanel;
        public AICalendarEventArgs(AIDayPanel aDayPanel)
        {
            _DayPanel = aDayPanel;
        }
        public AIDayPanel DayPanel
        {
            get { return _DayPanel; }
        }
    }
}
