using System;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win.AppStyling;

namespace Infragistics.Win
{
	/// <summary>
	/// A rectangle of a control that draws itself and its child elements.
	/// </summary>
	public abstract class UIElement
	{
		#region Private Vars

		private UIElement parent;
		private UIElementsCollection childElements = new UIElementsCollection();
		private Rectangle rect;
		private bool childElementsDirty = true;

		#endregion Private Vars

		#region Constructor

		/// <summary>
		/// Creates an element under the parent.
		/// </summary>
		/// <param name="parent">The parent element; null for the main element of a control.</param>
		protected UIElement(UIElement parent)
		{
			this.parent = parent;
		}

		#endregion Constructor

		#region Properties

		/// <summary>
		/// The parent element.
		/// </summary>
		public UIElement Parent
		{
			get
			{
				return this.parent;
			}
		}

		/// <summary>
		/// The child elements, laid out by PositionChildElements.
		/// </summary>
		public UIElementsCollection ChildElements
		{
			get
			{
				return this.childElements;
			}
		}

		/// <summary>
		/// The element's bounds in the control's client coordinates. A new rect dirties the child elements.
		/// </summary>
		public Rectangle Rect
		{
			get
			{
				return this.rect;
			}
			set
			{
				if (this.rect != value)
				{
					this.childElementsDirty = true;
				}
				this.rect = value;
			}
		}

		/// <summary>
		/// The control of the main element at the top of the chain.
		/// </summary>
		public virtual Control Control
		{
			get
			{
				return this.parent == null ? null : this.parent.Control;
			}
		}

		/// <summary>
		/// The object the element stands for; null by default.
		/// </summary>
		public virtual object PrimaryContext
		{
			get
			{
				return null;
			}
		}

		/// <summary>
		/// Whether the element is enabled; as the parent by default.
		/// </summary>
		public virtual bool Enabled
		{
			get
			{
				return this.parent == null || this.parent.Enabled;
			}
		}

		/// <summary>
		/// The role whose appearance the element takes; none by default.
		/// </summary>
		public virtual UIRole UIRole
		{
			get
			{
				return null;
			}
		}

		/// <summary>
		/// The border style; None by default.
		/// </summary>
		public virtual UIElementBorderStyle BorderStyle
		{
			get
			{
				return UIElementBorderStyle.None;
			}
		}

		/// <summary>
		/// The sides the border is drawn on; all by default.
		/// </summary>
		public virtual Border3DSide BorderSides
		{
			get
			{
				return Border3DSide.All;
			}
		}

		/// <summary>
		/// Whether the element fills its rect with the resolved back colour; false by default.
		/// </summary>
		protected virtual bool DrawsBackColor
		{
			get
			{
				return false;
			}
		}

		#endregion Properties

		#region Methods

		/// <summary>
		/// Resolves the element's appearance; by default from its UIRole.
		/// </summary>
		/// <param name="appearance">The appearance being resolved.</param>
		/// <param name="requestedProps">The properties still to be resolved.</param>
		protected virtual void InitAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			UIRole role = this.UIRole;
			if (role != null)
			{
				role.ResolveAppearance(ref appearance, ref requestedProps);
			}
		}

		/// <summary>
		/// Lays out the child elements; run before drawing when they are dirty.
		/// </summary>
		protected virtual void PositionChildElements()
		{
		}

		/// <summary>
		/// Draws what the element shows over its back colour and border.
		/// </summary>
		/// <param name="graphics">Where to draw.</param>
		/// <param name="appearance">The resolved appearance.</param>
		protected virtual void DrawForeground(Graphics graphics, ref AppearanceData appearance)
		{
		}

		/// <summary>
		/// Handles a mouse click on the element; returns true when it was handled.
		/// </summary>
		protected internal virtual bool OnClick()
		{
			return false;
		}

