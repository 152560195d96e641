/*
 * Hosts an AdvPlayer Windows Forms control inside grdPlayer and plays a copy of the given file. On
 * load, the file's bytes go through CommonService.Encrypt into a temp file with a random name,
 * which is then played. On unload, the player is stopped and released and that temp file is
 * deleted, with any error ignored.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using AllaNia.ADVPlayer;
using AllaNia.Core.Services;
using System.Windows.Threading;
using System.Windows.Forms.Integration;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Interaction logic for FlashPlayer.xaml
    /// </summary>
    public partial class FlashPlayer
    {
        AdvPlayer _player = new AdvPlayer();
        readonly string _flashFile;
        string _tempFlashFile = "";
        public FlashPlayer(string file)
        {
            InitializeComponent();
            _flashFile = file;
            Loaded += usrFlashPlayer_Loaded;
            Unloaded += usrFlashPlayer_Unloaded;
        }

        void usrFlashPlayer_Unloaded(object sender, RoutedEventArgs e)
        {
            try
            {
                _player.Stop();
                _player = null;
                grdPlayer.Children.Clear();
                File.Delete(_tempFlashFile);
            }
            catch (Exception)
            {
            }
        }

        void usrFlashPlayer_Loaded(object sender, RoutedEventArgs e)
        {

            try
            {
                grdPlayer.Children.Add(new WindowsFormsHost { Child = _player });
                // Lets queued work above Background priority, such as layout of the new host, run
                // before going on.
                Application.Current.Dispatcher.Invoke(DispatcherPriority.Background, new Action(delegate { }));


                // The 32-hex-digit name is appended to TempDirectory with no separator added.
                _tempFlashFile = CommonService.Paths.TempDirectory + Guid.NewGuid().ToString("N");
                File.WriteAllBytes(_tempFlashFile, CommonService.Encrypt(File.ReadAllBytes(_flashFile)));


                _player.Play(_tempFlashFile);
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E234");
            }
            finally
            {
                GC.Collect();
            }
        }
    }
}
