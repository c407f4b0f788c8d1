/*
 * The small interfaces that the engine's objects share: a name (INamedObject), being an object of
 * a configurator that is written to its files and code (IKBObject), having child collections that
 * report their changes (IHierarchicalObject, INotifyChildrenChanged), owning rule code (ICodeOwner),
 * the rule attributes and rule nodes, help and property extensions.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// An object with a name.
    /// </summary>
    public interface INamedObject
    {
        string Name { get; set; }
    }

    /// <summary>
    /// An object of a configurator: it has a name, may be defined by the user (and is then
    /// declared in the generated code) and may be watched while debugging.
    /// </summary>
    public interface IKBObject : INotifyPropertyChanged, INamedObject
    {
        bool UserDefined { get; set; }
        bool IsWatched { get; set; }
    }

    /// <summary>
    /// A collection that reports the changes of its items and of the collections below them.
    /// </summary>
    public interface INotifyChildrenChanged
    {
        event ChildrenChangedEventHandler ChildrenChanged;
        event ChildNameChangedEventHandler ChildNameChanged;
    }

    /// <summary>
    /// An object of a configurator's tree that owns rule code and whose children report their
    /// changes upwards to it and to the root.
    /// </summary>
    public interface IHierarchicalObject : ICodeOwner
    {
        INotifyChildrenChanged HierarchicalChildren { get; }
        IHierarchicalObject RootParent { get; }
    }

    /// <summary>
    /// An object of a configurator that owns rule code in the generated code: the lines its code
    /// takes there and the owner whose rule events it also takes.
    /// </summary>
    public interface ICodeOwner : IKBObject
    {
        int CodeLineStart { get; set; }
        int CodeLineEnd { get; set; }
        ICodeOwner IncludeRuleEventsFrom { get; }
    }

    /// <summary>
    /// The attributes that mark a rule event or a rule function.
    /// </summary>
    public interface IRuleAttribute
    {
        string Name { get; set; }
        string Description { get; set; }
        string ArgumentString { get; set; }
        bool IsEnabled { get; set; }
        bool IsFromFriend { get; set; }
        bool DefaultRule { get; set; }
    }

    /// <summary>
    /// A node of a rule builder that writes rule text.
    /// </summary>
    public interface IRuleNode : INotifyPropertyChanged
    {
        string Name { get; set; }
        string RuleText { get; set; }
        void SetRuleText();
    }

    /// <summary>
    /// An object that offers help items under a title.
    /// </summary>
    public interface IHelpOwner
    {
        string Title { get; }
        ObservableCollection<HelpItem> HelpItems { get; }
    }

    /// <summary>
    /// An extra editable property for a pairing of input field type and field control type.
    /// </summary>
    public interface IPropertyExtension : IComparable<IPropertyExtension>
    {
        Type FieldControlType { get; }
        Type FieldType { get; }
        void RunInitializeControl(Object fieldControlObject);
        void RunInitializeField(Object fieldObject);
        string Title { get; set; }
        string Description { get; set; }
        string PropertyName { get; set; }
        string Category { get; set; }
        System.Windows.Data.IValueConverter BindingConverter { get; set; }
    }
}
