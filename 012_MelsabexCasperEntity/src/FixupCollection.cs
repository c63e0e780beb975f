/*
 * Observable collection that silently skips inserting an item it already holds.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace Melsabex.Casper.Entity
{
    public class FixupCollection<T> : ObservableCollection<T>
    {
        #region Overrides

        /// <summary>
        /// Removes from a copy, one Remove per item, so each raises its own change event.
        /// </summary>
        protected override void ClearItems()
        {
            new List<T>(this).ForEach(t => Remove(t));
        }

        protected override void InsertItem(int index, T item)
        {
            // Contains compares by Equals.
            if (!Contains(item))
                base.InsertItem(index, item);
        }

        #endregion
    }
}
