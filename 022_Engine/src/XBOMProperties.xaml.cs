/*
 * Edits the bill-of-materials data of one OutputBOM in three grids: the column schema, the master
 * list and the starting BOM, each bound to a collection under ParentBOM. Setting ParentBOM moves
 * the column subscriptions to the new BOM, hands that BOM to both row validation rules and
 * rebuilds the master list columns. Any later add, remove or edit of a schema column rebuilds
 * those columns again. Master list columns are generated in code, one per schema column, and bound
 * by position into each row's Cells list. A cell's index must therefore match its column's index,
 * and rule buttons carry that index in their Tag.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Controls.Primitives;
using DataGridTextColumn = System.Windows.Controls.DataGridTextColumn;
using DataGridTemplateColumn = System.Windows.Controls.DataGridTemplateColumn;

namespace Engine
{
	/// <summary>
	/// Interaction logic for XBOMProperties.xaml
	/// </summary>
	public partial class XBOMProperties : UserControl, INotifyPropertyChanged
	{
		#region INotifyPropertyChanged Members

		public event PropertyChangedEventHandler PropertyChanged;
		public void NotifyPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}

		#endregion

		#region ConfiguratorProperty

		/// <summary>
		/// The project set here is what XRuleButton_Click hands to the rule builder dialog.
		/// Changing it only raises the notification.
		/// </summary>
		public static readonly DependencyProperty ConfiguratorProperty = DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(XBOMProperties), new FrameworkPropertyMetadata(new PropertyChangedCallback(ConfiguratorPropertyChanged)));
		public virtual ConfiguratorProject Configurator
		{
			get { return (ConfiguratorProject)GetValue(ConfiguratorProperty); }
			set
			{
				SetValue(ConfiguratorProperty, value);
				
			}
		}
		private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			XBOMProperties me = (XBOMProperties)obj;
			me.NotifyPropertyChanged("Configurator");

		}
		#endregion

		#region ParentBOMProperty

		public static readonly DependencyProperty ParentBOMProperty = DependencyProperty.Register("ParentBOM", typeof(OutputBOM), typeof(XBOMProperties), new PropertyMetadata(new PropertyChangedCallback(ParentBOMPropertyChanged)));
		public OutputBOM ParentBOM
		{
			get { return (OutputBOM)GetValue(ParentBOMProperty); }
			set
			{
				SetValue(ParentBOMProperty, value);
			}
		}
		/// <summary>
		/// Moves both Columns subscriptions from the old BOM to the new one, so only the current
		/// BOM's column changes cause a rebuild. The master list is rebuilt only for a non-null
		/// BOM, while the validation rules receive the new value either way, null included.
		/// </summary>
		private static void ParentBOMPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			XBOMProperties me = (XBOMProperties)obj;
			me.NotifyPropertyChanged("ParentBOM");
			
			if (e.OldValue != null){
				((OutputBOM)e.OldValue).Columns.CollectionChanged -=me.ParentBOM_Columns_CollectionChanged;
				((OutputBOM)e.OldValue).Columns.ItemChanged -= me.ParentBOM_Columns_ItemChanged;
			}

			if (e.NewValue != null){
				((OutputBOM)e.NewValue).Columns.CollectionChanged += me.ParentBOM_Columns_CollectionChanged;
				((OutputBOM)e.NewValue).Columns.ItemChanged += me.ParentBOM_Columns_ItemChanged;
				me.UpdateMasterListColumns();
			}
			
			me.ColumnNameValidationRule.ParentBOM = (OutputBOM)e.NewValue;
			me.IDIsUniqueValidationRule.ParentBOM = (OutputBOM)e.NewValue;
		}

		/// <summary>
		/// Any schema change, whether a column is added, removed or moved, or one of its properties
		/// is edited, rebuilds every master list column from scratch.
		/// </summary>
		void ParentBOM_Columns_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
		{
			UpdateMasterListColumns();
		}

		void ParentBOM_Columns_ItemChanged(BOMColumn item, string propertyName)
		{
			UpdateMasterListColumns();
		}
	
		#endregion

		#region ConfigureSettings property

		/// <summary>
		/// Returns the shared ConfigureSettingsClass instance, the same object the gradient
		/// bindings in UpdateMasterListColumns use as their source.
		/// </summary>
		public ConfigureSettingsClass ConfigureSettings
		{
			get { return ConfigureSettingsClass._me; }
		}
		
		#endregion

		#region CONSTRUCTION

		/// <summary>
		/// The preview handler on gridSchema sees DataGrid.DeleteCommand before the grid runs it,
		/// whether the command comes from the Delete key or from the Delete button that targets
		/// gridSchema.
		/// </summary>
		public XBOMProperties()
		{
			InitializeComponent();
			//Override the delete command thing
			CommandManager.AddPreviewExecutedHandler(gridSchema, MyPreviewDeleteCommandHandler);
		}
		
		
		
		
		/// <summary>
		/// Removes only the selected BOMColumn items marked UserDefined. It walks backwards because
		/// each removal drops the item from the selection and would shift the later indexes.
		/// Marking the command handled stops the grid's own delete, so built-in columns survive
		/// even when selected.
		/// </summary>
		private void MyPreviewDeleteCommandHandler(object sender, ExecutedRoutedEventArgs e)
		{
            if (System.Windows.Controls.DataGrid.DeleteCommand.Equals(e.Command))
            {
                for (int i = gridSchema.SelectedItems.Count - 1; i >= 0; i--)
                {
                    if (gridSchema.SelectedItems[i] != null && gridSchema.SelectedItems[i].GetType().Equals(typeof(BOMColumn)))
                    {
                        BOMColumn schemaCol = (BOMColumn)gridSchema.SelectedItems[i];
                        if (schemaCol != null && schemaCol.UserDefined)
                        {
                            // Each removal raises CollectionChanged, which rebuilds the master
                            // list columns once per removed column.
                            this.ParentBOM.Columns.Remove(schemaCol);
                        }
                    }
                }
                e.Handled = true;
            }
		}

		/// <summary>
		/// Recreates every master list column in schema order and needs ParentBOM to be set.
		/// Binding paths use the column's position: for the third schema column the path is
		/// "Cells[2].Value", so rows must hold their cells in schema order.
		/// </summary>
		private void UpdateMasterListColumns()
		{
			gridMasterList.Columns.Clear();
			foreach (BOMColumn schemaCol in ParentBOM.Columns)
			{
				//The ID column (current implementation) needs to have a plain text box
				if (schemaCol.ColumnName.Equals(Engine.Properties.Resources.BOMColNameID)){
		    		DataGridTextColumn c = new DataGridTextColumn();
		    		c.Binding = new Binding("Cells["+ParentBOM.Columns.IndexOf(schemaCol)+"].Value");
					((Binding)c.Binding).Mode = BindingMode.TwoWay;
					c.Header = schemaCol.ColumnName;
					c.IsReadOnly = schemaCol.IsReadOnlyInMasterList;
					gridMasterList.Columns.Add(c);
				}
				//ALL OTHER COLUMNS ARE TEMPLATE COLUMNS
				else {
					DataGridTemplateColumn dataTempCol = new DataGridTemplateColumn();
					DataTemplate finalDataTemplate = new DataTemplate();
					FrameworkElementFactory f = new FrameworkElementFactory(typeof(Grid));
					// The trigger's setter below finds this grid's Background through this name.
					f.Name = "grid";
					FrameworkElementFactory textCell = new FrameworkElementFactory(typeof(TextBlock));
					textCell.SetBinding(TextBlock.TextProperty, new Binding("Cells["+ParentBOM.Columns.IndexOf(schemaCol)+"].Value"));
					textCell.SetValue(TextBlock.VerticalAlignmentProperty, VerticalAlignment.Center);
					textCell.SetValue(TextBlock.MarginProperty, new Thickness(3, 0,0,0));
					f.AppendChild(textCell);

					finalDataTemplate.VisualTree = f;

					// The DataTemplate.Triggers property is… “A collection of triggers to apply to the template.”
					DataTrigger dataTrigger = new DataTrigger();
					// Highlights cells whose HasRule is true. The background reverts when HasRule
					// turns false.
					dataTrigger.Binding = new Binding("Cells["+ParentBOM.Columns.IndexOf(schemaCol)+"].HasRule");
					dataTrigger.Value = true;
					
					//This is basically the same as a "normal pathbar" with a 40% opacity and no text
					Binding BB1 = new Binding(nameof(ConfigureSettingsClass.PathBarTopBackcolor1));
					// The colours are bound to the settings object rather than read once, so the
					// stops follow its values.
					BB1.Source = ConfigureSettingsClass._me;
					GradientStop Brush1 = new GradientStop();
					Brush1.Offset = 1;
					BindingOperations.SetBinding(Brush1, GradientStop.ColorProperty, BB1);
					
					Binding BB2 = new Binding(nameof(ConfigureSettingsClass.PathBarBottomBackcolor1));
					BB2.Source = ConfigureSettingsClass._me;
					GradientStop Brush2 = new GradientStop();
					Brush2.Offset = 0;
					BindingOperations.SetBinding(Brush2, GradientStop.ColorProperty, BB2);
					LinearGradientBrush lgb = new LinearGradientBrush();
					lgb.GradientStops.Add(Brush1); // Bind this property
					lgb.GradientStops.Add(Brush2);
					lgb.Opacity = 0.4;
					Setter s1 = new Setter(Panel.BackgroundProperty,lgb, "grid");
					dataTrigger.Setters.Add(s1);

					//add the trigger to the template
					finalDataTemplate.Triggers.Add(dataTrigger);

					//Create the data templates datatemplate

					DataTemplate celleditTemplate = new DataTemplate();
					///////////////////////////////////
					//GRID - HOLDER OF EVERY VISUAL ITEM
					//////////////////////////////////
					f = new FrameworkElementFactory(typeof(Grid));
					f.SetValue(Panel.BackgroundProperty, new BrushConverter().ConvertFromString("White"));//sets the one grid background to white
					
					// The text box takes the remaining width (star), and the button takes only
					// what it needs (auto).
					FrameworkElementFactory cd = new FrameworkElementFactory(typeof(ColumnDefinition));
					cd.SetValue(ColumnDefinition.WidthProperty, new GridLength(1, GridUnitType.Star));
					f.AppendChild(cd);
					
					cd = new FrameworkElementFactory(typeof(ColumnDefinition));
					cd.SetValue(ColumnDefinition.WidthProperty, new GridLength(1, GridUnitType.Auto));
					f.AppendChild(cd);
					
    				//TextBox
					var textBoxFactory = new FrameworkElementFactory(typeof(TextBox));
					textBoxFactory.SetValue(Grid.ColumnProperty, 0);
					textBoxFactory.SetValue(Control.BorderThicknessProperty, new Thickness(0));
					textBoxFactory.SetBinding(TextBox.TextProperty, new Binding("Cells["+ParentBOM.Columns.IndexOf(schemaCol)+"].Value"){
						Mode = BindingMode.TwoWay,
					});
					 //Creating a binding to a SPECIFIC cell
					
					f.AppendChild(textBoxFactory);
					
					//Creates button
					var buttonFactory = new FrameworkElementFactory(typeof(XButton));
					buttonFactory.SetValue(Grid.ColumnProperty, 1);
					// For the third schema column the Tag is 2, which XRuleButton_Click uses to
					// pick that cell from the row.
					buttonFactory.SetValue(Control.TagProperty, ParentBOM.Columns.IndexOf(schemaCol));//used to see what cell this is!
					buttonFactory.SetValue(Control.MarginProperty, new Thickness(1));
					buttonFactory.SetValue(Button.ContentProperty, "..."); // ELLIPSES!
					buttonFactory.SetValue(Button.StyleProperty, FindResource("XButtonStyle"));//sets the style for this button
					buttonFactory.AddHandler(ButtonBase.ClickEvent, new RoutedEventHandler(XRuleButton_Click));//makes the tags and other important things happen
					
					// The button's width follows its own ActualHeight, one-way, which keeps the
					// button square at whatever height the row gives it.
					Binding bind6 = new Binding("ActualHeight");//the height depends directly to the height that are set in the XDatagrid
					bind6.RelativeSource = new RelativeSource(RelativeSourceMode.Self);
					bind6.Mode = BindingMode.OneWay;
					buttonFactory.SetBinding(Button.WidthProperty, bind6);
					
					f.AppendChild(buttonFactory);
					//Done creating button
					
					//sets the actual thing that is in the grid (textbox + button)
					celleditTemplate.VisualTree = f;
					//END OF GRID - HOLDER OF TEXTBOX and BUTTONS etc.
					
					//Sets the actual template
					dataTempCol.CellTemplate = finalDataTemplate;
					dataTempCol.CellEditingTemplate = celleditTemplate;
					dataTempCol.Header = schemaCol.ColumnName;
					// The read-only flag is captured when the column is built, so a later change
					// reaches the grid only through a rebuild.
					dataTempCol.IsReadOnly = schemaCol.IsReadOnlyInMasterList;
					gridMasterList.Columns.Add(dataTempCol);
				}
			}
		}
		
		/// <summary>
		/// Finds the edited cell from the clicked button: the button's DataContext is the
		/// MasterListRow, and its Tag is the column index. If any piece is missing, the method
		/// asserts in debug builds and returns quietly otherwise.
		/// </summary>
		void XRuleButton_Click(object sender, RoutedEventArgs e)
		{
			XButton c = (XButton)sender;//finds the button
			Debug.Assert(c != null);
			if (c == null)
			{
				return;
			}
			Debug.Assert(c.DataContext != null);
			if (c.DataContext == null)
			{
				return;
			}
			MasterListRow _r = (MasterListRow)c.DataContext;
			Debug.Assert(_r != null);
			if (_r == null)
			{
				return;
			}
			Debug.Assert(c.Tag != null);
			if (c.Tag == null)
			{
				return;
			}
			IMasterListCell _c = _r.Cells[(int)c.Tag];
			Debug.Assert(_c != null);
			if (_c == null)
			{
				return;
			}
			//to basically call the RuleBuilder from here
			XRuleBuilderDialog ruleBuilderDialog = new XRuleBuilderDialog();
			// The dialog uses this control's Configurator in Function mode. It writes the rule
			// text to MasterListCellRuleCode only when it returns true.
			ruleBuilderDialog.RuleBuilder.Configurator = this.Configurator;

			ruleBuilderDialog.RuleBuilder.ParentObject = _c;
			ruleBuilderDialog.RuleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.Function;
			if (ruleBuilderDialog.ShowDialog() == true){
				_c.MasterListCellRuleCode = ruleBuilderDialog.RuleBuilder.Text;}
		}

		#endregion
		//Destructor
		~XBOMProperties()
		{
		}

		
		/// <summary>
		/// Builds a row for ParentBOM and asks GetMasterListCellOfType for one cell per schema
		/// column, in schema order, which keeps the cell indexes aligned with the bindings.
		/// </summary>
		private void btnAddMLRow_Click(object sender, RoutedEventArgs e)
		{
			MasterListRow row = new MasterListRow(this.ParentBOM);
			foreach (BOMColumn schemaCol in this.ParentBOM.Columns)
			{
				IMasterListCell _c = OutputBOM.GetMasterListCellOfType(schemaCol.DataType, row, schemaCol.ColumnName, null);
			}
			e.Handled = true;
		}

		/// <summary>
		/// Appends an empty item, which the Starting BOM grid shows through its binding to
		/// ParentBOM.StartingBOM.
		/// </summary>
		private void btnAddStartingBOMRow_Click(object sender, RoutedEventArgs e)
		{
			StartingBOMItem startBOMItem = new StartingBOMItem();
			this.ParentBOM.StartingBOM.Add(startBOMItem);
			e.Handled = true;
		}

		/// <summary>
		/// Adding a blank column raises CollectionChanged, so the master list gains a matching
		/// column at once.
		/// </summary>
		private void btnAddSchemaRow_Click(object sender, RoutedEventArgs e)
		{
			this.ParentBOM.Columns.Add(new BOMColumn());
			e.Handled = true;
		}		
	}
}
