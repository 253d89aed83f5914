using System.Collections.Generic;

namespace Infragistics.Win
{
	/// <summary>
	/// The buttons on one side of an editor.
	/// </summary>
	public class EditorButtonsCollection : List<EditorButtonBase>
	{
	}
}
