/*
 * Event data carrying one selected item of any type.
 */
using System;

namespace Desktop.Themes.ExplorerTheme
{
    public class ItemSelectedEventArgs<T> : EventArgs
    {

        private T item;

        public ItemSelectedEventArgs(T item)
        {
            // For a value type T this comparison is always false, so only null references are
            // refused.
            if (item == null)
            {
                throw new ArgumentNullException("item");
            }

            this.item = item;
        }

        public T Item
        {
            get { return item; }
        }

        public override string ToString()
        {
            return item.ToString();
        }
    }
}
