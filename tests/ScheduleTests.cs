/*
 * Tests that both appointment collections enumerate in the order items were added, and that the
 * printed notes-area header draws its appearance with a bottom line. DrawHeader sizes a host to
 * 100 by 40 and places a 20-pixel-high header across the top of the given main element. It then
 * draws the whole element into a bitmap and returns it; the caller disposes it after checking
 * pixels.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.UltraWinSchedule;
using Infragistics.Win.UltraWinSchedule.Printing;
using Xunit;

namespace LibraryTests
{
	/// <summary>
	/// Part 003: appointment enumeration and the printed notes header.
	/// </summary>
	public class ScheduleTests
	{
		[Fact]
		public void BothAppointmentCollectionsEnumerateTheirAppointmentsInOrder()
		{
			AppointmentsCollection appointments = new AppointmentsCollection();
			SelectedAppointmentsCollection selected = new SelectedAppointmentsCollection();
			// The same two appointments go into both collections, so the expected sequence is that
			// pair twice.
			foreach (string subject in new string[] { "first", "second" })
			{
				Appointment appointment = new Appointment(DateTime.Today, DateTime.Today.AddHours(1)) { Subject = subject };
				appointments.Add(appointment);
				selected.Add(appointment);
			}
			List<string> subjects = new List<string>();
			foreach (Appointment appointment in appointments)
			{
				subjects.Add(appointment.Subject);
			}
			foreach (Appointment appointment in selected)
			{
				subjects.Add(appointment.Subject);
			}
			Assert.Equal(new string[] { "first", "second", "first", "second" }, subjects);
		}

		private static Bitmap DrawHeader(Control host, ControlUIElementBase main)
		{
			host.Size = new Size(100, 40);
			main.Rect = host.ClientRectangle;
			// The header is added as a child of main, so drawing main also draws the header inside
			// the 100 by 40 area.
			NotesAreaHeaderUIElement header = new NotesAreaHeaderUIElement(main, "Notes");
			header.Rect = new Rectangle(0, 0, 100, 20);
			main.ChildElements.Add(header);
			Bitmap bitmap = new Bitmap(100, 40);
			using (Graphics graphics = Graphics.FromImage(bitmap))
			{
				main.Draw(graphics);
			}
			return bitmap;
		}

		[Fact]
		public void NotesHeaderDrawsTheAppearanceOfThePrintDocumentWithABottomLine()
		{
			UltraSchedulePrintControl printControl = new UltraSchedulePrintControl();
			printControl.PrintDocument.NotesAreaHeaderAppearance.BackColor = Color.Yellow;
			using (Bitmap bitmap = DrawHeader(printControl, printControl.MainUIElement))
			{
				// The top row and both side edges at y 10 check that the fill covers the full
				// header width.
				Assert.Equal(Color.Yellow.ToArgb(), bitmap.GetPixel(50, 0).ToArgb());
				Assert.Equal(Color.Yellow.ToArgb(), bitmap.GetPixel(0, 10).ToArgb());
				Assert.Equal(Color.Yellow.ToArgb(), bitmap.GetPixel(99, 10).ToArgb());
				// Row 19 is the header's last row, where the line is drawn in ControlDark.
				Assert.Equal(SystemColors.ControlDark.ToArgb(), bitmap.GetPixel(50, 19).ToArgb());
			}

			// A plain Panel whose main element is not the print control's has no print document
			// appearance, so the header falls back to the Control system colour.
			Panel otherHost = new Panel();
			using (Bitmap bitmap = DrawHeader(otherHost, new ControlUIElementBase(otherHost)))
			{
				Assert.Equal(SystemColors.Control.ToArgb(), bitmap.GetPixel(50, 5).ToArgb());
			}
		}
	}
}
