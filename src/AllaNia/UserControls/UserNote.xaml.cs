/*
 * A draggable sticky note whose text, colour and position map to a Note model through the NoteInfo
 * property. Dragging moves the note with a TranslateTransform and records the rounded offset in
 * _left and _top. Edits and mouse moves set HasChanged. On unload a changed note is written to its
 * file, or the file is deleted when the text is empty. The close button clears the note, deletes
 * its file and raises NoteIsClosedEventHandler.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Text;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    public partial class UserNote : INotifyPropertyChanged
    {
        /// <summary>
        /// Reset to false on Loaded; when it is still false at unload, nothing is written or
        /// deleted.
        /// </summary>
        public bool HasChanged;
        /// <summary>
        /// The getter builds a new Note on every call from the private fields and the current
        /// trimmed text. It takes the RGB of brdNot's background, which must be a SolidColorBrush
        /// for the cast to succeed. The setter restores the file name, indexes, position and text,
        /// but not the colour.
        /// </summary>
        public Note NoteInfo
        {
            get
            {
                Note not = new Note
                {
                    FileName = this._fileName,
                    Not = this.txtMetin.Text.Trim(),
                    SecondPage = this._secondPage,
                    PageIndex = this._pageIndex,
                    QuestionIndex = this._questionIndex,
                    Left = this._left,
                    Top = this._top,
                };
                Color notColor = ((SolidColorBrush)this.brdNot.Background).Color;
                not.FloorColorR = notColor.R;
                not.FloorColorG = notColor.G;
                not.FloorColorB = notColor.B;
                return not;
            }
            set
            {
                this._fileName = value.FileName;
                this._secondPage = value.SecondPage;
                this._pageIndex = value.PageIndex;
                this._questionIndex = value.QuestionIndex;
                this._left = value.Left;
                this._top = value.Top;
                this.txtMetin.Text = value.Not;
            }
        }

        private string _fileName;
        private int _secondPage;
        public int _pageIndex;
        public int _questionIndex;

        private int _left;
        private int _top;

        /// <summary>
        /// Raised with this note after its file has been deleted by the close button.
        /// </summary>
        public event CloseObjectEventDelegate NoteIsClosedEventHandler;
        protected bool isDragging;
        private Point clickPosition;
        private TranslateTransform translation;

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Starts the note at (left, top) through a TranslateTransform, and the drag handlers later
        /// overwrite the same transform. Construction errors are shown as an error dialog rather
        /// than thrown.
        /// </summary>
        public UserNote(double left, double top)
        {
            try
            {
                InitializeComponent();
                Loaded += usrNot_Loaded;
                Unloaded += usrNot_Unloaded;
                btnKapat.Click += btnKapat_Click;
                translation = new TranslateTransform(left, top);
                this.RenderTransform = translation;
                this.MouseLeftButtonDown += new MouseButtonEventHandler(Grid_MouseLeftButtonDown);
                this.MouseLeftButtonUp += new MouseButtonEventHandler(Grid_MouseLeftButtonUp);
                this.MouseMove += new MouseEventHandler(Grid_MouseMove);
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata");
            }
        }





        /// <summary>
        /// Stores where inside the note the press happened and captures the mouse, so moves are
        /// still received when the pointer leaves the note.
        /// </summary>
        void Grid_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            isDragging = true;
            UserControl draggableControl = sender as UserControl;
            clickPosition = e.GetPosition(this);
            draggableControl.CaptureMouse();
        }

        void Grid_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            isDragging = false;
            UserControl draggable = sender as UserControl;
            draggable.ReleaseMouseCapture();
        }

        /// <summary>
        /// Places the note so the grabbed point stays under the pointer: a press at (10, 5) inside
        /// the note with the pointer at (110, 55) in the parent gives a translation of (100, 50),
        /// saved as integers. Any mouse move over the note sets HasChanged, even when no drag is in
        /// progress.
        /// </summary>
        void Grid_MouseMove(object sender, MouseEventArgs e)
        {
            UserControl draggableControl = sender as UserControl;

            if (isDragging && draggableControl != null)
            {
                Point currentPosition = e.GetPosition(this.Parent as UIElement);

                if (translation == null)
                {
                    translation = new TranslateTransform();
                    draggableControl.RenderTransform = translation;
                }

                translation.X = currentPosition.X - clickPosition.X;
                translation.Y = currentPosition.Y - clickPosition.Y;

                this._left = (int)translation.X;
                this._top = (int)translation.Y;




            }
            this.HasChanged = true;
        }

        /// <summary>
        /// Writes the note's ToString output with Encoding.Default to the path in
        /// NoteInfo.FileName, or deletes that file when the trimmed text is empty.
        /// </summary>
        private void usrNot_Unloaded(object sender, RoutedEventArgs e)
        {
            if (this.HasChanged == false)
                return;

            if (this.txtMetin.Text.Trim() == "")
            {
                if (File.Exists(this.NoteInfo.FileName))
                {
                    File.Delete(this.NoteInfo.FileName);
                }
            }
            else
                File.WriteAllText(this.NoteInfo.FileName, this.NoteInfo.ToString(), Encoding.Default);
        }

        private void btnKapat_Click(object sender, RoutedEventArgs e)
        {
            this.DeleteFile();
            NoteIsClosedEventHandler?.Invoke(this);
        }

        /// <summary>
        /// Clears the text first, so a later unload with HasChanged set goes down the delete branch
        /// instead of rewriting the file.
        /// </summary>
        private void DeleteFile()
        {
            try
            {
                this.txtMetin.Text = "";
                if (File.Exists(this._fileName))
                {
                    File.Delete(this._fileName);
                }
            }
            catch (Exception ex)
            {
                CommonService.ShowError(ex.Message, "Hata");
            }
        }

        private void txtMetin_TextChanged(object sender, TextChangedEventArgs e)
        {
            this.HasChanged = true;
        }

        /// <summary>
        /// Subscribes to TextChanged only here, so text set through the NoteInfo setter before
        /// loading does not count as a change.
        /// </summary>
        private void usrNot_Loaded(object sender, RoutedEventArgs e)
        {
            this.HasChanged = false;
            this.txtMetin.TextChanged += this.txtMetin_TextChanged;
        }

        private void btnKlavyeAc_Click(object sender, RoutedEventArgs e)
        {
            ScreenKeyboardHelper.Open();
            this.txtMetin.Focus();
        }
        protected void OnPropertyChanged([CallerMemberName] string name = null)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(name));
        }
    }
}
