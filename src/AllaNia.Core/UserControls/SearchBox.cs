using System.Windows.Controls;

namespace AllaNia.Core.UserControls
{
    /// <summary>
    /// A text box for a search: SearchText is what the user typed.
    /// </summary>
    public class SearchBox : TextBox
    {
        public string SearchText
        {
            get { return Text; }
        }
    }
}
