Imports DevExpress.XtraScheduler
Imports DevExpress.Utils.Menu

''' <summary>
''' Form that copies caller-supplied resource and appointment lists into a scheduler storage and
''' shows them grouped by resource. Edit requests go back to the caller through events, and the form
''' reloads from the lists when the caller reports a save.
''' </summary>
Public Class frm_Scheduler

    ''' <summary>
    ''' These lists are the source of truth. RefreshData rebuilds the storage from them, so changes
    ''' made to the lists appear only after RefreshData runs.
    ''' </summary>
    Public _Resources As List(Of Z_Resource)
    Public _Appointments As List(Of Z_Appointment)

    Public Structure Z_Resource
        Public ID As Long
        Public Name As String
        Public Sub New(ID As Long, Name As String)
            Me.ID = ID
            Me.Name = Name
        End Sub
    End Structure
    Public Structure Z_Appointment
        Public ID As Long
        Public Start As Date
        ''' <summary>
        ''' Bracketed because End is a keyword. A value of Date.MinValue (the default) means no end
        ''' was given, and CreateAppointment then leaves the end the storage assigns.
        ''' </summary>
        Public [END] As Date
        Public Subject As String
        Public Description As String
        Public Location As String
        Public ResourceId As Long
        Public LabelKey As Long
        Public StatusKey As Long
    End Structure

    ''' <summary>
    ''' IS_Save is ByRef so a handler can set it to True, which makes EditAppointmentFormShowing
    ''' call RefreshData afterwards.
    ''' </summary>
    Public Event Z_Jop_Click(ByVal Sender As Object, ByVal _Appointment As Z_Appointment, ByRef IS_Save As Boolean)
    Public Event Z_Notes_Click(ByVal Sender As Object, ByVal _Appointment As Z_Appointment, ByRef IS_Save As Boolean)


    Public Sub New(_Resources As List(Of Z_Resource), _Appointments As List(Of Z_Appointment), Optional Start_Date As Date = Nothing)

        Me._Resources = _Resources
        Me._Appointments = _Appointments

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        AddHandler SchedulerStorage1.AppointmentsChanged, AddressOf AppointmentsChanged
        AddHandler SchedulerStorage1.AppointmentsInserted, AddressOf AppointmentsChanged
        AddHandler SchedulerStorage1.AppointmentsDeleted, AddressOf AppointmentsChanged

        ' An omitted Date parameter defaults to Date.MinValue, so leaving out Start_Date opens the
        ' scheduler at the current time.
        If Start_Date = Date.MinValue Then Start_Date = Now


        SchedulerControl1.Start = Start_Date
        SchedulerControl1.OptionsView.FirstDayOfWeek = DevExpress.XtraScheduler.FirstDayOfWeek.Saturday
        SchedulerControl1.OptionsView.EnableAnimation = True
        ' Ten-minute slots. With ShowWorkTimeOnly, the day view hides hours before 07:00.
        SchedulerControl1.DayView.TimeScale = New TimeSpan(0, 10, 0)
        SchedulerControl1.DayView.WorkTime = New TimeOfDayInterval(New TimeSpan(7, 0, 0), New TimeSpan(24, 0, 0))
        SchedulerControl1.DayView.ShowWorkTimeOnly = True
        SchedulerControl1.DayView.TimeIndicatorDisplayOptions.ShowOverAppointment = True

        SchedulerControl1.WorkDays.BeginUpdate()
        SchedulerControl1.WorkDays.Clear()
        ' Friday is left out, so Saturday through Thursday count as work days. BeginUpdate and
        ' EndUpdate batch the clear and the add into one change.
        SchedulerControl1.WorkDays.Add(WeekDays.Sunday Or WeekDays.Monday Or WeekDays.Tuesday Or WeekDays.Wednesday Or WeekDays.Thursday Or WeekDays.Saturday)
        SchedulerControl1.WorkDays.EndUpdate()

        ' Resources become separate groups, and each appointment is placed by its ResourceId.
        SchedulerControl1.GroupType = SchedulerGroupType.Resource
    End Sub

    Private Sub frm_Scheduler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefreshData()
    End Sub


    Public Function CreateResource(X_Resources As Z_Resource) As Resource
        Return SchedulerStorage1.CreateResource(X_Resources.ID, X_Resources.Name)
    End Function
    Public Function CreateAppointment(X_Appointment As Z_Appointment) As Appointment
        Dim R_Nw_Apointment As Appointment = SchedulerStorage1.CreateAppointment(AppointmentType.Normal)
        ' The caller's ID is set explicitly so that EditAppointmentFormShowing can read it back
        ' through IPersistentObject.Id.
        CType(R_Nw_Apointment, IIdProvider).SetId(X_Appointment.ID)
        R_Nw_Apointment.Start = X_Appointment.Start
        If X_Appointment.END <> Date.MinValue Then R_Nw_Apointment.End = X_Appointment.END
        R_Nw_Apointment.Subject = X_Appointment.Subject
        R_Nw_Apointment.Description = X_Appointment.Description
        R_Nw_Apointment.Location = X_Appointment.Location
        R_Nw_Apointment.ResourceId = X_Appointment.ResourceId
        R_Nw_Apointment.LabelKey = X_Appointment.LabelKey
        R_Nw_Apointment.StatusKey = X_Appointment.StatusKey

        Return R_Nw_Apointment
    End Function
    Public Sub RefreshData()
        ' Both collections are cleared first so that repeated calls replace entries rather than
        ' duplicate them. Resources are added before the appointments that refer to them.
        SchedulerStorage1.Resources.Clear()
        SchedulerStorage1.Appointments.Clear()

        ' A list that is Nothing is skipped, and its collection stays empty.
        If _Resources IsNot Nothing Then
            For Each X_Resources As Z_Resource In _Resources
                SchedulerStorage1.Resources.Add(CreateResource(X_Resources))
            Next
        End If
        If _Appointments IsNot Nothing Then
            For Each _Appointment As Z_Appointment In _Appointments
                SchedulerStorage1.Appointments.Add(CreateAppointment(_Appointment))
            Next
        End If


    End Sub

    Private Sub AppointmentsChanged(ByVal sender As Object, ByVal e As PersistentObjectsEventArgs)
    End Sub

    Private Sub SchedulerControl1_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles SchedulerControl1.PopupMenuShowing

        ' Captions are changed only when GetMenuItemById finds the item, because the menu being
        ' shown may not contain it.
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewRecurringEvent)
        e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewAllDayEvent)
        e.Menu.RemoveMenuItem(CType(24, SchedulerMenuItemId))

        Dim item As SchedulerMenuItem

        item = e.Menu.GetMenuItemById(SchedulerMenuItemId.NewAppointment)
        If Not item Is Nothing Then item.Caption = "قرار جديد"

        item = e.Menu.GetMenuItemById(SchedulerMenuItemId.NewRecurringAppointment)
        If Not item Is Nothing Then item.Caption = "قرار متكرر"

        item = e.Menu.GetMenuItemById(SchedulerMenuItemId.SwitchToDayView)
        If Not item Is Nothing Then item.Caption = "اليوم"

        item = e.Menu.GetMenuItemById(SchedulerMenuItemId.SwitchToWorkWeekView)
        If Not item Is Nothing Then item.Caption = "جدول اسبوع العمل"

    End Sub
    Private Sub SchedulerControl1_EditAppointmentFormShowing(ByVal sender As Object, ByVal e As AppointmentFormEventArgs) Handles SchedulerControl1.EditAppointmentFormShowing


        ' Only ID, ResourceId and Start are filled in. The other fields keep their defaults, so
        ' handlers must look up any further details by ID.
        Dim _Appointment As Z_Appointment = Nothing

        _Appointment.ID = CLng(CType(e.Appointment, IPersistentObject).Id)
        ' An appointment without a resource keeps ResourceId at its default of 0.
        If e.Appointment.ResourceId.Equals(EmptyResourceId.Id) Then

        Else
            _Appointment.ResourceId = CLng(e.Appointment.ResourceId)
        End If
        _Appointment.Start = e.Appointment.Start


        Dim IS_Save As Boolean
        ' A recurrence-form request raises Z_Notes_Click; any other edit raises Z_Jop_Click.
        If e.OpenRecurrenceForm Then
            RaiseEvent Z_Notes_Click(Me, _Appointment, IS_Save)
        Else
            RaiseEvent Z_Jop_Click(Me, _Appointment, IS_Save)
        End If

        If IS_Save = True Then
            RefreshData()
        End If
        ' Setting Handled suppresses the built-in edit form in every case, whether or not the
        ' caller saved.
        e.Handled = True
    End Sub
End Class
