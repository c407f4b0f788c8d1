/*
 * Options panel that serves as its own DataContext and fills the stream combo with the numbers 1
 * to MaxStreams. Its event handlers push checkbox and combo values straight to their binding
 * sources.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
  /// <summary>
  /// Interaction logic for SSVOptionsBox.xaml
  /// </summary>
  public partial class SSVOptionsBox : UserControl
  {
    public SSVOptionsBox()
    {
      // A per-instance collection replaces the metadata default, which is one instance shared by
      // every SSVOptionsBox and would otherwise be filled by all of them.
      StreamsOptions = new ObservableCollection<int>();
      // Set before InitializeComponent so the XAML bindings resolve against this control's own
      // properties.
      this.DataContext = this;
      InitializeComponent();
      UpdateStreamsOptions();
    }

    #region MaxStreams

    public static readonly DependencyProperty MaxStreamsProperty =
        DependencyProperty.Register("MaxStreams", typeof(int), typeof(SSVOptionsBox),
        new PropertyMetadata(10, new PropertyChangedCallback(MaxStreamsPropertyChanged)));

    public int MaxStreams
    {
      get { return (int)GetValue(MaxStreamsProperty); }
      set { SetValue(MaxStreamsProperty, value); }
    }

    private static void MaxStreamsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      ((SSVOptionsBox)obj).UpdateStreamsOptions();
    }
    #endregion

    #region StreamsOptions

    public static readonly DependencyProperty StreamsOptionsProperty =
        DependencyProperty.Register("StreamsOptions", typeof(ObservableCollection<int>), typeof(SSVOptionsBox),
        new PropertyMetadata(new ObservableCollection<int>(),
                             new PropertyChangedCallback(StreamsOptionsPropertyChanged)));

    public ObservableCollection<int> StreamsOptions
    {
      get { return (ObservableCollection<int>)GetValue(StreamsOptionsProperty); }
      set { SetValue(StreamsOptionsProperty, value); }
    }

    private static void StreamsOptionsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
    }

    private void UpdateStreamsOptions()
    {
      StreamsOptions.Clear();
      // Rebuilds the list from scratch: the default MaxStreams of 10 gives 1 through 10, and zero
      // or a negative value leaves the list empty.
      for (int i = 1; i <= MaxStreams; i++)
        StreamsOptions.Add(i);
    }
    #endregion

    /// <summary>
    /// Wired to both Checked and Unchecked, so either change is written to the IsChecked binding
    /// source at once.
    /// </summary>
    public void cbARV_Checked(object sender, RoutedEventArgs e)
    {
      (sender as CheckBox).GetBindingExpression(CheckBox.IsCheckedProperty).UpdateSource();
    }

    /// <summary>
    /// Writes the chosen value to the SelectedValue binding source as soon as the selection
    /// changes.
    /// </summary>
    public void comboStreams_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
      comboStreams.GetBindingExpression(ComboBox.SelectedValueProperty).UpdateSource();
    }
  }
}
