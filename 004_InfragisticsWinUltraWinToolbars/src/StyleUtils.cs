using Infragistics.Win.AppStyling;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// The styling roles of the toolbars' elements.
	/// </summary>
	internal static class StyleUtils
	{
		/// <summary>
		/// The roles, named as in the style sheet.
		/// </summary>
		internal enum Role
		{
			/// <summary>
			/// The button that scrolls a gallery preview down.
			/// </summary>
			PopupGalleryPreviewScrollDownButton
		}

		/// <summary>
		/// Returns the UI role of an element of the manager.
		/// </summary>
		/// <param name="manager">The toolbars manager of the element.</param>
		/// <param name="role">The role wanted.</param>
		internal static UIRole GetRole(UltraToolbarsManager manager, Role role)
		{
			return new UIRole(role.ToString());
		}
	}
}
