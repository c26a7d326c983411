' Runs as a Windows service that lets employees clock in or out from a web browser and stores each
' punch in a local SQL Server Compact database. On start it rotates its debug logs, copies a seed
' database into the shared application-data folder if needed, then loads Websettings.txt and
' Webform.html to get the HTTP port, rounding options, the fob-to-employee map and the form page.
' A file watcher reloads these settings whenever Websettings.txt is created, and every load
' restarts the embedded web server on the configured port. Each request is parsed, validated
' against the fob map and inserted as an Events row, after which a named pipe tells the desktop
' manager process that new web events exist.
Option Explicit On

#Const DEBUG = 1

Imports System.Runtime.CompilerServices
Imports System.ServiceProcess
Imports System.Data.SqlServerCe
Imports System.Collections.Generic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Service1
    Inherits ServiceBase

    Private components As System.ComponentModel.IContainer
    Private WithEvents webServer As SimpleWebServer
    Private sw As IO.StreamWriter
    ''' <summary>
    ''' Ends with a separator so file names can be appended directly, as every later path in this
    ''' class does.
    ''' </summary>
    Private appDataPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Time & Attendance Mgr") & IO.Path.DirectorySeparatorChar
    ''' <summary>
    ''' The separator is trimmed first and then added back, so the path ends in exactly one
    ''' separator whether or not BaseDirectory already had one.
    ''' </summary>
    Private appPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
    Private WithEvents fsw As IO.FileSystemWatcher
    ''' <summary>
    ''' Zero means no usable port, and StartWebServer then leaves the server stopped;
    ''' LoadPreferences sets it from the first field of Websettings.txt.
    ''' </summary>
    Private httpPort As Integer = 0
    Private roundEvents As Boolean = False
    ''' <summary>
    ''' Only used when roundEvents is True and this is above zero; the web handler then rounds the
    ''' stored timestamp to the nearest multiple of this many minutes.
    ''' </summary>
    Private roundToNearestMinutes As Integer = 0
    Private webLoginHtml As String = ""
    ''' <summary>
    ''' Maps both the fob numbers and the employee numbers to the employee number, so a user can
    ''' type either one; LoadPreferences rebuilds it each time the settings load.
    ''' </summary>
    Private fobAndEmployeeNumbers As New Dictionary(Of String, String)
    ''' <summary>
    ''' Points at the copy of Events.sdf in the application-data folder, with the size cap given in
    ''' megabytes.
    ''' </summary>
    Private dbConnectionString As String = "Data Source='" & appDataPath & "Events.sdf'; Max Database Size = 4091;"

#Region "Nested objects/enums/classes"

    ''' <summary>
    ''' The numeric values are written into the TinyInt EventType column; the web handler only
    ''' stores TypeIn or TypeOut and uses None to detect a missing or unknown eventtype.
    ''' </summary>
    Public Enum EventType
        TypeOut = 0
        TypeIn = 1
        TypeUserChangedOut = 2
        TypeUserChangedIn = 3
        None = 4
    End Enum

    Private Enum RoundingDirection
        Up
        Down
        Nearest
    End Enum

    ''' <summary>
    ''' Holds one reader event; setting EventDate or EventTime rebuilds TimeStamp from the two
    ''' strings, so both must be set before TimeStamp is meaningful.
    ''' </summary>
    Public Class fobEvent
        Public Property Extension As Integer
        Public Property FobNum As Long
        Public Property EventType As Service1.EventType
        Public Property EventTime As String
            Get
                Return _time
            End Get
            Set(value As String)
                _time = value
                SetTimeStamp()
            End Set
        End Property
        Public Property EventDate As String
            Get
                Return _date
            End Get
            Set(value As String)
                _date = value
                SetTimeStamp()
            End Set
        End Property
        Dim _date As String = ""
        Dim _time As String = ""
        Public Property TimeStamp As DateTime
        Public Property OriginalTimeStamp As DateTime
        Public Property Id As Integer = 0
        Public Property EmployeeName As String = ""

        ''' <summary>
        ''' Expects the date as yyyyMMdd and the time as HHmmss, each read by fixed character
        ''' positions, and does nothing while either string is still empty.
        ''' </summary>
        Private Sub SetTimeStamp()
            If _time.Length > 0 AndAlso _date.Length > 0 Then
                Try
                    ' Resetting first means a date or time that fails to parse leaves TimeStamp at
                    ' the default DateTime rather than at an older value.
                    Me.TimeStamp = New DateTime
                    Dim year As String = _date.Substring(0, 4)
                    Dim month As String = _date.Substring(4, 2)
                    Dim day As String = _date.Substring(6, 2)
                    Dim hour As String = _time.Substring(0, 2)
                    Dim minute As String = _time.Substring(2, 2)
                    Dim second As String = _time.Substring(4, 2)
                    Me.TimeStamp = New DateTime(CInt(year), CInt(month), CInt(day), CInt(hour), CInt(minute), CInt(second))
                Catch ex As Exception
                    System.Diagnostics.Debug.WriteLine("Failed to set date: " & ex.Message)
                End Try
            End If
        End Sub
    End Class
