' Stands in for Telerik Reporting's Report class, its page settings, report sources and data sources.
Imports System.ComponentModel
Imports System.Globalization
Imports Telerik.Reporting.Drawing

Namespace Telerik.Reporting

    Public Interface IReportDocument
    End Interface

    ''' <summary>The page a report is laid out on.</summary>
    Public Class PageSettings
        Public Property ContinuousPaper As Boolean
        Public Property Landscape As Boolean
        Public Property Margins As New MarginsU(Unit.Cm(1), Unit.Cm(1), Unit.Cm(1), Unit.Cm(1))
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.A4
    End Class

    ''' <summary>
    ''' A report: its sections are its items, its groups wrap the detail rows, and its data come
    ''' from DataSource (a table, a view, a list of objects, an ObjectDataSource or a SqlDataSource).
    ''' </summary>
    Public Class Report
        Inherits ReportItemBase
        Implements IReportDocument, ISupportInitialize

        Private ReadOnly _groups As New GroupCollection()
        Private ReadOnly _pageSettings As New PageSettings()
        Private ReadOnly _styleSheet As New StyleSheet()

        Public Sub New()
        End Sub

        Public Property Culture As CultureInfo
        Public Property DataSource As Object
        Public Property UnitOfMeasure As UnitType = UnitType.Cm
        Public Property Width As Unit = Unit.Cm(15)

        Public ReadOnly Property Groups As GroupCollection
            Get
                Return _groups
            End Get
        End Property

        Public ReadOnly Property PageSettings As PageSettings
            Get
                Return _pageSettings
            End Get
        End Property

        Public ReadOnly Property StyleSheet As StyleSheet
            Get
                Return _styleSheet
            End Get
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class ReportSource
    End Class

    ''' <summary>A report source holding a report instance.</summary>
    Public Class InstanceReportSource
        Inherits ReportSource

        Public Sub New()
        End Sub

        Public Sub New(reportDocument As IReportDocument)
            Me.ReportDocument = reportDocument
        End Sub

        Public Property ReportDocument As IReportDocument
    End Class

    ''' <summary>Data given as an object: a DataTable, DataView, DataSet or list of objects.</summary>
    Public Class ObjectDataSource
        Public Property Name As String = ""
        Public Property DataSource As Object
    End Class

    ''' <summary>
    ''' Rows read with a SQL statement from MySQL. ConnectionString is either the name of an entry
    ''' in the program's connectionStrings or the connection string itself (Devart keys allowed).
    ''' </summary>
    Public Class SqlDataSource
        Public Property Name As String = ""
        Public Property ConnectionString As String = ""
        Public Property SelectCommand As String = ""

        Friend Function Load() As DataTable
            Dim settings = System.Configuration.ConfigurationManager.ConnectionStrings(ConnectionString)
            Dim text = If(settings IsNot Nothing, settings.ConnectionString, ConnectionString)
            Dim table As New DataTable()
            Using connection As New MySqlConnector.MySqlConnection(TranslateConnectionString(text))
                connection.Open()
                Using command = connection.CreateCommand()
                    command.CommandText = SelectCommand
                    Using reader = command.ExecuteReader()
                        table.Load(reader)
                    End Using
                End Using
            End Using
            Return table
        End Function

        ''' <summary>Keeps the keys MySqlConnector knows and reads tinyint as numbers, as Devart does.</summary>
        Friend Shared Function TranslateConnectionString(text As String) As String
            Dim source As New System.Data.Common.DbConnectionStringBuilder()
            source.ConnectionString = text
            Dim target As New MySqlConnector.MySqlConnectionStringBuilder()
            target.TreatTinyAsBoolean = False
            target.ConvertZeroDateTime = True
            For Each key As String In source.Keys
                Try
                    target(key) = source(key)
                Catch ex As ArgumentException
                End Try
            Next
            Return target.ConnectionString
        End Function
    End Class

End Namespace
