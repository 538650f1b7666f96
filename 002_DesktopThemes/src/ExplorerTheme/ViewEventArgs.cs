/*
 * Event data carrying one navigator child view.
 */
using System;

namespace Desktop.Themes.ExplorerTheme
{
    public class ViewEventArgs : EventArgs
    {

        private OutlookNavigatorChildView view;

        public ViewEventArgs(OutlookNavigatorChildView view)
        {
            // Refusing null here means View never returns null and ToString can call the view's
            // own ToString without a check.
            if (view == null)
            {
                throw new ArgumentNullException("view");
            }

            this.view = view;
        }

        public OutlookNavigatorChildView View
        {
            get { return view; }
        }

        public override string ToString()
        {
            return view.ToString();
        }
    }

}
