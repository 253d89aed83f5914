using System;
using System.Collections.Generic;

namespace Infragistics.Win.AppStyling
{
	/// <summary>
	/// Holds the application's current style sheet and tells the live roles when it changes.
	/// </summary>
	public static class StyleManager
	{
		private static AppStyleSheet appStyleSheet;

		/// <summary>
		/// Held weakly, so that a role does not outlive its component.
		/// </summary>
		private static List<WeakReference> roles = new List<WeakReference>();

		/// <summary>
		/// The application's current style sheet; setting it tells every live role that its style changed.
		/// </summary>
		public static AppStyleSheet AppStyleSheet
		{
			get
			{
				return appStyleSheet;
			}
			set
			{
				appStyleSheet = value;
				List<ComponentRole> live = new List<ComponentRole>();
				lock (roles)
				{
					roles.RemoveAll(delegate(WeakReference reference) { return !reference.IsAlive; });
					foreach (WeakReference reference in roles)
					{
						ComponentRole role = reference.Target as ComponentRole;
						if (role != null)
						{
							live.Add(role);
						}
					}
				}
				foreach (ComponentRole role in live)
				{
					role.NotifyStyleChanged();
				}
			}
		}

		internal static void Register(ComponentRole role)
		{
			lock (roles)
			{
				roles.Add(new WeakReference(role));
			}
		}
	}
}
