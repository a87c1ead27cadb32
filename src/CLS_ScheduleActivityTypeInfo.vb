''' <summary>
''' Identifies one activity type by its id and name, and lists the database column each field
''' maps to.
''' </summary>
Public Class CLS_ScheduleActivityTypeInfo
	Private m_Id As Integer
	Private m_Name As String = ""

	''' <summary>
	''' Identificador del tipo de actividad.
	''' </summary>
	Public Property Id() As Integer
		Get
			Return m_Id
		End Get
		Set(value As Integer)
			m_Id = value
		End Set
	End Property

	''' <summary>
	''' Nombre del tipo de actividad.
	''' </summary>
	Public Property Name() As String
		Get
			Return m_Name
		End Get
		Set(value As String)
			m_Name = value
		End Set
	End Property

	''' <summary>
	''' Id reads the NUM_DOC column, the same column the schedule and semaphore records use for
	''' their Id.
	''' </summary>
	Public Class FieldName
		Public Const Id As String = "NUM_DOC"
		Public Const Name As String = "DescrTipo"
	End Class

End Class
