' Stands in for Crystal Reports' CrystalDecisions.Windows.Forms (the CrystalReportViewer control).
' Nothing is rendered: setting ReportSource lists, in a read-only text box, what the report was
' handed: its Load path, data tables, subreport tables, parameter values and object settings.
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine

Namespace Global.CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly Box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
            .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private Source As Object

        ''' <summary>
        ''' These settings are only stored and nothing here reads them, while the Crystal viewer
        ''' uses them for the view, tree, toolbar, status bar and record selection.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayToolbar As Boolean
        Public Property DisplayStatusBar As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String
        Public Property ToolPanelView As ToolPanelViewType

        Public Sub New()
            Controls.Add(Box)
        End Sub

        Public Property ReportSource As Object
            Get
                Return Source
            End Get
            Set(ByVal value As Object)
                Source = value
                Dim sb As New StringBuilder
                ' A source that is not a ReportDocument, such as a report file path, leaves the
                ' box empty; the Crystal viewer also loads and shows a report from a path.
                If TypeOf value Is ReportDocument Then Describe(sb, CType(value, ReportDocument), "")
                Box.Text = sb.ToString()
                Box.Select(0, 0)
            End Set
        End Property

        Private Shared Sub Describe(ByVal sb As StringBuilder, ByVal rpt As ReportDocument, ByVal indent As String)
            If TypeOf rpt Is ReportClass Then sb.AppendLine(indent & "Report: " & CType(rpt, ReportClass).FullResourceName)
            If rpt.FileName IsNot Nothing Then sb.AppendLine(indent & "Report file: " & rpt.FileName)
            If rpt.DataSource IsNot Nothing Then DescribeTable(sb, "Data", rpt.DataSource, indent)
            For Each t In rpt.Database.Tables.List
                If t.Value.DataSource IsNot Nothing Then DescribeTable(sb, "Database.Tables(" & t.Key & ")", t.Value.DataSource, indent)
            Next
            For Each s In rpt.Subreports.Reports
                sb.AppendLine(indent & "Subreport " & s.Key & ":")
                Describe(sb, s.Value, indent & "    ")
            Next
            If rpt.ParameterValues.Count > 0 Then sb.AppendLine(indent & "Parameters:")
            For Each p In rpt.ParameterValues
                sb.AppendLine(indent & "    " & p.Key & " = " & Convert.ToString(p.Value))
            Next
            If rpt.ReportDefinition.ReportObjects.Objects.Count > 0 Then sb.AppendLine(indent & "Objects:")
            For Each o As LineObject In rpt.ReportDefinition.ReportObjects.Objects.Values
                sb.Append(indent & "    " & o.Name & ": " & If(o.ObjectFormat.EnableSuppress, "suppressed", "shown") &
                    ", align " & o.ObjectFormat.HorizontalAlignment.ToString() &
                    ", top " & o.Top & ", left " & o.Left & ", width " & o.Width & ", height " & o.Height &
                    ", bottom " & o.Bottom & ", right " & o.Right & ", line " & o.LineStyle.ToString())
                If o.Text IsNot Nothing Then sb.Append(", text """ & o.Text & """")
                If o.Font IsNot Nothing Then sb.Append(", font " & o.Font.Name & " " & o.Font.SizeInPoints & " " & o.Font.Style.ToString())
                sb.AppendLine()
            Next
        End Sub

        Private Shared Sub DescribeTable(ByVal sb As StringBuilder, ByVal title As String, ByVal dt As DataTable, ByVal indent As String)
            sb.AppendLine(indent & title & " (" & dt.Rows.Count & " rows):")
            sb.AppendLine(indent & "    " & String.Join(" | ", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each r As DataRow In dt.Rows
                sb.AppendLine(indent & "    " & String.Join(" | ", r.ItemArray.Select(Function(v) If(TypeOf v Is Byte(), "(" & CType(v, Byte()).Length & " bytes)", Convert.ToString(v)))))
            Next
        End Sub
    End Class

End Namespace
