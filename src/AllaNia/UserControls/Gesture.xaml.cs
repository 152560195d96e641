/*
 * Shows the image at a given path in imgBoslukDoldurma once loaded, and keeps the PlacedElement it
 * was created for in SenderElement.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Media.Imaging;
using System.Windows.Threading;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class Gesture
    {
        public PlacedElement SenderElement;
        readonly string _imgPath;

        public Gesture(string imgUri, PlacedElement senderEleman)
        {
            try
            {
                InitializeComponent();
                _imgPath = imgUri;
                SenderElement = senderEleman;
                Loaded += UsrGesture_Loaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E567");
            }
        }

        void UsrGesture_Loaded(object sender, RoutedEventArgs e)
        {
            // A missing file leaves the image empty and shows no message.
            if (!File.Exists(_imgPath))
                return;

            using (var ms = new MemoryStream(File.ReadAllBytes(_imgPath)))
            {
                // OnLoad decodes the whole image here, so the stream can be disposed when the
                // using block ends.
                imgBoslukDoldurma.Source = BitmapFrame.Create(ms, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
                Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate { }));

            }
        }
    }
}
