using System.ComponentModel;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Identifies the events of the UltraToolbarsManager.
	/// </summary>
	public enum ToolbarEventIds
	{
		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolMouseEnter"/> event.
		/// </summary>
        MouseEnterElement = 0,

		/// <summary>
		/// Identifies the <see cref="UltraToolbarsManager.ToolMouseLeave"/> event.
		/// </summary>
		MouseLeaveElement = 1,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterComponentReset"/> event.
		/// </summary>
		AfterComponentReset = 2,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterCustomizeDialogClosed"/> event.
		/// </summary>
		AfterCustomizeDialogClosed = 3,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolActivate"/> event.
		/// </summary>
		AfterToolActivate = 4,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolCloseup"/> event.
		/// </summary>
		AfterToolCloseup = 5,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolDeactivate"/> event.
		/// </summary>
		AfterToolDeactivate = 6,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolbarReset"/> event.
		/// </summary>
		AfterToolbarReset = 7,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeComponentReset"/> event.
		/// </summary>
		BeforeComponentReset = 8,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeDisplayCustomizeDialog"/> event.
		/// </summary>
		BeforeDisplayCustomizeDialog = 9,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeDisplayMoreItemsDialog"/> event.
		/// </summary>
		BeforeDisplayMoreItemsDialog = 10,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolActivate"/> event.
		/// </summary>
		BeforeToolActivate = 11,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolbarListDropdown"/> event.
		/// </summary>
		BeforeToolbarListDropdown = 12,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolbarReset"/> event.
		/// </summary>
		BeforeToolbarReset = 13,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolDropdown"/> event.
		/// </summary>
		BeforeToolDropdown = 14,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolDropdown"/> event.
		/// </summary>
		AfterToolDropdown = 15,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolbarModified"/> event.
		/// </summary>
		ToolbarModified = 16,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolClick"/> event.
		/// </summary>
		ToolClick = 17,

		/// <summary>
		/// Identifies the <see cref="UltraToolbarsManager.ToolDoubleClick"/> event.
		/// </summary>
		ToolDoubleClick = 18,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolKeyDown"/> event.
		/// </summary>
		ToolKeyDown = 19,

		/// <summary>
		/// Identifies the <see cref="UltraToolbarsManager.ToolKeyPress"/> event.
		/// </summary>
		ToolKeyPress = 20,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolKeyUp"/> event.
		/// </summary>
		ToolKeyUp = 21,

		/// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolValueChanged"/> event.
		/// </summary>
		ToolValueChanged = 22,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.TearawayToolbarCreated"/> event.
        /// </summary>
        TearawayToolbarCreated = 23,
	
		/// <summary>
		/// Identifies the BeforeTaskPaneToolSelected event
		/// </summary>
		BeforeTaskPaneToolSelected = 24,

		/// <summary>
		/// Identifies the AfterTaskPaneToolSelected event
		/// </summary>
		AfterTaskPaneToolSelected  = 25,

		/// <summary>
		/// Identifies the TaskPaneToolResize event
		/// </summary>
		TaskPaneToolResize  = 26,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolDragBegin"/> event.
        /// </summary>
		BeforeToolDragBegin = 27,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolDragEnd"/> event.
        /// </summary>
		AfterToolDragEnd	= 28,

		/// <summary>
		/// Identifies the BeforeShortcutKeyProcessed event.
		/// </summary>
		BeforeShortcutKeyProcessed = 29,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolEnterEditMode"/> event.
        /// </summary>
        BeforeToolEnterEditMode = 30,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolEnterEditMode"/> event.
        /// </summary>
        AfterToolEnterEditMode = 31,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeToolExitEditMode"/> event.
        /// </summary>
        BeforeToolExitEditMode = 32,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterToolExitEditMode"/> event.
        /// </summary>
        AfterToolExitEditMode = 33,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.ToolEditError"/> event.
        /// </summary>
        ToolEditError = 34,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeRibbonTabSelected"/> event.
        /// </summary>
        BeforeRibbonTabSelected = 35,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterRibbonTabSelected"/> event.
        /// </summary>
        AfterRibbonTabSelected = 36,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.GalleryToolActiveItemChange"/> event.
        /// </summary>
        GalleryToolActiveItemChange = 37,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.GalleryToolFilterChange"/> event.
        /// </summary>
        GalleryToolFilterChange = 38,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.GalleryToolItemClick"/> event.
        /// </summary>
        GalleryToolItemClick = 39,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterApplicationMenuCloseUp"/> event.
        /// </summary>
        AfterApplicationMenuCloseUp = 40,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterApplicationMenuDropDown"/> event.
        /// </summary>
        AfterApplicationMenuDropDown = 41,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeApplicationMenuDropDown"/> event.
        /// </summary>
        BeforeApplicationMenuDropDown = 42,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.QuickAccessToolbarModified"/> event.
        /// </summary>
        QuickAccessToolbarModified = 43,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeRibbonTabDropDown"/> event.
        /// </summary>
        BeforeRibbonTabDropDown = 44,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterRibbonTabDropDown"/> event.
        /// </summary>
        AfterRibbonTabDropDown = 45,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterRibbonTabCloseUp"/> event.
        /// </summary>
        AfterRibbonTabCloseUp = 46,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.BeforeRibbonGroupDropDown"/> event.
        /// </summary>
        BeforeRibbonGroupDropDown = 47,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterRibbonGroupDropDown"/> event.
        /// </summary>
        AfterRibbonGroupDropDown = 48,

        /// <summary>
        /// Identifies the <see cref="UltraToolbarsManager.AfterRibbonGroupCloseUp"/> event.
        /// </summary>
        AfterRibbonGroupCloseUp = 49,

		/// <summary>
		/// The last of the enums that is not used in the base enum.
		/// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        LastEventId = AfterRibbonGroupCloseUp,
    }
}
