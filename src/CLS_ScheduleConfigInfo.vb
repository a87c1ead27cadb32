' Holds one schedule configuration as a plain set of get/set properties, with no validation,
' events or computed values, so whatever a caller assigns is read back unchanged. The nested
' DatabaseFieldName class holds one string constant per property. ToString returns the name field,
' so the object appears as its name wherever it is turned into text.
Imports System.ComponentModel

Public Class CLS_ScheduleConfigInfo
    ''' <summary>
    ''' Starts at 0, as every Integer field in this class does; nothing here assigns an id, so a new
    ''' instance keeps 0 until a caller sets one.
    ''' </summary>
    Private m_Id As Integer
    ''' <summary>
    ''' Code, Name, Description and ViewName start as empty strings, while the three Help2 filter
    ''' strings and EsAvanzada have no initialiser and start as Nothing.
    ''' </summary>
    Private m_Code As String = ""
    Private m_Name As String = ""
    Private m_Description As String = ""
    Private m_BookId As Integer
    Private m_Help1Id As Integer
    Private m_Help2Id As Integer
    Private m_Help3Id As Integer
    Private m_IsPublic As Boolean
    Private m_ViewName As String = ""
    ''' <summary>
    ''' Auto-implemented, so there is no explicit backing field; both start False and still have
    ''' their own keys in DatabaseFieldName.
    ''' </summary>
    Public Property SeguimientoAlTerminar() As Boolean
    Public Property Notificar() As Boolean
    Private m_CampoFiltroHelp2 As String
    Private m_ValorFiltroHelp2 As String
    Private m_FiltroCadenaHelp2 As String
    Private m_ReportId1 As Integer
    Private m_ReportId2 As Integer
    Private m_ReportId3 As Integer
    Private m_MailTemplateId1 As Integer
    Private m_MailTemplateId2 As Integer
    Private m_MailTemplateId3 As Integer
    ''' <summary>
    ''' Held as String rather than Boolean, so it holds whatever text a caller assigns.
    ''' </summary>
    Private m_EsAvanzada As String

    ''' <summary>
    ''' These System.ComponentModel attributes only change how designer tools such as a PropertyGrid
    ''' label and group this property. Id is the only property here that carries them, so every
    ''' other property shows under the default category with no description.
    ''' </summary>
    <DisplayName("Id"), Description("Indica el id de la configuracion de la agenda."),
    Category("Datos"), Browsable(True), [ReadOnly](False), Bindable(False), DesignOnly(False)>
    Public Property Id() As Integer
        Get
            Return m_Id
        End Get
        Set(value As Integer)
            m_Id = value
        End Set
    End Property

    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(value As String)
            ' The setter does not turn Nothing into an empty string, so assigning Nothing replaces
            ' the empty-string default.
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

    Public Property BookId() As Integer
        Get
            Return m_BookId
        End Get
        Set(value As Integer)
            m_BookId = value
        End Set
    End Property

    ''' <summary>
    ''' The three Help ids are independent Integers; setting one never changes the others, and none
    ''' is checked against anything.
    ''' </summary>
    Public Property Help1Id() As Integer
        Get
            Return m_Help1Id
        End Get
        Set(value As Integer)
            m_Help1Id = value
        End Set
    End Property

    Public Property Help2Id() As Integer
        Get
            Return m_Help2Id
        End Get
        Set(value As Integer)
            m_Help2Id = value
        End Set
    End Property

    Public Property Help3Id() As Integer
        Get
            Return m_Help3Id
        End Get
        Set(value As Integer)
            m_Help3Id = value
        End Set
    End Property

    Public Property IsPublic() As Boolean
        Get
            Return m_IsPublic
        End Get
        Set(value As Boolean)
            m_IsPublic = value
        End Set
    End Property

    Public Property ViewName() As String
        Get
            Return m_ViewName
        End Get
        Set(value As String)
            m_ViewName = value
        End Set
    End Property

    ''' <summary>
    ''' The three Help2 filter strings are stored separately with no link kept between them, so
    ''' changing one leaves the other two as they were.
    ''' </summary>
    Public Property CampoFiltroHelp2() As String
        Get
            Return m_CampoFiltroHelp2
        End Get
        Set(value As String)
            m_CampoFiltroHelp2 = value
        End Set
    End Property

    Public Property ValorFiltroHelp2() As String
        Get
            Return m_ValorFiltroHelp2
        End Get
        Set(value As String)
            m_ValorFiltroHelp2 = value
        End Set
    End Property

    Public Property FiltroCadenaHelp2() As String
        Get
            Return m_FiltroCadenaHelp2
        End Get
        Set(value As String)
            m_FiltroCadenaHelp2 = value
        End Set
    End Property

    ''' <summary>
    ''' ReportId1 to ReportId3 and MailTemplateId1 to MailTemplateId3 follow the same numbered
    ''' pattern, each with its own key; one that is never set reads as 0.
    ''' </summary>
    Public Property ReportId1() As Integer
        Get
            Return m_ReportId1
        End Get
        Set(value As Integer)
            m_ReportId1 = value
        End Set
    End Property

    Public Property ReportId2() As Integer
        Get
            Return m_ReportId2
        End Get
        Set(value As Integer)
            m_ReportId2 = value
        End Set
    End Property

    Public Property ReportId3() As Integer
        Get
            Return m_ReportId3
        End Get
        Set(value As Integer)
            m_ReportId3 = value
        End Set
    End Property

    Public Property MailTemplateId1() As Integer
        Get
            Return m_MailTemplateId1
        End Get
        Set(value As Integer)
            m_MailTemplateId1 = value
        End Set
    End Property

    Public Property MailTemplateId2() As Integer
        Get
            Return m_MailTemplateId2
        End Get
        Set(value As Integer)
            m_MailTemplateId2 = value
        End Set
    End Property

    Public Property MailTemplateId3() As Integer
        Get
            Return m_MailTemplateId3
        End Get
        Set(value As Integer)
            m_MailTemplateId3 = value
        End Set
    End Property

    Public Property EsAvanzada() As String
        Get
            Return m_EsAvanzada
        End Get
        Set(value As String)
            m_EsAvanzada = value
        End Set
    End Property

    ''' <summary>
    ''' Every constant equals its property's name except Id, whose key is "NUM_DOC"; for example
    ''' Help2Id maps to "Help2Id". A new property gets no key unless a constant is added here.
    ''' </summary>
    Public Class DatabaseFieldName
        Public Const Id As String = "NUM_DOC"
        Public Const Code As String = "Code"
        Public Const Name As String = "Name"
        Public Const Description As String = "Description"
        Public Const BookId As String = "BookId"
        Public Const Help1Id As String = "Help1Id"
        Public Const Help2Id As String = "Help2Id"
        Public Const Help3Id As String = "Help3Id"
        Public Const IsPublic As String = "IsPublic"
        Public Const ViewName As String = "ViewName"
        Public Const SeguimientoAlTerminar As String = "SeguimientoAlTerminar"
        Public Const Notificar As String = "Notificar"
        Public Const CampoFiltroHelp2 As String = "CampoFiltroHelp2"
        Public Const ValorFiltroHelp2 As String = "ValorFiltroHelp2"
        Public Const FiltroCadenaHelp2 As String = "FiltroCadenaHelp2"
        Public Const ReportId1 As String = "ReportId1"
        Public Const ReportId2 As String = "ReportId2"
        Public Const ReportId3 As String = "ReportId3"
        Public Const MailTemplateId1 As String = "MailTemplateId1"
        Public Const MailTemplateId2 As String = "MailTemplateId2"
        Public Const MailTemplateId3 As String = "MailTemplateId3"
        Public Const EsAvanzada As String = "EsAvanzada"
    End Class

    ''' <summary>
    ''' Returns the field directly: a new instance gives "", and one whose Name was set to Nothing
    ''' gives Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_Name
    End Function

End Class
