/*
 * A checkbox list that lets the user pick values for one filter category, with a heading chosen
 * from FilterType once the control loads. Assigning ContentList rebuilds one checkbox per item.
 * Ticking or unticking a box updates a list of selected strings and then raises Changed. The
 * selected list outlives each rebuild, so a new ContentList keeps earlier picks ticked.
 */
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;

namespace AllaNia.Exam
{
    /// <summary>
    /// Interaction logic for Filter.xaml
    /// </summary>
    public partial class Filter : UserControl
    {
        /// <summary>
        /// Holds the ToString of each ticked item; it is never cleared when ContentList is
        /// replaced.
        /// </summary>
        private readonly List<string> _selectedObjectList = new List<string>();
        public GeneralFilterType FilterType = GeneralFilterType.Null;
        /// <summary>
        /// Stays false until the first ContentList assignment finishes, so the check handlers
        /// ignore events before that.
        /// </summary>
        private bool _isLoaded = false;
        private List<object> _t = null;
        public event VoidMethodDelegate Changed;
        public List<Core.Models.Question> Questions = null;
        public Filter(GeneralFilterType filtreTipi)
        {
            InitializeComponent();
            FilterType = filtreTipi;
            Loaded += UsrFiltre_Loaded;
        }

        private void UsrFiltre_Loaded(object sender, RoutedEventArgs e)
        {
            BaslikYaz();
        }

        public List<object> ContentList
        {
            get => _t;
            set
            {
                _t = value;
                stackListe.Children.Clear();
                if (_t == null)
                    return;
                foreach (var c in _t)
                {
                   
                    var chk = new CheckBox() { Content = c.ToString(), Tag = c, Foreground = new SolidColorBrush(Colors.WhiteSmoke) };
                    // An item whose value equals a stored selection string starts ticked.
                    if (_selectedObjectList.ToArray().Contains(c))
                        chk.IsChecked = true;
                    // Handlers are attached after IsChecked is set, so restoring a tick raises no
                    // Checked event and does not add the value a second time.
                    chk.Checked += ChkNesne_Checked;
                    chk.Unchecked += ChkNesne_Unchecked;
                    stackListe.Children.Add(chk);
                }
                _isLoaded = true;
            }
        }
        /// <summary>
        /// Returns the same list instance that the check handlers keep changing, not a copy.
        /// </summary>
        public List<string> GetSelectedItems()
        {
            return _selectedObjectList;
        }

        private void ChkNesne_Unchecked(object sender, RoutedEventArgs e)
        {
            if (!_isLoaded)
                return;
            var chk = sender as CheckBox;
            if (chk != null)
            {
                // The Tag's string form is the key, matching what the Checked handler stored.
                var value = chk.Tag.ToString();
                if (_selectedObjectList.Contains(value))
                    _selectedObjectList.Remove(value);
            }
            // Changed is raised even when the sender is not a CheckBox.
            Changed?.Invoke();
        }

        private void ChkNesne_Checked(object sender, RoutedEventArgs e)
        {
            if (!_isLoaded)
                return;
            var chk = sender as CheckBox;
            if (chk != null)
            {
                // Add does not check for an existing entry, and the Unchecked handler removes one
                // occurrence at a time.
                _selectedObjectList.Add(chk.Tag.ToString());
            }
            Changed?.Invoke();
        }
        private void BaslikYaz()
        {
            // Null leaves the heading as it is, and any other value not listed shows "???".
            switch (FilterType)
            {
                case GeneralFilterType.Null:
                    break;
                case GeneralFilterType.Publisher:
                    txtBaslik.Text = "YAYINEVİ SEÇİNİZ";
                    break;
                case GeneralFilterType.QuestionType:
                    txtBaslik.Text = "SORU TİPİ SEÇİNİZ";
                    break;
                case GeneralFilterType.Subject:
                    txtBaslik.Text = "KONU SEÇİNİZ";
                    break;
                case GeneralFilterType.SubSubject:
                    txtBaslik.Text = "ALTKONU SEÇİNİZ";
                    break;
                case GeneralFilterType.Title:
                    txtBaslik.Text = "BAŞLIK SEÇİNİZ";
                    break;
                case GeneralFilterType.TestNo:
                    txtBaslik.Text = "TEST NO SEÇİNİZ";
                    break;
                default:
                    txtBaslik.Text = "???";
                    break;
            }
        }
    }
}
