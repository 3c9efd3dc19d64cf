' Stands in for Crystal Reports' CrystalDecisions.CrystalReports.Engine (no Crystal runtime here).
' A report is not rendered: it keeps what it is handed (Load path, data tables, subreport tables,
' parameter values, report-object settings) for CrystalReportViewer to show. Report objects are
' made on first use by name, each a LineObject (which is also a TextObject, FieldObject and
' ReportObject), since the kinds lived in the .rpt layouts.
Imports System.ComponentModel

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Public FileName As String
        Public DataSource As DataTable
        Public ReadOnly ParameterValues As New Dictionary(Of String, Object)
        Public ReadOnly ReportDefinition As New ReportDefinition
        Public ReadOnly DataDefinition As New DataDefinition
        Public ReadOnly Database As New Database
        Public ReadOnly Subreports As New Subreports

        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataTable)
            DataSource = dataSet
        End Sub

        ''' <summary>
        ''' Any name is kept here, where Crystal Reports throws for a parameter name the loaded
        ''' report does not define.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            ParameterValues(name) = val
        End Sub

        ''' <summary>
        ''' Only the path and main data are cleared; parameter values, table and subreport data and
        ''' object settings stay, where Crystal Reports closes the loaded report.
        ''' </summary>
        Public Sub Close()
            FileName = Nothing
            DataSource = Nothing
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class Subreports
        Public ReadOnly Reports As New Dictionary(Of String, ReportDocument)

        Default Public ReadOnly Property Item(ByVal subreportName As String) As ReportDocument
            Get
                If Not Reports.ContainsKey(subreportName) Then Reports(subreportName) = New ReportDocument
                Return Reports(subreportName)
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Tables As New Tables
    End Class

    Public Class Tables
        Public ReadOnly List As New SortedDictionary(Of Integer, Table)

        ''' <summary>
        ''' Any index gives a table, made on first use; in Crystal Reports an index past the
        ''' report's tables throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Table
            Get
                If Not List.ContainsKey(index) Then List(index) = New Table
                Return List(index)
            End Get
        End Property
    End Class

    Public Class Table
        Public DataSource As DataTable

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            DataSource = dataTable
        End Sub
    End Class

    Public Class DataDefinition
        ' A report without its .rpt layout declares no parameter fields.
        Public ReadOnly ParameterFields As New List(Of CrystalDecisions.Shared.IParameterField)
    End Class

    Public Class ReportDefinition
        Public ReadOnly ReportObjects As New ReportObjects
        Private ReadOnly SectionList As New Dictionary(Of Integer, Section)

        Public ReadOnly Property Sections(ByVal index As Integer) As Section
            Get
                If Not SectionList.ContainsKey(index) Then SectionList(index) = New Section
                Return SectionList(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

    Public Class ReportObjects
        Public ReadOnly Objects As New Dictionary(Of String, ReportObject)

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                If Not Objects.ContainsKey(name) Then Objects(name) = New LineObject With {.Name = name}
                Return Objects(name)
            End Get
        End Property
    End Class

    Public Class ObjectFormat
        Public Property EnableSuppress As Boolean
        Public Property HorizontalAlignment As CrystalDecisions.Shared.Alignment
    End Class

    Public Class ReportObject
        Public Property Name As String
        Public ReadOnly ObjectFormat As New ObjectFormat
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Width As Integer
        Public Property Height As Integer
    End Class

    Public Class FieldObject
        Inherits ReportObject
        Public Font As Font

        Public Sub ApplyFont(ByVal font As Font)
            Me.Font = font
        End Sub
    End Class

    Public Class TextObject
        Inherits FieldObject
        Public Property Text As String
    End Class

    Public Class LineObject
        Inherits TextObject
        Public Property Bottom As Integer
        Public Property Right As Integer
        Public Property LineStyle As CrystalDecisions.Shared.LineStyle
    End Class

End Namespace
