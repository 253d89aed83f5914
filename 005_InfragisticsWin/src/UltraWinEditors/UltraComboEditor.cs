using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A combo box of ValueListItems, read and set by data value.
	/// </summary>
	public class UltraComboEditor : ComboBox, ISupportInitialize
	{
		#region Private Vars

		private Appearance appearance;
		private ValueListItemsCollection items;

		#endregion Private Vars

		#region Constructor

		/// <summary>
		/// Creates an empty combo editor.
		/// </summary>
		public UltraComboEditor()
		{
			this.items = new ValueListItemsCollection(base.Items);
		}

		#endregion Constructor

		#region Properties

		/// <summary>
		/// The editor's appearance; assigning one applies the colours it sets.
		/// </summary>
		public Appearance Appearance
		{
			get
			{
				return this.appearance;
			}
			set
			{
				this.appearance = value;
				value.ApplyColors(this);
			}
		}

		/// <summary>
		/// The look of the editor.
		/// </summary>
		public EmbeddableElementDisplayStyle DisplayStyle { get; set; }

		/// <summary>
		/// Whether the text can be edited or only an item picked.
		/// </summary>
		public new DropDownStyle DropDownStyle
		{
			get
			{
				return base.DropDownStyle == ComboBoxStyle.DropDownList ? DropDownStyle.DropDownList : DropDownStyle.DropDown;
			}
			set
			{
				base.DropDownStyle = value == DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
			}
		}

		/// <summary>
		/// The items of the list.
		/// </summary>
		public new ValueListItemsCollection Items
		{
			get
			{
				return this.items;
			}
		}

		/// <summary>
		/// The data value of the selected item, or null; setting it selects the item with that
		/// data value, or none when no item has it.
		/// </summary>
		public object Value
		{
			get
			{
				ValueListItem item = this.SelectedItem as ValueListItem;
				return item == null ? null : item.DataValue;
			}
			set
			{
				this.SelectedIndex = -1;
				foreach (ValueListItem item in base.Items)
				{
					if (Equals(item.DataValue, value))
					{
						this.SelectedItem = item;
						break;
					}
				}
			}
		}

		#endregion Properties

		#region ISupportInitialize

		/// <summary>
		/// Starts the designer's initialization; nothing to do.
		/// </summary>
		public void BeginInit()
		{
		}

		/// <summary>
		/// Ends the designer's initialization; nothing to do.
		/// </summary>
		public void EndInit()
		{
		}

		#endregion ISupportInitialize
	}

	/// <summary>
	/// The items of an UltraComboEditor.
	/// </summary>
	public class ValueListItemsCollection
	{
		private ComboBox.ObjectCollection items;

		internal ValueListItemsCollection(ComboBox.ObjectCollection items)
		{
			this.items = items;
		}

		/// <summary>
		/// Adds an item with the data value and display text, and returns it.
		/// </summary>
		/// <param name="dataValue">The value the item stands for.</param>
		/// <param name="displayText">The text shown.</param>
		public ValueListItem Add(object dataValue, string displayText)
		{
			ValueListItem item = new ValueListItem(dataValue, displayText);
			this.items.Add(item);
			return item;
		}
	}
}
