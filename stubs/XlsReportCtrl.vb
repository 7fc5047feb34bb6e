' Stand-in for the maker's Excel-template report control, which can't be had. It does not read the
' template: it keeps the pages begun with Page.Begin and the values put into their cells, and
' Out.DoPrint writes them to a text file named like FileName with the extension .txt, which
' Out.PreView shows read-only in a window.

Namespace VBReport.XlsReportCtrl

    ''' <summary>
    ''' Start.File empties the shared page and sheet-name lists, each Page.Begin appends one entry
    ''' to both, and Cell writes into whichever page was begun last, so calling Cell before any
    ''' Begin fails on the empty list; ReportText walks both lists in step, writing one header line
    ''' a page that carries the printer name last given to SetPrinter.
    ''' </summary>
    Public Enum xlCtrlMode
        xlNomal
    End Enum

    Public Enum xlPageCenter
        xlHorizontalCenter
    End Enum

    Public Enum xlViewZoom
        xlPageWidth
    End Enum

    Public Class XlsReportCtrl
        Inherits UserControl

        Public Property FileName As String = ""
        Public Property CtrlMode As xlCtrlMode
        Public Property TempPath As String = ""
        Public ReadOnly Property Start As New ReportStart(Me)
        Public ReadOnly Property Page As New ReportPage(Me)
        Public ReadOnly Property [Option] As New ReportOption
        Public ReadOnly Property Out As New ReportOut(Me)

        ' One entry a page: its sheet name, then the cells in the order they were set.
        Friend ReadOnly Pages As New List(Of List(Of KeyValuePair(Of String, String)))
        Friend ReadOnly SheetNames As New List(Of String)

        Public Function Cell(ByVal Address As String) As ReportCell
            Return New ReportCell(Pages(Pages.Count - 1), Address)
        End Function

        Friend Function ReportText() As String
            Dim sb As New System.Text.StringBuilder
            For i As Integer = 0 To Pages.Count - 1
                sb.AppendLine("page " & (i + 1).ToString & vbTab & SheetNames(i) & vbTab & [Option].PrinterName)
                For Each c As KeyValuePair(Of String, String) In Pages(i)
                    sb.AppendLine(c.Key & vbTab & c.Value)
                Next
            Next
            Return sb.ToString
        End Function
    End Class

    Public Class ReportStart
        Private ReadOnly ctrl As XlsReportCtrl

        Friend Sub New(ByVal owner As XlsReportCtrl)
            ctrl = owner
        End Sub

        Public Sub File()
            ctrl.Pages.Clear()
            ctrl.SheetNames.Clear()
        End Sub
    End Class

    Public Class ReportPage
        Private ReadOnly ctrl As XlsReportCtrl
        Public ReadOnly Property Attr As New ReportPageAttr

        Friend Sub New(ByVal owner As XlsReportCtrl)
            ctrl = owner
        End Sub

        Public Sub Begin(ByVal SheetName As String, ByVal PageName As String)
            ctrl.Pages.Add(New List(Of KeyValuePair(Of String, String)))
            ctrl.SheetNames.Add(SheetName)
        End Sub

        Public Sub [End]()
        End Sub
    End Class

    Public Class ReportPageAttr
        Public Property Center As xlPageCenter
    End Class

    Public Class ReportCell
        Private ReadOnly cells As List(Of KeyValuePair(Of String, String))
        Private ReadOnly address As String

        Friend Sub New(ByVal page As List(Of KeyValuePair(Of String, String)), ByVal cellAddress As String)
            cells = page
            address = cellAddress
        End Sub

        Public WriteOnly Property Value As Object
            Set(ByVal v As Object)
                cells.Add(New KeyValuePair(Of String, String)(address, If(v Is Nothing, "", v.ToString)))
            End Set
        End Property
    End Class

    Public Class ReportOption
        Public Property ViewCaption As String = ""
        Public Property ViewWindowState As FormWindowState
        Public Property ViewZoom As xlViewZoom
        Friend PrinterName As String = ""

        Public Sub SetPrinter(ByVal UsePrinter As Boolean, ByVal Name As String)
            PrinterName = Name
        End Sub
    End Class

    Public Class ReportOut
        Private ReadOnly ctrl As XlsReportCtrl

        Friend Sub New(ByVal owner As XlsReportCtrl)
            ctrl = owner
        End Sub

        Public Sub DoPrint()
            IO.File.WriteAllText(IO.Path.ChangeExtension(ctrl.FileName, ".txt"), ctrl.ReportText())
        End Sub

        Public Sub PreView()
            Using f As New Form, t As New TextBox
                t.Multiline = True
                t.ReadOnly = True
                t.ScrollBars = ScrollBars.Both
                t.Dock = DockStyle.Fill
                t.Text = ctrl.ReportText()
                f.Controls.Add(t)
                f.Text = ctrl.Option.ViewCaption
                f.WindowState = ctrl.Option.ViewWindowState
                f.ShowDialog()
            End Using
        End Sub
    End Class

End Namespace
