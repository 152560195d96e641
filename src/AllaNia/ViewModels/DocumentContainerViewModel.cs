using System.Collections.ObjectModel;
using System.Linq;
using AllaNia.ViewModels.WhiteBoard;

namespace AllaNia.ViewModels
{
    /// <summary>
    /// The whiteboard pages and the notes pages, and the page on screen.
    /// </summary>
    public class DocumentContainerViewModel : ViewModelBase
    {
        private PainterViewModel _containerView;

        public ObservableCollection<PainterViewModel> ContainerViews { get; } = new ObservableCollection<PainterViewModel>();

        public ObservableCollection<PainterViewModel> Notes { get; } = new ObservableCollection<PainterViewModel>();

        /// <summary>
        /// The drawing layer over the book page, the page on screen in book mode.
        /// </summary>
        public PainterViewModel BookPage { get; } = new PainterViewModel("Kitap", true);

        public DocumentContainerViewModel()
        {
            ContainerView = BookPage;
        }

        /// <summary>
        /// The page on screen. The whiteboard's and the notes' tab strips both bind to it, so the
        /// one that does not hold the page can't clear it.
        /// </summary>
        public PainterViewModel ContainerView
        {
            get => _containerView;
            set
            {
                if (value == null)
                    return;
                if (_containerView != null)
                    _containerView.IsSelected = false;
                value.IsSelected = true;
                Update(ref _containerView, value);
            }
        }

        public void SelectNote()
        {
            ContainerView = Notes.Contains(ContainerView) ? ContainerView : Notes.LastOrDefault();
        }

        public void SelectPage(bool isWhiteBoard)
        {
            if (isWhiteBoard)
                ContainerView = ContainerViews.Contains(ContainerView) ? ContainerView : ContainerViews.LastOrDefault();
            else
                ContainerView = BookPage;
        }
    }
}
