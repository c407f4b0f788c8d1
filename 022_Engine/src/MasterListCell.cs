 /*
  * Holds one cell of a master-list row: a typed value plus optional rule code, each change
  * announced through PropertyChanged so bound views and the rule engine can follow it. The cell
  * keeps itself in its parent row's Cells collection whenever its parent row changes, and its
  * code-owner Name comes from its position in that collection and in the BOM's MasterList. Rule
  * code lives in a dependency property, and its change callback also announces the encoded form
  * and HasRule, which are derived from it. Clone rebuilds the cell as another value type through
  * the OutputBOM factory and then copies the rule code.
  */
 using System;
 using System.Collections.Generic;
 using System.ComponentModel;
 using System.Linq.Expressions;
 using System.Windows;
 using System.Windows.Controls;
 using System.Runtime.CompilerServices;
 using System.Runtime.InteropServices;

namespace Engine
{
	[Serializable()]
	public class MasterListCell<T> : DependencyObject, IMasterListCell
	{
		/// <summary>
		/// Backing delegate for PropertyChanged; the add and remove accessors below change it under
		/// the instance lock.
		/// </summary>
		private PropertyChangedEventHandler PropertyChangedEvent;
		public  event PropertyChangedEventHandler PropertyChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add { PropertyChangedEvent = (PropertyChangedEventHandler)Delegate.Combine(PropertyChangedEvent, value); }
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { PropertyChangedEvent = (PropertyChangedEventHandler)Delegate.Remove(PropertyChangedEvent, value); }
		}

		/// <summary>
		/// Raises PropertyChanged for the given name and does nothing when no handler is attached.
		/// </summary>
		public void NotifyPropertyChanged(string propertyName)
		{
			if (PropertyChangedEvent != null)
				PropertyChangedEvent(this,  new PropertyChangedEventArgs(propertyName));
		}
		
