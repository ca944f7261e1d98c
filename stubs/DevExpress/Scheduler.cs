// Stand-in for DevExpress XtraScheduler (not served): a storage of resources and appointments, and a
// scheduler control that lists the appointments of the week holding Start in a grid (grouped by resource
// when GroupType is Resource, non-work days greyed). Double-click edits the appointment, the context menu
// offers new appointments; both go through EditAppointmentFormShowing. The ribbon items of the UI
// namespace act on the control their SchedulerBarController is bound to.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils.Menu;

namespace DevExpress.XtraScheduler
{
    public enum AppointmentType { Normal, Pattern }
    [Flags] public enum WeekDays { Sunday = 1, Monday = 2, Tuesday = 4, Wednesday = 8, Thursday = 16, Friday = 32, Saturday = 64 }
    public enum FirstDayOfWeek { System, Sunday, Monday, Tuesday, Wednesday, Thursday, Friday, Saturday }
    public enum SchedulerGroupType { None, Date, Resource }
    public enum SchedulerMenuItemId { NewAppointment, NewAllDayEvent, NewRecurringAppointment, NewRecurringEvent, SwitchToDayView, SwitchToWorkWeekView }

    public interface IPersistentObject { object Id { get; } }
    public interface IIdProvider { void SetId(object id); }

    public class PersistentObject : IPersistentObject, IIdProvider
    {
        public object Id { get; private set; }
        void IIdProvider.SetId(object id) { Id = id; }
    }

    public static class EmptyResourceId { public static readonly object Id = new object(); }

    public class Resource : PersistentObject
    {
        internal Resource(object id, string caption) { ((IIdProvider)this).SetId(id); Caption = caption; }
        public string Caption { get; set; }
    }

    public class Appointment : PersistentObject
    {
        DateTime start;
        internal Appointment(AppointmentType type) { Type = type; }
        public AppointmentType Type { get; }
        /// <summary>Moving the start keeps the duration, as End follows it.</summary>
        public DateTime Start { get => start; set { var d = End - start; start = value; End = value + d; } }
        public DateTime End { get; set; }
        public string Subject { get; set; }
        public string Description { get; set; }
        public string Location { get; set; }
        public object ResourceId { get; set; } = EmptyResourceId.Id;
        public object LabelKey { get; set; }
        public object StatusKey { get; set; }
    }

    public class PersistentObjectsEventArgs : EventArgs
    {
        public PersistentObjectsEventArgs(IList objects) { Objects = objects; }
        public IList Objects { get; }
    }

    public delegate void PersistentObjectsEventHandler(object sender, PersistentObjectsEventArgs e);

