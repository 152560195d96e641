/*
 * Counts seconds on a one-second timer: up by default, or down after +1' is pressed. When a
 * countdown reaches zero the timer stops, the control goes back to counting up and the system
 * exclamation sound plays. Start/stop only pauses or resumes; it never resets the count.
 */
using System;
using System.Windows;
using System.Windows.Threading;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;

namespace AllaNia.Core.UserControls
{
    /// <summary>
    /// The toolbox's timer: a stopwatch, or a countdown from the minutes added with +1'.
    /// </summary>
    public partial class TimerControl
    {
        private readonly DispatcherTimer _timer = new DispatcherTimer { Interval = TimeSpan.FromSeconds(1) };
        private int _seconds;
        private bool _countDown;

        public TimerControl()
        {
            InitializeComponent();
            Loaded += (s, e) => brdTimer.SetBg();
            Unloaded += (s, e) => _timer.Stop();
            _timer.Tick += Timer_Tick;
        }

        private void Timer_Tick(object sender, EventArgs e)
        {
            // Counting down can overshoot only to zero, which the next check catches.
            _seconds += _countDown ? -1 : 1;
            if (_countDown && _seconds <= 0)
            {
                _seconds = 0;
                _countDown = false;
                SetRunning(false);
                System.Media.SystemSounds.Exclamation.Play();
            }
            ShowTime();
        }

        private void ShowTime()
        {
            txtDuration.Text = CommonHelper.ToTimeSpanString(_seconds);
        }

        private void SetRunning(bool running)
        {
            if (running)
                _timer.Start();
            else
                _timer.Stop();
            pathStart.Visibility = running ? Visibility.Collapsed : Visibility.Visible;
            pathStop.Visibility = running ? Visibility.Visible : Visibility.Collapsed;
        }

        private void btnAddMinute_Click(object sender, RoutedEventArgs e)
        {
            // The first +1' press while counting up drops the elapsed time. Later presses add to
            // the countdown, so three presses give 180 seconds.
            if (!_countDown)
                _seconds = 0;
            _countDown = true;
            _seconds += 60;
            ShowTime();
        }

        private void btnStartStop_Click(object sender, RoutedEventArgs e)
        {
            // The timer's own IsEnabled is the running state, so one button both starts and stops
            // it.
            SetRunning(!_timer.IsEnabled);
        }

        private void btnClear_Click(object sender, RoutedEventArgs e)
        {
            // Clear stops the timer and returns to counting up from zero.
            SetRunning(false);
            _seconds = 0;
            _countDown = false;
            ShowTime();
        }
    }
}
