namespace AlviMex
{
    /// <summary>
    /// Carries the day panel that a calendar event (click, double click, drag) is about.
    /// </summary>
    public class AICalendarEventArgs : AIDayPanelEventArgs
    {
        public AICalendarEventArgs(AIDayPanel aDayPanel) : base(aDayPanel)
        {
        }
    }
}
