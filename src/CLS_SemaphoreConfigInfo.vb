''' <summary>
''' Holds one semaphore configuration as plain properties with no validation: code, name and
''' description, a workspace id and a schedule id, and a filter id, a report id and a description
''' for each of green, yellow and red, plus a principal report id and a UsarAgenda flag. Unlike the
''' schedule configuration class, none of its String fields has an initialiser, so a new instance
''' has no empty-string defaults. The nested FieldName class gives each property a string key.
''' </summary>
Public Class CLS_SemaphoreConfigInfo
    ''' <summary>
    ''' Every Integer field starts at 0, every String field at Nothing and the Boolean at False.
    ''' </summary>
    Private m_Id As Integer
    Private m_Code As String
    Private m_Name As String
    Private m_Description As String
    Private m_WorkspaceId As Integer
    Private m_ScheduleId As Integer
    ''' <summary>
    ''' The colour fields form parallel triples, a filter id, a report id and a description per
    ''' colour, each set on its own, so nothing keeps the three colours consistent with one another.
    ''' </summary>
    Private m_GreenFilterId As Integer
    Private m_YellowFilterId As Integer
    Private m_RedFilterId As Integer
    Private m_ReportGreenId As Integer
    Private m_ReportYellowId As Integer
    Private m_ReportRedId As Integer
    ''' <summary>
    ''' Kept apart from the three per-colour report ids.
    ''' </summary>
    Private m_PrincipalReportId As Integer
    Private m_DescriptionGreen As String
    Private m_DescriptionYellow As String
    Private m_DescriptionRed As String
    Private m_UsarAgenda As Boolean


    Public Property Id() As Integer
        Get
            Return m_Id
        End Get
        Set(value As Integer)
            m_Id = value
        End Set
    End Property

    ''' <summary>
    ''' Code, Name and Description read as Nothing on a new instance, so string operations on them
    ''' need a Nothing check.
    ''' </summary>
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(value As String)
            m_Code = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(value As String)
            m_Description = value
        End Set
    End Property

    Public Property WorkspaceId() As Integer
        Get
            Return m_WorkspaceId
        End Get
        Set(value As Integer)
            m_WorkspaceId = value
        End Set
    End Property

    ''' <summary>
    ''' A plain Integer with no check against any schedule configuration; it reads 0 until set.
    ''' </summary>
    Public Property ScheduleId() As Integer
        Get
            Return m_ScheduleId
        End Get
        Set(value As Integer)
            m_ScheduleId = value
        End Set
    End Property

    ''' <summary>
    ''' Each colour has a filter id here and a matching report id and description further on;
    ''' setting one leaves the other two unchanged.
    ''' </summary>
    Public Property GreenFilterId() As Integer
        Get
            Return m_GreenFilterId
        End Get
        Set(value As Integer)
            m_GreenFilterId = value
        End Set
    End Property

    Public Property YellowFilterId() As Integer
        Get
            Return m_YellowFilterId
        End Get
        Set(value As Integer)
            m_YellowFilterId = value
        End Set
    End Property

    Public Property RedFilterId() As Integer
        Get
            Return m_RedFilterId
        End Get
        Set(value As Integer)
            m_RedFilterId = value
        End Set
    End Property

    Public Property ReportGreenId() As Integer
        Get
            Return m_ReportGreenId
        End Get
        Set(value As Integer)
            m_ReportGreenId = value
        End Set
    End Property

    Public Property ReportYellowId() As Integer
        Get
            Return m_ReportYellowId
        End Get
        Set(value As Integer)
            m_ReportYellowId = value
        End Set
    End Property

    Public Property ReportRedId() As Integer
        Get
            Return m_ReportRedId
        End Get
        Set(value As Integer)
            m_ReportRedId = value
        End Set
    End Property

    ''' <summary>
    ''' Set and read on its own, with no tie to the green, yellow or red report ids.
    ''' </summary>
    Public Property PrincipalReportId() As Integer
        Get
            Return m_PrincipalReportId
        End Get
        Set(value As Integer)
            m_PrincipalReportId = value
        End Set
    End Property
   
    ''' <summary>
    ''' The colour descriptions are free text with no length or content check; they stay Nothing
    ''' until assigned.
    ''' </summary>
    Public Property DescriptionGreen() As String
        Get
            Return m_DescriptionGreen
        End Get
        Set(value As String)
            m_DescriptionGreen = value
        End Set
    End Property
   
    Public Property DescriptionYellow() As String
        Get
            Return m_DescriptionYellow
        End Get
        Set(value As String)
            m_DescriptionYellow = value
        End Set
    End Property
   
    Public Property DescriptionRed() As String
        Get
            Return m_DescriptionRed
        End Get
        Set(value As String)
            m_DescriptionRed = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False; assigning it changes no other field, including ScheduleId.
    ''' </summary>
    Public Property UsarAgenda() As Boolean
        Get
            Return m_UsarAgenda
        End Get
        Set(value As Boolean)
            m_UsarAgenda = value
        End Set
    End Property

    ''' <summary>
    ''' Id maps to "NUM_DOC", and Code, Name and Description map to "Codigo", "Nombre" and
    ''' "Descripcion". Every other key equals its property name, so the keys cannot be built from
    ''' the property names alone.
    ''' </summary>
    Public Class FieldName
        Public Const Id As String = "NUM_DOC"
        Public Const Code As String = "Codigo"
        Public Const Name As String = "Nombre"
        Public Const Description As String = "Descripcion"
        Public Const WorkspaceId As String = "WorkspaceId"
        Public Const ScheduleId As String = "ScheduleId"
        Public Const GreenFilterId As String = "GreenFilterId"
        Public Const YellowFilterId As String = "YellowFilterId"
        Public Const RedFilterId As String = "RedFilterId"
        Public Const ReportGreenId As String = "ReportGreenId"
        Public Const ReportYellowId As String = "ReportYellowId"
        Public Const ReportRedId As String = "ReportRedId"
        Public Const PrincipalReportId As String = "PrincipalReportId"
        Public Const DescriptionGreen As String = "DescriptionGreen"
        Public Const DescriptionYellow As String = "DescriptionYellow"
        Public Const DescriptionRed As String = "DescriptionRed"
        Public Const UsarAgenda As String = "UsarAgenda"
    End Class
End Class
