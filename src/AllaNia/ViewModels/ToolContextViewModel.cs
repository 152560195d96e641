/*
 * Creates the book, screen, page container and navigation view models once, and keeps the current
 * tool and cursor. The board-mode switch and the page methods manage the whiteboard and notes page
 * lists in DocumentContainer: they create pages on demand and move the selection through
 * ContainerView.
 */
using System;
using Avalonia.Input;
using AllaNia.Enums;
using AllaNia.Models;
using AllaNia.Tools;
using AllaNia.ViewModels.WhiteBoard;

namespace AllaNia.ViewModels
{
    /// <summary>
    /// The root view model of the main window (App.ToolContext).
    /// </summary>
    public class ToolContextViewModel : ViewModelBase
    {
        private Cursor _currentCursor = Cursor.Default;
        /// <summary>
        /// Drawing starts with the pen tool.
        /// </summary>
        private string _currentTool = ToolNames.Pen;

        public BookViewModel CurrentBook { get; } = new BookViewModel();

        public ScreenManagerViewModel ScreenManager { get; } = new ScreenManagerViewModel();

        public DocumentContainerViewModel DocumentContainer { get; } = new DocumentContainerViewModel();

        public NavigationViewModel AllaNiaNavigation { get; } = new NavigationViewModel();

        public Cursor CurrentCursor
        {
            get => _currentCursor;
            set => Update(ref _currentCursor, value);
        }

        /// <summary>
        /// The drawing tool; "None" stops drawing on the pages.
        /// </summary>
        public string CurrentTool
        {
            get => _currentTool;
            set => Update(ref _currentTool, value);
        }

        public void SetTool(string tool)
        {
            CurrentTool = tool;
        }

        /// <summary>
        /// Removes the drawings of the page on screen.
        /// </summary>
        public void ClearScreen()
        {
            // Clearing the shape list raises CollectionChanged, which the page's view uses to
            // repaint. Nothing happens when no page is shown.
            DocumentContainer.ContainerView?.CurrentContainer.Shapes.Clear();
        }

        /// <summary>
        /// Switches between the book and the whiteboard; the whiteboard opens with one page.
        /// </summary>
        public void ChangeBoardMode()
        {
            ScreenManager.IsWhiteBoard = !ScreenManager.IsWhiteBoard;
            // The enum value goes to ChangeScreenMode, which parses its text again; leaving test
            // or crop mode there also closes that work on the book.
            ScreenManager.ChangeScreenMode(ScreenManager.IsWhiteBoard ? ScreenMode.WhiteBoard : ScreenMode.BookPage);
            if (ScreenManager.IsWhiteBoard)
            {
                ScreenManager.HomeIsVisible = false;
                // The first switch to the whiteboard creates and selects page one; later switches
                // reselect a whiteboard page.
                if (DocumentContainer.ContainerViews.Count == 0)
                    AddWhiteBoardPage(true);
                else
                    DocumentContainer.SelectPage(true);
            }
            else
            {
                DocumentContainer.SelectPage(false);
                // Back on the book, the tool returns to the pen.
                SetTool(ToolNames.Pen);
            }
        }

        public void AddWhiteBoardPage(object select)
        {
            // Pages are named from the count plus one, so the third page added is "Sayfa 3". Only
            // the page added to an empty list becomes the main tab.
            var page = new PainterViewModel($"Sayfa {DocumentContainer.ContainerViews.Count + 1}", DocumentContainer.ContainerViews.Count == 0);
            DocumentContainer.ContainerViews.Add(page);
            // Convert.ToBoolean lets the parameter be either a bool or a binding string such as
            // "True".
            if (Convert.ToBoolean(select))
                DocumentContainer.ContainerView = page;
        }

        /// <summary>
        /// Removes the whiteboard page on screen; the first page stays.
        /// </summary>
        public void RemoveWhiteBoardPage()
        {
            var page = DocumentContainer.ContainerView;
            // The main tab is never removed. It is added first and stays at index 0, so a removed
            // page always has a page before it.
            if (page == null || page.IsMainTab || !DocumentContainer.ContainerViews.Contains(page))
                return;
            var index = DocumentContainer.ContainerViews.IndexOf(page);
            DocumentContainer.ContainerViews.Remove(page);
            // The selection moves to the page just before the removed one.
            DocumentContainer.ContainerView = DocumentContainer.ContainerViews[index - 1];
        }

        /// <summary>
        /// Adds a notes page, up to AppSettingsModel.NoteLimit pages.
        /// </summary>
        public void AddNotePage(object select)
        {
            // At the limit the call does nothing, and the selection stays as it is.
            if (DocumentContainer.Notes.Count >= AppSettingsModel.NoteLimit)
                return;
            var page = new PainterViewModel($"Not {DocumentContainer.Notes.Count + 1}", DocumentContainer.Notes.Count == 0);
            DocumentContainer.Notes.Add(page);
            if (Convert.ToBoolean(select))
                DocumentContainer.ContainerView = page;
        }
    }
}
