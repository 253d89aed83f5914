namespace Infragistics.Win.UltraWinSchedule.Printing
{
	/// <summary>
	/// The control whose elements lay out printed schedule pages, and the document they resolve their appearances from.
	/// </summary>
	public class UltraSchedulePrintControl : UltraControlBase
	{
		private UltraSchedulePrintDocument printDocument = new UltraSchedulePrintDocument();

		/// <summary>
		/// The print document the control's elements resolve their appearances from.
		/// </summary>
		public UltraSchedulePrintDocument PrintDocument
		{
			get
			{
				return this.printDocument;
			}
		}
	}

	/// <summary>
	/// The appearances of a printed schedule.
	/// </summary>
	public class UltraSchedulePrintDocument
	{
		private Appearance notesAreaHeaderAppearance = new Appearance();

		/// <summary>
		/// The appearance of the headers of the notes areas.
		/// </summary>
		public Appearance NotesAreaHeaderAppearance
		{
			get
			{
				return this.notesAreaHeaderAppearance;
			}
		}

		/// <summary>
		/// Merges the notes area header appearance, then fills what is still requested with defaults.
		/// </summary>
		/// <param name="appearance">The appearance being resolved.</param>
		/// <param name="requestedProps">The properties still to be resolved.</param>
		public void ResolveNotesAreaHeaderAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			this.notesAreaHeaderAppearance.MergeData(ref appearance, ref requestedProps);
			AppearanceData.ResolveDefaults(ref appearance, ref requestedProps);
		}
	}
}
