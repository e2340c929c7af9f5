// Stand-in for SQL Server Compact (System.Data.SqlServerCe), which is not to be had here: the
// members the program calls, handing the work on to SQLite through Mono.Data.Sqlite.
using System;
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public class SqlCeConnection
    {
        internal SqliteConnection Inner;

        public string ConnectionString { get; set; }

        public void Open()
        {
            // Like SQL Server Compact, opening a file that does not exist fails rather than creating it.
            Inner = new SqliteConnection("FailIfMissing=True;Data Source=" + SqlCeEngine.DataSource(ConnectionString));
            Inner.Open();
        }

        public void Close()
        {
            if (Inner != null)
            {
                Inner.Close();
            }
        }
    }

    public class SqlCeParameterCollection
    {
        internal readonly SqliteCommand Command;

        internal SqlCeParameterCollection(SqliteCommand command)
        {
            Command = command;
        }

        public void AddWithValue(string parameterName, object value)
        {
            Command.Parameters.AddWithValue(parameterName, value);
        }
    }

    public class SqlCeCommand
    {
        private readonly SqlCeConnection connection;

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            this.connection = connection;
            Parameters = new SqlCeParameterCollection(new SqliteCommand(commandText));
        }

        public SqlCeParameterCollection Parameters { get; private set; }

        internal SqliteCommand Open()
        {
            Parameters.Command.Connection = connection.Inner;
            return Parameters.Command;
        }

        public int ExecuteNonQuery()
        {
            return Open().ExecuteNonQuery();
        }
    }

    public class SqlCeDataAdapter
    {
        private readonly SqlCeCommand command;

        public SqlCeDataAdapter(SqlCeCommand command)
        {
            this.command = command;
        }

        public int Fill(DataSet dataSet)
        {
            return new SqliteDataAdapter(command.Open()).Fill(dataSet);
        }
    }

    public class SqlCeEngine
    {
        private readonly string connectionString;

        public SqlCeEngine(string connectionString)
        {
            this.connectionString = connectionString;
        }

        /// <summary>
        /// The file named by Data Source, with the code's backslashes as this machine's separator.
        /// </summary>
        internal static string DataSource(string connectionString)
        {
            DbConnectionStringBuilder builder = new DbConnectionStringBuilder();
            builder.ConnectionString = connectionString;
            return ((string)builder["Data Source"]).Replace('\\', Path.DirectorySeparatorChar);
        }

        public void CreateDatabase()
        {
            SqliteConnection.CreateFile(DataSource(connectionString));
        }
    }
}