#End Region

#Region "Start/stop processes"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <MTAThread()>
    <System.Diagnostics.DebuggerNonUserCode()>
    Shared Sub Main()
        Dim ServicesToRun() As ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object. For example,
        '
        '   ServicesToRun = New ServiceBase () {New Service1, New MySecondUserService}
        '
        ServicesToRun = New ServiceBase() {New Service1}

        ServiceBase.Run(ServicesToRun)
    End Sub

    'Required by the Component Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Me.ServiceName = "Service1"
    End Sub

    ''' <summary>
    ''' The step order matters: directories and log come first so Dbg has somewhere to write, the
    ''' database is placed before any request can hit it, and the settings load (which starts the
    ''' web server) comes last.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
        If Not IO.Directory.Exists(appDataPath) Then
            Try
                System.IO.Directory.CreateDirectory(appDataPath)
            Catch ex As Exception

            End Try
        End If
        ' Rotates the logs: number 5 is deleted, 4 to 1 are each renamed one number up, and a
        ' fresh websvcdebug1.log is opened, so at most five logs are kept.
        If IO.File.Exists(appDataPath & "websvcdebug5.log") Then
            Try
                IO.File.Delete(appDataPath & "websvcdebug5.log")
            Catch ex As Exception

            End Try
        End If
        ' Counting down is needed so each file moves into a slot that was freed in the previous
        ' step rather than over a file not yet moved.
        For i As Integer = 4 To 1 Step -1
            If IO.File.Exists(appDataPath & "websvcdebug" & i.ToString & ".log") Then
                Dim fi As New IO.FileInfo(appDataPath & "websvcdebug" & i.ToString & ".log")
                Try
                    fi.MoveTo(appDataPath & "websvcdebug" & (i + 1).ToString & ".log")
                Catch ex As Exception

                End Try
            End If
        Next

        ' If the log cannot be opened sw stays Nothing, and Dbg then only writes to the debug
        ' output.
        Try
            sw = New IO.StreamWriter(appDataPath & "websvcdebug1.log")
            sw.WriteLine("[" & Now & "] Beginning of debug log")

        Catch ex As Exception

        End Try

        Dbg("Application version number: " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString)

        'check for database file in appdata directory
        If Not IO.File.Exists(appDataPath & "Events.sdf") Then
            ' The install folder holds a seed copy of the database; it is copied only when no
            ' database exists in the data folder, so existing events are never overwritten.
            Dbg("Copying Events.sdf file to app data path")
            Try
                IO.File.Copy(appPath & "Events.sdf", appDataPath & "Events.sdf")
            Catch ex As Exception
                Dbg("Failed to copy database file to app data path: " & ex.Message)
            End Try
        End If

        'check for web settings
        If IO.File.Exists(appDataPath & "Websettings.txt") Then
            ' Without a settings file no port is known, so the web server is not started until the
            ' watcher sees Websettings.txt appear.
            LoadPreferences()
        End If

        'set up a filesystemwatcher to watch for the appearance of a new Websettings.txt file
        fsw = New IO.FileSystemWatcher(appDataPath, "Websettings.txt")
        ' The watcher is created after the first load, and its Created event is what this class
        ' handles to reload settings.
        fsw.IncludeSubdirectories = False
        fsw.EnableRaisingEvents = True
    End Sub

    ''' <summary>
    ''' Each shutdown step has its own Try so a server that was never started (webServer Nothing) or
    ''' a log that never opened does not stop the other step.
    ''' </summary>
    Protected Overrides Sub OnStop()
        Try
            webServer.Stop()
        Catch ex As Exception

        End Try
        Try
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub File_Created(ByVal obj As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fsw.Created
        Dbg("Preferences.txt file created by Time and Attendance Manager")
        ' Runs on the watcher's thread; LoadPreferences pauses before reading, which gives the
        ' writing process time to finish the file.
        LoadPreferences()
    End Sub

    ''' <summary>
    ''' Always stops any running server first, so reloading settings with a new port moves the
    ''' listener instead of adding a second one.
    ''' </summary>
    Private Sub StartWebServer()
        If webServer IsNot Nothing Then
            Try
                webServer.Stop()
            Catch ex As Exception
                Dbg("Could not stop web server: " & ex.Message)
            End Try
        End If
        ' Only active TCP listeners are checked, so a port held by another program leaves
        ' webServer Nothing and the web form unreachable until the settings change.
        If Not TcpPortIsAvailable(httpPort) Then
            Dbg("Port " & httpPort.ToString & " is already in use by the system! Our web server cannot use it")
            webServer = Nothing
            Exit Sub
        End If
        If httpPort = 0 Then
            Dbg("User has not chosen a web port, or has chosen port zero; not starting web server")
            Exit Sub
        End If

        Dbg("Starting web server on port " & httpPort.ToString)
        webServer = Nothing
        ' The prefix uses the wildcard host so the server answers on every local address for that
        ' port.
        webServer = New SimpleWebServer("http://*:" & httpPort.ToString & "/")
        Try
            webServer.Start()
        Catch ex As Exception
            Dbg("Could not start web server: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Settings format: Websettings.txt is split on '~'; part 0 is "port,roundEvents,minutes" and
    ''' part 1 is a flat comma list of fob and employee number pairs; Webform.html is the page sent
    ''' back to users.
    ''' </summary>
    Private Sub LoadPreferences()
        Dbg("Loading preferences")
        Dim attempts As Integer = 1
        While attempts <= 5
            ' The one-second pause comes before every attempt, including the first; any exception,
            ' such as a locked file or a missing field, retries up to five attempts, and a fifth
            ' failure returns without starting the web server.
            System.Threading.Thread.Sleep(1000)
            Try
                webLoginHtml = IO.File.ReadAllText(appDataPath & "Webform.html")
                Dbg("Webform.html contents: " & webLoginHtml)

                Dim settingsRead As String() = IO.File.ReadAllText(appDataPath & "Websettings.txt").Split("~"c)

                Dim portConfig As String = settingsRead(0)
                Dim portConfigSplit As String() = portConfig.Split(","c)
                Dim portRead As String = portConfigSplit(0).Trim

                ' A non-numeric port leaves httpPort unchanged; a numeric one outside 1 to 65535
                ' becomes 0, and one too large for Integer throws in CInt, is logged, and also
                ' leaves the old value.
                If portRead.Length > 0 AndAlso IsNumeric(portRead) Then
                    Try
                        httpPort = CInt(portRead)
                        If httpPort < 1 OrElse httpPort > 65535 Then
                            httpPort = 0
                        End If
                    Catch ex As Exception
                        Dbg("The user has chosen port " & portRead & ", which is not allowed (must be 1 through 65535)")
                    End Try
                End If
                ' CBool on a string accepts "True"/"False" or a number; anything else throws and
                ' sends the whole load into a retry.
                roundEvents = CBool(portConfigSplit(1))
                roundToNearestMinutes = CInt(portConfigSplit(2).Trim)

                Dim employeeDevices As String = settingsRead(1)
                Dim cardsAndEmployeeIds As String() = employeeDevices.Split(","c)
                fobAndEmployeeNumbers.Clear()
                ' Walks the list in pairs (fob, employee), so a trailing unpaired value is
                ' ignored. Example "1234,17,,18" gives 1234→17, 17→17 and 18→18, with the empty
                ' fob skipped but its employee number still mapped.
                For i As Integer = 0 To cardsAndEmployeeIds.Count - 2 Step 2
                    If cardsAndEmployeeIds(i).Length > 0 Then
                        ' With duplicate keys the first pair wins, since later ones are skipped
                        ' rather than overwriting.
                        If Not fobAndEmployeeNumbers.ContainsKey(cardsAndEmployeeIds(i)) Then
                            fobAndEmployeeNumbers.Add(cardsAndEmployeeIds(i), cardsAndEmployeeIds(i + 1))
                        End If
                    End If
                    ' Mapping the employee number to itself is what lets users type their employee
                    ' number instead of a fob number.
                    If Not fobAndEmployeeNumbers.ContainsKey(cardsAndEmployeeIds(i + 1)) Then
                        fobAndEmployeeNumbers.Add(cardsAndEmployeeIds(i + 1), cardsAndEmployeeIds(i + 1))
                    End If
                Next
            Catch ex As Exception
                Dbg(ex.Message)
                If attempts = 5 Then
                    Exit Sub
                End If
                attempts += 1
                Continue While
            End Try
            Exit While
        End While

        ' Reached only after a successful read, so the server always starts with the newly loaded
        ' port.
        StartWebServer()
    End Sub

#End Region

#Region "Port availability check"

    'Check all active TCP/IP listeners so we can make sure a port
    'is not in use before we start a web server on it
    Private Function TcpPortIsAvailable(port As Integer) As Boolean
        Dbg("Checking Port " & port & " for availability")

        ' Returns True unless some listener on any local address already uses the port; it does
        ' not check for connections that are not listening.
        Dim IsAvailable As Boolean = True
        Dim ipGlobalProperties As System.Net.NetworkInformation.IPGlobalProperties = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()


        'Check for active TCP listeners, as active listeners may not have a connection yet (so won't appear in the statistics results).
        Dim tcpConnInfoArray As System.Net.IPEndPoint() = ipGlobalProperties.GetActiveTcpListeners
        For Each tcp As System.Net.IPEndPoint In tcpConnInfoArray
            If tcp.Port = port Then
                IsAvailable = False
                Exit For
            End If
        Next

        Dbg("Port available: " & IsAvailable)
        Return IsAvailable

    End Function

#End Region

#Region "Talk to Time and Attendance Manager process"

    Private Sub NotifyTimeAndAttendanceProcessOfNewWebEventsReceived()
        ' Outbound only; the named pipe lives on the local machine ("."), and the message is a
        ' single text line.
        Using pipeClient As New IO.Pipes.NamedPipeClientStream(".", "TimeAndAttendanceManager", IO.Pipes.PipeDirection.Out, IO.Pipes.PipeOptions.Asynchronous)
            Try
                ' Waits up to two seconds for the listener; failure is only logged because the
                ' event is already committed and the response already sent.
                pipeClient.Connect(2000)
                Using sw2 As New IO.StreamWriter(pipeClient)
                    sw2.WriteLine("webEventsReceived")
                End Using
            Catch ex As Exception
                Dbg("Failed to connect to a pipe listener: " & ex.Message)
            End Try
        End Using
    End Sub

#End Region

#Region "Receive web request"

    ''' <summary>
    ''' Flow: answer favicon requests, gather variables from the URL and body, send the plain form
    ''' when neither field is present, validate eventtype and fobnum, insert one Events row in a
    ''' transaction, reply with the form plus a message, then notify the manager process.
    ''' </summary>
    Private Sub WebRequestReceived(sender As Object, context As System.Net.HttpListenerContext) Handles webServer.RequestReceived
        Dim errorMessage As String = ""
        Dim localTime As DateTime = Now
        Try
            Dbg("URL received: " & context.Request.RawUrl)

            'to avoid errors in the log file -- when you load any webpage, the browser
            'automatically goes to that page + "/favicon.ico" and tries to
            'download the icon. So we'll catch that here, answer that there is none and exit
            If context.Request.RawUrl.ToLower.Contains("favicon") Then
                ' Closing the response here ends the request without a body, so these requests
                ' never reach the form or database logic.
                context.Response.StatusCode = 404
                context.Response.Close()
                Exit Sub
            End If

            Try
                Dbg("Received from IP address: " & context.Request.RemoteEndPoint.Address.ToString)
            Catch ex As Exception
                'can fail for some weird reason
            End Try

            Try
                Dim arrInputBytes As Byte()
                Dim requestString As String

                'Get input from client
                Dim webstream As IO.Stream = context.Request.InputStream
                arrInputBytes = ReadStreamToEnd(webstream)
                requestString = System.Text.Encoding.ASCII.GetString(arrInputBytes)
                Dbg("Request: " & requestString)

                'Put variables and data from web request into a dictionary
                Dim requestVariables As New Dictionary(Of String, String)
                ' Takes the text after the last '/' and trims a leading '?';
                ' "/?fobnum=5&eventtype=in" yields keys fobnum and eventtype, while
                ' "/clock?fobnum=5" yields the key "clock?fobnum".
                SplitStringElementsIntoDictionary(context.Request.RawUrl.Substring(context.Request.RawUrl.LastIndexOf("/") + 1).TrimStart("?"c), requestVariables)
                ' The body is parsed after the URL, so a body variable replaces a URL variable
                ' with the same name.
                SplitStringElementsIntoDictionary(requestString, requestVariables)

                ' A request with neither field is treated as a first page load and gets the blank
                ' form with no error text.
                If Not requestVariables.ContainsKey("fobnum") AndAlso Not requestVariables.ContainsKey("eventtype") Then
                    SendWebResponse(context, webLoginHtml)
                    Exit Sub
                End If

                '###################################################################################################################################

                Dim employeeId As Long = 0
                Dim employeeAction As EventType = EventType.None

                ' Matching is case-insensitive, so "IN" or "Out" work; any other value leaves
                ' employeeAction at None.
                If requestVariables.ContainsKey("eventtype") Then
                    Select Case requestVariables("eventtype").ToLower
                        Case "in"
                            employeeAction = EventType.TypeIn

                        Case "out"
                            employeeAction = EventType.TypeOut
                    End Select
                End If

                If employeeAction = EventType.None Then
                        errorMessage = "You must specify whether you are clocking in or out."
                End If

                ' The fob check runs after the event type check and assigns errorMessage again, so
                ' when both fail the user sees only the fob/employee number message.
                If requestVariables.ContainsKey("fobnum") Then
                    ' Plus signs are removed because form encoding turns spaces into '+' and the
                    ' values are never URL-decoded; e.g. "+1234+" becomes "1234".
                    If Not fobAndEmployeeNumbers.ContainsKey(RemovePlusSignsFromString(requestVariables("fobnum")).Trim) Then
                        Dbg("Fob number entered by web user is not assigned to any employee; rejecting")
                        errorMessage = "You must enter a valid card/fob or employee number."
                    Else
                        Try
                            ' The dictionary value is the employee number text from the settings;
                            ' a value that is not a valid Int64 is reported as an invalid number.
                            employeeId = Convert.ToInt64(fobAndEmployeeNumbers(RemovePlusSignsFromString(requestVariables("fobnum")).Trim))
                        Catch ex As Exception
                            Dbg("Fob number entered by web user is invalid")
                            errorMessage = "You must enter a valid card/fob or employee number."
                        End Try
                    End If
                Else
                    errorMessage = "You must enter a valid card/fob or employee number."
                End If

                ' All validation errors return the form with the message before any database work
                ' begins.
                If errorMessage.Length > 0 Then
                    SendWebResponse(context, AddLeadingTextToWebForm(webLoginHtml, errorMessage))
                    Exit Sub
                End If

                '###################################################################################################################################

                Dim dbConnection As SqlCeConnection = Nothing
                Dim dbCommand As SqlCeCommand
                Dim transaction As SqlCeTransaction
                Try
                    dbConnection = New SqlCeConnection(dbConnectionString)
                    dbConnection.Open()
                    ' The connection is opened per request and closed on both the success and
                    ' insert-failure paths.
                    transaction = dbConnection.BeginTransaction(IsolationLevel.ReadCommitted)

                Catch ex As Exception
                    Dbg("Unable to open SQL CE data connection: " & ex.Message)
                    SendWebResponse(context, AddLeadingTextToWebForm(webLoginHtml, "There was an issue with the internal database. Please try again later or contact an administrator for assistance."))
                    Exit Sub
                End Try

                dbCommand = dbConnection.CreateCommand()
                ' Only the stored TimeStamp is rounded; OriginalTimeStamp always keeps the exact
                ' receive time, so the unrounded moment is preserved.
                If roundEvents AndAlso roundToNearestMinutes > 0 Then
                    dbCommand.Parameters.Add("@TimeStamp", SqlDbType.DateTime).Value = RoundDateTime(localTime, roundToNearestMinutes, RoundingDirection.Nearest)
                Else
                    dbCommand.Parameters.Add("@TimeStamp", SqlDbType.DateTime).Value = localTime
                End If
                dbCommand.Parameters.Add("@OrigTimeStamp", SqlDbType.DateTime).Value = localTime
                ' Every web event is stored with the fixed ReaderExtension 999.
                dbCommand.Parameters.Add("@ReaderExt", SqlDbType.SmallInt).Value = 999
                dbCommand.Parameters.Add("@EventType", SqlDbType.TinyInt).Value = employeeAction
                dbCommand.Parameters.Add("@FobNum", SqlDbType.BigInt).Value = employeeId
                dbCommand.CommandText = "INSERT INTO Events ([TimeStamp], [ReaderExtension], [EventType], [CardOrFobNumber], [OriginalTimeStamp]) Values(@TimeStamp, @ReaderExt, @EventType, @FobNum, @OrigTimeStamp)"

                Dbg("Adding event to database")
                Try
                    dbCommand.ExecuteNonQuery()
                    ' Immediate commit mode writes the row to the database file before returning,
                    ' so the manager process notified afterwards can read it.
                    transaction.Commit(CommitMode.Immediate)
                Catch ex As Exception
                    Dbg("Failed to add web login event to database: " & ex.Message)
                    dbConnection.Close()
                    SendWebResponse(context, AddLeadingTextToWebForm(webLoginHtml, "There was an issue with the internal database. Please try again later or contact an administrator for assistance."))
                    Exit Sub
                End Try

                Try
                    dbConnection.Close()
                Catch ex As Exception
                    Dbg("Failed to close database connection: " & ex.Message)
                End Try
                ' The confirmation shows the unrounded receive time even when the stored TimeStamp
                ' was rounded.
                SendWebResponse(context, AddLeadingTextToWebForm(webLoginHtml, "You have successfully clocked " & requestVariables("eventtype").ToLower & " at " & localTime.ToString & "."))
                NotifyTimeAndAttendanceProcessOfNewWebEventsReceived()

            Catch ex As Exception
                Dbg("Error processing web request: " & ex.Message)
                SendWebResponse(context, AddLeadingTextToWebForm(webLoginHtml, "There was an issue processing your request. Please try again later or contact an administrator for assistance."))
            End Try

        Catch ex As Exception
            Dbg("General error processing web request: " & ex.Message)
            SendWebResponse(context, AddLeadingTextToWebForm(webLoginHtml, "There was an issue processing your request. Please try again later or contact an administrator for assistance."))
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the message before every occurrence of "&lt;form " in the page; the match is
    ''' case-sensitive, so a page without that exact text is returned unchanged and the message is
    ''' not shown.
    ''' </summary>
    Private Function AddLeadingTextToWebForm(formText As String, textToAdd As String) As String
        Return formText.Replace("<form ", "<font color=""red""><p align=""center"">" & textToAdd & "</p></p></p></font><form ")
    End Function

#End Region

#Region "Support functions"

    Private Sub ConvertStringArrayToDictionary(ByVal sa As String(), ByRef dict As Dictionary(Of String, String))
        If sa.Count = 0 Then
            Exit Sub
        End If
        If sa.Count Mod 2 = 1 Then
            Exit Sub
        End If
        For i As Double = 1 To sa.Count / 2
            dict.Add(sa(i + i - 2), sa(i + i - 1))
        Next
    End Sub

    Public Function RemovePlusSignsFromString(inputstring As String) As String
        ' Needed because form-encoded values use '+' for spaces and this class never URL-decodes
        ' them.
        Return inputstring.Replace("+", "")
    End Function

    ''' <summary>
    ''' Reads from the start of a seekable stream whatever its current position, and restores that
    ''' position afterwards in the Finally block.
    ''' </summary>
    Public Shared Function ReadStreamToEnd(ByVal stream As IO.Stream) As Byte()
        Dim streamLength As Long = 0
        If stream.CanSeek Then
            streamLength = stream.Position
            stream.Position = 0
        End If
        Try
            ' write the stream's content to a byte array
            Dim currentByteArray As Byte() = New Byte(4095) {}  ' allocate 4KB buffer
            Dim currentPosition As Integer = 0
            Dim bytesRead As Integer
            Do
                currentPosition += bytesRead
                ' When the buffer is full one extra byte is read to test for more data; only if a
                ' byte arrives is the buffer doubled, so a body of exactly 4096 bytes is never
                ' resized.
                If currentPosition = currentByteArray.Length Then
                    ' read an extra byte from the stream
                    Dim aByte As Integer = stream.ReadByte()
                    If aByte <> -1 Then
                        ' resize and store in the buffer
                        Dim newByteArray As Byte() = New Byte(currentByteArray.Length * 2 - 1) {}
                        Buffer.BlockCopy(currentByteArray, 0, newByteArray, 0, currentByteArray.Length)
                        Buffer.SetByte(newByteArray, currentPosition, CByte(aByte))
                        currentByteArray = newByteArray
                        currentPosition += 1
                    End If
                End If
                ' bytesRead starts at 0, so the first pass adds nothing. Example with 5000 bytes:
                ' reads reach 4096, the probe byte doubles the buffer to 8192 at position 4097,
                ' the next read adds 903, and a final read of 0 ends the loop at 5000.
                bytesRead = stream.Read(currentByteArray, currentPosition, currentByteArray.Length - currentPosition)
            Loop While bytesRead > 0


            Dim returnByteArray As Byte() = currentByteArray

            ' Trims the buffer to the bytes actually read; in the 5000-byte example a 5000-byte
            ' array is returned from the 8192-byte buffer.
            If currentByteArray.Length <> currentPosition Then
                ' resize the array to get rid of unused bytes
                returnByteArray = New Byte(currentPosition - 1) {}

                Buffer.BlockCopy(currentByteArray, 0, returnByteArray, 0, currentPosition)
            End If


            Return returnByteArray
        Finally
            If stream.CanSeek Then
                stream.Position = streamLength
            End If
        End Try
    End Function

    ''' <summary>
    ''' Always sends status 200, including for validation and database errors, and encodes the page
    ''' with the system default encoding; closing the output stream completes the response.
    ''' </summary>
    Private Sub SendWebResponse(ByRef context As System.Net.HttpListenerContext, ByVal textToSend As String)

        Dbg("Sending response back to web user")
        Try
            Dim arrOutputBytes As Byte() = System.Text.Encoding.[Default].GetBytes(textToSend)
            context.Response.StatusCode = 200
            context.Response.OutputStream.Write(arrOutputBytes, 0, arrOutputBytes.Length)
            context.Response.OutputStream.Close()
        Catch ex As Exception
            Dbg("Failed to send response back to web user: " & ex.Message)
        End Try
    End Sub

#Region "App-wide generic support functions"

    ''' <summary>
    ''' Seconds are stripped first, the date is rounded as whole minutes since DateTime.MinValue,
    ''' and the stripped seconds are added back at the end.
    ''' </summary>
    Private Function RoundDateTime(ByVal dt As DateTime, ByVal minutes As Integer, direction As RoundingDirection) As DateTime
        Dim secondsToStrip As Integer = dt.Second
        dt = dt.AddSeconds(-secondsToStrip)
        'now dt has a zero in the seconds portion.

        Dim tsAdder As TimeSpan
        Select Case direction
            Case RoundingDirection.Up
                tsAdder = dt.Subtract(Date.MinValue).Add(New TimeSpan(0, minutes, 0))
            Case RoundingDirection.Down
                tsAdder = dt.Subtract(Date.MinValue)
            Case Else
                ' Nearest adds half the interval, with integer division, before flooring; with 15
                ' minutes, 9:07:40 becomes 9:07 + 7 = 9:14, floors to 9:00, and returns 9:00:40,
                ' while 9:08:10 gives 9:15 and returns 9:15:10.
                tsAdder = dt.Subtract(Date.MinValue).Add(New TimeSpan(0, minutes \ 2, 0))
        End Select

        Dim dtReturn As DateTime
        ' Milliseconds are not stripped, so TotalMinutes can carry a fraction under one sixtieth,
        ' which CInt rounds away; the \ then floors to a multiple of the interval.
        dtReturn = Date.MinValue.Add(New TimeSpan(0, (CInt(tsAdder.TotalMinutes) \ minutes) * minutes, 0))
        dtReturn = dtReturn.AddSeconds(secondsToStrip)
        Return dtReturn
    End Function

#End Region

    ''' <summary>
    ''' Writes to the debug output always and to the log file when it is open; errors such as a
    ''' closed or missing writer are ignored so logging can never break a request.
    ''' </summary>
    Public Sub Dbg(ByVal text As String)
        System.Diagnostics.Debug.WriteLine(text)
        Try
            sw.WriteLine("[" & Now.ToString & "] " & text)
            ' Flushing after every line means the log is complete on disk even if the service
            ' stops unexpectedly.
            sw.Flush()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Splits "a=1&amp;b=2" into entries a→1 and b→2, overwriting existing keys; keys are
    ''' case-sensitive and neither keys nor values are URL-decoded.
    ''' </summary>
    Private Sub SplitStringElementsIntoDictionary(ByVal request As String, ByRef dict As Dictionary(Of String, String))
        If Not request.Contains("=") Then
            'no equal signs found, the form has only been loaded but no form variables have been set
            Exit Sub
        End If

        Dim requestVariables As String() = request.Split("&"c)
        For Each requestVariable As String In requestVariables
            Dim splitString As String() = requestVariable.Split("="c)
            ' A pair without '=' gets an empty value, and with "a=b=c" only "b" is kept because
            ' parts after the second '=' are dropped.
            dict(splitString(0)) = If(splitString.Length > 1, splitString(1), "")
        Next
    End Sub

#End Region

End Class
