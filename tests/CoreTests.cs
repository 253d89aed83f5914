/*
 * Tests that an editor definition accepts only a concrete editor type, that editor buttons are
 * laid out inside an embeddable element, and that replacing the app style sheet reaches live
 * controls. The nested helpers give the tests something to observe: ValueOwner supplies a value
 * built from the owner context, CountingElement counts how often its children are positioned, and
 * Host makes a CountingElement its main element. Draw renders an element onto a throwaway bitmap,
 * and that draw is what triggers layout before the rectangles are checked.
 */
using System;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.AppStyling;
using Infragistics.Win.AppStyling.Definitions;
using Infragistics.Win.AppStyling.Runtime;
using Xunit;

namespace LibraryTests
{
	/// <summary>
	/// Part 005: editor definitions, editor buttons and the styling roles.
	/// </summary>
	public class CoreTests
	{
		/// <summary>
		/// Returns "value of " plus the context, so the context "row 1" shows as the text "value of
		/// row 1".
		/// </summary>
		private class ValueOwner : EmbeddableEditorOwnerBase
		{
			public override object GetValue(object ownerContext)
			{
				return "value of " + ownerContext;
			}
		}

		private class CountingElement : ControlUIElementBase
		{
			/// <summary>
			/// Number of PositionChildElements calls, used to see whether a draw had to lay the
			/// element out again.
			/// </summary>
			public int Positioned;

			public CountingElement(Control control) : base(control)
			{
			}

			protected override void PositionChildElements()
			{
				this.Positioned++;
			}
		}

		private class Host : UltraControlBase
		{
			protected override ControlUIElementBase CreateMainUIElement()
			{
				return new CountingElement(this);
			}
		}

		/// <summary>
		/// The bitmap is only a drawing target and is disposed straight away; the tests care about
		/// the layout side effects, not the pixels.
		/// </summary>
		private static void Draw(UIElement element)
		{
			using (Bitmap bitmap = new Bitmap(200, 50))
			using (Graphics graphics = Graphics.FromImage(bitmap))
			{
				element.Draw(graphics);
			}
		}

		[Fact]
		public void EditorDefinitionKeepsAConcreteEditorTypeAndRefusesOthers()
		{
			Assert.Equal(typeof(EditorWithText), new EditorDefinition(typeof(EditorWithText)).EditorType);
			Assert.Throws<ArgumentNullException>(() => new EditorDefinition(null));
			Assert.Throws<ArgumentException>(() => new EditorDefinition(typeof(TextBox)));
			Assert.Throws<ArgumentException>(() => new EditorDefinition(typeof(EmbeddableEditorButtonBase)));
		}

		[Fact]
		public void EditorButtonsTakeTheRightThenTheLeftOfTheRectAndReuseTheirElements()
		{
			EditorWithText editor = new EditorWithText();
			EditorButton right = new EditorButton { Text = ">", Width = 20 };
			editor.ButtonsRight.Add(right);
			// The hidden button and the zero-width button get no child element, so the left
			// button, the visible right button and the text give three children.
			editor.ButtonsRight.Add(new EditorButton { Visible = false });
			editor.ButtonsRight.Add(new EditorButton { Width = 0 });
			EditorButton left = new EditorButton { Text = "<" };
			editor.ButtonsLeft.Add(left);
			EmbeddableUIElementBase element = editor.GetEmbeddableElement(null, new ValueOwner(), "row 1", null);
			element.Rect = new Rectangle(0, 0, 100, 20);
			Draw(element);

			// Worked layout for a width of 100: the 20-wide right button takes 80 to 100, and the
			// left button takes the default width from 0. The text fills the gap from 16 to 80, so
			// the two asserts tie the default width to 16.
			Assert.Equal(3, element.ChildElements.Count);
			UIElement rightElement = element.ChildElements[0];
			Assert.Same(right, rightElement.PrimaryContext);
			Assert.Equal(new Rectangle(80, 0, 20, 20), rightElement.Rect);
			Assert.Equal(new Rectangle(0, 0, EmbeddableEditorButtonBase.DefaultButtonWidth, 20), element.ChildElements[1].Rect);
			TextUIElement text = (TextUIElement)element.ChildElements[2];
			Assert.Equal("value of row 1", text.Text);
			Assert.Equal(Rectangle.FromLTRB(16, 0, 80, 20), text.Rect);

			// Widening to 120 moves the same right-button element to 100 instead of creating a new
			// one.
			element.Rect = new Rectangle(0, 0, 120, 20);
			Draw(element);
			Assert.Same(rightElement, element.ChildElements[0]);
			Assert.Equal(new Rectangle(100, 0, 20, 20), rightElement.Rect);

			// At a width of 15, only the right button is left, and it is clipped to the whole
			// 15-wide rect.
			element.Rect = new Rectangle(0, 0, 15, 20);
			Draw(element);
			Assert.Single(element.ChildElements);
			Assert.Equal(new Rectangle(0, 0, 15, 20), rightElement.Rect);
		}

		[Fact]
		public void UltraControlRoleDirtiesTheMainElementOfALiveControl()
		{
			// After CreateControl, two draws in a row position the main element once, because the
			// second draw finds nothing changed.
			Host host = new Host();
			host.CreateControl();
			int invalidated = 0;
			host.Invalidated += delegate { invalidated++; };
			CountingElement main = (CountingElement)host.MainUIElement;
			Draw(main);
			Draw(main);
			Assert.Equal(1, main.Positioned);

			// A new sheet on the static StyleManager makes the next draw position the element
			// again and invalidates the live control.
			StyleManager.AppStyleSheet = new AppStyleSheet();
			Draw(main);
			Assert.Equal(2, main.Positioned);
			Assert.True(invalidated > 0);

			// Once the host is disposed, another sheet change no longer dirties its element, so
			// the count stays at 2.
			host.Dispose();
			StyleManager.AppStyleSheet = new AppStyleSheet();
			Draw(main);
			Assert.Equal(2, main.Positioned);
		}

		[Fact]
		public void InboxControlRoleStylesALiveControlOnItsOwnThread()
		{
			TextBox textBox = new TextBox();
			TextBox disposed = new TextBox();
			InboxControlStyleSettings settings = new InboxControlStyleSettings(textBox);
			InboxControlStyleSettings disposedSettings = new InboxControlStyleSettings(disposed);
			// Disposed before the sheet changes, so its settings must leave its BackColor alone.
			disposed.Dispose();
			textBox.CreateControl();
			int styledOn = -1;
			textBox.BackColorChanged += delegate { styledOn = Thread.CurrentThread.ManagedThreadId; };
			AppStyleSheet sheet = new AppStyleSheet();
			sheet.GetRoleAppearance("TextBox").BackColor = Color.Red;

			Exception failure = null;
			// The exception is captured so that it fails the test through Assert.Null instead of
			// escaping on the worker thread.
			Thread other = new Thread(delegate() { try { StyleManager.AppStyleSheet = sheet; } catch (Exception e) { failure = e; } });
			other.Start();
			// Pumping messages while the worker runs lets work posted to the text box's thread
			// run, which is how styledOn ends up on this thread.
			while (other.IsAlive)
			{
				Application.DoEvents();
			}
			Assert.Null(failure);
			Assert.Equal(Color.Red, textBox.BackColor);
			Assert.Equal(Thread.CurrentThread.ManagedThreadId, styledOn);
			Assert.NotEqual(Color.Red, disposed.BackColor);
			// Keeps both settings objects reachable until after the sheet change, so they can't be
			// collected first.
			GC.KeepAlive(settings);
			GC.KeepAlive(disposedSettings);
		}
	}
}
