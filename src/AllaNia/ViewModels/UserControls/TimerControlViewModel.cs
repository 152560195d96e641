/*
 * Runs a one-second DispatcherTimer whose ticks add to _elapsed. In countdown mode the set Hour,
 * Minute and Second form the target Duration, and the timer stops when _elapsed reaches it. Each
 * change of the set time or of _elapsed goes through ShowTimes, which rewrites the text properties
 * for the chosen mode. TimerStartStop is the one place that starts or stops the timer and flips
 * TimerIsActive.
 */
using System;
using Avalonia.Threading;

namespace AllaNia.ViewModels.UserControls
{
    /// <summary>
    /// The timer window: a stopwatch, or a countdown from the hour, minute and second set.
    /// </summary>
    public class TimerControlViewModel : ViewModelBase
    {
        private readonly DispatcherTimer _timer;
        private int _hour;
        private int _minute;
        private int _second;
        private TimeSpan _elapsed;
        private bool _timerIsActive;
        private bool _remainingIsVisible;
        private bool _minimize;
        private string _txtRemaining;
        private string _txtDuration = "00:00:00";
        private string _txtClock = DateTime.Now.ToString("HH:mm");

        public TimerControlViewModel()
        {
            // DispatcherTimer ticks on the UI thread's dispatcher, so Tick can set bound
            // properties directly.
            _timer = new DispatcherTimer { Interval = TimeSpan.FromSeconds(1) };
            _timer.Tick += (sender, e) => Tick();
        }

        public double Width => 320;

        /// <summary>
        /// Height depends on Minimize, so the Minimize setter raises its change by hand.
        /// </summary>
        public double Height => Minimize ? 120 : 300;

        public int Hour
        {
            get => _hour;
            // Changing the set time refreshes the texts at once, even while the timer runs.
            set { Update(ref _hour, value); ShowTimes(); }
        }

        public int Minute
        {
            get => _minute;
            set { Update(ref _minute, value); ShowTimes(); }
        }

        public int Second
        {
            get => _second;
            set { Update(ref _second, value); ShowTimes(); }
        }

        public bool TimerIsActive
        {
            get => _timerIsActive;
            set => Update(ref _timerIsActive, value);
        }

        /// <summary>
        /// True in countdown mode, false in stopwatch mode.
        /// </summary>
        public bool RemainingIsVisible
        {
            get => _remainingIsVisible;
            set => Update(ref _remainingIsVisible, value);
        }

        public bool Minimize
        {
            get => _minimize;
            set
            {
                Update(ref _minimize, value);
                RaisePropertyChanged(nameof(Height));
            }
        }

        public string TxtRemaining
        {
            get => _txtRemaining;
            set => Update(ref _txtRemaining, value);
        }

        public string TxtDuration
        {
            get => _txtDuration;
            set => Update(ref _txtDuration, value);
        }

        public string TxtClock
        {
            get => _txtClock;
            set => Update(ref _txtClock, value);
        }

        private TimeSpan Duration => new TimeSpan(Hour, Minute, Second);

        public void TimerStartStop()
        {
            TimerIsActive = !TimerIsActive;
            if (TimerIsActive)
                _timer.Start();
            else
                _timer.Stop();
        }

        /// <summary>
        /// One second of the running timer; the countdown stops at zero.
        /// </summary>
        private void Tick()
        {
            // A countdown set to 00:00:00 stops on its first tick: 1 second passes the zero
            // duration, _elapsed is clamped back to 0, and the remaining time shows 00:00:00.
            _elapsed += TimeSpan.FromSeconds(1);
            TxtClock = DateTime.Now.ToString("HH:mm");
            if (RemainingIsVisible && _elapsed >= Duration)
            {
                _elapsed = Duration;
                TimerStartStop();
            }
            ShowTimes();
        }

        private void ShowTimes()
        {
            if (RemainingIsVisible)
            {
                TxtDuration = Duration.ToString(@"hh\:mm\:ss");
                // The remaining time is the set time minus the elapsed time; 00:01:00 set and 15
                // ticks show 00:00:45.
                TxtRemaining = (Duration - _elapsed).ToString(@"hh\:mm\:ss");
            }
            else
            {
                TxtDuration = _elapsed.ToString(@"hh\:mm\:ss");
            }
        }

        public void Increase(object unit)
        {
            Change((string)unit, 1);
        }

        public void Decrease(object unit)
        {
            Change((string)unit, -1);
        }

        private void Change(string unit, int step)
        {
            switch (unit)
            {
                // Adding the modulus before taking the remainder keeps the result non-negative, so
                // the values wrap: hour 0 minus one gives 23, and minute 59 plus one gives 0.
                case "hour": Hour = (Hour + step + 24) % 24; break;
                case "minute": Minute = (Minute + step + 60) % 60; break;
                case "second": Second = (Second + step + 60) % 60; break;
            }
        }

        /// <summary>
        /// "Countdown" or "Stopwatch"; the time starts again from zero.
        /// </summary>
        public void SetType(object type)
        {
            // Any text other than "Countdown" selects the stopwatch. The set time is kept; only
            // the elapsed time resets.
            RemainingIsVisible = (string)type == "Countdown";
            Clear(false);
        }

        /// <summary>
        /// Stops the timer and sets the time back to zero; true also clears the time set.
        /// </summary>
        public void Clear(object clearDuration)
        {
            // Stopping goes through TimerStartStop so that TimerIsActive stays in step with the
            // timer.
            if (TimerIsActive)
                TimerStartStop();
            _elapsed = TimeSpan.Zero;
            // Convert.ToBoolean accepts either a bool or a binding string such as "True".
            if (Convert.ToBoolean(clearDuration))
            {
                Hour = 0;
                Minute = 0;
                Second = 0;
            }
            ShowTimes();
        }

        public void ExpandCollapseTool()
        {
            Minimize = !Minimize;
        }
    }
}
