/*
 * Turns the boolean SQL mode flag into one of two localised labels for display and turns a chosen
 * label back into the flag. True pairs with EasySQL and false with WriteMyOwnSQLExpression.
 */
using System;
using System.Diagnostics;
using System.Globalization;
using System.Windows.Data;
using Engine.Properties;

namespace Engine
{
	/// <summary>
	/// Converts between the SQL mode flag and its display text.
	/// </summary>
	public class SQLModeStringToBooleanConverter : IValueConverter
	{

		public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
		{
			bool useSimple = true;
			try
			{
				// A value that is not a bool throws on this cast. The debug assert below then
				// reports it, and the label falls back to EasySQL.
				bool sqlMode = (bool)value;
				if (!sqlMode)
				{
					return Resources.WriteMyOwnSQLExpression;
				}
                else if (sqlMode == useSimple)
                {
                    return Resources.EasySQL;
                }
                else
                {
                  return Resources.EasySQL;
                }
			}
			catch (Exception ex)
			{
				Debug.Assert(false, ex.Message);
			}
			return Resources.EasySQL;
		}
		public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
		{
			try
			{
				// Any string other than the two labels asserts in debug builds and maps to true. A
				// value that is not a string throws on the cast, which is caught, and it gives
				// true as well.
				string newMode = (string)value;
				if (newMode == Resources.EasySQL)
				{
                    return true;
				}
                else if (newMode == Resources.WriteMyOwnSQLExpression)
				{
					return false;
				}
				Debug.Assert(false, "invalid sql mode");
				return true;
			}
			catch (Exception ex)
			{
				Debug.Assert(false, ex.Message);
			}
			return true;
		}

	}
}
