using System.Collections.ObjectModel;
using AllaNia.ViewModels.Core;

namespace AllaNia.ViewModels.Editor
{
    /// <summary>
    /// The shapes of one page.
    /// </summary>
    public class ContainerViewModel : ViewModelBase
    {
        private bool _isDirty;

        public ObservableCollection<IBaseShape> Shapes { get; } = new ObservableCollection<IBaseShape>();

        public bool IsDirty
        {
            get => _isDirty;
            set => Update(ref _isDirty, value);
        }

        public void MarkAsDirty(bool isDirty)
        {
            IsDirty = isDirty;
        }
    }

    /// <summary>
    /// The input of the page's view; Redraw repaints it.
    /// </summary>
    public class InputService
    {
        public System.Action Redraw { get; set; }
    }
}
