namespace Infragistics.Win
{
	/// <summary>
	/// Horizontal alignment of text.
	/// </summary>
	public enum HAlign
	{
		/// <summary>
		/// Not set: resolved from elsewhere, left when nothing sets it.
		/// </summary>
		Default,

		/// <summary>
		/// Left aligned.
		/// </summary>
		Left,

		/// <summary>
		/// Centered.
		/// </summary>
		Center,

		/// <summary>
		/// Right aligned.
		/// </summary>
		Right
	}
}
