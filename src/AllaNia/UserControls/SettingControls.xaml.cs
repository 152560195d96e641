/*
 * Lets the user pick a light or dark toolbox theme, toggle automatic toolbox transparency and
 * choose single, double or half page display. Each choice is written to static settings in
 * AppSettingsModel and CommonService. On Loaded the panel reapplies its background and highlights
 * the current display mode, so it reflects the shared settings as they stand when shown. Theme
 * picks notify listeners through ColorThemeSelected after restyling. Display mode picks raise no
 * event; they only update shared state and the highlight.
 */
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AllaNia.UserControls;

/// <summary>
/// Interaction logic for SettingControls.xaml
/// </summary>
public partial class SettingControls : UserControl
{
    // nesnelerimizi tanımlıyoruz
    public event ColorThemeSelectedEventHandler ColorThemeSelected;

    public SettingControls()
    {
        InitializeComponent();
        // Initial styling runs on Loaded, so it uses the shared settings current at display time
        // rather than at construction.
        Loaded += settingControls_Loaded;
    }

    private void settingControls_Loaded(object sender, RoutedEventArgs e)
    {
        SetThemeColorSettings();
        PageDisplayTypeSettings();
        AppSettingsModel.SetBg(brdBackground);
    }

    private void imgLightTheme_MouseDown(object sender, MouseButtonEventArgs e)
    {
        // ColorThemeSelected is raised last, after the shared flag and this panel's background are
        // updated.
        AppSettingsModel.DarkToolBox = false;
        AppSettingsModel.SetBg(brdBackground);
        SetThemeColorSettings();
        ColorThemeSelected?.Invoke();
    }

    private void imgDarkTheme_MouseDown(object sender, MouseButtonEventArgs e)
    {
        AppSettingsModel.DarkToolBox = true;
        AppSettingsModel.SetBg(brdBackground);
        SetThemeColorSettings();
        ColorThemeSelected?.Invoke();
    }

    private void SetThemeColorSettings()
    {
    }

    private void imgAutoTransparency_MouseDown(object sender, MouseButtonEventArgs e)
    {
        // Flips the shared flag, so each click alternates it.
        AppSettingsModel.AutoTransparencyToolBox = !AppSettingsModel.AutoTransparencyToolBox;
        SetAutoTransparency();
    }

    private void SetAutoTransparency()
    {
    }

    private void PageDisplayTypeSettings()
    {
        // Exactly one of the three paths gets ActiveButtonColor: the one matching
        // CommonService.PageDisplayType. Any other enum value throws ArgumentOutOfRangeException.
        switch (CommonService.PageDisplayType)
        {
            case PageDisplayType.Single:
                pathDouble.Fill = AppSettingsModel.DefaultButtonColor;
                pathSingle.Fill = AppSettingsModel.ActiveButtonColor;
                pathHalf.Fill = AppSettingsModel.DefaultButtonColor;
                break;

            case PageDisplayType.Double:
                pathDouble.Fill = AppSettingsModel.ActiveButtonColor;
                pathSingle.Fill = AppSettingsModel.DefaultButtonColor;
                pathHalf.Fill = AppSettingsModel.DefaultButtonColor;
                break;

            case PageDisplayType.SingleHalf:
                pathDouble.Fill = AppSettingsModel.DefaultButtonColor;
                pathSingle.Fill = AppSettingsModel.DefaultButtonColor;
                pathHalf.Fill = AppSettingsModel.ActiveButtonColor;
                break;

            default:
                throw new ArgumentOutOfRangeException();
        }
    }
    private void btnDoublePageDisplay_MouseDown(object sender, MouseButtonEventArgs e)
    {
        // Records the mode being left before switching. When the same button is pressed again,
        // both values become equal.
        CommonService.PreviousPageDisplayType = CommonService.PageDisplayType;

        CommonService.PageDisplayType = PageDisplayType.Double;

        PageDisplayTypeSettings();
    }

    private void btnSinglePageDisplay_MouseDown(object sender, MouseButtonEventArgs e)
    {
        CommonService.PreviousPageDisplayType = CommonService.PageDisplayType;

        CommonService.PageDisplayType = PageDisplayType.Single;

        PageDisplayTypeSettings();
    }

    private void btnHalfPageDisplay_MouseDown(object sender, MouseButtonEventArgs e)
    {
        CommonService.PreviousPageDisplayType = CommonService.PageDisplayType;

        CommonService.PageDisplayType = PageDisplayType.SingleHalf;

        PageDisplayTypeSettings();
    }
}
