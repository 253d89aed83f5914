namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Represents the method that will handle a ToolbarChange event.
	/// </summary>
	public delegate void ToolbarEventHandler(
		object						sender,
		ToolbarEventArgs			e );
}
