using System;
using System.ComponentModel;
using Infragistics.Win.AppStyling.Runtime;

namespace Infragistics.Win.AppStyling
{
    /// <summary>
    /// Represents all of the properties of an UltraControlBase which can be styled via the role.
    /// </summary>
    public class InboxControlRole : ComponentRole
    {
        #region Private Vars

        /// <summary>
        /// Holds the settings object rather than the control, because style changes are forwarded
        /// to the settings for handling.
        /// </summary>
        private InboxControlStyleSettings _controlStyleSettings;

        #endregion Private Vars

        #region Constructor

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="controlStyleSettings"></param>
        /// <param name="componentRoleName"></param>
        public InboxControlRole(InboxControlStyleSettings controlStyleSettings, string componentRoleName)
            : base(controlStyleSettings.Control, componentRoleName)
        {
            // Comes too late to guard the base call, which already reads the Control property, so
            // a null argument fails there first.
            if (controlStyleSettings == null)
            {
                throw new ArgumentNullException("controlStyleSettings");
            }

            this._controlStyleSettings = controlStyleSettings;
        }
        #endregion Constructor

        #region Base Class Overrides

        #region SynchronizingObject

        /// <summary>
        /// Gets an object that represents the component whose style this role belongs to.
        /// </summary>
        protected override ISynchronizeInvoke SynchronizingObject
        {
            get
            {
                // Returns null rather than throwing when no settings are held, letting callers
                // treat the role as having no synchronizing object.
                if (this._controlStyleSettings == null)
                {
                    return null;
                }

                return this._controlStyleSettings.Control;
            }
        }

        #endregion //SynchronizingObject

        #region OnStyleChanged

        /// <summary>
        /// This method is called to notify the object that the Style property of this role has changed.
        /// </summary>
        /// <remarks>
        /// <p class="body">This object may or may not have been applied to a component, so the derived class may need to check for NULL before accessing the target (for example, RoleBase.Owner).</p>
        /// </remarks>
        protected override void OnStyleChanged()
        {
            // The settings and their control are read without a null check here; only a control
            // that is not disposed is told the role's style changed.
            if ( ! this._controlStyleSettings.Control.IsDisposed )
            {
                this._controlStyleSettings.OnComponentRoleStyleChanged();
            }
        }

        #endregion //OnStyleChanged

        #endregion Base Class Overrides
    }
}