    /// <summary>A collection that tells its storage about every change.</summary>
    public class StorageCollection<T> : Collection<T>
    {
        readonly Action<string, T> changed;
        internal StorageCollection(Action<string, T> changed) { this.changed = changed; }
        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); changed("insert", item); }
        protected override void RemoveItem(int index) { var item = this[index]; base.RemoveItem(index); changed("delete", item); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); changed("change", item); }
        protected override void ClearItems() { base.ClearItems(); changed("clear", default(T)); }
    }

    public class SchedulerStorage : Component, ISupportInitialize
    {
        public SchedulerStorage() { Resources = new StorageCollection<Resource>((k, r) => Changed?.Invoke(this, EventArgs.Empty)); Appointments = new StorageCollection<Appointment>(OnAppointments); }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }

        public StorageCollection<Resource> Resources { get; }
        public StorageCollection<Appointment> Appointments { get; }

        public event PersistentObjectsEventHandler AppointmentsInserted;
        public event PersistentObjectsEventHandler AppointmentsChanged;
        public event PersistentObjectsEventHandler AppointmentsDeleted;
        internal event EventHandler Changed;

        void OnAppointments(string kind, Appointment a)
        {
            var e = new PersistentObjectsEventArgs(new[] { a });
            if (kind == "insert") AppointmentsInserted?.Invoke(this, e);
            else if (kind == "delete") AppointmentsDeleted?.Invoke(this, e);
            else if (kind == "change") AppointmentsChanged?.Invoke(this, e);
            Changed?.Invoke(this, EventArgs.Empty);
        }

        public Resource CreateResource(object resourceId, string caption) { return new Resource(resourceId, caption); }
        public Appointment CreateAppointment(AppointmentType type) { return new Appointment(type); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class TimeOfDayInterval
    {
        public TimeOfDayInterval(TimeSpan start, TimeSpan end) { Start = start; End = end; }
        public TimeSpan Start { get; }
        public TimeSpan End { get; }
    }

    public class TimeRuler { }
    public class TimeIndicatorDisplayOptions { public bool ShowOverAppointment { get; set; } }

    /// <summary>View settings are kept for the host; the list shows the whole week either way.</summary>
    public class DayView
    {
        public List<TimeRuler> TimeRulers { get; } = new List<TimeRuler>();
        public bool Enabled { get; set; } = true;
        public TimeSpan TimeScale { get; set; }
        public TimeOfDayInterval WorkTime { get; set; }
        public bool ShowWorkTimeOnly { get; set; }
        public TimeIndicatorDisplayOptions TimeIndicatorDisplayOptions { get; } = new TimeIndicatorDisplayOptions();
    }

    public class SchedulerViews
    {
        public DayView DayView { get; } = new DayView();
        public DayView WorkWeekView { get; } = new DayView();
        public DayView FullWeekView { get; } = new DayView();
    }

    public class SchedulerOptionsView
    {
        public FirstDayOfWeek FirstDayOfWeek { get; set; }
        public bool EnableAnimation { get; set; }
    }

    public class WorkDaysCollection : List<WeekDays>
    {
        public void BeginUpdate() { }
        public void EndUpdate() { }
        internal bool IsWorkDay(DateTime d) { return Count == 0 || this.Any(w => (w & (WeekDays)(1 << (int)d.DayOfWeek)) != 0); }
    }

    public class SchedulerMenuItem : DXMenuItem
    {
        public SchedulerMenuItem(SchedulerMenuItemId id, string caption) { Id = id; Caption = caption; }
        public SchedulerMenuItemId Id { get; }
    }

    public class SchedulerPopupMenu
    {
        public List<SchedulerMenuItem> Items { get; } = new List<SchedulerMenuItem>();
        public void RemoveMenuItem(SchedulerMenuItemId id) { Items.RemoveAll(i => i.Id == id); }
        public SchedulerMenuItem GetMenuItemById(SchedulerMenuItemId id) { return Items.FirstOrDefault(i => i.Id == id); }
    }

    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(SchedulerPopupMenu menu) { Menu = menu; }
        public SchedulerPopupMenu Menu { get; }
    }

    public class AppointmentFormEventArgs : EventArgs
    {
        public AppointmentFormEventArgs(Appointment appointment, bool openRecurrenceForm) { Appointment = appointment; OpenRecurrenceForm = openRecurrenceForm; }
        public Appointment Appointment { get; }
        public bool OpenRecurrenceForm { get; }
        public bool Handled { get; set; }
    }

    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);
    public delegate void AppointmentFormEventHandler(object sender, AppointmentFormEventArgs e);

    public class SchedulerControl : UserControl, ISupportInitialize
    {
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, RowHeadersVisible = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect, AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill };
        SchedulerStorage storage;
        DateTime start = DateTime.Today;
        SchedulerGroupType groupType;

        public SchedulerControl()
        {
            foreach (var c in new[] { "Resource", "Start", "End", "Subject", "Description", "Location" }) grid.Columns.Add(c, c);
            grid.CellDoubleClick += (s, e) => { if (e.RowIndex >= 0) ShowForm((Appointment)grid.Rows[e.RowIndex].Tag, false); };
            grid.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowMenu(e.Location); };
            Controls.Add(grid);
        }

        public SchedulerStorage DataStorage
        {
            get => storage;
            set { if (storage != null) storage.Changed -= OnStorageChanged; storage = value; if (value != null) value.Changed += OnStorageChanged; RefreshList(); }
        }

        public object MenuManager { get; set; }
        public SchedulerViews Views { get; } = new SchedulerViews();
        public DayView DayView => Views.DayView;
        public SchedulerOptionsView OptionsView { get; } = new SchedulerOptionsView();
        public WorkDaysCollection WorkDays { get; } = new WorkDaysCollection();
        public DateTime Start { get => start; set { start = value; RefreshList(); } }
        public SchedulerGroupType GroupType { get => groupType; set { groupType = value; RefreshList(); } }

        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event AppointmentFormEventHandler EditAppointmentFormShowing;

        public void BeginInit() { }
        public void EndInit() { RefreshList(); }

        void OnStorageChanged(object sender, EventArgs e) { RefreshList(); }

        DateTime WeekStart()
        {
            var f = OptionsView.FirstDayOfWeek;
            var first = f == FirstDayOfWeek.System ? CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek : (DayOfWeek)(f - 1);
            return start.Date.AddDays(-(((int)start.DayOfWeek - (int)first + 7) % 7));
        }

        string ResourceCaption(object id) { return storage.Resources.FirstOrDefault(r => Equals(r.Id, id))?.Caption ?? ""; }

        void RefreshList()
        {
            grid.Rows.Clear();
            if (storage == null) return;
            var from = WeekStart();
            var week = storage.Appointments.Where(a => a.Start >= from && a.Start < from.AddDays(7))
                .OrderBy(a => groupType == SchedulerGroupType.Resource ? ResourceCaption(a.ResourceId) : "").ThenBy(a => a.Start);
            foreach (var a in week)
            {
                var row = grid.Rows[grid.Rows.Add(ResourceCaption(a.ResourceId), a.Start, a.End, a.Subject, a.Description, a.Location)];
                row.Tag = a;
                if (!WorkDays.IsWorkDay(a.Start)) row.DefaultCellStyle.BackColor = Color.LightGray;
            }
        }

        void ShowForm(Appointment a, bool recurrence) { EditAppointmentFormShowing?.Invoke(this, new AppointmentFormEventArgs(a, recurrence)); }

        /// <summary>A new appointment at the selected row's time and resource (or at Start).</summary>
        internal void NewAppointment(bool recurring)
        {
            if (storage == null) return;
            var current = grid.CurrentRow?.Tag as Appointment;
            var a = storage.CreateAppointment(recurring ? AppointmentType.Pattern : AppointmentType.Normal);
            a.Start = current?.Start ?? start;
            a.ResourceId = current?.ResourceId ?? EmptyResourceId.Id;
            ShowForm(a, recurring);
        }

        void ShowMenu(Point at)
        {
            var menu = new SchedulerPopupMenu();
            menu.Items.Add(new SchedulerMenuItem(SchedulerMenuItemId.NewAppointment, "New Appointment"));
            menu.Items.Add(new SchedulerMenuItem(SchedulerMenuItemId.NewRecurringAppointment, "New Recurring Appointment"));
            PopupMenuShowing?.Invoke(this, new PopupMenuShowingEventArgs(menu));
            var strip = new ContextMenuStrip();
            foreach (var item in menu.Items)
                strip.Items.Add(item.Caption, null, (s, e) => NewAppointment(item.Id == SchedulerMenuItemId.NewRecurringAppointment));
            strip.Show(grid, at);
        }
    }
}

