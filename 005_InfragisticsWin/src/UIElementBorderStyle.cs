namespace Infragistics.Win
{
	/// <summary>
	/// How the border of an element is drawn.
	/// </summary>
	public enum UIElementBorderStyle
	{
		/// <summary>
		/// No border.
		/// </summary>
		None,

		/// <summary>
		/// A one-pixel solid line in the border colour.
		/// </summary>
		Solid
	}
}
