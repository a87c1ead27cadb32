Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks

''' <summary>
''' Loads the records of a text file, one database row a line, as the calling program loads them
''' from its database, then shows the schedule configs as its lists and property grids do.
''' </summary>
Module Program
    Private ReadOnly RecordTypes As Type() = {GetType(CLS_ScheduleActivityTypeInfo), GetType(CLS_ScheduleConfigInfo),
                                              GetType(CLS_ScheduleUserConfigurationInfo), GetType(CLS_SemaphoreConfigInfo)}

    Sub Main(args As String())
        Dim configs As New List(Of CLS_ScheduleConfigInfo)
        Dim lineNumber = 0
        ' args(0) must name an existing file. Each line holds a type name and then column=value
        ' items, all split on ";", such as CLS_SemaphoreConfigInfo;Codigo=A1;Nombre=Norte.
        For Each line In File.ReadAllLines(args(0))
            lineNumber += 1
            ' Blank lines are skipped after the counter is raised, so each message still gives the
            ' line's position in the file.
            If line.Trim() = "" Then Continue For
            Dim items = line.Split(";"c)
            Dim recordType = RecordTypes.FirstOrDefault(Function(t) t.Name = items(0))
            If recordType Is Nothing Then
                Console.WriteLine($"line {lineNumber}: unknown record {items(0)}, left out")
                Continue For
            End If
            ' CLS_ScheduleConfigInfo nests its column constants as DatabaseFieldName and the other
            ' record types as FieldName; If() takes the first one that is not Nothing.
            Dim columns = If(recordType.GetNestedType("FieldName"), recordType.GetNestedType("DatabaseFieldName")).GetFields()
            Dim record = Activator.CreateInstance(recordType)
            For Each item In items.Skip(1)
                Dim pair = item.Split("="c, 2)
                Dim constant = columns.FirstOrDefault(Function(f) CStr(f.GetValue(Nothing)) = pair(0))
                If constant Is Nothing Then
                    Console.WriteLine($"line {lineNumber}: {recordType.Name} has no column {pair(0)}, left out")
                    Continue For
                End If
                Dim target = recordType.GetProperty(constant.Name)
                ' A colour is stored as an ARGB integer. Convert.ChangeType cannot build a Color
                ' from text, and the invariant culture parses numbers the same way on every
                ' machine.
                If target.PropertyType Is GetType(Color) Then
                    target.SetValue(record, Color.FromArgb(Integer.Parse(pair(1))))
                Else
                    target.SetValue(record, Convert.ChangeType(pair(1), target.PropertyType, CultureInfo.InvariantCulture))
                End If
            Next
            Console.WriteLine(recordType.Name)
            For Each p In recordType.GetProperties()
                ' Single needs exactly one constant named like each property, which the tests
                ' check.
                Console.WriteLine($"    {p.Name} ({columns.Single(Function(f) f.Name = p.Name).GetValue(Nothing)}) = {p.GetValue(record)}")
            Next
            If TypeOf record Is CLS_ScheduleConfigInfo Then configs.Add(record)
        Next

        Console.WriteLine("Schedule configs as a list or combo control shows them:")
        For Each config In configs
            ' The interpolation calls ToString, which gives the config's Name.
            Console.WriteLine($"    {config}")
        Next
        ' At least one schedule config line must have been read; otherwise indexing the empty list
        ' throws.
        Dim first = configs(0)
        Dim id = TypeDescriptor.GetProperties(first)("Id")
        Console.WriteLine($"Property grid of {first}: {id.DisplayName} = {id.GetValue(first)}, category {id.Category}, description ""{id.Description}""")
        ' A write through the descriptor reaches the real property, so first.Id shows the new
        ' value.
        id.SetValue(first, first.Id + 100)
        Console.WriteLine($"    edited in the grid to {id.GetValue(first)}, read back as Id = {first.Id}")
    End Sub
End Module
