// Stand-in for CrystalDecisions.Shared: connection, parameter, export and margin types of the
// Crystal Reports stand-in (see Engine.cs).
using System;
using System.Collections.Generic;

namespace CrystalDecisions.Shared
{
    public interface IConnectionInfo
    {
        /// <summary>
        /// The library's IConnectionInfo also has ServerName, DatabaseName, UserID and Password
        /// properties, while this stub exposes only SetConnection.
        /// </summary>
        void SetConnection(string server, string database, string user, string password);
    }

    internal class ConnectionInfo : IConnectionInfo
    {
        public string Server, Database, User, Password;

        public void SetConnection(string server, string database, string user, string password)
        {
            Server = server; Database = database; User = user; Password = password;
        }
    }

    public class DataSourceConnections
    {
        private readonly List<ConnectionInfo> items = new List<ConnectionInfo>();

        public IConnectionInfo this[int index] => Get(index);

        internal ConnectionInfo Get(int index)
        {
            while (items.Count <= index) items.Add(new ConnectionInfo());
            return items[index];
        }
    }

    public interface IParameterField { }

    public class ParameterFields
    {
        internal readonly List<ParameterField> Items = new List<ParameterField>();

        public ParameterField this[string name]
        {
            get
            {
                var p = Items.Find(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (p == null) Items.Add(p = new ParameterField(name));
                return p;
            }
        }
    }

    public class ParameterField : IParameterField
    {
        internal ParameterField(string name) { Name = name; }
        public string Name { get; }
        public bool AllowCustomValues { get; set; }
        public ParameterValues CurrentValues { get; } = new ParameterValues();
    }

    public class ParameterValues
    {
        internal readonly List<object> Items = new List<object>();
        public void Clear() { Items.Clear(); }
        public void AddValue(object value) { Items.Add(value); }
    }

    public class RequestContext { }

    /// <summary>
    /// Only DiskFile here, while the library's enum also has other destinations, such as
    /// ExchangeFolder.
    /// </summary>
    public enum ExportDestinationType { DiskFile }

    /// <summary>
    /// Only two formats here, while the library's enum also lists others, such as WordForWindows
    /// and RichText.
    /// </summary>
    public enum ExportFormatType { Excel, PortableDocFormat }

    public class ExportOptions
    {
        public ExportDestinationType ExportDestinationType { get; set; }
        public ExportFormatType ExportFormatType { get; set; }
        public object DestinationOptions { get; set; }
        public object FormatOptions { get; set; }
    }

    public class DiskFileDestinationOptions
    {
        public string DiskFileName { get; set; }
    }

    public class ExcelFormatOptions { }

    public class PdfRtfWordFormatOptions { }

    /// <summary>Page margins in twips.</summary>
    public struct PageMargins
    {
        public int leftMargin, topMargin, rightMargin, bottomMargin;
    }
}
