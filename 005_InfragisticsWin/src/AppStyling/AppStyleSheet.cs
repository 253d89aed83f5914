using System.Collections.Generic;

namespace Infragistics.Win.AppStyling
{
	/// <summary>
	/// The appearance of each UI role, by role name.
	/// </summary>
	public class AppStyleSheet
	{
		private Dictionary<string, Appearance> roleAppearances = new Dictionary<string, Appearance>();

		/// <summary>
		/// The appearance of the role, created empty on first use.
		/// </summary>
		/// <param name="roleName">The name of the role.</param>
		public Appearance GetRoleAppearance(string roleName)
		{
			Appearance appearance;
			if (!this.roleAppearances.TryGetValue(roleName, out appearance))
			{
				appearance = new Appearance();
				this.roleAppearances[roleName] = appearance;
			}
			return appearance;
		}
	}
}
