namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Specifies the style of the toolbars in the UltraToolbarsManager
	/// </summary>
	public enum ToolbarStyle
	{
			#region Values

		/// <summary>
		/// Toolbar appearance reverts to the styles set for UltraToolbarsManager.
		/// </summary>
		Default,

		/// <summary>
		/// Toolbar appearance is set to Office2000
		/// </summary>
		Office2000,

		/// <summary>
		/// Toolbar appearance is set to Office2003
		/// </summary>
		Office2003,

		/// <summary>
		/// Toolbar appearance is set to VisualStudio2005
		/// </summary>
		VisualStudio2005,

		/// <summary>
		/// Toolbar appearance is set to OfficeXP
		/// </summary>
		OfficeXP,

		/// <summary>
		/// Toolbar appearance is set to Office2007
		/// </summary>
		Office2007,

			#endregion // Values
	}
}
