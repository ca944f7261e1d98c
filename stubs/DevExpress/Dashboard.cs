// Stand-in for DevExpress Dashboard and DataAccess (not served). A dashboard here is its list of data
// sources, kept in a small XML file; the viewer shows every table its sources give in a grid (one tab per
// table), and the designer adds a tool strip to open and save the file and to add SQL queries to the SQL
// source. SQL sources run their queries through SqlClient with the connection parameters, after the host
// has been asked for them through ConfigureDataConnection.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.DataAccess.ConnectionParameters
{
    public enum MsSqlAuthorizationType { Windows, SqlServer }
    public abstract class DataConnectionParametersBase { }

    public class SqlServerConnectionParametersBase : DataConnectionParametersBase
    {
        public string ServerName { get; set; }
        public string DatabaseName { get; set; }
        public string UserName { get; set; }
        public string Password { get; set; }
    }

    public class MsSqlConnectionParameters : SqlServerConnectionParametersBase
    {
        public MsSqlAuthorizationType AuthorizationType { get; set; }
    }
}

namespace DevExpress.DataAccess.Sql
{
    public class CustomSqlQuery
    {
        public CustomSqlQuery(string name, string sql) { Name = name; Sql = sql; }
        public string Name { get; set; }
        public string Sql { get; set; }
    }
}

namespace DevExpress.DashboardCommon
{
    using DevExpress.DataAccess.ConnectionParameters;
    using DevExpress.DataAccess.Sql;

    public interface IDashboardDataSource
    {
        string Name { get; set; }
    }

    public class DashboardSqlDataSource : IDashboardDataSource
    {
        public DashboardSqlDataSource(string name, DataConnectionParametersBase connectionParameters) { Name = name; ConnectionParameters = connectionParameters; }
        public string Name { get; set; }
        public DataConnectionParametersBase ConnectionParameters { get; set; }
        public List<CustomSqlQuery> Queries { get; } = new List<CustomSqlQuery>();
    }

    public class DashboardObjectDataSource : IDashboardDataSource
    {
        public string Name { get; set; }
        public object DataSource { get; set; }
    }

    public class Dashboard
    {
        public List<IDashboardDataSource> DataSources { get; } = new List<IDashboardDataSource>();

        /// <summary>Writes the data sources: name, server, database and whatever login the SQL parameters
        /// still hold, and the queries. An object source keeps only its name (its data lives in memory).</summary>
        public void SaveToXml(string path)
        {
            var root = new XElement("Dashboard");
            foreach (var ds in DataSources)
            {
                if (ds is DashboardSqlDataSource sql)
                {
                    var p = sql.ConnectionParameters as MsSqlConnectionParameters;
                    var x = new XElement("SqlDataSource", new XAttribute("Name", sql.Name ?? ""));
                    if (p != null)
                    {
                        x.Add(new XAttribute("Authorization", p.AuthorizationType));
                        foreach (var (k, v) in new[] { ("Server", p.ServerName), ("Database", p.DatabaseName), ("UserName", p.UserName), ("Password", p.Password) })
                            if (!string.IsNullOrEmpty(v)) x.Add(new XAttribute(k, v));
                    }
                    foreach (var q in sql.Queries) x.Add(new XElement("Query", new XAttribute("Name", q.Name), q.Sql));
                    root.Add(x);
                }
                else root.Add(new XElement("ObjectDataSource", new XAttribute("Name", ds.Name ?? "")));
            }
            new XDocument(root).Save(path);
        }

        public static Dashboard LoadFromXml(string path)
        {
            var d = new Dashboard();
            foreach (var x in XDocument.Load(path).Root.Elements())
            {
                string A(string n) => (string)x.Attribute(n);
                if (x.Name == "SqlDataSource")
                {
                    var p = new MsSqlConnectionParameters { ServerName = A("Server"), DatabaseName = A("Database"), UserName = A("UserName"), Password = A("Password") };
                    if (Enum.TryParse(A("Authorization"), out MsSqlAuthorizationType t)) p.AuthorizationType = t;
                    var s = new DashboardSqlDataSource(A("Name"), p);
                    foreach (var q in x.Elements("Query")) s.Queries.Add(new CustomSqlQuery((string)q.Attribute("Name"), q.Value));
                    d.DataSources.Add(s);
                }
                else d.DataSources.Add(new DashboardObjectDataSource { Name = A("Name") });
            }
            return d;
        }
    }

    public class DashboardConfigureDataConnectionEventArgs : EventArgs
    {
        public DashboardConfigureDataConnectionEventArgs(string dataSourceName, DataConnectionParametersBase connectionParameters) { DataSourceName = dataSourceName; ConnectionParameters = connectionParameters; }
        public string DataSourceName { get; }
        public DataConnectionParametersBase ConnectionParameters { get; }
    }

    public delegate void DashboardConfigureDataConnectionEventHandler(object sender, DashboardConfigureDataConnectionEventArgs e);
}

namespace DevExpress.DashboardWin
{
    using DevExpress.DashboardCommon;
    using DevExpress.DataAccess.ConnectionParameters;
    using DevExpress.DataAccess.Sql;

