namespace Infragistics.Win
{
	/// <summary>
	/// The look of an editor's element.
	/// </summary>
	public enum EmbeddableElementDisplayStyle
	{
		/// <summary>
		/// The standard look.
		/// </summary>
		Standard,

		/// <summary>
		/// The Office 2003 look.
		/// </summary>
		Office2003
	}
}
