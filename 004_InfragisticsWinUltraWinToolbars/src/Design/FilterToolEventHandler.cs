namespace Infragistics.Win.UltraWinToolbars.Design
{
    /// <summary>
    /// Represents the method that will handle a FilterTool event.
    /// </summary>
    /// <param name="sender">The object responsible for firing the event.</param>
    /// <param name="e">Event Arguments.</param>
	internal delegate void FilterToolEventHandler(
		object						sender,
		FilterToolEventArgs			e );
}
