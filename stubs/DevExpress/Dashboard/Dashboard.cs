// Stands in for DevExpress dashboards (DashboardCommon, DashboardWin): a renderer's plain stand-in. A dashboard is its XML
// layout (title and named data sources); the viewer and designer show the first data source's data as a plain grid.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.DashboardCommon
{
    public partial class DataSource
    {
        object data;
        internal Dashboard Owner;
        public DataSource(string name) { Name = name; }
        public string Name { get; set; }
        public object Data { get { return data; } set { data = value; if (Owner != null) Owner.OnChanged(); } }
    }

    public partial class DataSourceCollection : List<DataSource>
    {
        readonly Dashboard owner;
        public DataSourceCollection(Dashboard owner) { this.owner = owner; }
        public new void Add(DataSource ds) { ds.Owner = owner; base.Add(ds); }
    }

    // The layout: <Dashboard><Title Text="..."/><DataSources><DataSource Name="..."/>...</DataSources>...</Dashboard>.
    public partial class Dashboard
    {
        XDocument layout = new XDocument(new XElement("Dashboard", new XElement("DataSources")));
        internal string FileName;
        internal event EventHandler Changed;

        public Dashboard() { DataSources = new DataSourceCollection(this); }
        public DataSourceCollection DataSources { get; private set; }

        internal string Title
        {
            get { var t = layout.Root.Element("Title"); return t == null ? null : (string)t.Attribute("Text"); }
        }

        /// <summary>
        /// Only the title and the data source names are read; each loaded source's Data stays null
        /// and the dashboard items in the file are never shown, whereas the real Dashboard loads
        /// its items and data source definitions.
        /// </summary>
        public void LoadFromXml(string fileName)
        {
            layout = XDocument.Load(fileName);
            FileName = fileName;
            DataSources.Clear();
            var list = layout.Root.Element("DataSources");
            if (list != null)
                foreach (var e in list.Elements())
                    DataSources.Add(new DataSource((string)e.Attribute("Name") ?? (string)e.Attribute("ComponentName") ?? e.Name.LocalName));
            OnChanged();
        }

        /// <summary>
        /// The loaded XML is written back as it was, plus a name-only element for each source not
        /// already listed, so sources removed from DataSources stay in the file; the real Dashboard
        /// writes its current state.
        /// </summary>
        public void SaveToXml(string fileName)
        {
            var list = layout.Root.Element("DataSources");
            if (list == null) layout.Root.Add(list = new XElement("DataSources"));
            var known = new HashSet<string>(list.Elements().Select(e => (string)e.Attribute("Name") ?? (string)e.Attribute("ComponentName")));
            foreach (var ds in DataSources) if (!known.Contains(ds.Name)) list.Add(new XElement("DataSource", new XAttribute("Name", ds.Name ?? "")));
            layout.Save(fileName);
            FileName = fileName;
        }

        internal void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }
}

namespace DevExpress.DashboardWin.Native
{
    using DevExpress.DashboardCommon;

    // What the viewer and the designer show: the dashboard's title over a read-only grid of its first data source.
    public partial class DashboardSurface : Panel
    {
        readonly Label title = new Label { Dock = DockStyle.Top, Height = 28, Font = new Font(FontFamily.GenericSansSerif, 12f) };
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false };
        Dashboard dashboard;

        public DashboardSurface()
        {
            Controls.Add(grid);
            Controls.Add(title);
            Dashboard = new Dashboard();
        }

        public Dashboard Dashboard
        {
            get { return dashboard; }
            set
            {
                if (dashboard != null) dashboard.Changed -= Show;
                dashboard = value ?? new Dashboard();
                dashboard.Changed += Show;
                Show(null, EventArgs.Empty);
            }
        }

        void Show(object sender, EventArgs e)
        {
            title.Text = dashboard.Title ?? "";
            grid.DataSource = dashboard.DataSources.Count > 0 ? dashboard.DataSources[0].Data : null;
        }
    }

    public partial class DashboardBarAndDockingController : Component, ISupportInitialize
    {
        public DashboardBarAndDockingController(IContainer container) { if (container != null) container.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.DashboardWin
{
    using DevExpress.DashboardCommon;

    public partial class DashboardViewer : Native.DashboardSurface, ISupportInitialize
    {
        public DashboardViewer(IContainer container) { if (container != null) container.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }

        public void LoadDashboard(string fileName)
        {
            var d = new Dashboard();
            d.LoadFromXml(fileName);
            Dashboard = d;
        }
    }

    // The designer edits nothing; its ribbon's file commands create, open and save the layout.
    public partial class DashboardDesigner : Native.DashboardSurface
    {
        public object MenuManager { get; set; }

        internal void NewDashboard() { Dashboard = new Dashboard(); }

        internal void OpenDashboard()
        {
            using (var dlg = new OpenFileDialog { Filter = "Dashboard (*.xml)|*.xml" })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) Dashboard.LoadFromXml(dlg.FileName);
        }

        internal void SaveDashboard()
        {
            if (string.IsNullOrEmpty(Dashboard.FileName)) SaveDashboardAs();
            else Dashboard.SaveToXml(Dashboard.FileName);
        }

        internal void SaveDashboardAs()
        {
            using (var dlg = new SaveFileDialog { Filter = "Dashboard (*.xml)|*.xml" })
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) Dashboard.SaveToXml(dlg.FileName);
        }
    }
}
