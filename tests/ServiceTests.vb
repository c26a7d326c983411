Imports System.IO
Imports System.Net
Imports SysaVik

''' <summary>Service1 as mono-service runs it: OnStart, then real requests to 127.0.0.1.</summary>
Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly folder As New SharedFolder
    Private ReadOnly service As New RunningService

    ''' <summary>
    ''' Exposes Service1's protected OnStart and OnStop; Start passes Nothing as the start
    ''' arguments.
    ''' </summary>
    Public Class RunningService
        Inherits Service1

        Public Sub Start()
            OnStart(Nothing)
        End Sub

        ''' <summary>OnStop, and the watcher unhooked, as the end of the service's process would.</summary>
        Public Sub Halt()
            OnStop()
            ' Reflection sets Service1's non-public fsw property to Nothing, so settings files
            ' written by later tests no longer reach this stopped instance.
            GetType(Service1).GetProperty("fsw", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, Nothing)
        End Sub
    End Class

    Public Shared Function Post(port As Integer, body As String) As String
        Using client As New WebClient
            client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Return client.UploadString("http://127.0.0.1:" & port & "/", body)
        End Using
    End Function

    Private Shared Function [Get](port As Integer) As String
        Using client As New WebClient
            Return client.DownloadString("http://127.0.0.1:" & port & "/")
        End Using
    End Function

    ''' <summary>
    ''' FileShare.ReadWrite lets the log be read while the service still has it open for writing.
    ''' </summary>
    Private Function Log() As String
        Using reader As New StreamReader(New FileStream(SharedFolder.FilePath("websvcdebug1.log"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub StartCopiesDatabaseRotatesLogsAndServesOnThePortStopEndsIt()
        File.WriteAllText(SharedFolder.FilePath("websvcdebug1.log"), "earlier run")
        ' In these tests the port comes first, 0 meaning no server, then the rounding switch and
        ' step in minutes; after ~ come card and employee-number pairs, an empty card meaning
        ' none.
        SharedFolder.WriteSettings("18301,False,0~,7")

        service.Start()

        Assert.True(File.Exists(SharedFolder.FilePath("Events.sdf")))
        Assert.Equal("earlier run", File.ReadAllText(SharedFolder.FilePath("websvcdebug2.log")))
        Assert.Contains("Starting web server on port 18301", Log())
        Assert.Equal(SharedFolder.Form, [Get](18301))
        service.Halt()
        Assert.Throws(Of WebException)(Function() [Get](18301))
    End Sub

    <Fact>
    Public Sub NoServerOnPortZeroOrOnAPortInUse()
        SharedFolder.WriteSettings("0,False,0~,7")
        service.Start()
        Assert.Contains("not starting web server", Log())

        ' Holding 18302, then rewriting the settings, lets the running service find the port busy;
        ' the 3 second sleep gives its watcher time to react.
        Dim other As New Sockets.TcpListener(IPAddress.Loopback, 18302)
        other.Start()
        Try
            SharedFolder.WriteSettings("18302,False,0~,7")
            Threading.Thread.Sleep(3000)
            Assert.Contains("Port 18302 is already in use", Log())
        Finally
            other.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub RequestWithoutFieldsGetsTheFormAsItIs()
        SharedFolder.WriteSettings("18303,False,0~,7")
        service.Start()
        ' other=1 carries neither field and gets the form unchanged, whereas with only one of
        ' fobnum and eventtype the refusals test gets an error.
        Assert.Equal(SharedFolder.Form, Post(18303, "other=1"))
    End Sub

    <Fact>
    Public Sub ClockInByCardAddsTheEmployeesEventAndNotifiesTheManager()
        SharedFolder.WriteSettings("18304,False,0~5551,101,,102")
        service.Start()
        ' The test takes the Manager's side of the pipe, created before the post, with a task
        ' reading one line from one connection.
        Using pipe As New Pipes.NamedPipeServerStream("TimeAndAttendanceManager", Pipes.PipeDirection.In)
            Dim message = Threading.Tasks.Task.Run(Function()
                                                      pipe.WaitForConnection()
                                                      Return New StreamReader(pipe).ReadLine()
                                                  End Function)

            Dim reply As String = Post(18304, "fobnum=5551&eventtype=In")

            Assert.Contains("You have successfully clocked in at ", reply)
            Assert.EndsWith(SharedFolder.Form.Substring(SharedFolder.Form.IndexOf("<form ")), reply)
            Assert.True(message.Wait(5000))
            Assert.Equal("webEventsReceived", message.Result)
        End Using
        Dim row = SharedFolder.EventRows().Single()
        ' The row starts with employee number 101 as Long, type 1 for In as Byte and reader
        ' extension 999 as Short.
        Assert.Equal({101L, CByte(1), 999S}, row.Take(3))
    End Sub

    <Fact>
    Public Sub CardAndEmployeeNumberBothGiveTheEmployeeNumber()
        SharedFolder.WriteSettings("18305,False,0~5551,101,,102")
        service.Start()
        Post(18305, "fobnum=5551&eventtype=In")
        Post(18305, "fobnum=101&eventtype=Out")
        Post(18305, "fobnum=102&eventtype=in")
        Assert.Equal({"101,1", "101,0", "102,1"}, SharedFolder.EventRows().Select(Function(r) r(0) & "," & r(1)))
    End Sub

    <Fact>
    Public Sub RoundingGivesARoundedTimeStampAndKeepsTheOriginal()
        SharedFolder.WriteSettings("18306,True,15~,101")
        service.Start()
        Post(18306, "fobnum=101&eventtype=In")
        Dim row = SharedFolder.EventRows().Single()
        Dim rounded = CDate(row(3))
        Dim original = CDate(row(4))
        Assert.Equal(0, rounded.Minute Mod 15)
        ' Rounding to the nearest quarter hour moves the time at most 7.5 minutes, inside the 8
        ' allowed.
        Assert.True(Math.Abs((rounded - original).TotalMinutes) <= 8, rounded & " from " & original)
        ' Seconds, milliseconds and any minute moved by rounding all feed this sum, so it checks
        ' that column 4 keeps the unrounded time.
        Assert.NotEqual(0, original.Millisecond + original.Second * 1000 + rounded.Minute - original.Minute)
    End Sub

    <Fact>
    Public Sub RefusalsAnswerWithTheCodesOwnMessages()
        SharedFolder.WriteSettings("18307,False,0~5551,101")
        service.Start()
        Assert.Contains("You must specify whether you are clocking in or out.", Post(18307, "fobnum=101"))
        Assert.Contains("You must specify whether you are clocking in or out.", Post(18307, "fobnum=101&eventtype=later"))
        Assert.Contains("You must enter a valid card/fob or employee number.", Post(18307, "fobnum=999&eventtype=In"))
        Assert.Contains("You must enter a valid card/fob or employee number.", Post(18307, "eventtype=In"))
        Assert.Empty(SharedFolder.EventRows())

        ' With Events.sdf deleted, a valid post has nowhere to store its event and must get the
        ' database message.
        File.Delete(SharedFolder.FilePath("Events.sdf"))
        Assert.Contains("There was an issue with the internal database.", Post(18307, "fobnum=101&eventtype=In"))
    End Sub

    <Fact>
    Public Sub NewSettingsFileMovesTheServerToItsPort()
        SharedFolder.WriteSettings("18308,False,0~,101")
        service.Start()
        SharedFolder.WriteSettings("18309,False,0~,202")
        Dim reply As String = ""
        ' Up to 20 tries half a second apart, about 10 seconds, ignoring WebException until the
        ' server answers on the new port.
        For attempt As Integer = 1 To 20
            Threading.Thread.Sleep(500)
            Try
                reply = Post(18309, "fobnum=202&eventtype=Out")
                Exit For
            Catch ex As WebException
            End Try
        Next
        Assert.Contains("You have successfully clocked out", reply)
        Assert.Throws(Of WebException)(Function() [Get](18308))
    End Sub

    <Fact>
    Public Sub EventDateAndTimeGiveTheTimeStamp()
        Dim e As New Service1.fobEvent With {.EventDate = "20261218", .EventTime = "134502"}
        ' EventDate reads as year, month, day and EventTime as hours, minutes, seconds: 20261218
        ' and 134502 give 18 December 2026, 13:45:02.
        Assert.Equal(New DateTime(2026, 12, 18, 13, 45, 2), e.TimeStamp)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Halt()
        folder.Dispose()
    End Sub
End Class
