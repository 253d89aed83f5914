namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Specifies the types of events which would cause a ToolbarChange event to be fired.
	/// </summary>
	public enum ToolbarChangeType
	{
		/// <summary>
		/// Fired after a floating toolbar's form has been created.
		/// </summary>
		Created,

		/// <summary>
		/// Fired prior to a floating toolbar being destroyed or docking into the UltraToolbarsManager's DockingArea.
		/// </summary>
		Destroyed,

		/// <summary>
		/// Fired after a toolbar has been opened due to an MDI child containing a toolbar being activated. <b>Note: </b>this will
		/// never be fired when DockWithinContainer is set to a container, because MDI children aren't supported in that scenario.
		/// </summary>
		Opened,

		/// <summary>
		/// Fired after a toolbar has been closed due to the deactivation of an MDI child containing a toolbar. <b>Note: </b>this 
		/// will never be fired when DockWithinContainer is set to a container, because MDI children aren't supported in that scenario.
		/// </summary>
		Closed,

		/// <summary>
		/// Fired after a floating toolbar has changed size.
		/// </summary>
		Resized,

		/// <summary>
		/// Fired after a toolbar has been docked.
		/// </summary>
		Docked,

		/// <summary>
		/// Fired prior to a toolbar becoming undocked.
		/// </summary>
		Undocked,

		/// <summary>
		/// Fired prior to a floating toolbar being dragged.
		/// </summary>
		StartDrag,

		/// <summary>
		/// Fired after a floating toolbar is dropped.
		/// </summary>
		EndDrag
	}
}
