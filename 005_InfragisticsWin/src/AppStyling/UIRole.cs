namespace Infragistics.Win.AppStyling
{
	/// <summary>
	/// A named role whose appearance comes from the current style sheet.
	/// </summary>
	public class UIRole
	{
		private string name;

		/// <summary>
		/// Creates the role.
		/// </summary>
		/// <param name="name">The role's name in the style sheet.</param>
		public UIRole(string name)
		{
			this.name = name;
		}

		/// <summary>
		/// Merges what the current style sheet sets for the role.
		/// </summary>
		/// <param name="appearance">The appearance being resolved.</param>
		/// <param name="requestedProps">The properties still to be resolved.</param>
		public void ResolveAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			AppStyleSheet sheet = StyleManager.AppStyleSheet;
			if (sheet != null)
			{
				sheet.GetRoleAppearance(this.name).MergeData(ref appearance, ref requestedProps);
			}
		}
	}
}
