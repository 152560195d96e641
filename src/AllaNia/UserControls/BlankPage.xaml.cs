/*
 * Keeps an ordered list of page settings for a blank drawing surface, tracks which page is shown,
 * and turns toolbar clicks into events that a host handles to save, load, restyle, add or delete
 * canvases. The control holds no drawings itself; it only passes file names, indices and settings
 * objects outward. Every change of the shown page goes through BlankPageIndexNow, whose setter
 * first raises SaveDrawing for the page being left. Navigation, adding and removing therefore all
 * save before the host loads the next page. The list starts with one page and RemoveBlankPage
 * refills it when emptied.
 */
using AllaNia.Core;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Controls;

namespace AllaNia.UserControls;

public partial class BlankPage
{
    /// <summary>
    /// Position of the shown page in BlankPageList. Only RemoveBlankPage writes it directly, and
    /// only where the save in the BlankPageIndexNow setter must be skipped.
    /// </summary>
    private int _currentIndex;

    // nesnelerimizi tanımlıyoruz
    public List<BlankPageSettings> BlankPageList;

    public event CloseObjectEventDelegate BlankPageeIsClosedEventHandler;
    public event BackgroundIsChangedEventHandler AddBlankPageEventHandler;
    public event BackgroundIsChangedEventHandler BackgroundIsChanged;
    public event BackgroundIsChangedEventHandler LoadPageEventHandler;
    /// <summary>
    /// SaveDrawing is raised on every page switch with the page's DrawingFileName and index;
    /// SavePage carries the same arguments but only from the save button.
    /// </summary>
    public event SaveDrawingEventHandler SaveDrawing;
    public event SaveDrawingEventHandler SavePage;
    public event LoadSavedPageEventHandler LoadSavedPage;
    public event SaveDrawingEventHandler DeletePage;

    public int BlankPageIndexNow
    {
        get => _currentIndex;
        set
        {
            // Saves the page being left before switching, even when the new value equals the old.
            // After RemoveBlankPage moves _currentIndex to the old count, this check fails, so no
            // save is raised for the removed page.
            if (BlankPageList.Count > _currentIndex)
            {
                SaveDrawing?.Invoke(BlankPageList[_currentIndex].DrawingFileName, _currentIndex);
            }
            _currentIndex = value;
            // Shown one-based: index 1 of 3 pages reads "2/3".
            txtSayfaNow.Text = _currentIndex + 1 + "/" + BlankPageList.Count;
        }
    }

    public BlankPage()
    {
        InitializeComponent();

        // Sets a shared flag in CommonService to record that a blank page control is open.
        CommonService.EmptyPageIsOpen = true;

        // Starts with one page so that index 0 is valid before any button is pressed.
        BlankPageList =
        [
            new()
            { 
                LineBreak = Breaks.Normal, 
                BackgroundType = BackgroundTypes.Null,
                DrawingFileName = CommonService.GetGuid()
            }
        ];
        AppSettingsModel.SetBg(brdtestTool);
    }

    private void btnCloseBlankPage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageeIsClosedEventHandler?.Invoke(this);
    }

    private void btnAddBlankPage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        var blankPageSetting = new BlankPageSettings() {LineBreak = Breaks.Normal,DrawingFileName = CommonService.GetGuid(),BackgroundType = BackgroundTypes.Null};
        AddBlankPage(blankPageSetting);
        
    }

    public void AddBlankPage(BlankPageSettings pageSettings)
    {
        BlankPageList.Add(pageSettings);
        // Goes through the setter so the page being left is saved before AddBlankPageEventHandler
        // announces the new one. IndexOf returns the first position, so a settings object already
        // in the list is selected at its earlier place.
        BlankPageIndexNow = BlankPageList.IndexOf(pageSettings);
        AddBlankPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
    }

    public void RemoveBlankPage(string drawingFileName)
    {
        // Matches either name because btnDeletePage_Click sends SavedDrawingFileName when it is
        // set and DrawingFileName otherwise.
        var pageSettings = BlankPageList.FirstOrDefault(c => c.SavedDrawingFileName == drawingFileName || c.DrawingFileName == drawingFileName);

        var index = _currentIndex;
        // When the shown page is removed, move the index past the end so the setter does not
        // save the canvas under the page that takes its place.
        if (BlankPageList.IndexOf(pageSettings) == index) _currentIndex = BlankPageList.Count;

        BlankPageList.Remove(pageSettings);

        // Moves to the page before the one that was shown, using the old index. Example: with
        // three pages, index 2 shown and removed, _currentIndex becomes 3 and two pages remain.
        // Since 2 is not greater than 3, nothing is saved; the index becomes 1 and page 1 is
        // loaded.
        if (index > 0)
        {
            BlankPageIndexNow = index - 1;
            LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
        }
        else if (BlankPageList.Count > 0)
        {
            BlankPageIndexNow = 0;
            LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
        }
        else
        {
            // The list is empty here, and adding a fresh page keeps at least one page. When the
            // removed page was the shown one, _currentIndex still points past the end, so the
            // setter inside AddBlankPage raises no save.
            var blankPageSetting = new BlankPageSettings() { LineBreak = Breaks.Normal, DrawingFileName = CommonService.GetGuid(), BackgroundType = BackgroundTypes.Null };
            AddBlankPage(blankPageSetting);
        }
    }

    private void btnDottedPage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        // Each background and spacing button changes the shown page's settings object in place and
        // hands that same object to BackgroundIsChanged.
        BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Dotted;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnBlankPage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Null;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnAralikDar_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].LineBreak = Breaks.Narrow;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnAralikNormal_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].LineBreak = Breaks.Normal;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnAralikGenis_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].LineBreak = Breaks.Wide;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnSquaredPaper_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Squared;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnIzometrik_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Izometrik;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnSatirCizgili_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Lined;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }
    private void btnMusicPage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        BlankPageList[_currentIndex].BackgroundType = BackgroundTypes.Music;
        BackgroundIsChanged?.Invoke(BlankPageList[_currentIndex]);
    }

    private void btnPrevious_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        // Already at the first page, so nothing is switched or saved.
        if (BlankPageIndexNow <= 0) return;

        // The setter saves the current page before LoadPageEventHandler is given the previous one.
        BlankPageIndexNow = BlankPageIndexNow - 1;
        LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);
    }

    private void btnNext_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        // Already at the last page; stepping further would index past the list.
        if (BlankPageIndexNow >= BlankPageList.Count - 1) return;

        BlankPageIndexNow = BlankPageIndexNow + 1;
        LoadPageEventHandler?.Invoke(BlankPageList[BlankPageIndexNow]);

    }

    private void btnSavePage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        SavePage?.Invoke(BlankPageList[_currentIndex].DrawingFileName, _currentIndex);
    }

    private void btnLoadSavedPage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        // Passes only the index, not a file name.
        LoadSavedPage?.Invoke(_currentIndex);
    }

    private void btnDeletePage_Click(object sender, System.Windows.RoutedEventArgs e)
    {
        // Prefers SavedDrawingFileName when it is set; RemoveBlankPage accepts either name.
        DeletePage?.Invoke(
            BlankPageList[_currentIndex].SavedDrawingFileName != null ?
            BlankPageList[_currentIndex].SavedDrawingFileName :
            BlankPageList[_currentIndex].DrawingFileName, _currentIndex);
    }
}
