' Drives MainForm and the employee and payroll reports end to end; OpenMainForm records each form
' so Dispose can close them before the SharedFolder is disposed. Employees and events go into the
' form's collections, are saved through its button or adapter, and are read back by a second form
' or through SharedFolder.EventRows. Refreshing is tested by sending webEventsReceived on the
' TimeAndAttendanceManager pipe. Reports are bound to form data, rendered with CreateDocument, and
' checked through the bands and controls of their Document.
Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraReports.UI
Imports Time_And_Attendance_Manager

''' <summary>The Manager's jobs through MainForm and the reports as MainForm joins them.</summary>
Public Class ManagerTests
    Implements IDisposable

    Private ReadOnly folder As New SharedFolder
    Private ReadOnly forms As New List(Of Form)

    ''' <summary>Opens MainForm with these employees added to those it loads.</summary>
    Private Function OpenMainForm(ParamArray employees As MainForm.Employee()) As MainForm
        ' Employees are added before Show raises Load, and DoEvents then handles queued messages
        ' before the test acts on the form.
        Dim form As New MainForm
        For Each employee As MainForm.Employee In employees
            form.Employees.Add(employee)
        Next
        forms.Add(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function NewEmployee(last As String, first As String, id As String, card As String, rate As Decimal, department As String) As MainForm.Employee
        Return New MainForm.Employee With {.LastName = last, .FirstName = first, .EmployeeId = id, .CardNum = card, .HourlyRate = rate, .Department = department}
    End Function

    Private Shared Sub AddEvent(form As MainForm, employeeNo As Long, type As Byte, time As Date)
        ' Both time arguments get the same moment, so nothing looks rounded; type uses the
        ' service's codes, 1 for In and 0 for Out, while the payroll test reads 3 and 2 as user
        ' changes.
        form.EventsDataSet.Events.AddEventsRow(time, 999S, type, employeeNo, time)
    End Sub

    <Fact>
    Public Sub TheProgramOpensMainForm()
        Dim form = OpenMainForm()
        Assert.True(form.Visible)
        Assert.Same(form.Employees, form.EmployeesBindingSource.DataSource)
        Assert.True(File.Exists(SharedFolder.FilePath("Events.sdf")))
    End Sub

    <Fact>
    Public Sub EmployeesAreSavedAndLoadedBack()
        Dim form = OpenMainForm(NewEmployee("Adams", "Ann", "101", "5551", 20D, "Shop"))
        form.SaveButton.PerformClick()

        ' A second form with nothing added sees only what was saved, so Single also rules out a
        ' duplicate.
        Dim loaded = OpenMainForm().Employees.Single()
        Assert.Equal({"Adams", "Ann", "101", "5551", "Shop"}, {loaded.LastName, loaded.FirstName, loaded.EmployeeId, loaded.CardNum, loaded.Department})
        Assert.Equal(20D, loaded.HourlyRate)
    End Sub

    <Fact>
    Public Sub EventsAreSavedThroughTheAdapterAndRefreshedWhenTheServiceSaysSo()
        Dim form = OpenMainForm()
        AddEvent(form, 101, 1, #12/1/2026 8:00:00 AM#)
        form.SaveButton.PerformClick()
        Dim other = OpenMainForm()
        Assert.Equal(#12/1/2026 8:00:00 AM#, other.EventsDataSet.Events.Single().TimeStamp)

        AddEvent(other, 101, 0, #12/1/2026 4:00:00 PM#)
        ' This Out reaches the database through the second form's adapter only, so the first form
        ' can see it only by reloading.
        other.EventsTableAdapter.Update(other.EventsDataSet.Events)
        ' Connect waits up to 5 seconds for the first form's listener; the line is the one the
        ' service sends after storing a web event.
        Using pipe As New Pipes.NamedPipeClientStream(".", "TimeAndAttendanceManager", Pipes.PipeDirection.Out)
            pipe.Connect(5000)
            Using writer As New StreamWriter(pipe)
                writer.WriteLine("webEventsReceived")
            End Using
        End Using
        ' Up to 50 rounds of 100 ms, about 5 seconds, stopping once both events are loaded.
        For attempt As Integer = 1 To 50
            Application.DoEvents()
            If form.EventsDataSet.Events.Count = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({CByte(1), CByte(0)}, form.EventsDataSet.Events.OrderBy(Function(e) e.TimeStamp).Select(Function(e) e.EventType))

        ' Editing this row makes the next save send an update besides the insert for the row added
        ' below.
        form.EventsDataSet.Events.OrderBy(Function(e) e.TimeStamp).Last().EventType = 2
        form.AddEventButton.PerformClick()
        form.EventsGrid.CurrentCell = form.EventsGrid.Rows(2).Cells(0)
        Dim added = CType(form.EventsGrid.CurrentRow.DataBoundItem, Data.DataRowView)
        added("TimeStamp") = #12/2/2026 8:00:00 AM#
        added("ReaderExtension") = 999S
        added("EventType") = 3
        added("CardOrFobNumber") = 102L
        form.SaveButton.PerformClick()
        ' Column 1 holds the type and column 0 the number: the edited Out now reads 2 and the new
        ' row 3, stored last with 102.
        Assert.Equal({CByte(1), CByte(2), CByte(3)}, SharedFolder.EventRows().Select(Function(r) r(1)))
        Assert.Equal(102L, SharedFolder.EventRows().Last()(0))
    End Sub

    <Fact>
    Public Sub WrittenWebSettingsLetTheServiceClockInByCard()
        Dim form = OpenMainForm(NewEmployee("Adams", "Ann", "101", "5551", 20D, "Shop"),
                                NewEmployee("Brown", "Bob", "102", "", 15D, "Office"))
        form.WebPortUpDown.Value = 18401
        form.SaveButton.PerformClick()
        Assert.Contains("<form method=""post"">", File.ReadAllText(SharedFolder.FilePath("Webform.html")))

        Dim service As New ServiceTests.RunningService
        Try
            service.Start()
            ' Adams is found by card 5551 and Brown, who has no card, by employee number 102; both
            ' are stored under employee numbers.
            Assert.Contains("You have successfully clocked in", ServiceTests.Post(18401, "fobnum=5551&eventtype=In"))
            Assert.Contains("You have successfully clocked out", ServiceTests.Post(18401, "fobnum=102&eventtype=Out"))
        Finally
            service.Halt()
        End Try
        Assert.Equal({101L, 102L}, SharedFolder.EventRows().Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub EmployeeListSortsByTheClickedHeaderAndCounts()
        Dim form = OpenMainForm(NewEmployee("Brown", "Bob", "102", "", 15D, "Office"),
                                NewEmployee("Adams", "Ann", "101", "5551", 20D, "Shop"),
                                NewEmployee("Clark", "Cy", "103", "", 18D, "Bakery"))
        Dim report As New ReportEmployees
        report.BindingSource1.DataSource = form.Employees
        report.CreateDocument()
        report.ShowPreview()
        ' The preview is taken to be the newest open form and is recorded so Dispose closes it.
        Dim preview = Application.OpenForms.OfType(Of Form)().Last()
        forms.Add(preview)
        Dim lastNames = Function() report.Document.Where(Function(b) b.Band Is report.Detail).Select(Function(b) b.Controls.Single(Function(c) c.Control Is report.XrTableCell7).Text).ToArray()
        ' Label has no public way to raise Click, so the protected OnClick is invoked by
        ' reflection on the label showing the header.
        Dim click = Sub(header As String)
                        Dim label = preview.Controls.OfType(Of Label)().First(Function(l) l.Text = header)
                        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(label, {EventArgs.Empty})
                    End Sub

        Assert.Equal({"Adams", "Brown", "Clark"}, lastNames())
        Assert.Contains(report.Document.SelectMany(Function(b) b.Controls), Function(c) c.Text = "Employee Count: 3")
        click("Last Name")
        Assert.Equal({"Clark", "Brown", "Adams"}, lastNames())
        ' A first click on a new column sorts ascending, so Bakery, Office, Shop gives Clark,
        ' Brown, Adams; clicking it again reverses, as does clicking the column already sorted.
        click("Department")
        Assert.Equal({"Clark", "Brown", "Adams"}, lastNames())
        click("Department")
        Assert.Equal({"Adams", "Brown", "Clark"}, lastNames())
        Assert.Contains(preview.Controls.OfType(Of Label)(), Function(l) l.Text = "Adams")
    End Sub

    <Fact>
    Public Sub PayrollPricesEachGroupFromItsHoursAndTotalsThem()
        Dim form = OpenMainForm(NewEmployee("Adams", "Ann", "101", "5551", 20D, "Shop"),
                                NewEmployee("Brown", "Bob", "7", "", 15D, "Office"))
        AddEvent(form, 101, 1, #12/1/2026 8:00:00 AM#)
        AddEvent(form, 101, 0, #12/1/2026 5:30:00 PM#)
        AddEvent(form, 101, 1, #12/2/2026 7:00:00 AM#)
        AddEvent(form, 101, 0, #12/2/2026 8:00:00 PM#)
        AddEvent(form, 7, 1, #12/1/2026 9:00:00 AM#)
        AddEvent(form, 7, 0, #12/1/2026 1:00:00 PM#)

        Dim report As New ReportPayroll
        report.BindingSource1.DataSource = form.GetPayrollInfo(#12/1/2026#, #12/2/2026#)
        report.CreateDocument()
        Dim printed = Function(control As XRControl) report.Document.SelectMany(Function(b) b.Controls).Where(Function(c) c.Control Is control).ToList()

        ' Adams: 8 reg + 1.5 OT at 20, then 8 reg + 4 OT + 1 OT2: 16 x 20 + 5.5 x 30 + 1 x 40
        Assert.Equal({"$205.00", "$320.00", "$60.00"}, printed(report.XrTableCell9).Select(Function(c) c.Text))
        ' Brown works 9:00 to 1:00 PM, 4 regular hours at 15, so 60.00 for his day and his group;
        ' 525 + 60 gives the 585 total.
        Assert.Equal({"$525.00", "$60.00"}, printed(report.GroupGrossPay).Select(Function(c) c.Text))
        Assert.Equal({"16.000", "4.000"}, printed(report.GroupRegHours).Select(Function(c) c.Text))
        Assert.Equal("$585.00", printed(report.TotalGrossPay).Single().Text)
        Assert.Equal({"Employee Name: Ann Adams", "Employee Name: Bob Brown"}, printed(report.XrLabel1).Select(Function(c) c.Text))
        Assert.Equal({Drawing.Color.Empty, Drawing.Color.Transparent}, printed(report.XrLabel2).Select(Function(c) c.ForeColor))
    End Sub

    <Fact>
    Public Sub PayrollPairsInsWithOutsMarksUserChangesAndKeepsToThePeriod()
        Dim form = OpenMainForm(NewEmployee("Adams", "Ann", "101", "5551", 10D, "Shop"))
        ' 240 minutes on Dec 1 means the 8:00 In pairs with 12:00, while the 8:30 In and the
        ' unmatched 1:00 PM In add nothing.
        AddEvent(form, 101, 1, #12/1/2026 8:00:00 AM#)
        AddEvent(form, 101, 1, #12/1/2026 8:30:00 AM#)
        AddEvent(form, 101, 0, #12/1/2026 12:00:00 PM#)
        AddEvent(form, 101, 1, #12/1/2026 1:00:00 PM#)
        ' Types 3 and 2 pair like In and Out: 9:00 to 9:59:59 counts as 59 whole minutes, and the
        ' day is marked changed by user.
        AddEvent(form, 101, 3, #12/2/2026 9:00:00 AM#)
        AddEvent(form, 101, 2, #12/2/2026 9:59:59 AM#)
        ' Nov 30 and Dec 3 lie outside the period, so only two days come back.
        AddEvent(form, 101, 1, #11/30/2026 9:00:00 AM#)
        AddEvent(form, 101, 0, #12/3/2026 9:00:00 AM#)

        Dim rows = form.GetPayrollInfo(#12/1/2026#, #12/2/2026#)

        Assert.Equal({#12/1/2026#, #12/2/2026#}, rows.Select(Function(r) r.TheDate))
        Assert.Equal({240, 59}, rows.Select(Function(r) r.ClockedMins))
        Assert.Equal({"", "Changed by user"}, rows.Select(Function(r) r.AdjustmentReason))
        ' From the rate 10 come OT 15 at 1.5 times and OT2 20 at twice; the name reads Last,
        ' First.
        Assert.Equal({"Adams, Ann", 10D, 15D, 20D}, New Object() {rows(0).EmployeeName, rows(0).PayRate, rows(0).OTRate, rows(0).OT2Rate})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In forms
            form.Close()
        Next
        Application.DoEvents()
        folder.Dispose()
    End Sub
End Class
