using System.Collections;

namespace Infragistics.Win.UltraWinSchedule
{
	/// <summary>
	/// A list of appointments.
	/// </summary>
	public class AppointmentsCollection : CollectionBase
	{
		/// <summary>
		/// Adds the appointment at the end.
		/// </summary>
		/// <param name="appointment">The appointment to add.</param>
		public void Add(Appointment appointment)
		{
			this.InnerList.Add(appointment);
		}

		/// <summary>
		/// The appointment at the index.
		/// </summary>
		public Appointment this[int index]
		{
			get
			{
				return (Appointment)this.InnerList[index];
			}
		}

		/// <summary>
		/// Returns a typed enumerator over the appointments.
		/// </summary>
		public new AppointmentEnumerator GetEnumerator()
		{
			return new AppointmentEnumerator(this);
		}
	}

	/// <summary>
	/// The appointments that are selected.
	/// </summary>
	public class SelectedAppointmentsCollection : AppointmentsCollection
	{
		/// <summary>
		/// Returns a typed enumerator over the selected appointments.
		/// </summary>
		public new AppointmentEnumerator GetEnumerator()
		{
			return new AppointmentEnumerator(this);
		}
	}
}
