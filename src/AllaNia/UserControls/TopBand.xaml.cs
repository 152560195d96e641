/*
 * Wraps the top band's XAML initialisation and shows any exception it throws as an error dialog
 * instead of letting it propagate.
 */
using System;
using System.Windows.Controls;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class TopBand : UserControl
    {
        public TopBand()
        {
            try
            {
                InitializeComponent();
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata");
            }
        }
    }
}
