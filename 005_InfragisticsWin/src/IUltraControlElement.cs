namespace Infragistics.Win
{
	/// <summary>
	/// A control drawn by a tree of UI elements.
	/// </summary>
	public interface IUltraControlElement
	{
		/// <summary>
		/// The element at the top of the control's tree.
		/// </summary>
		ControlUIElementBase MainUIElement { get; }
	}
}
