' Stand-in for the DevExpress control library: DevExpress.XtraScheduler.Drawing (what a scheduler's
' custom-draw and image events hand to the form: headers and appointment images).
Namespace DevExpress.XtraScheduler.Drawing

    Public Class AppointmentImageInfo
        Public Property Image As Image
    End Class

    Public Class AppointmentImageInfoCollection
        Inherits List(Of AppointmentImageInfo)
    End Class

    Public Class HeaderAppearance
        Public ReadOnly Property HeaderCaption As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class SchedulerHeader
        Public Property Caption As String = ""
        Public Property Bounds As Rectangle
        Public ReadOnly Property Appearance As New HeaderAppearance
    End Class

    Public Class DayHeader
        Inherits SchedulerHeader
    End Class

End Namespace
