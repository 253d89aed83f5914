using System.Windows.Forms;

namespace Infragistics.Win.AppStyling.Runtime
{
	/// <summary>
	/// Styles a standard Windows Forms control through its InboxControlRole, named after the control's type.
	/// </summary>
	public class InboxControlStyleSettings
	{
		#region Private Vars

		private Control control;

		/// <summary>
		/// Held here so that the role lives as long as the settings.
		/// </summary>
		private InboxControlRole componentRole;

		#endregion Private Vars

		#region Constructor

		/// <summary>
		/// Creates the settings of the control and its role.
		/// </summary>
		/// <param name="control">The control to style.</param>
		public InboxControlStyleSettings(Control control)
		{
			this.control = control;
			this.componentRole = new InboxControlRole(this, control.GetType().Name);
		}

		#endregion Constructor

		#region Control

		/// <summary>
		/// The control being styled.
		/// </summary>
		public Control Control
		{
			get
			{
				return this.control;
			}
		}

		#endregion Control

		#region OnComponentRoleStyleChanged

		/// <summary>
		/// Gives the control the back and fore colour that the current style sheet sets for its role.
		/// </summary>
		internal void OnComponentRoleStyleChanged()
		{
			AppStyleSheet sheet = StyleManager.AppStyleSheet;
			if (sheet != null)
			{
				sheet.GetRoleAppearance(this.control.GetType().Name).ApplyColors(this.control);
			}
		}

		#endregion OnComponentRoleStyleChanged
	}
}
