/*
 * User control whose content is built from its matching XAML markup.
 */
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using AllaNia.Models;

namespace AllaNia.Views.UserControls
{
  public class NumPad : UserControl
  {
    public NumPad()
    {
      this.InitializeComponent();
    }

    /// <summary>
    /// Runs in the constructor, so child controls exist once construction ends.
    /// </summary>
    private void InitializeComponent()
    {
      AvaloniaXamlLoader.Load(this);
    }
  }
}
