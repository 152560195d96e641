using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media.Imaging;
using AllaNia.Services;
using System.Runtime;

namespace AllaNia.Views.Help
{
    public partial class HelpPageView : UserControl
    {

    }
}
