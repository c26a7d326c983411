Imports DevExpress.XtraReports.UI

Public Class ReportPayroll
    ''' <summary>
    ''' Holds the sum of every group gross pay computed so far; it is the only input to the grand
    ''' total.
    ''' </summary>
    Private totalPay As Decimal = 0
    Private regHours As Decimal = 0
    Private otHours As Decimal = 0
    Private ot2Hours As Decimal = 0

    ''' <summary>
    ''' Prices the group's summed hours with the rates read from the current row, so every day in a
    ''' group is paid at one set of rates. For example, 40.5 regular hours at 15 and 2.2 overtime
    ''' hours at 22.5 give 607.50 + 49.50 = 657.00.
    ''' </summary>
    Private Sub GroupGrossPay_SummaryGetResult(
       ByVal sender As Object, ByVal e As SummaryGetResultEventArgs) _
       Handles GroupGrossPay.SummaryGetResult

        Dim rPay As Decimal = Convert.ToDecimal(GetCurrentColumnValue("PayRate"))
        Dim otPay As Decimal = Convert.ToDecimal(GetCurrentColumnValue("OTRate"))
        Dim ot2Pay As Decimal = Convert.ToDecimal(GetCurrentColumnValue("OT2Rate"))

        Dim grossPay As Decimal = Math.Round(Math.Round(regHours * rPay, 2) + Math.Round(otHours * otPay, 2) + Math.Round(ot2Hours * ot2Pay, 2), 2)
        e.Result = grossPay
        totalPay += grossPay
        e.Handled = True
    End Sub

    Private Sub TotalGrossPay_SummaryGetResult(
       ByVal sender As Object, ByVal e As SummaryGetResultEventArgs) _
       Handles TotalGrossPay.SummaryGetResult
        ' Only reports the group results already added to totalPay, so it must run after every
        ' group footer.
        e.Result = totalPay
        e.Handled = True
    End Sub


    Private Sub GroupGrossPay_SummaryReset(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupGrossPay.SummaryReset
        'Reset hours counters when the summary is reset
        regHours = 0
        otHours = 0
        ot2Hours = 0
    End Sub

    ''' <summary>
    ''' Adds each row's rounded hours, which the group's gross pay later prices.
    ''' </summary>
    Private Sub GroupGrossPay_SummaryRowChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupGrossPay.SummaryRowChanged
        'Accumulate the hours of each row in the group
        regHours += Convert.ToDecimal(GetCurrentColumnValue("RegHrs"))
        otHours += Convert.ToDecimal(GetCurrentColumnValue("OTHrs"))
        ot2Hours += Convert.ToDecimal(GetCurrentColumnValue("OT2Hrs"))
    End Sub
End Class
