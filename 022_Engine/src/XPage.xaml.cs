 /*
  * Hosts a configurator page as a code-built UserControl and links it both ways with its
  * ConfiguratorPage. Each instance sets itself as DataContext, creates its own name scope
  * registered as "userControl", and applies its template right away, so bindings in the template
  * resolve against this control. Children reaches into the template's "spProperties" panel to
  * expose the page's content. Like the other controls it reports property changes and acts as a
  * code owner, taking its name and UserDefined flag from the parent page.
  */
 using System;
 using System.Collections.Generic;
 using System.ComponentModel;
 using System.Linq.Expressions;
 using System.Diagnostics;
 using System.Windows;
 using System.Windows.Controls;

namespace Engine
{
	[KBObject(true, true, false, new string[] { "ParentPage" })]
	public class XPage : UserControl, IPageControl
	{
		#region Events
		private PropertyChangedEventHandler myPropertyChanged;
		public event PropertyChangedEventHandler PropertyChanged
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add { myPropertyChanged = (PropertyChangedEventHandler)Delegate.Combine(myPropertyChanged, value); }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove { myPropertyChanged = (PropertyChangedEventHandler)Delegate.Remove(myPropertyChanged, value); }
		}
		public void NotifyPropertyChanged(string propertyName)
		{
			if (myPropertyChanged != null)
				myPropertyChanged(this,  new PropertyChangedEventArgs(propertyName));
		}
		#endregion
		
		#region Dependency Properties
		public static readonly DependencyProperty		ParentPageProperty = DependencyProperty.Register
		(
			"ParentPage", typeof(ConfiguratorPage), typeof(XPage), new FrameworkPropertyMetadata(ParentPagePropertyChanged)
		);
		
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public ConfiguratorPage			ParentPage
		{
			get {
				return (ConfiguratorPage)GetValue(ParentPageProperty);
			}
			set {
				SetValue(ParentPageProperty, value);
			}
		}
		
		// Forwards ParentPage changes from WPF to PropertyChanged listeners.
		private static void ParentPagePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			XPage			userControl = (XPage)obj;
			userControl.NotifyPropertyChanged("ParentPage");
		}
		#endregion
		
		#region Children
		/// <summary>
		/// Exports the Children collection of this page
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public UIElementCollection		Children
		{
			// Returns null when the applied template has no StackPanel named "spProperties", for
			// example before a template is set.
			get {
				StackPanel			theSP = GetTemplateChild("spProperties") as StackPanel;
				return theSP == null ? null : theSP.Children;
			}
		}
		#endregion
		
		#region Clones
		// The new control links itself to the given page, replacing that page's PageControl.
		public IPageControl				Clone(ConfiguratorPage newParentPage)
		{
			return new XPage(newParentPage);
		}
		#endregion
		
		#region ICodeOwner

		/// <summary>
		/// Exports the ConfigureSettingsClass._me property.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public ConfigureSettingsClass	ConfigureSettings
		{
			get {
				return ConfigureSettingsClass._me;
			}
		}
		
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue("")]
		public string				Name
		{
			get {
				// For example, a page named "Options" gives "OptionsControl"; the name is empty
				// without a parent page.
				return ParentPage != null ? ParentPage.Name + "Control" : "";
			}
			set {}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue(-1)]
		public virtual int			CodeLineEnd
		{
			get {
				return m_codeLineEnd;
			}
			set {
				m_codeLineEnd = value;
				NotifyPropertyChanged("CodeLineEnd");
			}
		}
		private int					m_codeLineEnd = -1;
		
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue(-1)]
		public virtual int			CodeLineStart
		{
			get {
				return m_codeLineStart;
			}
			set {
				m_codeLineStart = value;
				NotifyPropertyChanged("CodeLineStart");
			}
		}
		private int					m_codeLineStart = -1;

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public ICodeOwner				IncludeRuleEventsFrom
		{
			get {
				return null;
			}
		}

		// Follows the parent page and is false without one; assignments are ignored.
		public bool					UserDefined
		{
			get {
				return ParentPage != null ? ParentPage.UserDefined : false;
			}
			set {}
		}
		
		private bool				m_isWatched = true;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool					IsWatched
		{
			get {
				return m_isWatched;
			}
			set {
				bool				bChanged = !Equals(m_isWatched, value);
				m_isWatched = value;
				if (bChanged)
					NotifyPropertyChanged("IsWatched");
			}
		}
		#endregion

		#region Constructor
		// Markup is set up before the parent link, so the template already exists when the page's
		// PageControl is pointed at this control.
		public XPage(ConfiguratorPage parentPage)
		{
			Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			DataContext = this;
			Initialize();
			
			//everything is referenced to its parent page
			Debug.Assert(parentPage != null);
			ParentPage = parentPage;
			ParentPage.PageControl = this;
		}
		
		public XPage()
		{
			Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			DataContext = this;
			Initialize();
		}
		
		// A new name scope lets template bindings find this control by the name "userControl".
		// ApplyTemplate is called here so Children can find "spProperties" straight after
		// construction.
		private void Initialize()
		{
			NameScope.SetNameScope(this, new NameScope());
			RegisterName("userControl", this);
			ApplyTemplate();
		}
		#endregion

		// Overridden with an empty body, so applying the template runs no extra code here.
		public override void OnApplyTemplate()
		{}
	}
}
