/*
 * Keeps a button together with two images for its active and passive look.
 */
using Avalonia.Controls;

namespace AllaNia.Models
{
    public class ButtonImage
    {
        public Button Button;
        public Image ActiveImage;
        public Image PassiveImage;
    }
}
