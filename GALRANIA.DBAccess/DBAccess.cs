/*
 * Runs SQL against SQLite, either filling a DataTable from a query or executing a caller's command
 * for an integer scalar. Each call opens its own connection from
 * ConnectionProperties.BuildStringConn() and closes it in finally. A step counter goes to
 * ProjectData.SetProjectError on failure, and the rethrown message appends Information.Erl().
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SQLite;

using GALRANIA.Tools;
using static GALRANIA.Tools.Properties;

namespace GALRANIA.Dados
{
	public class DBAccess
    {

        public DataTable ConsultarSQL(string sQuery)
        {
            // Names the result table "Table".
            return ConsultarSQL("Table", sQuery);

        }

        public DataTable ConsultarSQL(string sTable, string sQuery)
        {
            SQLiteConnection connSQLite = null;
            int linha = 0;

            try
			{
				// Each linha value marks the step reached, so an error report shows where it
				// failed.
				linha = 10;
                connSQLite = new SQLiteConnection(ConnectionProperties.BuildStringConn());

				SQLiteCommand objComm = new SQLiteCommand(sQuery, connSQLite);
				SQLiteDataAdapter objAdapter = new SQLiteDataAdapter(objComm);

				DataTable tabela = new DataTable(sTable);

				linha = 20;
				connSQLite.Open();

				linha = 30;
				objAdapter.Fill(tabela);

				linha = 40;
				return tabela;

			}
			catch (Exception Ex)
			{
				// Stores linha so Information.Erl can read it back; the original exception becomes
				// InnerException.
				ProjectData.SetProjectError(Ex, linha);
				throw new Exception("GALRANIA.DBAccess.ConsultarSQL - " + Ex.Message + " Linha: " + Information.Erl(), Ex);
			}
			finally
			{
				if (! (connSQLite == null) )
				{
					if (connSQLite.State != ConnectionState.Closed)
						connSQLite.Close();
				}
			}
		}


        public int ExecuteCommand(SQLiteCommand ClientCommand, CommandType TypeofCommand)
        {
            SQLiteConnection connSQLite = null;
            int linha = 0;

            try
            {
                linha = 10;
                connSQLite = new SQLiteConnection(ConnectionProperties.BuildStringConn());
				linha = 20;

				// The caller's command is bound to this connection, which finally closes before
				// returning.
				ClientCommand.Connection = connSQLite;

				linha = 30;
				connSQLite.Open();

				
				linha = 40;
                ClientCommand.CommandType = TypeofCommand;

				linha = 50;
                // Returns only the first column of the first row, converted with Visual Basic
                // rules.
                return Conversions.ToInteger(ClientCommand.ExecuteScalar());
			}
			catch (Exception Ex)
			{
				ProjectData.SetProjectError(Ex, linha);
				throw new Exception("GALRANIA.DBAccess.ConsultarSQL - " + Ex.Message + " Linha: " + Information.Erl(), Ex);
			}
			finally
			{
				if (connSQLite != null)
				{
					if (connSQLite.State != ConnectionState.Closed)
						connSQLite.Close();
				}
			}
		}
	}
}
