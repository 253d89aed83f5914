namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Represents the method that will handle the ToolbarModified event.
	/// </summary>
	public delegate void ToolbarModifiedEventHandler(
		object						sender, 
		ToolbarModifiedEventArgs	e );
}
