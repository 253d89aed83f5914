using System;

namespace Infragistics.Win.UltraWinSchedule
{
	/// <summary>
	/// An appointment: when it starts and ends, and what it is about.
	/// </summary>
	public class Appointment
	{
		/// <summary>
		/// Creates an appointment.
		/// </summary>
		/// <param name="startDateTime">When it starts.</param>
		/// <param name="endDateTime">When it ends.</param>
		public Appointment(DateTime startDateTime, DateTime endDateTime)
		{
			this.StartDateTime = startDateTime;
			this.EndDateTime = endDateTime;
		}

		/// <summary>
		/// When the appointment starts.
		/// </summary>
		public DateTime StartDateTime { get; set; }

		/// <summary>
		/// When the appointment ends.
		/// </summary>
		public DateTime EndDateTime { get; set; }

		/// <summary>
		/// What the appointment is about.
		/// </summary>
		public string Subject { get; set; }
	}
}
