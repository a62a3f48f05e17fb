namespace AlviMex
{
    /// <summary>
    /// Carries the day panel that a day panel event (click, double click, drag) is about.
    /// </summary>
    public class AIDayPanelEventArgs : System.EventArgs
    {
        private AIDayPanel _DayPanel;
        public AIDayPanelEventArgs(AIDayPanel aDayPanel)
        {
            _DayPanel = aDayPanel;
        }
        public AIDayPanel DayPanel
        {
            get { return _DayPanel; }
        }
    }
}
