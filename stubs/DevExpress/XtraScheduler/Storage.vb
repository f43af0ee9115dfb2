' Stand-in for the DevExpress control library: DevExpress.XtraScheduler storage side (appointments,
' their labels and custom fields, the storage a scheduler control shows).
Namespace DevExpress.XtraScheduler

    Public Enum AppointmentType
        Normal
    End Enum

    Public Class Appointment
        Friend Owner As AppointmentStorage
        Private mSubject As String = "", mStart As DateTime = DateTime.Today, mEnd As DateTime = DateTime.Today
        Private mAllDay As Boolean, mLabel As Integer
        Private ReadOnly mFields As New CustomFieldCollection

        Public Sub New()
        End Sub

        Public Property Description As String = ""
        Public Property Location As String = ""
        Public Property StatusId As Integer
        Public Property Subject As String
            Get
                Return mSubject
            End Get
            Set(value As String)
                mSubject = If(value, "") : Touch()
            End Set
        End Property
        Public Property Start As DateTime
            Get
                Return mStart
            End Get
            Set(value As DateTime)
                mStart = value : Touch()
            End Set
        End Property
        Public Property [End] As DateTime
            Get
                Return mEnd
            End Get
            Set(value As DateTime)
                mEnd = value : Touch()
            End Set
        End Property
        Public Property AllDay As Boolean
            Get
                Return mAllDay
            End Get
            Set(value As Boolean)
                mAllDay = value : Touch()
            End Set
        End Property
        Public Property LabelId As Integer
            Get
                Return mLabel
            End Get
            Set(value As Integer)
                mLabel = value : Touch()
            End Set
        End Property
        Public ReadOnly Property CustomFields As CustomFieldCollection
            Get
                Return mFields
            End Get
        End Property

        ' Takes the appointment out of the storage that holds it.
        Public Sub Delete()
            If Owner IsNot Nothing Then Owner.Remove(Me)
        End Sub

        Private Sub Touch()
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub

        ' True when the appointment covers any part of the given day.
        Friend Function OnDay(day As Date) As Boolean
            Dim first = mStart.Date
            Dim last = If(mEnd > mStart AndAlso mEnd = mEnd.Date, mEnd.AddDays(-1).Date, If(mEnd < mStart, first, mEnd.Date))
            Return day >= first AndAlso day <= last
        End Function
    End Class

    ' Values kept with an appointment under a name; a name not set reads as Nothing.
    Public Class CustomFieldCollection
        Private ReadOnly mValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Default Public Property Item(name As String) As Object
            Get
                Dim v As Object = Nothing
                mValues.TryGetValue(name, v)
                Return v
            End Get
            Set(value As Object)
                mValues(name) = value
            End Set
        End Property
    End Class

    Public Class AppointmentCollection
        Inherits List(Of Appointment)
    End Class

    Public Class AppointmentLabel
        Public Sub New(color As Color, displayName As String, menuCaption As String)
            Me.Color = color : Me.DisplayName = displayName : Me.MenuCaption = menuCaption
        End Sub
        Public Property Color As Color
        Public Property DisplayName As String
        Public Property MenuCaption As String
    End Class

    Public Class AppointmentLabelCollection
        Inherits List(Of AppointmentLabel)
    End Class

    Public Class AppointmentCustomFieldMapping
        Public Sub New(name As String, member As String)
            Me.Name = name : Me.Member = member
        End Sub
        Public Property Name As String
        Public Property Member As String
    End Class

    Public Class AppointmentCustomFieldMappingCollection
        Inherits List(Of AppointmentCustomFieldMapping)
    End Class

    ' The appointments of one storage, in the order they were added.
    Public Class AppointmentStorage
        Friend ReadOnly Storage As SchedulerStorage
        Private ReadOnly mItems As New AppointmentCollection
        Private ReadOnly mLabels As New AppointmentLabelCollection
        Private ReadOnly mMappings As New AppointmentCustomFieldMappingCollection

        Friend Sub New(storage As SchedulerStorage)
            Me.Storage = storage
        End Sub

        Public ReadOnly Property Items As AppointmentCollection
            Get
                Return mItems
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As Appointment
            Get
                Return mItems(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property
        Public ReadOnly Property Labels As AppointmentLabelCollection
            Get
                Return mLabels
            End Get
        End Property
        Public ReadOnly Property CustomFieldMappings As AppointmentCustomFieldMappingCollection
            Get
                Return mMappings
            End Get
        End Property

        Public Function Add(apt As Appointment) As Integer
            If apt.Owner IsNot Nothing AndAlso apt.Owner IsNot Me Then apt.Owner.Remove(apt)
            apt.Owner = Me
            If Not mItems.Contains(apt) Then mItems.Add(apt)
            Changed()
            Return mItems.IndexOf(apt)
        End Function

        Public Sub Clear()
            For Each a In mItems
                a.Owner = Nothing
            Next
            mItems.Clear()
            Changed()
        End Sub

        Friend Sub Remove(apt As Appointment)
            If mItems.Remove(apt) Then apt.Owner = Nothing : Changed()
        End Sub

        Friend Sub Changed()
            Storage.RaiseChanged()
        End Sub

        ' The colour an appointment with this label is drawn in.
        Friend Function LabelColor(id As Integer) As Color
            If id >= 0 AndAlso id < mLabels.Count Then Return mLabels(id).Color
            Dim palette = {Color.White, Color.FromArgb(255, 194, 190), Color.FromArgb(168, 213, 255), Color.FromArgb(193, 244, 156),
                           Color.FromArgb(243, 228, 199), Color.FromArgb(244, 206, 147), Color.FromArgb(199, 244, 255), Color.FromArgb(207, 219, 152),
                           Color.FromArgb(224, 207, 233), Color.FromArgb(141, 233, 223), Color.FromArgb(255, 247, 165)}
            Return palette(Math.Abs(id) Mod palette.Length)
        End Function
    End Class

    Public Class SchedulerStorage
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mAppointments As AppointmentStorage
        ' Raised when an appointment is added, removed or changed.
        Friend Event Changed As EventHandler

        Public Sub New()
            mAppointments = New AppointmentStorage(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Appointments As AppointmentStorage
            Get
                Return mAppointments
            End Get
        End Property

        ''' <summary>
        ''' The type argument is ignored in this stub, which always returns a plain appointment with
        ''' no owner. DevExpress instead creates an appointment of the requested type, such as a
        ''' recurrence pattern.
        ''' </summary>
        Public Function CreateAppointment(type As AppointmentType) As Appointment
            Return New Appointment()
        End Function

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
