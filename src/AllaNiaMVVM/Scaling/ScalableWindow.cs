using System;
using Avalonia.Controls;
using Avalonia.Input;

namespace AllaNia.Scaling
{
    /// <summary>
    /// A window whose content ScalingProvider scales to the screen; the subclass raises the resize
    /// events from its corner handle.
    /// </summary>
    public abstract class ScalableWindow : Window
    {
        protected ScalableWindow()
        {
            ScalingProvider.Register(this);
        }

        public abstract event EventHandler<PointerPressedEventArgs> BeginResize;
        public abstract event EventHandler<PointerEventArgs> Resize;
        public abstract event EventHandler<PointerReleasedEventArgs> EndResize;
    }
}