namespace DevExpress.XtraScheduler.UI
{
    using DevExpress.XtraBars;
    using DevExpress.XtraBars.Ribbon;

    /// <summary>A ribbon item acting on the scheduler its controller is bound to.</summary>
    public class SchedulerCommandBarItem : BarItem
    {
        internal SchedulerControl Control;
        internal virtual void Run(SchedulerControl c) { }
        public override void PerformClick() { if (Control != null) Run(Control); }
    }

    public class NewAppointmentItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.NewAppointment(false); } }
    public class NewRecurringAppointmentItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.NewAppointment(true); } }
    public class GotoTodayItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.Start = DateTime.Today; } }
    public class NavigateViewBackwardItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.Start = c.Start.AddDays(-7); } }
    public class NavigateViewForwardItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.Start = c.Start.AddDays(7); } }
    public class GroupByNoneItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.GroupType = SchedulerGroupType.None; } }
    public class GroupByDateItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.GroupType = SchedulerGroupType.Date; } }
    public class GroupByResourceItem : SchedulerCommandBarItem { internal override void Run(SchedulerControl c) { c.GroupType = SchedulerGroupType.Resource; } }
    // The list has one layout, so the zoom and view-switch items have nothing to change.
    public class ViewZoomInItem : SchedulerCommandBarItem { }
    public class ViewZoomOutItem : SchedulerCommandBarItem { }
    public class SwitchToDayViewItem : SchedulerCommandBarItem { }
    public class SwitchToWorkWeekViewItem : SchedulerCommandBarItem { }
    public class SwitchToWeekViewItem : SchedulerCommandBarItem { }
    public class SwitchToFullWeekViewItem : SchedulerCommandBarItem { }
    public class SwitchToMonthViewItem : SchedulerCommandBarItem { }
    public class SwitchToTimelineViewItem : SchedulerCommandBarItem { }
    public class SwitchToGanttViewItem : SchedulerCommandBarItem { }
    public class SwitchToAgendaViewItem : SchedulerCommandBarItem { }

    public class HomeRibbonPage : RibbonPage { }
    public class AppointmentRibbonPage : RibbonPage { }
    public class AppointmentRibbonPageGroup : RibbonPageGroup { }
    public class NavigatorRibbonPageGroup : RibbonPageGroup { }
    public class ArrangeRibbonPageGroup : RibbonPageGroup { }
    public class GroupByRibbonPageGroup : RibbonPageGroup { }
    public class OptionsRibbonPageGroup : RibbonPageGroup { }
    public class ActionsRibbonPageGroup : RibbonPageGroup { }

    public class SchedulerBarController : Component, ISupportInitialize
    {
        SchedulerControl control;
        public List<BarItem> BarItems { get; } = new List<BarItem>();
        public SchedulerControl Control
        {
            get => control;
            set { control = value; foreach (var i in BarItems.OfType<SchedulerCommandBarItem>()) i.Control = value; }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
