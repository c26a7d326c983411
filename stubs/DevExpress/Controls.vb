' Stand-in for DevExpress XtraReports (not served by any registry here): the report's controls,
' bands, bindings, summaries, fields, formatting rules and styles. Look properties are plain
' properties that the preview uses for placement and nothing more.
Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils

Namespace XtraReports.UI
    Public Enum XRColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum SummaryFunc
        Sum
        Count
        Custom
    End Enum

    Public Enum SummaryRunning
        None
        Group
        Report
    End Enum

    Public Enum FieldType
        None
        Int16
        [Decimal]
        [String]
    End Enum

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseForeColor As Boolean = True
        Public Property UseBackColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UsePadding As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    ''' <summary>What a control, a style or a formatting rule may set for the look.</summary>
    Public Class Formatting
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Borders As BorderSide
        Public Property BorderWidth As Single
    End Class

    Public Class XRControlStyle
        Inherits Formatting
        Public Property Name As String
    End Class

    Public Class FormattingRule
        Public Property Name As String
        ''' <summary>An expression evaluated for the row; when true, Formatting applies.</summary>
        Public Property Condition As String
        Public ReadOnly Property Formatting As New Formatting
    End Class

    Public Class CalculatedField
        Public Property Name As String
        Public Property Expression As String
        Public Property FieldType As FieldType
        Public Property DataMember As String
    End Class

    Public Class GroupField
        Public Property FieldName As String = ""
        Public Property SortOrder As XRColumnSortOrder = XRColumnSortOrder.Ascending

        Public Sub New()
        End Sub

        Public Sub New(fieldName As String, sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    ''' <summary>Binds a control's property to a field; Text prints through String.Format.</summary>
    Public Class XRBinding
        Public Property PropertyName As String
        Public Property DataMember As String
        Public Property FormatString As String

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String)
            Me.PropertyName = propertyName
            Me.DataMember = dataMember
        End Sub

        Public Sub New(propertyName As String, dataSource As Object, dataMember As String, formatString As String)
            Me.New(propertyName, dataSource, dataMember)
            Me.FormatString = formatString
        End Sub
    End Class

    Public Class XRSummary
        Public Property Func As SummaryFunc = SummaryFunc.Sum
        Public Property Running As SummaryRunning = SummaryRunning.None
        Public Property FormatString As String
    End Class

    Public Class SummaryGetResultEventArgs
        Inherits EventArgs
        Public Property Result As Object
        Public Property Handled As Boolean
    End Class

    Public Class PreviewMouseEventArgs
        Inherits EventArgs
    End Class

    Public Class XRControl
        Inherits Formatting
        Public Property Name As String
        Public Property Text As String = ""
        Public Property Tag As Object
        Public Property StyleName As String
        Public Property LocationFloat As PointFloat
        Public Property SizeF As SizeF
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment
        Public Property Weight As Double = 1
        Public ReadOnly Property StylePriority As New StylePriority
        Public ReadOnly Property DataBindings As New List(Of XRBinding)
        Public ReadOnly Property FormattingRules As New List(Of FormattingRule)
        Public ReadOnly Property Controls As New List(Of XRControl)

        Public Event PreviewClick(sender As Object, e As PreviewMouseEventArgs)

        Friend Sub RaisePreviewClick()
            RaiseEvent PreviewClick(Me, New PreviewMouseEventArgs)
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
        Public Property Summary As XRSummary

        Public Event SummaryReset As EventHandler
        Public Event SummaryRowChanged As EventHandler
        Public Event SummaryGetResult(sender As Object, e As SummaryGetResultEventArgs)

        Friend Sub RaiseSummaryReset()
            RaiseEvent SummaryReset(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseSummaryRowChanged()
            RaiseEvent SummaryRowChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseSummaryGetResult(e As SummaryGetResultEventArgs)
            RaiseEvent SummaryGetResult(Me, e)
        End Sub
    End Class

    Public Class XRTableCell
        Inherits XRLabel
    End Class

    Public Class XRTableRow
        Inherits XRControl
        Public ReadOnly Property Cells As New List(Of XRTableCell)
    End Class

    Public Class XRTable
        Inherits XRControl
        Implements ISupportInitialize
        Public ReadOnly Property Rows As New List(Of XRTableRow)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Prints the date, or the page number of the one-page document.</summary>
    Public Class XRPageInfo
        Inherits XRControl
        Public Property PageInfo As PageInfo
        Public Property Format As String
    End Class

    Public Class XRLine
        Inherits XRControl
    End Class

    Public Class XRCrossBandControl
        Inherits XRControl
        Public Property StartBand As Band
        Public Property EndBand As Band
        Public Property StartPointFloat As PointFloat
        Public Property EndPointFloat As PointFloat
        Public Property WidthF As Single
    End Class

    Public Class XRCrossBandBox
        Inherits XRCrossBandControl
    End Class

    Public Class Band
        Inherits XRControl
        Public Property HeightF As Single
        Public Property KeepTogether As Boolean
    End Class

    Public Class DetailBand
        Inherits Band
        Public ReadOnly Property SortFields As New List(Of GroupField)
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class GroupHeaderBand
        Inherits Band
        Public ReadOnly Property GroupFields As New List(Of GroupField)
    End Class

    Public Class GroupFooterBand
        Inherits Band
    End Class

    Public Class ReportFooterBand
        Inherits Band
    End Class

    ''' <summary>A report's bands, each once.</summary>
    Public Class BandCollection
        Inherits ObjectModel.Collection(Of Band)

        Public Sub AddRange(bands As Band())
            For Each band As Band In bands
                Add(band)
            Next
        End Sub

        Public Sub SetChildIndex(band As Band, index As Integer)
            Remove(band)
            Insert(index, band)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Band)
            If Not Contains(item) Then MyBase.InsertItem(index, item)
        End Sub
    End Class
End Namespace
