/*
 * A paged, searchable table of contents for a BookModel. On Loaded it flattens the book's units
 * and their nested extras into one list of ContentsPageText entries. ShowPart then puts one slice
 * of ten entries into the panel, chosen by the scrollbar or the mouse wheel. A search replaces the
 * filtered list and resets paging to the first part. A click on an entry raises PageThumbClicked
 * with that entry's page number, and the close button raises it with -1.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Services;
using AllaNia.Core.Models;
using AllaNia.Core.Events;
using AllaNia.Core.UserControls;

namespace AllaNia.UserControls
{
    public partial class ContentsText : UserControl
    {
        /// <summary>
        /// Every entry, in outline order. It is built once on Loaded and never filtered in place.
        /// </summary>
        private readonly List<ContentsPageText> _allContents = new List<ContentsPageText>();
        /// <summary>
        /// The entries that paging reads from. It is either the same list as _allContents or a new
        /// list from the last search.
        /// </summary>
        private List<ContentsPageText> _filteredContents = new List<ContentsPageText>();

        private int _partNow;
        private int _partCount;
        private readonly BookModel _book;
        private const int ContentListCount = 10;
        public event PageClickedEventHandler PageThumbClicked;

        public ContentsText(BookModel book)
        {
            try
            {
                InitializeComponent();
                _book = book;
                Loaded += contentsOnlyText_Loaded;
                MouseWheel += contentsText_MouseWheel;
            }
            catch (Exception ex)
            {
                // Construction errors are shown to the user instead of being thrown.
                CommonService.ShowMessage(ex.Message, "", "E534");
            }
        }

        private void contentsText_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            // A positive delta (wheel up) moves to the previous part and a negative one to the
            // next. It is clamped to the range 0 to _partCount - 1.
            if (e.Delta > 0)
            {
                if (_partNow > 0) _partNow--;
            }
            else
            {
                if (_partNow < _partCount - 1)
                    _partNow++;
            }
            scrllPage.Value = _partNow;
            ShowPart(_partNow);
        }

        private void contentsOnlyText_Loaded(object sender, RoutedEventArgs e)
        {
            AppSettingsModel.SetBg(brdCerceve);

            LoadContents();

            // Part count is a ceiling division. With 23 entries, 23 / 10 = 2, and 2 * 10 < 23, so
            // there are 3 parts and the scrollbar runs from 0 to 2.
            _partCount = _allContents.Count / ContentListCount;
            if (_partCount * ContentListCount < _allContents.Count) _partCount++;
            scrllPage.Maximum = _partCount - 1;
            // Before any search, paging shows the full list.
            _filteredContents = _allContents;
            ShowPart(0);
        }

        private void scrllPage_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            ShowPart((int)scrllPage.Value);
        }

        private void ShowPart(int partNo)
        {
            // Clearing first matters because a WPF element can have only one parent, and the same
            // entry objects are added again on every page change.
            ClearContents();
            _partNow = partNo;
            var startId = partNo * ContentListCount;
            // For part 2 of 23 entries, startId is 20 and endId is 29, clamped to 22. With no
            // entries, endId becomes -1 and nothing is added.
            var endId = startId + (ContentListCount - 1);
            if (endId > _filteredContents.Count - 1)
                endId = _filteredContents.Count - 1;
            for (var i = startId; i <= endId; i++)
            {
                pnlContents.Children.Add(_filteredContents[i]);
            }
        }

        private void LoadContents()
        {
            pnlContents.Children.Clear();

            // Each unit becomes a main entry and is followed directly by its nested extras, so the
            // flat list keeps the book's depth-first order.
            foreach (var englsihBookContent in _book.Content.Units)
            {
                var ucPage = new ContentsPageText(englsihBookContent.Page, englsihBookContent.Title, true);
                ucPage.MouseDown += thumb_MouseDown;
                ucPage.Margin = new Thickness(3);
                _allContents.Add(ucPage);
                FillInner(englsihBookContent.ExtrasContent, 10);
            }
        }

        /// <summary>
        /// Adds sub entries recursively. The left margin grows by 5 per level, so first-level
        /// extras sit at 10 and their children at 15.
        /// </summary>
        private void FillInner(List<EnglsihBookContent> contents, double margLeft)
        {
            if (contents == null || !contents.Any()) return;

            foreach (var englsihBookContent in contents)
            {
                var ucPage = new ContentsPageText(englsihBookContent.Page, englsihBookContent.Title, false);
                ucPage.MouseDown += thumb_MouseDown;
                ucPage.Margin = new Thickness(margLeft, 3, 3, 3);
                _allContents.Add(ucPage);
                FillInner(englsihBookContent.ExtrasContent, margLeft + 5);
            }
        }

        private void thumb_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Passes the clicked entry's page number to the subscribers.
            PageThumbClicked?.Invoke(this, ((ContentsPageText)sender).PageNumber);
        }

        private void ClearContents()
        {
            pnlContents.Children.Clear();
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            // Uses -1 in place of a page number to report closing.
            PageThumbClicked?.Invoke(this, -1);
        }

        private void grdMain_MouseDown(object sender, MouseButtonEventArgs e)
        {
        }

        private void SearchBox_OnSearch(object sender, RoutedEventArgs e)
        {
            var filter = ((SearchBox) sender).SearchText;
            // This is a case-insensitive substring match on the entry title, so an empty filter
            // matches every entry. The ToList creates a new list, so _allContents is left
            // unchanged.
            _filteredContents = _allContents.Where(c => c.PageText.ToLowerInvariant().Contains(filter.ToLowerInvariant())).ToList();
            _partCount = _filteredContents.Count / ContentListCount;
            if (_partCount * ContentListCount < _filteredContents.Count) _partCount++;
            scrllPage.Maximum = _partCount - 1;
            scrllPage.Value = 0;
            ShowPart(0);
        }
    }
}
