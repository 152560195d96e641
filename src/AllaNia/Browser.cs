/*
 * Hosts a browser control that shows either a URL passed in directly or a page named by an
 * ActivitySource. The address is worked out only when the control is loaded, and it is cleared on
 * unload. Failures are reported through CommonService.ShowMessage, with a short code for each
 * place they can occur.
 */
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.Windows;
using System.Windows.Controls;

namespace AllaNia
{
    public partial class Browser
    {

        private readonly bool _uriCommited;
        private readonly ActivitySource _element;
        private readonly string _url;
        
        /// <summary>
        /// Leaves _uriCommited false, so loading takes the source from the element's Content.
        /// </summary>
        public Browser(ActivitySource elemanTag)
        {
            InitializeComponent();
            _element = elemanTag;
            Loaded += usrWeb_Loaded;
            Unloaded += usrWeb_Unloaded;
        }
        public Browser(string url)
        {
            try
            {
                InitializeComponent();
                _url = url;
                // Marks that _url is used on load; _element stays null on this path, so the load
                // handler must test this flag before touching the element.
                _uriCommited = true;
                Loaded += usrWeb_Loaded;
                Unloaded += usrWeb_Unloaded;
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "BW33");
            }
        }

        private void usrWeb_Unloaded(object sender, RoutedEventArgs e)
        {
            // Clearing Source on unload drops the displayed page; the next Loaded event sets it
            // again from the stored fields.
            browser.Source = null;
        }

        private void usrWeb_Loaded(object sender, RoutedEventArgs e)
        {
            try
            {
                if (_uriCommited)
                {
                    OpenUrl(_url);
                }
                else if (_element.Content.StartsWith("http"))
                {
                    // Content beginning with "http" is taken as an absolute web address; anything
                    // else is treated as a file name relative to the book's HTML folder.
                    browser.Source = new Uri(_element.Content);
                }
                else
                {
                    var url = "";
                    try
                    {
                        // Content "a.html" gives the base book directory followed by
                        // Book\Html\a.html; url is declared outside the try so the error message
                        // can show the path that failed.
                        url = CommonService.Paths.BaseBookDirectory + "Book\\Html\\" + _element.Content;
                        OpenUrl(url);
                    }
                    catch (Exception ex)
                    {
                        CommonService.ShowMessage(ex.Message + "\n" + url, "", "BW62");
                    }
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "BW68");
            }
        }

        private void OpenUrl(string url)
        {
            browser.Source = new Uri(url);
        }
    }
}
