using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.AppStyling
{
	/// <summary>
	/// The styling role of a component: told by the StyleManager when the application's style changes.
	/// </summary>
	public abstract class ComponentRole
	{
		#region Constructor

		/// <summary>
		/// Creates the role of the component and registers it with the StyleManager.
		/// </summary>
		/// <param name="component">The component whose style the role belongs to.</param>
		/// <param name="componentRoleName">The role's name.</param>
		protected ComponentRole(object component, string componentRoleName)
		{
			StyleManager.Register(this);
		}

		#endregion Constructor

		#region Abstract Members

		/// <summary>
		/// The object on whose thread OnStyleChanged runs; null for the calling thread.
		/// </summary>
		protected abstract ISynchronizeInvoke SynchronizingObject { get; }

		/// <summary>
		/// Called when the style of this role has changed.
		/// </summary>
		protected abstract void OnStyleChanged();

		#endregion Abstract Members

		#region NotifyStyleChanged

		/// <summary>
		/// Calls OnStyleChanged, through the synchronizing object when it needs an Invoke.
		/// </summary>
		internal void NotifyStyleChanged()
		{
			ISynchronizeInvoke synchronizingObject = this.SynchronizingObject;
			if (synchronizingObject != null && synchronizingObject.InvokeRequired)
			{
				synchronizingObject.Invoke(new MethodInvoker(this.OnStyleChanged), null);
			}
			else
			{
				this.OnStyleChanged();
			}
		}

		#endregion NotifyStyleChanged
	}
}
