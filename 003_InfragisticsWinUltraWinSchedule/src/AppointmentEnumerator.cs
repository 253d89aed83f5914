using Infragistics.Shared;

namespace Infragistics.Win.UltraWinSchedule
{
	/// <summary>
	/// Strongly typed Enumerator for Appointment objects
	/// </summary>
	public class AppointmentEnumerator : DisposableObjectEnumeratorBase
	{
		/// <summary>
		/// Internal, so only this assembly creates enumerators, over either appointment collection
		/// type.
		/// </summary>
		internal AppointmentEnumerator(AppointmentsCollection appointments) : base(appointments)
		{
		}

		internal AppointmentEnumerator(SelectedAppointmentsCollection appointments) : base(appointments)
		{
		}

		/// <summary>
		/// Returns the current Appointment
		/// </summary>
		public new Appointment Current
		{
			// The cast throws InvalidCastException if the wrapped collection yields a
			// non-Appointment item; 'new' only hides the base Current.
			get { return (Appointment)base.Current; }
		}
	}
}
