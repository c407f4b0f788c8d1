/*
 * Turns a list of objects into a DataTable with one column for each named property, in the order
 * given, and one row for each object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Reflection;

namespace CalsaNex
{
    public static class DataTableConversion
    {
        public static DataTable ToDataTable<T>(this IEnumerable<T> items, List<string> properties)
        {
            DataTable table = new DataTable();
            List<PropertyInfo> infos = new List<PropertyInfo>();
            foreach (string name in properties)
            {
                PropertyInfo info = typeof(T).GetProperty(name);
                infos.Add(info);
                table.Columns.Add(name, info.PropertyType);
            }
            foreach (T item in items)
            {
                DataRow row = table.NewRow();
                for (int i = 0; i < infos.Count; i++)
                    row[i] = infos[i].GetValue(item, null) ?? DBNull.Value;
                table.Rows.Add(row);
            }
            return table;
        }
    }
}
