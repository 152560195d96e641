/*
 * Holds the main view's screen mode and the on/off state of its overlays as bindable properties,
 * and each toggle method flips one flag. The notes and mode changes also reach into
 * App.ToolContext to switch the page shown or to close the test and crop work on the current book,
 * so they need that root view model to exist already. ChangeNotesVisibility remembers the mode it
 * replaced, so closing the notes returns there.
 */
using System;
using AllaNia.Enums;

namespace AllaNia.ViewModels
{
    /// <summary>
    /// Which screen and which overlays of the main view are shown.
    /// </summary>
    public class ScreenManagerViewModel : ViewModelBase
    {
        private bool _homeIsVisible;
        private bool _isWhiteBoard;
        private ScreenMode _screenMode = ScreenMode.BookPage;
        /// <summary>
        /// The mode to restore when the notes close; it is set only when the notes open.
        /// </summary>
        private ScreenMode _modeBeforeNotes = ScreenMode.BookPage;
        private bool _bookContentsIsVisible;
        private bool _helpIsVisible;
        private bool _numpadIsVisible;
        private bool _leftToolsIsVisible;

        public bool HomeIsVisible
        {
            get => _homeIsVisible;
            set => Update(ref _homeIsVisible, value);
        }

        public bool IsWhiteBoard
        {
            get => _isWhiteBoard;
            set => Update(ref _isWhiteBoard, value);
        }

        public ScreenMode ScreenMode
        {
            get => _screenMode;
            set => Update(ref _screenMode, value);
        }

        public bool BookContentsIsVisible
        {
            get => _bookContentsIsVisible;
            set => Update(ref _bookContentsIsVisible, value);
        }

        public bool HelpIsVisible
        {
            get => _helpIsVisible;
            set => Update(ref _helpIsVisible, value);
        }

        public bool NumpadIsVisible
        {
            get => _numpadIsVisible;
            set => Update(ref _numpadIsVisible, value);
        }

        public bool LeftToolsIsVisible
        {
            get => _leftToolsIsVisible;
            set => Update(ref _leftToolsIsVisible, value);
        }

        public void ChangeHomeVisibility()
        {
            HomeIsVisible = !HomeIsVisible;
        }

        public void ChangeBookContentVisibility()
        {
            BookContentsIsVisible = !BookContentsIsVisible;
        }

        public void ChangeHelpVisibility()
        {
            HelpIsVisible = !HelpIsVisible;
        }

        public void ChangeNumpadVisibility()
        {
            NumpadIsVisible = !NumpadIsVisible;
        }

        public void ChangeLeftToolsVisibility()
        {
            LeftToolsIsVisible = !LeftToolsIsVisible;
        }

        /// <summary>
        /// Opens the notes over the current screen, or closes them back to it.
        /// </summary>
        public void ChangeNotesVisibility()
        {
            // Closing the notes goes back to the saved mode and reselects a whiteboard or a book
            // page, depending on IsWhiteBoard.
            if (ScreenMode == ScreenMode.Notes)
            {
                ScreenMode = _modeBeforeNotes;
                App.ToolContext.DocumentContainer.SelectPage(IsWhiteBoard);
            }
            else
            {
                _modeBeforeNotes = ScreenMode;
                ScreenMode = ScreenMode.Notes;
                // The first opening creates and selects the first notes page; later openings
                // reselect an existing note.
                if (App.ToolContext.DocumentContainer.Notes.Count == 0)
                    App.ToolContext.AddNotePage(true);
                else
                    App.ToolContext.DocumentContainer.SelectNote();
            }
        }

        /// <summary>
        /// Leaving the test or the crop screen closes it on the book canvas.
        /// </summary>
        public void ChangeScreenMode(object parameter)
        {
            // The parameter is parsed from its text, so both an enum value and a binding string
            // such as "Crop" work; a name outside ScreenMode makes Enum.Parse throw.
            var screenMode = Enum.Parse<ScreenMode>(parameter.ToString());
            var oldMode = ScreenMode;
            ScreenMode = screenMode;
            // The close calls run only when a mode is left, not when the same mode is chosen
            // again; the new mode is already set when they run.
            if (oldMode == ScreenMode.Test && screenMode != ScreenMode.Test)
                App.ToolContext.CurrentBook.CloseTest();
            if (oldMode == ScreenMode.Crop && screenMode != ScreenMode.Crop)
                App.ToolContext.CurrentBook.CloseCrop();
        }

        /// <summary>
        /// Sets the background of the page on screen.
        /// </summary>
        public void ChangeBg(object parameter)
        {
            var backgroundType = Enum.Parse<BackgroundTypes>(parameter.ToString());
            // With no page on screen, the chosen background is dropped.
            var page = App.ToolContext.DocumentContainer.ContainerView;
            if (page != null)
                page.BackgroundType = backgroundType;
        }
    }
}
