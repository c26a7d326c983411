Imports DevExpress.XtraReports.UI

''' <summary>
''' The layout that every report of the program shares: a page header with the report's name, the
''' date range, the company ID, the print date and a rule, and the table header and summary
''' styles.
''' </summary>
Public Class ReportBase
End Class
