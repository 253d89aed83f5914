namespace Infragistics.Win.UltraWinToolbars
{

	using System;

	/// <summary>
	/// Specifies which areas of the Toolbars Manager to check during its process of updating visual tool states.
	/// </summary>
	[System.Flags]
	public enum ToolbarTransitionAreas
	{
		/// <summary>
		/// Specifies the default transition areas to check, for efficiency.<br />
		/// Includes the ToolbarsManager itself, and the docked toolbars.
		/// </summary>
		Default = 1,	

		/// <summary>
		/// Specifies not to transition any tool visuals.
		/// </summary>
		None = 0,

		/// <summary>
		/// Specifies to update gallery items only. 
		/// </summary>
		GalleryItems = 2,

		/// <summary>
		/// Specifies to update menu Items only. 
		/// </summary>
		MenuItems = 4,

		/// <summary>
		/// Specifies to update the UltraToolbarsManager application menu and ribbon only.
		/// </summary>
		Ribbon =  8,

		/// <summary>
		/// Specifies to update all tools on the Ribbon.
		/// </summary>
		RibbonTools = 16,

		/// <summary>
		/// Specifies to update all tools on standard toolbars, including Docked / floating  / MDI children / Tearaway.
		/// </summary>
		ToolbarTools = 32,

        /// <summary>
        /// Specifies to update all tools on the Ribbon and all toolbars. 
        /// </summary>
		All = -1
	}
}