		/// <summary>
		/// Marks the child elements to be laid out again.
		/// </summary>
		/// <param name="invalidate">Whether to redraw the element too.</param>
		public void DirtyChildElements(bool invalidate)
		{
			this.childElementsDirty = true;
			if (invalidate)
			{
				this.Invalidate();
			}
		}

		/// <summary>
		/// Has the control repaint the element's rect, once the control has a handle.
		/// </summary>
		public void Invalidate()
		{
			Control control = this.Control;
			if (control != null && control.IsHandleCreated)
			{
				control.Invalidate(this.rect);
			}
		}

		/// <summary>
		/// Draws the element: the back colour where it draws one, the border, the foreground, then the children.
		/// </summary>
		/// <param name="graphics">Where to draw.</param>
		public void Draw(Graphics graphics)
		{
			this.VerifyChildElements();
			AppearanceData appearance = new AppearanceData();
			AppearancePropFlags requestedProps = AppearancePropFlags.AllRender;
			this.InitAppearance(ref appearance, ref requestedProps);
			AppearanceData.ResolveDefaults(ref appearance, ref requestedProps);

			if (this.DrawsBackColor)
			{
				using (SolidBrush brush = new SolidBrush(appearance.BackColor))
				{
					graphics.FillRectangle(brush, this.rect);
				}
			}
			if (this.BorderStyle == UIElementBorderStyle.Solid)
			{
				this.DrawBorders(graphics, appearance.BorderColor);
			}
			this.DrawForeground(graphics, ref appearance);
			foreach (UIElement child in this.childElements)
			{
				child.Draw(graphics);
			}
		}

		private void DrawBorders(Graphics graphics, Color color)
		{
			Border3DSide sides = this.BorderSides;
			int right = this.rect.Right - 1;
			int bottom = this.rect.Bottom - 1;
			using (Pen pen = new Pen(color))
			{
				if ((sides & Border3DSide.Top) != 0)
				{
					graphics.DrawLine(pen, this.rect.Left, this.rect.Top, right, this.rect.Top);
				}
				if ((sides & Border3DSide.Bottom) != 0)
				{
					graphics.DrawLine(pen, this.rect.Left, bottom, right, bottom);
				}
				if ((sides & Border3DSide.Left) != 0)
				{
					graphics.DrawLine(pen, this.rect.Left, this.rect.Top, this.rect.Left, bottom);
				}
				if ((sides & Border3DSide.Right) != 0)
				{
					graphics.DrawLine(pen, right, this.rect.Top, right, bottom);
				}
			}
		}

		private void VerifyChildElements()
		{
			if (this.childElementsDirty)
			{
				this.childElementsDirty = false;
				this.PositionChildElements();
			}
		}

		/// <summary>
		/// Returns the deepest element under the point, or null when the point is outside this element.
		/// </summary>
		/// <param name="point">A point in the control's client coordinates.</param>
		public UIElement ElementFromPoint(Point point)
		{
			if (!this.rect.Contains(point))
			{
				return null;
			}
			this.VerifyChildElements();
			for (int i = this.childElements.Count - 1; i >= 0; i--)
			{
				UIElement element = this.childElements[i].ElementFromPoint(point);
				if (element != null)
				{
					return element;
				}
			}
			return this;
		}

		/// <summary>
		/// Takes out of the old elements the first one of the type (and, when asked, of the
		/// context), so that each old element is claimed once; null when none matches.
		/// </summary>
		/// <param name="oldElements">The elements of the previous pass.</param>
		/// <param name="type">The element type wanted.</param>
		/// <param name="matchContext">Whether the element's PrimaryContext must equal the context.</param>
		/// <param name="context">The context to match.</param>
		public static UIElement ExtractExistingElement(UIElementsCollection oldElements, Type type, bool matchContext, object context)
		{
			foreach (UIElement element in oldElements)
			{
				if (element.GetType() == type && (!matchContext || Equals(element.PrimaryContext, context)))
				{
					oldElements.Remove(element);
					return element;
				}
			}
			return null;
		}

		#endregion Methods
	}
}
