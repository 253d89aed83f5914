namespace Infragistics.Win
{
	/// <summary>
	/// An item of a list: a data value and the text shown for it.
	/// </summary>
	public class ValueListItem
	{
		/// <summary>
		/// Creates the item.
		/// </summary>
		/// <param name="dataValue">The value the item stands for.</param>
		/// <param name="displayText">The text shown.</param>
		public ValueListItem(object dataValue, string displayText)
		{
			this.DataValue = dataValue;
			this.DisplayText = displayText;
		}

		/// <summary>
		/// The value the item stands for.
		/// </summary>
		public object DataValue { get; private set; }

		/// <summary>
		/// The text shown.
		/// </summary>
		public string DisplayText { get; private set; }

		/// <summary>
		/// The text shown, which the list displays.
		/// </summary>
		public override string ToString()
		{
			return this.DisplayText;
		}
	}
}
