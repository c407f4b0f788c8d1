/*
 * Holds one bindable record made of a file extension, an identifier and a save flag. Every setter
 * stores its value and then raises PropertyChanged through NotifyPropertyChanged. Name is created
 * on first read and then kept. UserDefined always reports true. IsWatched starts as true and is
 * the only property that skips notifying when the value does not change.
 */
using System;
using System.ComponentModel;
using System.Windows;

namespace Engine
{
    [KBObject(false, false, false, new string[] { "Extension", "Identifier", "Save" })]
    public class SaveAsExtension : IKBObject, INamedObject, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        // Does nothing while no handler is subscribed, so raising an event is always harmless.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        string m_extension;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Extension
        {
            get { return m_extension; }
            set
            {
                m_extension = value;
                NotifyPropertyChanged("Extension");
            }
        }

        string m_identifier;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Identifier
        {
            get { return m_identifier; }
            set
            {
                m_identifier = value;
                NotifyPropertyChanged("Identifier");
            }
        }

        bool m_save;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool Save
        {
            get { return m_save; }
            set
            {
                m_save = value;
                NotifyPropertyChanged("Save");
            }
        }

        // Goes through the setters, but nothing has subscribed yet during construction, so these
        // notifications reach no one.
        public SaveAsExtension(string extension, string identifier, bool save)
        {
            Extension = extension;
            Identifier = identifier;
            Save = save;
        }

        public SaveAsExtension()
        {

        }
        string m_name = null;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // The first read creates a random name and stores it, so later reads return the same
            // name. Because the setter throws the value away, the name cannot be set from outside.
            get 
            {
                if (string.IsNullOrEmpty(m_name))
                {
                    m_name = UtilityFunctions.GetRandomName("SaveAsExt");
                }
                return m_name; 
            }
            set { }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool UserDefined
        {
            // This is a constant, and assignments are ignored.
            get { return true; }
            set { }
        }

        bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set 
            {
                // The old and new values are compared, so setting the current value again raises
                // no notification. The other setters notify on every assignment.
                bool property_changed = (object.Equals(m_isWatched, value) == false);
                m_isWatched = value;
                if (property_changed == true)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
    }
}
