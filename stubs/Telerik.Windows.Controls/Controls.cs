// Stand-in for Telerik UI for WPF (Telerik.Windows.Controls): not the real library. Each control is the
// nearest plain WPF control with the members the program uses, so its screens build and open.
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Markup;
using System.Windows.Media;

[assembly: XmlnsDefinition("http://schemas.telerik.com/2008/xaml/presentation", "Telerik.Windows.Controls")]
[assembly: XmlnsDefinition("http://schemas.telerik.com/2008/xaml/presentation", "Telerik.Windows.Controls.GridView")]
[assembly: XmlnsDefinition("http://schemas.telerik.com/2008/xaml/presentation", "Telerik.Windows.Data")]
[assembly: XmlnsPrefix("http://schemas.telerik.com/2008/xaml/presentation", "telerik")]

namespace Telerik.Windows.Controls
{
    /// <summary>Stand-in: a theme is only a marker type here.</summary>
    public abstract class Theme { }

    public class Windows7Theme : Theme { }

    /// <summary>Stand-in: remembers the application theme.</summary>
    public static class StyleManager
    {
        public static Theme ApplicationTheme { get; set; }
    }

    /// <summary>Stand-in: resource key naming a theme and the element type it styles.</summary>
    public class ThemeResourceKey : ResourceKey
    {
        public Type ThemeType { get; set; }
        public Type ElementType { get; set; }
        public override System.Reflection.Assembly Assembly => ElementType?.Assembly;
        public override bool Equals(object obj) =>
            obj is ThemeResourceKey k && k.ThemeType == ThemeType && k.ElementType == ElementType;
        public override int GetHashCode() => (ThemeType?.GetHashCode() ?? 0) ^ (ElementType?.GetHashCode() ?? 0);
    }

    public static class DependencyObjectExtensions
    {
        /// <summary>Walks up the visual tree to the first parent of type T.</summary>
        public static T GetVisualParent<T>(this DependencyObject element) where T : class
        {
            DependencyObject parent = element == null ? null : VisualTreeHelper.GetParent(element);
            while (parent != null && !(parent is T))
                parent = VisualTreeHelper.GetParent(parent);
            return parent as T;
        }
    }

    public class RadTabControl : TabControl
    {
        /// <summary>Brings the tab of the item into view.</summary>
        public void ScrollIntoView(object item)
        {
            (ItemContainerGenerator.ContainerFromItem(item) as FrameworkElement ?? item as FrameworkElement)?.BringIntoView();
        }
    }

    public class RadTabItem : TabItem { }

    public class RadProgressBar : ProgressBar { }

    /// <summary>Stand-in: an overlay that shows its content and, when busy, a "busy" text over it.</summary>
    public class RadBusyIndicator : ContentControl
    {
        public static readonly DependencyProperty IsBusyProperty =
            DependencyProperty.Register(nameof(IsBusy), typeof(bool), typeof(RadBusyIndicator), new PropertyMetadata(false));
        public static readonly DependencyProperty DisplayAfterProperty =
            DependencyProperty.Register(nameof(DisplayAfter), typeof(TimeSpan), typeof(RadBusyIndicator), new PropertyMetadata(TimeSpan.Zero));
        public bool IsBusy { get => (bool)GetValue(IsBusyProperty); set => SetValue(IsBusyProperty, value); }
        public TimeSpan DisplayAfter { get => (TimeSpan)GetValue(DisplayAfterProperty); set => SetValue(DisplayAfterProperty, value); }
    }

    /// <summary>Stand-in: a numeric text field holding a nullable double within Minimum..Maximum.</summary>
    public class RadNumericUpDown : TextBox
    {
        public static readonly DependencyProperty ValueProperty =
            DependencyProperty.Register(nameof(Value), typeof(double?), typeof(RadNumericUpDown),
                new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, OnValueChanged, CoerceValue));
        public static readonly DependencyProperty MinimumProperty =
            DependencyProperty.Register(nameof(Minimum), typeof(double), typeof(RadNumericUpDown), new PropertyMetadata(double.MinValue));
        public static readonly DependencyProperty MaximumProperty =
            DependencyProperty.Register(nameof(Maximum), typeof(double), typeof(RadNumericUpDown), new PropertyMetadata(double.MaxValue));
        public double? Value { get => (double?)GetValue(ValueProperty); set => SetValue(ValueProperty, value); }
        public double Minimum { get => (double)GetValue(MinimumProperty); set => SetValue(MinimumProperty, value); }
        public double Maximum { get => (double)GetValue(MaximumProperty); set => SetValue(MaximumProperty, value); }

        private static object CoerceValue(DependencyObject d, object v)
        {
            var n = (RadNumericUpDown)d;
            if (v is double x) return Math.Max(n.Minimum, Math.Min(n.Maximum, x));
            return v;
        }
        private static void OnValueChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var n = (RadNumericUpDown)d;
            string s = e.NewValue == null ? "" : Convert.ToString(e.NewValue);
            if (n.Text != s) n.Text = s;
        }
        protected override void OnTextChanged(TextChangedEventArgs e)
        {
            base.OnTextChanged(e);
            if (string.IsNullOrWhiteSpace(Text)) Value = null;
            else if (double.TryParse(Text, out double d) && Value != d) Value = d;
        }
    }

    /// <summary>Stand-in: a DatePicker whose SelectedValue is the chosen date.</summary>
    public class RadDateTimePicker : DatePicker
    {
        public static readonly DependencyProperty SelectedValueProperty =
            DependencyProperty.Register(nameof(SelectedValue), typeof(DateTime?), typeof(RadDateTimePicker),
                new FrameworkPropertyMetadata(null, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                    (d, e) => ((RadDateTimePicker)d).SelectedDate = (DateTime?)e.NewValue));
        public DateTime? SelectedValue { get => (DateTime?)GetValue(SelectedValueProperty); set => SetValue(SelectedValueProperty, value); }
        public string SelectedValueFormat { get; set; }
        public RadDateTimePicker()
        {
            SelectedDateChanged += (s, e) => { if (SelectedValue != SelectedDate) SelectedValue = SelectedDate; };
        }
    }

    public class RadDatePicker : RadDateTimePicker { }

    /// <summary>Stand-in: the outlook bar is a plain list of items that can be minimized.</summary>
    public class RadOutlookBar : ListBox
    {
        public static readonly DependencyProperty IsMinimizedProperty =
            DependencyProperty.Register(nameof(IsMinimized), typeof(bool), typeof(RadOutlookBar), new PropertyMetadata(false));
        public bool IsMinimized { get => (bool)GetValue(IsMinimizedProperty); set => SetValue(IsMinimizedProperty, value); }
    }

    public class RadOutlookBarItem : HeaderedContentControl { }
}

namespace Telerik.Windows.Controls.DragDrop
{
    /// <summary>Stand-in: holds the native-drag switch only.</summary>
    public static class RadDragAndDropManager
    {
        public static bool EnableNativeDrag { get; set; }
    }
}
