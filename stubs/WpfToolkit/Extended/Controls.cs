// Compile-only stand-in for the Extended WPF Toolkit controls that 005_Examinations uses
// (BusyIndicator, DateTimePicker, TimePicker, Wizard, WizardPage). Nothing here is drawn: WPF
// does not run under Mono, so this assembly only lets the program compile.
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;

[assembly: XmlnsDefinition("http://schemas.xceed.com/wpf/xaml/toolkit", "Xceed.Wpf.Toolkit")]

namespace Xceed.Wpf.Toolkit
{
    public class BusyIndicator : ContentControl
    {
        public bool IsBusy { get; set; }
        public object BusyContent { get; set; }
    }

    public enum DateTimeFormat { FullDateTime, LongDate, LongTime, MonthDay, RFC1123, ShortDate, ShortTime, SortableDateTime, UniversalSortableDateTime, YearMonth, Custom }

    public class DateTimeUpDown : Control
    {
        private DateTime? value;
        public DateTime? Value
        {
            get { return value; }
            set
            {
                var old = this.value;
                this.value = value;
                // ValueChanged fires on every set in this stub, even when the value does not
                // change; the toolkit raises it only on a real change.
                ValueChanged?.Invoke(this, new RoutedPropertyChangedEventArgs<object>(old, value));
            }
        }
        public string Text
        {
            get { return value.HasValue ? value.Value.ToString() : ""; }
            set { DateTime d; Value = DateTime.TryParse(value, out d) ? d : (DateTime?)null; }
        }
        public DateTimeFormat Format { get; set; }
        public string FormatString { get; set; }
        public event RoutedPropertyChangedEventHandler<object> ValueChanged;
    }

    public class DateTimePicker : DateTimeUpDown { }

    public class TimePicker : DateTimeUpDown { }

    public enum WizardPageType { Exterior, Interior, Blank }

    public class WizardPage : ContentControl
    {
        public string Title { get; set; }
        public string Description { get; set; }
        public WizardPageType PageType { get; set; }
        public bool CanFinish { get; set; }
        public bool CanCancel { get; set; } = true;
        public bool CanSelectNextPage { get; set; } = true;
        public bool CanSelectPreviousPage { get; set; } = true;
    }

    public class Wizard : ItemsControl
    {
        /// <summary>
        /// Setting CurrentPage is a plain assignment here and raises no PageChanged, unlike the
        /// toolkit's Wizard; the events below fire only through the On methods.
        /// </summary>
        public WizardPage CurrentPage { get; set; }
        public bool CanCancel { get; set; } = true;
        public bool CanFinish { get; set; }
        public bool CanSelectNextPage { get; set; } = true;
        public bool CanSelectPreviousPage { get; set; } = true;
        public bool CancelButtonClosesWindow { get; set; } = true;
        public bool FinishButtonClosesWindow { get; set; } = true;
        public event RoutedEventHandler PageChanged;
        public event RoutedEventHandler Finish;
        public event RoutedEventHandler Cancel;

        protected virtual void OnPageChanged() { PageChanged?.Invoke(this, new RoutedEventArgs()); }
        protected virtual void OnFinish() { Finish?.Invoke(this, new RoutedEventArgs()); }
        protected virtual void OnCancel() { Cancel?.Invoke(this, new RoutedEventArgs()); }
    }
}
