namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Specifies the different types of UltraToolbars.
	/// </summary>
	internal enum ToolbarType
	{
        /// <summary>
        /// Standard.
        /// </summary>
        Standard,

		/// <summary>
		/// Popup
		/// </summary>
		Popup,

		/// <summary>
		/// Tearaway
		/// </summary>
		Tearaway, 

        /// <summary>
        /// TaskPaneHeader
        /// </summary>
		TaskPaneHeader,

		/// <summary>
		/// QuickAccessToolbar
		/// </summary>
		QuickAccessToolbar,

        /// <summary>
        /// ApplicationMenuFooterToolbar
        /// </summary>
        ApplicationMenuFooterToolbar,

        /// <summary>
        /// TabItemAreaToolbar takes the next implicit value after ApplicationMenuFooterToolbar, so
        /// inserting, removing or reordering members here also changes the numeric value of
        /// MdiParentMenuBar.
        /// </summary>
        TabItemAreaToolbar,

        /// <summary>
        /// MdiParentMenuBar
        /// </summary>
        MdiParentMenuBar,
    }
}
