/*
 * Builds a row of lettered answer buttons for a multiple-choice question and marks them as right,
 * wrong or empty. Buttons are created on Loaded from the count given to the constructor.
 * SetOpitons must supply the question model before any click, because the click handler reads and
 * writes its IsAnswered, StudentAnswer and Result fields. Once TestCompleted is true, clicks only
 * offer to restart through ReloadTest. SetCevap, Clear and GetCevap work on the buttons already in
 * the stack.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;

namespace AllaNia.UserControls
{
    /// <summary>
    /// Options.xaml etkileşim mantığı
    /// </summary>
    public partial class Options
    {
        public event VoidMethodDelegate ReloadTest;
        public bool TestCompleted = false;
        private AllaNia.Core.Models.Question _questionData;
        /// <summary>
        /// Number of buttons to build; zero or less builds none.
        /// </summary>
        private readonly int _optionsCounter;

        public Options(int opitonsCount)
        {
            InitializeComponent();
            _optionsCounter = opitonsCount;
            this.Loaded += new System.Windows.RoutedEventHandler(usrSecenekler_Loaded);
        }
        
        private void usrSecenekler_Loaded(object sender, RoutedEventArgs e)
        {
            if (_optionsCounter <= 0)
                return;
            // Letters run from A in order, so a count of 4 gives A, B, C and D.
            for (int i = 0; i < _optionsCounter; i++)
            {
                Option option =  new Option();
                option.Answer = ((char) (65 + i)).ToString(); //65  'A' Karakterinin Ascii kodu.            
                option.Margin = new Thickness(2);
                // Every button shares one handler, which finds the clicked letter through sender.
                option.MouseUp += new MouseButtonEventHandler(scnk_MouseUp);
                stackSecenekler.Children.Add(option);
            }
        }
        
        private void scnk_MouseUp(object sender, MouseButtonEventArgs e)
        {
            try
            {
                // After the test ends, no answer is recorded; a Yes reply raises ReloadTest for
                // listeners.
                if (TestCompleted)
                {
                    if (AllaNia.Core.Services.CommonService.ShowMessage("Test tamamlandı. Yeniden başlat ister misiniz?", "AllaNia", MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                        ReloadTest?.Invoke();
                }
                else
                {
                    // Only the first click counts; later clicks on an answered question do
                    // nothing.
                    if (_questionData.IsAnswered)
                        return;

                    // If sender is not an Option, StudentAnswer keeps its earlier value and is
                    // still compared below.
                    Option clickedOption = sender as Option;

                    _questionData.IsAnswered = true;
                    if (clickedOption != null) _questionData.StudentAnswer = clickedOption.Answer;

                    // A correct pick marks one button; a wrong pick marks the chosen button false
                    // and also shows the right letter as true.
                    if (_questionData.StudentAnswer == _questionData.Answer)
                    {
                        SetCevap(_questionData.StudentAnswer, AnswerResult.True);
                        _questionData.Result = AnswerResult.True;
                    }
                    else
                    {
                        SetCevap(_questionData.StudentAnswer, AnswerResult.False);
                        SetCevap(_questionData.Answer, AnswerResult.True);
                        _questionData.Result = AnswerResult.False;
                    }
                }
            }
            catch (Exception ex)
            {
                // Errors here, including a null question model when SetOpitons was never called,
                // end in a message with code E250.
                AllaNia.Core.Services.CommonService.ShowMessage(ex.Message, "", "E250");
            }
        }

        /// <summary>
        /// Restores the marks of a question answered earlier; an unanswered question only stores
        /// the model and marks nothing.
        /// </summary>
        public void SetOpitons(AllaNia.Core.Models.Question soru)
        {
            try
            {
                _questionData = soru;
                if (!soru.IsAnswered)
                    return;

                // An empty student answer means the question was skipped, so only the right letter
                // is shown, with the Empty status.
                if (soru.StudentAnswer == "")
                    SetCevap(soru.Answer, AnswerResult.Empty);
                else
                {
                    SetCevap(soru.Answer, AnswerResult.True);
                    if (soru.Answer != soru.StudentAnswer)
                        SetCevap(soru.StudentAnswer, AnswerResult.False);
                }
            }
            catch (Exception ex)
            {
                AllaNia.Core.Services.CommonService.ShowMessage(ex.Message, "", "E256");
            }
        }

        public void Clear()
        {
            try
            {
                foreach (Option opithon in stackSecenekler.Children)
                {
                    opithon.SetStatus(AnswerResult.Null);
                }
            }
            catch (Exception ex)
            { AllaNia.Core.Services.CommonService.ShowMessage(ex.Message, "", "E257"); }
        }

        /// <summary>
        /// Marks the first button whose letter matches; a letter with no button changes nothing.
        /// </summary>
        public void SetCevap(string cevap, AnswerResult statu)
        {
            foreach (Option option in stackSecenekler.Children)
            {
                if (option.Answer == cevap)
                {
                    option.SetStatus(statu);
                    return;
                }
            }
        }
      
        /// <summary>
        /// Returns the letter of the first button whose status is None, or an empty string when no
        /// button has that status.
        /// </summary>
        public string GetCevap()
        {
            foreach (Option option in stackSecenekler.Children)
            {
                if (option.Status == AnswerResult.None) return option.Answer;
            }
            return "";
        }
    }
}
