namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Flags used to indicate which parts of the WM_PAINT 
	/// message we have handled.
	/// </summary>
	[System.Flags]
	internal enum WmPaintEvents
	{
		/// <summary>
		/// No part of WM_PAINT processed.
		/// </summary>
		None = 0,

		/// <summary>
		/// WM_NCPAINT processed.
		/// </summary>
		WM_NCPAINT = 1,

		/// <summary>
		/// WM_ERASEBKGND processed.
		/// </summary>
		WM_ERASEBKGND = 2
	}
}
