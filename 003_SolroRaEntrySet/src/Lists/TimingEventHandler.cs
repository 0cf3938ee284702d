namespace SolroRa.EntrySet.Lists
{
    /// <summary>
    /// Describes an event handler method for TimingData
    /// </summary>
    /// <param name="sender">TimingData object defining the time interval, i.e. originator of the event</param>
    /// <param name="e">Event parameters</param>
    public delegate void TimingEventHandler(TimingData sender, TimingEventArgs e);
}
