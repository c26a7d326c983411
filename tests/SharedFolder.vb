Imports System.IO

' The folder that the service and the Manager share. A test that uses it saves what was there and
' puts it back when it ends; tests run one at a time, since they share the folder and the pipe.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SharedFolder
    Implements IDisposable

    Public Shared ReadOnly Path As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Time & Attendance Mgr")
    Private Shared ReadOnly Files As String() = {"Websettings.txt", "Webform.html", "Events.sdf", "Employees.xml", "websvcdebug1.log", "websvcdebug2.log", "websvcdebug3.log", "websvcdebug4.log", "websvcdebug5.log"}
    Public Const Form As String = "<html><body><form method=""post""><input name=""fobnum""><input type=""submit"" name=""eventtype"" value=""In""><input type=""submit"" name=""eventtype"" value=""Out""></form></body></html>"

    Public Sub New()
        Directory.CreateDirectory(Path)
        For Each name As String In Files
            If File.Exists(FilePath(name)) Then File.Move(FilePath(name), FilePath(name) & ".testsaved")
        Next
    End Sub

    Public Shared Function FilePath(name As String) As String
        Return IO.Path.Combine(Path, name)
    End Function

    ''' <summary>Writes Webform.html and then Websettings.txt as port,round,minutes~card,employee,...</summary>
    Public Shared Sub WriteSettings(settings As String)
        File.WriteAllText(FilePath("Webform.html"), Form)
        File.Delete(FilePath("Websettings.txt"))
        File.WriteAllText(FilePath("Websettings.txt"), settings)
    End Sub

    ''' <summary>The Events rows as "EmployeeNo,EventType,ReaderExtension", in order.</summary>
    Public Shared Function EventRows() As List(Of Object())
        Dim rows As New List(Of Object())
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & FilePath("Events.sdf"))
            connection.Open()
            Using command As New Mono.Data.Sqlite.SqliteCommand("SELECT CardOrFobNumber, EventType, ReaderExtension, TimeStamp, OriginalTimeStamp FROM Events ORDER BY Id", connection)
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        Dim values(reader.FieldCount - 1) As Object
                        reader.GetValues(values)
                        rows.Add(values)
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each name As String In Files
            File.Delete(FilePath(name))
            If File.Exists(FilePath(name) & ".testsaved") Then File.Move(FilePath(name) & ".testsaved", FilePath(name))
        Next
    End Sub
End Class
