/*
 * Two static helpers for one-off OLE DB work: ReadScalarValue fills a DataTable from a query and
 * returns one column of its first row, and ExecuteCommand runs a statement for its side effect.
 * Both return early on an empty connection string. Both catch only OleDbException, report it
 * through KBMessage.ShowError, and then return null or false instead of rethrowing.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Windows;

namespace Engine
{
    public class DBUtilities
    {
        public static object ReadScalarValue(string connStr, string query, string field)
        {
            if (connStr.Length <= 0)
            {
                return null;
            }

            try
            {
                OleDbConnection con = new OleDbConnection(connStr);
                OleDbDataAdapter da = new OleDbDataAdapter(query, con);
                DataTable dt = new DataTable();
                // Fill opens the closed connection itself and closes it again when done, so no
                // explicit Open is needed here.
                da.Fill(dt);

                if (dt != null)
                {
                    if (dt.Rows.Count >= 1)
                    {
                        object result = new object();
                        foreach (DataColumn dc in dt.Columns)
                        {
                            // Column names are matched case-insensitively, so a field of "partno"
                            // finds a column "PartNo"; only the first row is read and later rows
                            // are ignored.
                            if (dc.ColumnName.ToLower() == field.ToLower())
                            {

                                DataRow dr = dt.Rows[0];
                                result = dr[dc.Ordinal];
                                break;
                            }
                        }
                        return result;
                    }
                    else
                        return null;
                }
            }
            catch (OleDbException ex)
            {
                string err = String.Format(Properties.Resources.FunctionFaliled, "ReadScalarValue", ":");
                KBMessage.ShowError(err, ex);
                
            }

            return null;
        }

        public static bool ExecuteCommand(string connStr, string query)
        {
            if (connStr.Length <= 0) { return false; }
            if (query.Length <= 0) { return false; }
            bool flagSuccess = false;
            try
            {
                using (OleDbConnection con = new OleDbConnection(connStr))
                using (OleDbCommand com = new OleDbCommand(query, con))
                {
                    con.Open();
                    // ExecuteScalar is used only to run the statement; its return value is dropped,
                    // and success means no OleDbException was thrown.
                    com.ExecuteScalar();
                    flagSuccess = true;
                }

            }
            catch (OleDbException ex)
            {
                string err = String.Format(Properties.Resources.FunctionFaliled, "ExecuteCommand", ":");
                KBMessage.ShowError(err, ex);
            }

            return flagSuccess;
        }
    } 
}