		#region Dependency Properties
		/// <summary>
		/// Registered with an empty-string default, so HasRule is false until rule code is
		/// assigned.
		/// </summary>
		public static readonly DependencyProperty MasterListCellRuleCodeProperty = DependencyProperty.Register
		(
			"MasterListCellRuleCode", typeof(string), typeof(MasterListCell<T>), new PropertyMetadata("", MasterListCellRuleCodePropertyChanged)
		);
		
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue("")]
		[RuleFunction("MasterListCellRule", "FunctionName", "", "DataType", "RuleFunctionMasterListCellRuleCode", "", true)]
		public string					MasterListCellRuleCode
		{
			get {
				return (string)GetValue(MasterListCellRuleCodeProperty);
			}
			set {
				SetValue(MasterListCellRuleCodeProperty, value);
			}
		}
		
		/// <summary>
		/// WPF calls this only when the stored string actually changes, and it also announces
		/// EncodedMasterListCellRuleCode and HasRule because both are computed from the rule code.
		/// </summary>
		private static void MasterListCellRuleCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			MasterListCell<T> masterListCell = (MasterListCell<T>)obj;
			masterListCell.NotifyPropertyChanged("MasterListCellRuleCode");
			masterListCell.NotifyPropertyChanged("EncodedMasterListCellRuleCode");
			masterListCell.NotifyPropertyChanged("HasRule");
		}
		#endregion
		
		#region Accessors
		/// <summary>
		/// Exposes the rule code in encoded form: the getter encodes the stored code, and the
		/// setter decodes into MasterListCellRuleCode.
		/// </summary>
		[DefaultValue("")]
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public virtual string			EncodedMasterListCellRuleCode
		{
			get {
				return UtilityFunctions.EncodeString(MasterListCellRuleCode);
			}
			set {
				MasterListCellRuleCode = UtilityFunctions.DecodeString(value);
				// Raised here as well because the dependency-property callback does not fire when
				// the decoded text equals the current code.
				NotifyPropertyChanged("EncodedMasterListCellRuleCode");
			}
		}
		
		/// <summary>
		/// Derived from Name. For example, the cell at index 3 of a row at index 2 gives
		/// "MasterListCell_2_3_ValueFunction", and a detached cell gives
		/// "MasterListCell_ValueFunction".
		/// </summary>
		public string					FunctionName
		{
			get {
				return Name + "_ValueFunction";
			}
		}

		private string					m_columnName;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue("")]
		public string					ColumnName
		{
			get {
				return m_columnName;
			}
			set {
				m_columnName = value;
				NotifyPropertyChanged("ColumnName");
			}
		}

		private T						m_value;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue("")]
		public T						Value
		{
			get {
				return m_value;
			}
			// Also announces ValueAsObject, since that property returns the same stored value
			// boxed as object.
			set {
				m_value = value;
				NotifyPropertyChanged("Value");
				NotifyPropertyChanged("ValueAsObject");
			}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public object					ValueAsObject
		{
			get {
				return m_value;
			}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool						HasRule
		{
			get {
				// True for any non-empty rule code; both null and "" count as no rule.
				return !string.IsNullOrEmpty(MasterListCellRuleCode);
			}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public System.Type				DataType
		{
			get {
				return typeof(T);
			}
		}

		private MasterListRow			m_parentMasterListRow = null;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public MasterListRow			ParentMasterListRow
		{
			get {
				return m_parentMasterListRow;
			}
			// Keeps the cell's membership in step with its parent: it leaves the old row's Cells
			// and joins the new row's Cells, but only when the row really changes, so assigning
			// the same row twice adds no duplicate. Assigning null detaches the cell without
			// adding it anywhere.
			set {
				bool bChanged = !Equals(m_parentMasterListRow, value);
				if (bChanged && ParentMasterListRow != null && ParentMasterListRow.Cells.Contains(this))
					ParentMasterListRow.Cells.Remove(this);
				
				m_parentMasterListRow = value;
				if (bChanged && value != null)
					value.Cells.Add(this);
				NotifyPropertyChanged("ParentMasterListRow");
			}
		}

		MasterListCellValueDelegate		m_callback = null;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[KBSpecialTreatment(KBSpecialTreatmentAttribute.TreatmentIDEnum.MasterListCellCallback)]
		public MasterListCellValueDelegate	Callback
		{
			get {
				return m_callback;
			}
			set {
				m_callback = value;
				NotifyPropertyChanged("Callback");
			}
		}
		#endregion

		#region Constructors
		/// <summary>
		/// Attaches the cell to its row before setting the other values. The rule code arrives
		/// encoded and is decoded by EncodedMasterListCellRuleCode.
		/// </summary>
		public MasterListCell(MasterListRow parentMasterListRow, string colName, T value, string encodedMasterListCellRuleCode)
		{
			ParentMasterListRow = parentMasterListRow;
			ColumnName = colName;
			Value = value;
			EncodedMasterListCellRuleCode = encodedMasterListCellRuleCode;
		}

		public MasterListCell(MasterListRow parentMasterListRow, string colName)
		{
			ColumnName = colName;
			ParentMasterListRow = parentMasterListRow;
		}

		public MasterListCell(MasterListRow parentMasterListRow)
		{
			ParentMasterListRow = parentMasterListRow;
		}
		#endregion
		
		#region Clone
		/// <summary>
		/// The factory receives the target type, parent row, column name and current value. The raw
		/// rule code is then copied, which raises the rule-code notifications on the new cell.
		/// </summary>
		public IMasterListCell			Clone(MasterListRow parentMasterListRow, System.Type newType)
		{
			IMasterListCell		theNewMasterListCell = OutputBOM.GetMasterListCellOfType(newType, parentMasterListRow, ColumnName, Value);
			theNewMasterListCell.MasterListCellRuleCode = MasterListCellRuleCode;
			return theNewMasterListCell;
		}
		#endregion
        
		#region ICodeOwner
		/// <summary>
		/// Positional name built only when the row is in its BOM's MasterList and the cell is in
		/// the row's Cells. For example, row index 2 and cell index 3 give "MasterListCell_2_3",
		/// otherwise the name is "MasterListCell". Moving rows or cells changes the name, and the
		/// setter ignores assignments.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue("")]
		public string				Name
		{
			get {
				string				theName = (ParentMasterListRow != null && ParentMasterListRow.ParentOutputBOM != null && ParentMasterListRow.ParentOutputBOM.MasterList.Contains(ParentMasterListRow) && ParentMasterListRow.Cells.Contains(this))
											? "MasterListCell_" + ParentMasterListRow.ParentOutputBOM.MasterList.IndexOf(ParentMasterListRow) + "_" + ParentMasterListRow.Cells.IndexOf(this)
											: "MasterListCell";
				return theName;
			}
			set {}
		}

		/// <summary>
		/// Defaults to -1; the setter always raises the notification, even when the value is
		/// unchanged.
		/// </summary>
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

		/// <summary>
		/// Always reports true, and assignments are ignored.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool						UserDefined
		{
			get {
				return true;
			}
			set {}
		}
		
		bool							m_isWatched = true;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool						IsWatched
		{
			get {
				return m_isWatched;
			}
			// Notifies only on a real change, unlike CodeLineStart and CodeLineEnd.
			set {
				bool				bChanged = !Equals(m_isWatched, value);
				m_isWatched = value;
				if (bChanged)
					NotifyPropertyChanged("IsWatched");
			}
		}

		#endregion
	}
}
