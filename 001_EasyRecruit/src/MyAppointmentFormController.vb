Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.UI

' Controller behind FormApp: it carries the edited values into the appointment. FormApp only uses
' members of AppointmentFormController.
Public Class MyAppointmentFormController
    Inherits AppointmentFormController

    Public Sub New(ByVal control As SchedulerControl, ByVal apt As Appointment)
        MyBase.New(control, apt)
    End Sub
End Class