    public class DashboardViewer : UserControl, ISupportInitialize
    {
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        Dashboard dashboard;

        public DashboardViewer() { Controls.Add(tabs); }
        public DashboardViewer(IContainer container) : this() { container?.Add(this); }

        public event DashboardConfigureDataConnectionEventHandler ConfigureDataConnection;
        public object CustomDBSchemaProviderEx { get; set; }

        public Dashboard Dashboard
        {
            get => dashboard;
            set { dashboard = value; ReloadData(true); }
        }

        public void LoadDashboard(string path) { Dashboard = Dashboard.LoadFromXml(path); }

        /// <summary>Asks the host for each SQL source's connection, then shows one grid per table.</summary>
        public void ReloadData(bool flushCaches)
        {
            tabs.TabPages.Clear();
            if (dashboard == null) return;
            foreach (var ds in dashboard.DataSources)
                foreach (var t in Tables(ds))
                {
                    var page = new TabPage(ds.Name + (string.IsNullOrEmpty(t.TableName) ? "" : " - " + t.TableName));
                    page.Controls.Add(new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, DataSource = t });
                    tabs.TabPages.Add(page);
                }
        }

        IEnumerable<DataTable> Tables(IDashboardDataSource ds)
        {
            if (ds is DashboardObjectDataSource o)
            {
                if (o.DataSource is DataSet set) return set.Tables.Cast<DataTable>();
                if (o.DataSource is DataTable table) return new[] { table };
                return new DataTable[0];
            }
            var sql = (DashboardSqlDataSource)ds;
            ConfigureDataConnection?.Invoke(this, new DashboardConfigureDataConnectionEventArgs(sql.Name, sql.ConnectionParameters));
            var result = new List<DataTable>();
            if (sql.Queries.Count == 0) return result;
            var p = (MsSqlConnectionParameters)sql.ConnectionParameters;
            var cs = new SqlConnectionStringBuilder { DataSource = p.ServerName ?? "", InitialCatalog = p.DatabaseName ?? "" };
            if (p.AuthorizationType == MsSqlAuthorizationType.Windows) cs.IntegratedSecurity = true;
            else { cs.UserID = p.UserName ?? ""; cs.Password = p.Password ?? ""; }
            using (var con = new SqlConnection(cs.ConnectionString))
                foreach (var q in sql.Queries)
                {
                    var t = new DataTable(q.Name);
                    new SqlDataAdapter(q.Sql, con).Fill(t);
                    result.Add(t);
                }
            return result;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public enum DashboardSaveCommand { Save, SaveAs }

    public class DashboardSavingEventArgs : EventArgs
    {
        public DashboardSavingEventArgs(DashboardSaveCommand command) { Command = command; }
        public DashboardSaveCommand Command { get; }
    }

    public delegate void DashboardSavingEventHandler(object sender, DashboardSavingEventArgs e);

    /// <summary>The viewer with a tool strip: open, save, save as, and a box to add a SQL query to the
    /// dashboard's first SQL source.</summary>
    public class DashboardDesigner : DashboardViewer
    {
        readonly ToolStripTextBox queryBox = new ToolStripTextBox { Width = 400 };
        string path;

        public DashboardDesigner()
        {
            var bar = new ToolStrip { Dock = DockStyle.Top };
            bar.Items.Add("Open", null, (s, e) => { using (var d = new OpenFileDialog { Filter = "Dashboard|*.xml" }) if (d.ShowDialog(this) == DialogResult.OK) LoadDashboard(d.FileName); });
            bar.Items.Add("Save", null, (s, e) => { if (path == null) SaveAs(); else Save(path, DashboardSaveCommand.Save); });
            bar.Items.Add("Save As", null, (s, e) => SaveAs());
            bar.Items.Add(new ToolStripLabel("SQL"));
            bar.Items.Add(queryBox);
            bar.Items.Add("Add Query", null, (s, e) => AddQuery(queryBox.Text));
            Controls.Add(bar);
        }

        public event DashboardSavingEventHandler DashboardSaving;

        public new void LoadDashboard(string path) { this.path = path; base.LoadDashboard(path); }

        /// <summary>Raises DashboardSaving, then writes the dashboard as it stands after the handlers.</summary>
        public void SaveDashboard(string path) { Save(path, DashboardSaveCommand.Save); }

        void Save(string file, DashboardSaveCommand command)
        {
            DashboardSaving?.Invoke(this, new DashboardSavingEventArgs(command));
            Dashboard.SaveToXml(file);
            path = file;
        }

        void SaveAs()
        {
            using (var d = new SaveFileDialog { Filter = "Dashboard|*.xml" })
                if (d.ShowDialog(this) == DialogResult.OK) Save(d.FileName, DashboardSaveCommand.SaveAs);
        }

        void AddQuery(string sql)
        {
            var source = Dashboard?.DataSources.OfType<DashboardSqlDataSource>().FirstOrDefault();
            if (source == null || string.IsNullOrWhiteSpace(sql)) return;
            source.Queries.Add(new CustomSqlQuery("Query" + (source.Queries.Count + 1), sql));
            ReloadData(true);
        }
    }
}
