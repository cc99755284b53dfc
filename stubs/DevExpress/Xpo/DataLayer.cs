// Stand-in for DevExpress XPO: the data layer over SQLite (System.Data.SQLite), the default
// data layer and session, and the connection-string helper. Own code, written from 003's callers.
using System;
using System.Collections.Generic;
using System.Data.SQLite;
using System.Globalization;
using System.Linq;
using System.Reflection;
using DevExpress.Xpo.DB;
using DevExpress.Xpo.DB.Exceptions;

namespace DevExpress.Xpo.DB
{
    public enum AutoCreateOption { DatabaseAndSchema }

    public partial class SQLiteConnectionProvider
    {
        public static string GetConnectionString(string database)
        {
            // XPO's helper also puts an XpoProvider=SQLite entry into the string. This one gives
            // only the Data Source that System.Data.SQLite reads.
            return new SQLiteConnectionStringBuilder { DataSource = database }.ConnectionString;
        }
    }
}

namespace DevExpress.Xpo.DB.Exceptions
{
    public partial class UnableToOpenDatabaseException : Exception
    {
        public UnableToOpenDatabaseException(string message, Exception inner) : base(message, inner) { }
    }
}

namespace DevExpress.Xpo
{
    public static partial class XpoDefault
    {
        static SimpleDataLayer dataLayer;
        static Session session;

        /// <summary>Setting it starts a new default session on the new layer.</summary>
        public static SimpleDataLayer DataLayer
        {
            get { return dataLayer; }
            set { dataLayer = value; session = null; }
        }

        public static Session Session
        {
            get { return session ?? (session = new Session(dataLayer)); }
        }

        public static SimpleDataLayer GetDataLayer(string connectionString, AutoCreateOption autoCreateOption)
        {
            // The AutoCreateOption argument is ignored. Tables and columns are always created on
            // first use, whatever option is passed.
            return new SimpleDataLayer(connectionString);
        }
    }

    /// <summary>One SQLite connection shared by the sessions on it; tables and columns are made from the classes on first use.</summary>
    public partial class SimpleDataLayer
    {
        internal readonly SQLiteConnection Connection;
        internal SQLiteTransaction Transaction;
        readonly HashSet<Type> tables = new HashSet<Type>();

        internal SimpleDataLayer(string connectionString)
        {
            try
            {
                Connection = new SQLiteConnection(connectionString);
                Connection.Open();
            }
            catch (Exception ex)
            {
                throw new UnableToOpenDatabaseException("Cannot open the database: " + connectionString, ex);
            }
        }

        internal SQLiteCommand Command(string sql, IList<object> values)
        {
            var cmd = new SQLiteCommand(sql, Connection, Transaction);
            for (int i = 0; i < values.Count; i++)
                cmd.Parameters.AddWithValue("@p" + i, ToDb(values[i]));
            return cmd;
        }

        internal void EnsureTable(Type type)
        {
            if (tables.Contains(type)) return;
            using (var cmd = Command("CREATE TABLE IF NOT EXISTS " + Quote(type.Name) + " (\"OID\" INTEGER PRIMARY KEY AUTOINCREMENT)", new object[0]))
                cmd.ExecuteNonQuery();
            var present = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            using (var cmd = Command("PRAGMA table_info(" + Quote(type.Name) + ")", new object[0]))
            using (var r = cmd.ExecuteReader())
                while (r.Read()) present.Add(r.GetString(1));
            foreach (var p in PersistentProperties(type).Where(p => !present.Contains(p.Name)))
                using (var cmd = Command("ALTER TABLE " + Quote(type.Name) + " ADD COLUMN " + Quote(p.Name) + " " + SqlType(p), new object[0]))
                    cmd.ExecuteNonQuery();
            tables.Add(type);
        }

        internal static string Quote(string name) { return "\"" + name + "\""; }

        /// <summary>Public read/write properties of a supported type that are not [NonPersistent].</summary>
        internal static PropertyInfo[] PersistentProperties(Type type)
        {
            return type.GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(p => p.CanRead && p.GetSetMethod() != null && p.GetIndexParameters().Length == 0
                            && !p.IsDefined(typeof(NonPersistentAttribute), true) && SqlType(p) != null)
                .ToArray();
        }

        static string SqlType(PropertyInfo p)
        {
            Type t = p.PropertyType;
            if (t == typeof(string))
            {
                var size = (SizeAttribute)p.GetCustomAttributes(typeof(SizeAttribute), true).FirstOrDefault();
                return "NVARCHAR(" + (size != null ? size.Size : 100) + ")";
            }
            if (t == typeof(int) || t == typeof(bool)) return "INTEGER";
            if (t == typeof(decimal)) return "REAL";
            if (t == typeof(DateTime)) return "TEXT";
            // Properties of any other type give null and are left out of the table without an
            // error, whereas XPO also persists types such as long, double, Guid and references to
            // other persistent objects.
            return null;
        }

        const string DateFormat = "yyyy-MM-dd HH:mm:ss.fffffff";

        internal static object ToDb(object value)
        {
            if (value == null) return DBNull.Value;
            if (value is bool) return (bool)value ? 1L : 0L;
            if (value is decimal) return (double)(decimal)value;
            if (value is DateTime) return ((DateTime)value).ToString(DateFormat, CultureInfo.InvariantCulture);
            return value;
        }

        internal static object FromDb(object value, Type type)
        {
            if (value == null || value is DBNull) return type.IsValueType ? Activator.CreateInstance(type) : null;
            if (type == typeof(bool)) return Convert.ToInt64(value) != 0;
            if (type == typeof(DateTime)) return DateTime.ParseExact(value.ToString(), DateFormat, CultureInfo.InvariantCulture);
            return Convert.ChangeType(value, type, CultureInfo.InvariantCulture);
        }
    }
}
