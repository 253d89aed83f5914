namespace Infragistics.Win
{
	/// <summary>
	/// Whether the text of a drop-down editor can be edited.
	/// </summary>
	public enum DropDownStyle
	{
		/// <summary>
		/// The text can be edited, or an item picked from the list.
		/// </summary>
		DropDown,

		/// <summary>
		/// Only an item of the list can be picked.
		/// </summary>
		DropDownList
	}
}
