Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The program's main window: employees, clock events, web clock settings and the two reports.
''' Its files are in the folder it shares with the clock-in service.
''' </summary>
Public Class MainForm

    Public Class Employee
        Public Property LastName As String = ""
        Public Property FirstName As String = ""
        Public Property EmployeeId As String = ""
        Public Property CardNum As String = ""
        Public Property Department As String = ""
        Public Property HourlyRate As Decimal
        Public Property Notes As String = ""
        Public Property IsActive As Boolean = True
    End Class

    ''' <summary>An employee's day, as the payroll report prints it.</summary>
    Public Class PayrollInfo
        Public Property EmployeeName As String
        Public Property EmployeeID As String
        Public Property FirstName As String
        Public Property LastName As String
        Public Property TheDate As Date
        Public Property ClockedMins As Integer
        Public Property BreakMins As Integer
        Public Property RegMins As Integer
        Public Property OTMins As Integer
        Public Property OT2Mins As Integer
        Public Property PayRate As Decimal
        Public Property OTRate As Decimal
        Public Property OT2Rate As Decimal
        Public Property AdjustmentReason As String
    End Class

    Private appDataPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Time & Attendance Mgr") & IO.Path.DirectorySeparatorChar
    Private appPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
    Friend Employees As New BindingList(Of Employee)
    Private pipeServer As IO.Pipes.NamedPipeServerStream

    Private Const WebForm As String = "<html><head><title>Time Clock</title></head><body><form method=""post"">" &
        "<p>Card/fob or employee number: <input type=""text"" name=""fobnum"" autofocus></p>" &
        "<p><input type=""submit"" name=""eventtype"" value=""In""> <input type=""submit"" name=""eventtype"" value=""Out""></p>" &
        "</form></body></html>"

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IO.Directory.CreateDirectory(appDataPath)
        If Not IO.File.Exists(appDataPath & "Events.sdf") Then
            IO.File.Copy(appPath & "Events.sdf", appDataPath & "Events.sdf")
        End If
        AppDomain.CurrentDomain.SetData("DataDirectory", appDataPath)

        If IO.File.Exists(appDataPath & "Employees.xml") Then
            Using reader As New StreamReader(appDataPath & "Employees.xml")
                Employees = New BindingList(Of Employee)(CType(New Xml.Serialization.XmlSerializer(GetType(List(Of Employee))).Deserialize(reader), List(Of Employee)))
            End Using
        End If
        EmployeesBindingSource.DataSource = Employees
        FillEvents()

        WebPortUpDown.Value = My.Settings.WebPort
        RoundEventsCheckBox.Checked = My.Settings.RoundEvents
        RoundToMinutesUpDown.Value = My.Settings.RoundToMinutes
        FromDatePicker.Value = Today.AddDays(-13)
        ToDatePicker.Value = Today

        Dim listener As New Threading.Thread(AddressOf ListenForService)
        listener.IsBackground = True
        listener.Start()
    End Sub

    Private Sub MainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        pipeServer?.Dispose()
    End Sub

    Friend Sub FillEvents()
        EventsTableAdapter.Fill(EventsDataSet.Events)
    End Sub

    ''' <summary>The service says "webEventsReceived" over the pipe when it has added events.</summary>
    Private Sub ListenForService()
        Try
            Do
                pipeServer = New IO.Pipes.NamedPipeServerStream("TimeAndAttendanceManager", IO.Pipes.PipeDirection.In)
                pipeServer.WaitForConnection()
                Using reader As New StreamReader(pipeServer)
                    If reader.ReadLine() = "webEventsReceived" Then BeginInvoke(New Action(AddressOf FillEvents))
                End Using
            Loop
        Catch ex As Exception
            Debug.WriteLine("Stopped listening for the web clock service: " & ex.Message)
        End Try
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        EmployeesGrid.EndEdit()
        EventsGrid.EndEdit()
        EventsBindingSource.EndEdit()
        Using writer As New StreamWriter(appDataPath & "Employees.xml")
            Call New Xml.Serialization.XmlSerializer(GetType(List(Of Employee))).Serialize(writer, Employees.ToList())
        End Using
        EventsTableAdapter.Update(EventsDataSet.Events)
        FillEvents()

        My.Settings.WebPort = CInt(WebPortUpDown.Value)
        My.Settings.RoundEvents = RoundEventsCheckBox.Checked
        My.Settings.RoundToMinutes = CInt(RoundToMinutesUpDown.Value)
        'the service watches for a newly created Websettings.txt, so the form goes first
        IO.File.WriteAllText(appDataPath & "Webform.html", WebForm)
        IO.File.Delete(appDataPath & "Websettings.txt")
        IO.File.WriteAllText(appDataPath & "Websettings.txt", My.Settings.WebPort & "," & My.Settings.RoundEvents & "," & My.Settings.RoundToMinutes & "~" &
            String.Join(",", Employees.Where(Function(emp) emp.IsActive).Select(Function(emp) emp.CardNum & "," & emp.EmployeeId)))
    End Sub

    Private Sub AddEmployeeButton_Click(sender As Object, e As EventArgs) Handles AddEmployeeButton.Click
        Tabs.SelectedTab = EmployeesTab
        EmployeesBindingSource.AddNew()
    End Sub

    Private Sub AddEventButton_Click(sender As Object, e As EventArgs) Handles AddEventButton.Click
        Tabs.SelectedTab = EventsTab
        EventsBindingSource.AddNew()
    End Sub

    Private Sub EmployeeListButton_Click(sender As Object, e As EventArgs) Handles EmployeeListButton.Click
        Dim report As New ReportEmployees
        report.BindingSource1.DataSource = Employees
        report.CreateDocument()
        report.ShowPreview()
    End Sub

    Private Sub PayrollButton_Click(sender As Object, e As EventArgs) Handles PayrollButton.Click
        Dim report As New ReportPayroll
        report.BindingSource1.DataSource = GetPayrollInfo(FromDatePicker.Value.Date, ToDatePicker.Value.Date)
        report.DateRangeXrLabel.Text = FromDatePicker.Value.ToShortDateString & " - " & ToDatePicker.Value.ToShortDateString
        report.CreateDocument()
        report.ShowPreview()
    End Sub

    ''' <summary>
    ''' A row for each employee and each day of the period on which the employee has events, in
    ''' date order. Each In (type 1 or 3) pairs with the next Out (0 or 2) of the day; the pairs'
    ''' whole minutes are the clocked minutes, of which the first 480 are regular, the next 240
    ''' overtime and the rest double time, paid at 1, 1.5 and 2 times the hourly rate.
    ''' </summary>
    Friend Function GetPayrollInfo(fromDate As Date, toDate As Date) As List(Of PayrollInfo)
        Dim rows As New List(Of PayrollInfo)
        For Each emp As Employee In Employees
            Dim employeeNumber As Long
            If Not Long.TryParse(emp.EmployeeId, employeeNumber) Then Continue For
            Dim days = EventsDataSet.Events.Where(Function(ev) Not ev.IsCardOrFobNumberNull AndAlso ev.CardOrFobNumber = employeeNumber AndAlso
                                                      Not ev.IsTimeStampNull AndAlso Not ev.IsEventTypeNull AndAlso
                                                      ev.TimeStamp.Date >= fromDate AndAlso ev.TimeStamp.Date <= toDate).
                                           GroupBy(Function(ev) ev.TimeStamp.Date).OrderBy(Function(day) day.Key)
            For Each day In days
                Dim clockedMins As Integer = 0
                Dim clockedIn As Date? = Nothing
                For Each ev In day.OrderBy(Function(dayEvent) dayEvent.TimeStamp)
                    If ev.EventType = 1 OrElse ev.EventType = 3 Then
                        If clockedIn Is Nothing Then clockedIn = ev.TimeStamp
                    ElseIf clockedIn IsNot Nothing Then
                        clockedMins += CInt(Math.Floor((ev.TimeStamp - clockedIn.Value).TotalMinutes))
                        clockedIn = Nothing
                    End If
                Next
                rows.Add(New PayrollInfo With {
                    .EmployeeName = emp.LastName & ", " & emp.FirstName, .EmployeeID = emp.EmployeeId,
                    .FirstName = emp.FirstName, .LastName = emp.LastName, .TheDate = day.Key,
                    .ClockedMins = clockedMins, .BreakMins = 0,
                    .RegMins = Math.Min(clockedMins, 480), .OTMins = Math.Min(Math.Max(clockedMins - 480, 0), 240), .OT2Mins = Math.Max(clockedMins - 720, 0),
                    .PayRate = emp.HourlyRate, .OTRate = emp.HourlyRate * 1.5D, .OT2Rate = emp.HourlyRate * 2D,
                    .AdjustmentReason = If(day.Any(Function(ev) ev.EventType = 2 OrElse ev.EventType = 3), "Changed by user", "")})
            Next
        Next
        Return rows
    End Function
End Class
