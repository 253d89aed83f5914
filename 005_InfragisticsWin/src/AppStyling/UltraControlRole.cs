using System;
using System.ComponentModel;
using Infragistics.Win.AppStyling;
using Infragistics.Win;










namespace Infragistics.Win.AppStyling
{
	/// <summary>
	/// Represents all of the properties of an UltraComponent which can be styled via the role.
	/// </summary>
	public class UltraControlRole : ComponentRole
	{
		/// <summary>
		/// Kept separately from the base so the role can reach the control's disposal state, handle
		/// and main element.
		/// </summary>
		private UltraControlBase control;

		#region Constructor

		/// <summary>
		/// Constructor
		/// </summary>
		/// <param name="control"></param>
		/// <param name="componentRoleName"></param>
		public UltraControlRole( UltraControlBase control, string componentRoleName ) : base(control, componentRoleName)
		{
			// Runs only after the base constructor has already received the control, so a null
			// reaches the base before this check.
			if (control == null)
			{
				throw new ArgumentNullException("control");
			}

			this.control = control;
		}
		#endregion Constructor

		#region SynchronizingObject
		/// <summary>
		/// Gets an object that represents the component whose style this role belongs to.
		/// </summary>
		protected override ISynchronizeInvoke SynchronizingObject
		{
			get
			{
				// The control itself serves as the synchronizing object, so style notifications
				// can be marshalled onto its UI thread.
				return this.control;
			}
		}
		#endregion SynchronizingObject

		#region OnStyleChanged

		/// <summary>
		/// This method is called to notify the object that the Style property of this role has changed.
		/// </summary>
		/// <remarks>
		/// <p class="body">This object may or may not have been applied to a component, so the derived class may need to check for NULL before accessing the target (for example, RoleBase.Owner).</p>
		/// </remarks>
		protected override void OnStyleChanged()
		{
			// A disposed control has no element tree worth refreshing, so style changes after
			// disposal are ignored.
			if (!control.IsDisposed)
			{
				ControlUIElementBase mainUIElement = ((IUltraControlElement)control).MainUIElement;
				
				if (mainUIElement != null)
				{
					 // The control's handle state is passed through, so elements are marked dirty
					 // either way and redrawing depends on whether a window exists yet.
					 mainUIElement.DirtyChildElements(this.control.IsHandleCreated);
				}
			}
		}
		#endregion OnStyleChanged
	}
}
