using AllaNia.Core.Models;
using System.Windows.Controls;

namespace AllaNia.UserControls;

/// <summary>
/// Interaction logic for Brackets.xaml
/// </summary>
    public partial class Brackets
{
    /// <summary>
    /// Marker shape and handle are defined entirely in the XAML.
    /// </summary>
    public Brackets()
    {
        InitializeComponent();
    }
}
