' Holds a schedule user configuration as plain properties with no validation: an hour range, an
' interval, anticipation days, an expired-activities flag, grouping and view numbers, several
' flags, and a set of colours. The colours come in five groups of three, duration, text and
' background, one group for the base state and one each for in-process, finished, cancelled and
' finalizado. The nested FieldName class gives each property a string key, and the suffix of each
' colour key follows its group. The class only stores values; nothing in it converts between keys
' and values or checks one setting against another.
Imports System.Drawing

Public Class CLS_ScheduleUserConfigurationInfo
    ''' <summary>
    ''' The hours are kept as String, not as a time type, and start as Nothing. Nothing here checks
    ''' their format or that InitialHour comes before FinalHour.
    ''' </summary>
    Private m_InitialHour As String
    Private m_FinalHour As String
    ''' <summary>
    ''' Both start at 0 and accept any Integer, including zero or negative values.
    ''' </summary>
    Private m_Interval As Integer
    Private m_AnticipationDays As Integer
    Private m_ViewExpiredActivities As Boolean

    ''' <summary>
    ''' Each Color starts as the empty Color structure (all components 0, IsEmpty True) until
    ''' assigned. That is not the same as a named colour: Color.Black has alpha 255 and is not equal
    ''' to the empty value.
    ''' </summary>
    Private m_DurationColor As Drawing.Color
    Private m_TextColor As Drawing.Color
    Private m_BackgroundColor As Drawing.Color
    Private m_DurationInProcessColor As Drawing.Color
    Private m_TextInProcessColor As Drawing.Color
    Private m_BackgroundInProcessColor As Drawing.Color
    Private m_DurationFinishedColor As Drawing.Color
    Private m_TextFinishedColor As Drawing.Color
    Private m_BackgroundFinishedColor As Drawing.Color
    Private m_DurationCancelledColor As Drawing.Color
    Private m_TextCancelledColor As Drawing.Color
    Private m_BackgroundCancelledColor As Drawing.Color
    ''' <summary>
    ''' Finalizado is a fifth group kept apart from Finished, with its own three colours and keys.
    ''' </summary>
    Private m_DurationFinalizadoColor As Drawing.Color
    Private m_TextFinalizadoColor As Drawing.Color
    Private m_BackgroundFinalizadoColor As Drawing.Color
    ''' <summary>
    ''' Both are set to 0 explicitly, the same as the Integer default, so a new instance starts in
    ''' the group type documented as 0.
    ''' </summary>
    Private m_GroupType As Integer = 0
    Private m_ActiveViewType As Integer = 0
    ''' <summary>
    ''' Auto-implemented with no backing fields. SnapToCells and CalendarLocation are Integers with
    ''' no range defined here, and all five start at False or 0.
    ''' </summary>
    Public Property WorkTimeOnly() As Boolean
    Public Property SnapToCells() As Integer
    Public Property CalendarLocation() As Integer

    Public Property AllowShowMultiSchedule() As Boolean
    Public Property AllowScheduleChange() As Boolean

    Public Property InitialHour() As String
        Get
            Return m_InitialHour
        End Get
        Set(value As String)
            ' The text is stored as given; an empty or malformed hour is kept unchanged.
            m_InitialHour = value
        End Set
    End Property

    Public Property FinalHour() As String
        Get
            Return m_FinalHour
        End Get
        Set(value As String)
            m_FinalHour = value
        End Set
    End Property

    Public Property Interval() As Integer
        Get
            Return m_Interval
        End Get
        Set(value As Integer)
            m_Interval = value
        End Set
    End Property

    Public Property AnticipationDays() As Integer
        Get
            Return m_AnticipationDays
        End Get
        Set(value As Integer)
            m_AnticipationDays = value
        End Set
    End Property

    Public Property ViewExpiredActivities() As Boolean
        Get
            Return m_ViewExpiredActivities
        End Get
        Set(value As Boolean)
            m_ViewExpiredActivities = value
        End Set
    End Property

    ''' <summary>
    ''' The three colours without a state in their name form the base group; the four state groups
    ''' repeat this trio.
    ''' </summary>
    Public Property DurationColor() As Drawing.Color
        Get
            Return m_DurationColor
        End Get
        Set(value As Drawing.Color)
            m_DurationColor = value
        End Set
    End Property

    Public Property TextColor() As Drawing.Color
        Get
            Return m_TextColor
        End Get
        Set(value As Drawing.Color)
            m_TextColor = value
        End Set
    End Property

    Public Property BackgroundColor() As Drawing.Color
        Get
            Return m_BackgroundColor
        End Get
        Set(value As Drawing.Color)
            m_BackgroundColor = value
        End Set
    End Property

    ''' <summary>
    ''' In-process colours, keyed CDURP, CTEXP and CFONP.
    ''' </summary>
    Public Property DurationInProcessColor() As Drawing.Color
        Get
            Return m_DurationInProcessColor
        End Get
        Set(value As Drawing.Color)
            m_DurationInProcessColor = value
        End Set
    End Property

    Public Property TextInProcessColor() As Drawing.Color
        Get
            Return m_TextInProcessColor
        End Get
        Set(value As Drawing.Color)
            m_TextInProcessColor = value
        End Set
    End Property

    Public Property BackgroundInProcessColor() As Drawing.Color
        Get
            Return m_BackgroundInProcessColor
        End Get
        Set(value As Drawing.Color)
            m_BackgroundInProcessColor = value
        End Set
    End Property

    ''' <summary>
    ''' Finished colours, whose keys end in T.
    ''' </summary>
    Public Property DurationFinishedColor() As Drawing.Color
        Get
            Return m_DurationFinishedColor
        End Get
        Set(value As Drawing.Color)
            m_DurationFinishedColor = value
        End Set
    End Property

    Public Property TextFinishedColor() As Drawing.Color
        Get
            Return m_TextFinishedColor
        End Get
        Set(value As Drawing.Color)
            m_TextFinishedColor = value
        End Set
    End Property

    Public Property BackgroundFinishedColor() As Drawing.Color
        Get
            Return m_BackgroundFinishedColor
        End Get
        Set(value As Drawing.Color)
            m_BackgroundFinishedColor = value
        End Set
    End Property

    ''' <summary>
    ''' Cancelled colours, whose keys end in C.
    ''' </summary>
    Public Property DurationCancelledColor() As Drawing.Color
        Get
            Return m_DurationCancelledColor
        End Get
        Set(value As Drawing.Color)
            m_DurationCancelledColor = value
        End Set
    End Property

    Public Property TextCancelledColor() As Drawing.Color
        Get
            Return m_TextCancelledColor
        End Get
        Set(value As Drawing.Color)
            m_TextCancelledColor = value
        End Set
    End Property

    Public Property BackgroundCancelledColor() As Drawing.Color
        Get
            Return m_BackgroundCancelledColor
        End Get
        Set(value As Drawing.Color)
            m_BackgroundCancelledColor = value
        End Set
    End Property

    Public Property DurationFinalizadoColor() As Drawing.Color
        Get
            Return m_DurationFinalizadoColor
        End Get
        Set(value As Drawing.Color)
            m_DurationFinalizadoColor = value
        End Set
    End Property

    Public Property TextFinalizadoColor() As Drawing.Color
        Get
            Return m_TextFinalizadoColor
        End Get
        Set(value As Drawing.Color)
            m_TextFinalizadoColor = value
        End Set
    End Property

    Public Property BackgroundFinalizadoColor() As Drawing.Color
        Get
            Return m_BackgroundFinalizadoColor
        End Get
        Set(value As Drawing.Color)
            m_BackgroundFinalizadoColor = value
        End Set
    End Property

    ''' <summary>
    ''' Almacenar el valor del ultimo tipo de las actividades que se
    ''' agruparon: 0 - NONE, 1 - DATE, 2 - RESOURCE.
    ''' </summary>
    Public Property GroupType() As Integer
        Get
            Return m_GroupType
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, not only the three documented values, so values outside 0
            ' to 2 are stored unchanged.
            m_GroupType = value
        End Set
    End Property

    ''' <summary>
    ''' Like GroupType, it starts at 0 and accepts any Integer; this class gives its values no
    ''' meaning.
    ''' </summary>
    Public Property ActiveViewType() As Integer
        Get
            Return m_ActiveViewType
        End Get
        Set(ByVal value As Integer)
            m_ActiveViewType = value
        End Set
    End Property

    ''' <summary>
    ''' One constant per public property. Colour keys share a stem per role, CDUR, CTEX and CFON,
    ''' followed by nothing for the base group or by P, T, C and F for in-process, finished,
    ''' cancelled and finalizado. For example DurationCancelledColor is CDUR plus C, giving "CDURC",
    ''' and BackgroundFinalizadoColor is CFON plus F, giving "CFONF".
    ''' </summary>
    Public Class FieldName
        Public Const InitialHour As String = "HINI"
        Public Const FinalHour As String = "HFIN"
        Public Const Interval As String = "INTER"
        Public Const AnticipationDays As String = "DANT"
        Public Const ViewExpiredActivities As String = "PVEN"
        Public Const DurationColor As String = "CDUR"
        Public Const TextColor As String = "CTEX"
        Public Const BackgroundColor As String = "CFON"
        Public Const DurationInProcessColor As String = "CDURP"
        Public Const TextInProcessColor As String = "CTEXP"
        Public Const BackgroundInProcessColor As String = "CFONP"
        Public Const DurationFinishedColor As String = "CDURT"
        Public Const TextFinishedColor As String = "CTEXT"
        Public Const BackgroundFinishedColor As String = "CFONT"
        Public Const DurationCancelledColor As String = "CDURC"
        Public Const TextCancelledColor As String = "CTEXC"
        Public Const BackgroundCancelledColor As String = "CFONC"
        Public Const DurationFinalizadoColor As String = "CDURF"
        Public Const TextFinalizadoColor As String = "CTEXF"
        Public Const BackgroundFinalizadoColor As String = "CFONF"
        ''' <summary>
        ''' These last seven keys are the property names themselves rather than short codes.
        ''' </summary>
        Public Const GroupType As String = "GroupType"
        Public Const ActiveViewType As String = "ActiveViewType"
        Public Const SnapToCells As String = "SnapToCells"
        Public Const WorkTimeOnly As String = "WorkTimeOnly"
        Public Const CalendarLocation As String = "CalendarLocation"
        Public Const AllowShowMultiSchedule As String = "AllowShowMultiSchedule"
        Public Const AllowScheduleChange As String = "AllowScheduleChange"
    End Class

End Class
