using System;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.AppStyling;
using Infragistics.Win.AppStyling.Definitions;
using Infragistics.Win.AppStyling.Runtime;
using Infragistics.Win.UltraWinSchedule;
using Infragistics.Win.UltraWinSchedule.Printing;
using Infragistics.Win.UltraWinStatusBar;
using Infragistics.Win.UltraWinToolbars;

namespace Example
{
	/// <summary>
	/// Uses the control library as a program that consumes it would.
	/// </summary>
	internal static class Program
	{
		[STAThread]
		private static void Main()
		{
			AppointmentsCollection appointments = new AppointmentsCollection();
			SelectedAppointmentsCollection selected = new SelectedAppointmentsCollection();
			appointments.Add(new Appointment(DateTime.Today.AddHours(9), DateTime.Today.AddHours(10)) { Subject = "Team meeting" });
			appointments.Add(new Appointment(DateTime.Today.AddHours(14), DateTime.Today.AddHours(15)) { Subject = "Budget review" });
			selected.Add(appointments[1]);
			foreach (Appointment appointment in appointments)
			{
				Console.WriteLine("Appointment: " + appointment.Subject);
			}
			foreach (Appointment appointment in selected)
			{
				Console.WriteLine("Selected appointment: " + appointment.Subject);
			}

			Console.WriteLine("Editor definition: " + new EditorDefinition(typeof(EditorWithText)).EditorType);
			try
			{
				new EditorDefinition(typeof(TextBox));
			}
			catch (ArgumentException e)
			{
				Console.WriteLine("Refused editor definition: " + e.Message);
			}

			Console.WriteLine("Status bar event " + StatusBarEventIds.PanelClick + " = " + (int)StatusBarEventIds.PanelClick);
			Console.WriteLine("Toolbar event " + ToolbarEventIds.ToolClick + " = " + (int)ToolbarEventIds.ToolClick);

			Application.Run(new ExampleForm());
		}
	}

	/// <summary>
	/// One form with a piece of each part.
	/// </summary>
	internal class ExampleForm : Form
	{
		private InboxControlStyleSettings textBoxStyleSettings;

		internal ExampleForm()
		{
			this.Text = "Control library example";
			this.ClientSize = new Size(420, 260);

			UltraToolbarsManager toolbarsManager = new UltraToolbarsManager();
			GalleryTool gallery = new GalleryTool("colours");
			gallery.Items.AddRange(new string[] { "Red", "Green", "Blue", "Cyan", "Magenta", "Yellow", "Black", "White" });
			toolbarsManager.Tools.Add(gallery);
			toolbarsManager.DockWithinContainer = this;

			UltraSchedulePrintControl printControl = new UltraSchedulePrintControl();
			printControl.Bounds = new Rectangle(10, 60, 190, 30);
			printControl.PrintDocument.NotesAreaHeaderAppearance.BackColor = Color.LightSteelBlue;
			printControl.PrintDocument.NotesAreaHeaderAppearance.BorderColor = Color.Navy;
			NotesAreaHeaderUIElement header = new NotesAreaHeaderUIElement(printControl.MainUIElement, "Notes");
			header.Rect = new Rectangle(0, 0, 190, 24);
			printControl.MainUIElement.ChildElements.Add(header);

			EditorHost editorHost = new EditorHost();
			editorHost.Bounds = new Rectangle(10, 100, 190, 22);

			TextBox textBox = new TextBox();
			textBox.Bounds = new Rectangle(10, 132, 190, 20);
			textBox.Text = "A standard text box";
			this.textBoxStyleSettings = new InboxControlStyleSettings(textBox);

			Button styleButton = new Button();
			styleButton.Bounds = new Rectangle(10, 162, 190, 24);
			styleButton.Text = "Apply a style sheet";
			styleButton.Click += delegate
			{
				AppStyleSheet sheet = new AppStyleSheet();
				sheet.GetRoleAppearance("PopupGalleryPreviewScrollDownButton").BackColor = Color.Orange;
				sheet.GetRoleAppearance("TextBox").BackColor = Color.LightYellow;
				sheet.GetRoleAppearance("TextBox").ForeColor = Color.DarkGreen;
				StyleManager.AppStyleSheet = sheet;
			};

			this.Controls.AddRange(new Control[] { printControl, editorHost, textBox, styleButton });
		}
	}

	/// <summary>
	/// The example's owner of an editor: it gives the value to show.
	/// </summary>
	internal class ValueOwner : EmbeddableEditorOwnerBase
	{
		public override object GetValue(object ownerContext)
		{
			return "42.00";
		}
	}

	/// <summary>
	/// A small control that shows an EditorWithText with buttons on both sides.
	/// </summary>
	internal class EditorHost : UltraControlBase
	{
		private EditorWithText editor = new EditorWithText();
		private ValueOwner owner = new ValueOwner();

		internal EditorHost()
		{
			this.editor.ButtonsLeft.Add(new EditorButton { Text = "-" });
			this.editor.ButtonsRight.Add(new EditorButton { Text = "+" });
			this.editor.ButtonsRight.Add(new EditorButton { Text = "...", Width = 24 });
		}

		protected override ControlUIElementBase CreateMainUIElement()
		{
			return new HostUIElement(this);
		}

		private class HostUIElement : ControlUIElementBase
		{
			internal HostUIElement(EditorHost host) : base(host)
			{
			}

			protected override void PositionChildElements()
			{
				EditorHost host = (EditorHost)this.Control;
				EmbeddableUIElementBase previous = this.ChildElements.Count > 0 ? (EmbeddableUIElementBase)this.ChildElements[0] : null;
				EmbeddableUIElementBase element = host.editor.GetEmbeddableElement(this, host.owner, null, previous);
				element.Rect = this.Rect;
				this.ChildElements.Clear();
				this.ChildElements.Add(element);
			}
		}
	}
}
