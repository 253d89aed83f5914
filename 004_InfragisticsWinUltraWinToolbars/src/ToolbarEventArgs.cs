using System;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// The arguments of a ToolbarChange event: what happened to the toolbar.
	/// </summary>
	public class ToolbarEventArgs : EventArgs
	{
		/// <summary>
		/// Creates the arguments.
		/// </summary>
		/// <param name="changeType">What happened to the toolbar.</param>
		public ToolbarEventArgs(ToolbarChangeType changeType)
		{
			this.ChangeType = changeType;
		}

		/// <summary>
		/// What happened to the toolbar.
		/// </summary>
		public ToolbarChangeType ChangeType { get; private set; }
	}

	/// <summary>
	/// The arguments of the ToolbarModified event.
	/// </summary>
	public class ToolbarModifiedEventArgs : EventArgs
	{
	}
}
