using System.Collections;

namespace Infragistics.Shared
{
	/// <summary>
	/// Base class for the typed enumerators of the collections: walks the list handed to its
	/// constructor by position.
	/// </summary>
	public abstract class DisposableObjectEnumeratorBase : IEnumerator
	{
		#region Private Vars

		private IList list;
		private int position = -1;

		#endregion Private Vars

		#region Constructor

		/// <summary>
		/// Creates an enumerator over the items of the list.
		/// </summary>
		/// <param name="list">The collection to enumerate.</param>
		protected DisposableObjectEnumeratorBase(IList list)
		{
			this.list = list;
		}

		#endregion Constructor

		#region IEnumerator

		/// <summary>
		/// Returns the item at the current position.
		/// </summary>
		public object Current
		{
			get
			{
				return this.list[this.position];
			}
		}

		/// <summary>
		/// Moves to the next item; returns false past the last one.
		/// </summary>
		public bool MoveNext()
		{
			this.position++;
			return this.position < this.list.Count;
		}

		/// <summary>
		/// Moves back to before the first item.
		/// </summary>
		public void Reset()
		{
			this.position = -1;
		}

		#endregion IEnumerator
	}
}
