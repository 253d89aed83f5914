namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Specifies how the SettingsMenu will be displayed if placed on a docked vertical toolbar.
	/// </summary>
	public enum VerticalDisplayStyle
	{
		/// <summary>
		/// The SettingsMenu will be rotated to horizontal and displayed as a button at the bottom of the vertical toolbar.
		/// </summary>
		ShowAsButton,

		/// <summary>
		/// The SettingsMenu will be left hidden.
		/// </summary>
		Hide
	}
}
