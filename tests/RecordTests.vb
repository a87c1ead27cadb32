Imports System.ComponentModel
Imports System.Drawing
Imports System.Reflection
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks
Imports Xunit

Public Class RecordTests

    ''' <summary>
    ''' Sets a distinct value on every property, reads each back, and checks that the column
    ''' class holds one constant for each property and none for anything else.
    ''' </summary>
    Private Shared Sub AssertKeepsValuesAndNamesColumns(record As Object, columns As Type)
        Dim properties = record.GetType().GetProperties()
        Dim expected As New Dictionary(Of String, Object)
        Dim n = 0
        ' Values depend on the position n. For example, an Integer third property gets 103 and a
        ' Color gets FromArgb(n), but every Boolean gets True.
        For Each p In properties
            n += 1
            Dim value As Object
            Select Case p.PropertyType
                Case GetType(Integer) : value = 100 + n
                Case GetType(Boolean) : value = True
                Case GetType(Color) : value = Color.FromArgb(n)
                ' Any property that is not Integer, Boolean or Color gets a string such as
                ' "Name4". A property of another type would throw in SetValue.
                Case Else : value = p.Name & n
            End Select
            p.SetValue(record, value)
            expected(p.Name) = value
        Next
        For Each p In properties
            Assert.Equal(expected(p.Name), p.GetValue(record))
        Next
        ' Only constant names are compared, not their values. Sorting both lists makes declaration
        ' order irrelevant.
        Dim constants = columns.GetFields(BindingFlags.Public Or BindingFlags.Static).Select(Function(f) f.Name)
        Assert.Equal(properties.Select(Function(p) p.Name).OrderBy(Function(s) s), constants.OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub EachRecordKeepsItsValuesAndNamesAColumnForEach()
        AssertKeepsValuesAndNamesColumns(New CLS_ScheduleActivityTypeInfo(), GetType(CLS_ScheduleActivityTypeInfo.FieldName))
        ' This record type keeps its columns in DatabaseFieldName, not FieldName.
        AssertKeepsValuesAndNamesColumns(New CLS_ScheduleConfigInfo(), GetType(CLS_ScheduleConfigInfo.DatabaseFieldName))
        AssertKeepsValuesAndNamesColumns(New CLS_ScheduleUserConfigurationInfo(), GetType(CLS_ScheduleUserConfigurationInfo.FieldName))
        AssertKeepsValuesAndNamesColumns(New CLS_SemaphoreConfigInfo(), GetType(CLS_SemaphoreConfigInfo.FieldName))

        ' These constant values are the database column names that the loader matches against
        ' input keys.
        Assert.Equal("NUM_DOC", CLS_ScheduleActivityTypeInfo.FieldName.Id)
        Assert.Equal("DescrTipo", CLS_ScheduleActivityTypeInfo.FieldName.Name)
        Assert.Equal("NUM_DOC", CLS_ScheduleConfigInfo.DatabaseFieldName.Id)
        Assert.Equal("NUM_DOC", CLS_SemaphoreConfigInfo.FieldName.Id)
        Assert.Equal("Codigo", CLS_SemaphoreConfigInfo.FieldName.Code)
        Assert.Equal("Nombre", CLS_SemaphoreConfigInfo.FieldName.Name)
        Assert.Equal("Descripcion", CLS_SemaphoreConfigInfo.FieldName.Description)
        ' Five states times three colour kinds gives fifteen constants. For example, Text with
        ' Finished must be the field TextFinishedColor holding "CTEX" & "T" = "CTEXT". The empty
        ' suffix pairs DurationColor with "CDUR".
        Dim suffixes = {"", "InProcess", "Finished", "Cancelled", "Finalizado"}
        Dim setSuffixes = {"", "P", "T", "C", "F"}
        Dim prefixes = {"Duration", "Text", "Background"}
        Dim columnPrefixes = {"CDUR", "CTEX", "CFON"}
        For s = 0 To suffixes.Length - 1
            For c = 0 To prefixes.Length - 1
                Dim constant = GetType(CLS_ScheduleUserConfigurationInfo.FieldName).GetField(prefixes(c) & suffixes(s) & "Color")
                Assert.Equal(columnPrefixes(c) & setSuffixes(s), CStr(constant.GetValue(Nothing)))
            Next
        Next
    End Sub

    <Fact>
    Public Sub ScheduleConfigShowsByItsNameInListsAndCombos()
        Dim config As New CLS_ScheduleConfigInfo()
        ' ToString returns "" rather than Nothing because Name starts as "".
        Assert.Equal("", config.ToString())
        config.Name = "Agenda comercial"
        Assert.Equal("Agenda comercial", config.ToString())
    End Sub

    <Fact>
    Public Sub ScheduleConfigIdShowsEditableUnderDatosInAPropertyGrid()
        Dim config As New CLS_ScheduleConfigInfo()
        ' TypeDescriptor reads the attributes the way a property grid does.
        Dim id = TypeDescriptor.GetProperties(config)("Id")
        Assert.Equal("Datos", id.Category)
        Assert.Equal("Indica el id de la configuracion de la agenda.", id.Description)
        Assert.True(id.IsBrowsable)
        Assert.False(id.IsReadOnly)
        id.SetValue(config, 42)
        Assert.Equal(42, config.Id)
    End Sub

    <Fact>
    Public Sub RecordsStartWithTheValuesTheirSummariesPromise()
        Dim config As New CLS_ScheduleConfigInfo()
        Assert.Equal({"", "", "", ""}, {config.Code, config.Name, config.Description, config.ViewName})
        ' New String(3) {} is four Nothing elements, so these four start as Nothing, unlike the
        ' four above.
        Assert.Equal(New String(3) {}, {config.CampoFiltroHelp2, config.ValorFiltroHelp2, config.FiltroCadenaHelp2, config.EsAvanzada})

        Dim semaphore As New CLS_SemaphoreConfigInfo()
        ' Every string on a semaphore config starts as Nothing.
        For Each p In semaphore.GetType().GetProperties().Where(Function(x) x.PropertyType Is GetType(String))
            Assert.Null(p.GetValue(semaphore))
        Next

        Dim user As New CLS_ScheduleUserConfigurationInfo()
        For Each p In user.GetType().GetProperties().Where(Function(x) x.PropertyType Is GetType(Color))
            ' Colours start as Color.Empty, the structure's default, and GroupType starts at 0.
            Assert.Equal(Color.Empty, p.GetValue(user))
        Next
        Assert.Equal(0, user.GroupType)
    End Sub

End Class
