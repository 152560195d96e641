using System.Collections.ObjectModel;
using Avalonia;
using Avalonia.Media;
using AllaNia.Enums;
using AllaNia.ViewModels.Core;
using AllaNia.ViewModels.Editor;

namespace AllaNia.ViewModels.WhiteBoard
{
    /// <summary>
    /// One whiteboard or notes page: its tab, its background and what is drawn on it.
    /// </summary>
    public class PainterViewModel : ViewModelBase
    {
        private bool _isSelected;
        private BackgroundTypes _backgroundType;

        public PainterViewModel(string name, bool isMainTab)
        {
            Name = name;
            IsMainTab = isMainTab;
        }

        public string Name { get; }

        public bool IsMainTab { get; }

        public bool IsSelected
        {
            get => _isSelected;
            set => Update(ref _isSelected, value);
        }

        public BackgroundTypes BackgroundType
        {
            get => _backgroundType;
            set => Update(ref _backgroundType, value);
        }

        public ContainerViewModel CurrentContainer { get; } = new ContainerViewModel();

        public InputService InputService { get; } = new InputService();
    }

    /// <summary>
    /// A freehand line drawn with one pen colour and thickness.
    /// </summary>
    public class PainterStroke : IBaseShape
    {
        public Color Color { get; set; }
        public double Thickness { get; set; }
        public ObservableCollection<Point> Points { get; } = new ObservableCollection<Point>();
    }
}
