/*
 * Represents one choice in an input field's value list: a value, an optional image file name and
 * an enabled flag. Each constructor sets the parent field and appends the item to that field's
 * ValueList, so creating an item is also how it gets listed. Item and ParentField are dependency
 * properties whose change callbacks forward to PropertyChanged, and Item is coerced to the
 * parent's data type. The name and image are derived from the parent: the name from the item's
 * position in ValueList, the image from the parent's project and image height.
 */
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Media;

namespace Engine
{
  [KBObject(true, false, false, new string[] { "ParentField", "Item", "ImageFilename" }, "", "", "")]
  public class XComboBoxItem : DependencyObject, IKBObject, INotifyPropertyChanged, INamedObject
  {
    #region INotifyPropertyChanged Members

    public event PropertyChangedEventHandler PropertyChanged;

    public void NotifyPropertyChanged(string propertyName)
    {
      if (PropertyChanged != null) {
        PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
      }
    }

    #endregion

    #region Properties

    public static readonly DependencyProperty ItemProperty = DependencyProperty.Register("Item", typeof(object), typeof(XComboBoxItem),
      new FrameworkPropertyMetadata(new PropertyChangedCallback(ItemPropertyChanged), new CoerceValueCallback(ItemPropertyCoerce)));

    [DefaultValue("")]
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public virtual object Item
    {
      get { return GetValue(ItemProperty); }
      set { SetValue(ItemProperty, value); }
    }

    private static void ItemPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      XComboBoxItem item = (XComboBoxItem)obj;
      item.NotifyPropertyChanged("Item");
    }

    // Every value assigned to Item is converted with PerformTypeCast to the parent field's
    // DataType, so a list choice keeps the same type as its field. Without a parent, the value is
    // kept as given.
    private static object ItemPropertyCoerce(DependencyObject sender, object Item)
    {
      XComboBoxItem item = (XComboBoxItem)sender;
      if (item.ParentField != null)
        return UtilityFunctions.PerformTypeCast(Item, item.ParentField.DataType, 15);
      return Item;
    }

    private string m_imageFilename = "";
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    [DefaultValue("")]
    public string ImageFilename
    {
      get { return m_imageFilename; }
      set {
        // ImageSource is computed from ImageFilename, so both names are raised to make bound
        // images reload.
        m_imageFilename = value;
        if (PropertyChanged != null)
          NotifyPropertyChanged("ImageFilename");
        if (PropertyChanged != null)
          NotifyPropertyChanged("ImageSource");
      }
    }

    private bool m_isEnabled = true;
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    [DefaultValue("")]
    public bool IsEnabled
    {
      get { return m_isEnabled; }
      set {
        m_isEnabled = value;
        if (PropertyChanged != null)
          NotifyPropertyChanged("IsEnabled");
      }
    }

    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public ImageSource ImageSource
    {
      // The image is looked up anew on every read, using the parent's project, this file name and
      // the parent's ValueListImageHeight.
      get { return UtilityFunctions.GetImageFromConfigurator(ParentField.ParentConfigurator, ImageFilename, ParentField.ValueListImageHeight); }
    }

    public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XComboBoxItem),
      new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public IGenericInputField ParentField
    {
      get { return (IGenericInputField)GetValue(ParentFieldProperty); }
      set { SetValue(ParentFieldProperty, value); }
    }

    private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      XComboBoxItem item = (XComboBoxItem)obj;
      item.NotifyPropertyChanged("ParentField");
      // A new parent changes the project and height the image is looked up with, so ImageSource is
      // raised too.
      item.NotifyPropertyChanged("ImageSource");
    }

    public string Name
    {
      get {
        // The name is derived rather than stored. For example, the third item of a field named
        // Width is Width_ValueListItem_2. An item not in its parent's list gets the fixed name
        // XCBI, and the setter ignores writes.
        if (ParentField != null && ParentField.ValueList.Contains(this))
          return ParentField.Name + "_ValueListItem_" + ParentField.ValueList.IndexOf(this).ToString();
        return "XCBI";
      }
      set { }
    }

    public bool UserDefined
    {
      // The item always reports itself as user-defined, and the setter discards any value.
      get { return true; }
      set { }
    }

    private bool m_isWatched = true;
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public bool IsWatched
    {
      get { return m_isWatched; }
      set {
        // IsWatched is raised only when the value actually changes.
        bool changed = !object.Equals(m_isWatched, value);
        m_isWatched = value;
        if (changed)
          NotifyPropertyChanged("IsWatched");
      }
    }

    #endregion

    #region Constructors

    public XComboBoxItem(IGenericInputField parentField)
    {
      Debug.Assert(parentField != null);
      ParentField = parentField;
      ParentField.ValueList.Add(this);
    }

    public XComboBoxItem(IGenericInputField parentField, object item)
    {
      Debug.Assert(parentField != null);
      ParentField = parentField;
      ParentField.ValueList.Add(this);
      // Item is set after ParentField so the coercion callback already has the DataType to convert
      // to.
      Item = item;
    }

    public XComboBoxItem(IGenericInputField parentField, object item, string imageFilename)
    {
      Debug.Assert(parentField != null);
      ParentField = parentField;
      ParentField.ValueList.Add(this);
      Item = item;
      ImageFilename = imageFilename;
    }

    #endregion

    #region Methods

    public XComboBoxItem Clone(IGenericInputField parentField)
    {
      // The constructor adds the clone to the given parent's ValueList. Passing this item's own
      // parent therefore appends a second copy of the same choice to that list.
      return new XComboBoxItem(parentField, Item, ImageFilename);
    }

    #endregion
  }
}
