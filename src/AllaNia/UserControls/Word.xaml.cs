/*
 * A word tile for gap-filling exercises that shows text at a given font size. Its Rectangle
 * reports the tile's bounds in the coordinates of the main grid it was given, and it can show or
 * hide an underline. Correct answers are added as green TextBlocks in a row beside the word.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Animation;
using AllaNia.Core.Models;

namespace AllaNia.UserControls
{
    public partial class Word : UserControl
    {
        private readonly Grid _mainGrid;
        /// <summary>
        /// The GapFillingType this tile was built for, which lets callers match the tile to
        /// exercise data.
        /// </summary>
        public GapFillingType WordTag;
        /// <summary>
        /// Converts the tile's top-left corner into _mainGrid coordinates and combines it with the
        /// rendered size, so tiles placed in different containers can be compared in one coordinate
        /// space.
        /// </summary>
        public Rect Rectangle
        {
            get
            {
                var ustelNokta = this.TranslatePoint(new Point(0, 0), _mainGrid);
                return new Rect(ustelNokta.X,
                    ustelNokta.Y,
                    ActualWidth,
                    ActualHeight);
            }
        }
        public void SetColor(SolidColorBrush renk)
        {
            txtMetin.Foreground = renk;
        }
        /// <summary>
        /// Uses Hidden rather than Collapsed, so the underline keeps its layout space and the tile
        /// does not change size when it is hidden.
        /// </summary>
        public bool ShowLine
        {
            set => cizgi.Visibility = value ? Visibility.Visible : Visibility.Hidden;
        }
        public string Text
        {
            get => txtMetin.Text;
            set => txtMetin.Text = value;
        }

        public Word(GapFillingType kelimeTag, int fontsize, Grid anaGrid)
        {
            InitializeComponent();
            _mainGrid = anaGrid;
            WordTag = kelimeTag;
            txtMetin.FontSize = fontsize;
        }
        /// <summary>
        /// Plays the Storyboard1 resource when it can be found, and does nothing when it cannot.
        /// </summary>
        public void Esne()
        {
            var stry = this.TryFindResource("Storyboard1") as Storyboard;
            if (stry != null) stry.Begin();
        }
        /// <summary>
        /// Sets the answer's left margin to a quarter of the word's font size, truncated, so size
        /// 22 gives a 5-unit gap; each call appends one more TextBlock to the stack.
        /// </summary>
        public void AddTrueAnswer(string text)
        {
            TextBlock tb = new TextBlock()
            {
                FontFamily = new FontFamily("calibri"),
                FontSize = txtMetin.FontSize,
                Margin = new Thickness((int)(txtMetin.FontSize / 4), 0, 0, 0),
                Foreground = new SolidColorBrush(Color.FromRgb(111, 177, 44)),
                Text = text
            };
            stack.Children.Add(tb);
        }
    }
}
