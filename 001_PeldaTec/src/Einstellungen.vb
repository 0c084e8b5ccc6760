' Declares the controls and fields of a Telerik form, together with its constructor and disposal.
' The controls are a page view with several pages, grids, drop-down lists, a check box, buttons,
' labels, and text boxes for a server, port, login and passwords. Next to them sit three groups of
' table-editing state. Each group holds a MySqlConnector adapter, connection(s), command
' builder(s), a DataSet, a DataTable, a BindingSource and a string array. In ADO.NET these usually
' work together: the adapter fills the table, the binding source connects it to a grid, and the
' command builder supplies the update commands.
Imports System.Data.SqlClient
Imports MySqlConnector
Imports System.Data.OleDb
Imports Telerik.Windows.Data
Imports PeldaTec.Lizenz
Imports PeldaTec.Globals
Imports Telerik.WinControls.UI


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Einstellungen
    Inherits Telerik.WinControls.UI.RadForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls through Handles clauses. Each
    ''' field is Nothing until it is assigned, so nothing may use a control before the constructor
    ''' has initialized the form.
    ''' </summary>
    Friend WithEvents RoundRectShape1 As Telerik.WinControls.RoundRectShape
    ''' <summary>
    ''' These two adapters come from the Devart MySQL library, not from the MySqlConnector types
    ''' imported above, so objects of one library cannot be passed where the other's types are
    ''' expected.
    ''' </summary>
    Friend WithEvents MySqlDataAdapter1 As Devart.Data.MySql.MySqlDataAdapter
    Friend WithEvents MySqlDataAdapter2 As Devart.Data.MySql.MySqlDataAdapter
    Friend WithEvents RadPageViewPage4 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadDropDownList2 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton7 As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadButton8 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPageViewPage3 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton5 As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents DataGridView3 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadButton6 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents DBPeldaTecName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PWRenverelMgtuser As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents AdminPW As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents MariaPort As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Admin As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents MariaDBServer As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList3 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadCheckBox1 As Telerik.WinControls.UI.RadCheckBox

    ''' <summary>
    ''' These strings start as Nothing, so code that reads them must allow for that until they are
    ''' set.
    ''' </summary>
    Private Servername As String
    Private Servername1 As String
    Private Loginname As String
    Private User As String
    Private Port As String
    Private IniFile As String
    Private srvpath As String
    Private Programmversion As String
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' InitializeComponent is called.
    ''' </summary>
    Dim oDBClasses As New DBClasses


    'Tabelle 2
    Dim strSQL As String
    Dim Tablename As String
    ''' <summary>
    ''' The adapter, connection and command builder are fields so they can outlive a single method
    ''' call. Of this group, only dtSet and myBindingSource are created with the form; the others
    ''' stay Nothing until assigned.
    ''' </summary>
    Dim dtCmd2 As MySqlDataAdapter
    Dim dtSet As New DataSet
    Dim oleConn2 As MySqlConnection
    Dim dataTable1 As DataTable
    Dim cbldr2 As MySqlCommandBuilder
    Dim myBindingSource As New BindingSource()
    ''' <summary>
    ''' VB array bounds are inclusive upper indexes, so (50, 2) gives 51 rows by 3 columns, which is
    ''' 153 strings indexed 0 to 50 and 0 to 2.
    ''' </summary>
    Dim defaultdata(50, 2) As String

    'Tabelle 4
    Dim strSQL3 As String
    Dim Tablename3 As String
    Dim dtCmd4 As MySqlDataAdapter
    Dim dtSet3 As New DataSet
    Dim oleConn3 As MySqlConnection
    ''' <summary>
    ''' This group has two connections and two command builders but only one adapter, dtCmd4.
    ''' </summary>
    Dim oleConn4 As MySqlConnection
    Dim dataTable3 As DataTable
    Dim cbldr3 As MySqlCommandBuilder
    Dim cbldr4 As MySqlCommandBuilder
    Dim myBindingSource3 As New BindingSource()
    Dim defaultdata3(50, 2) As String

    'Tabelle 5 Formate
    Dim strSQL4 As String
    Dim Tablename4 As String
    Dim dtCmd6 As MySqlDataAdapter
    Dim dtSet4 As New DataSet
    Dim oleConn6 As MySqlConnection
    Dim dataTable4 As DataTable
    Dim cbldr6 As MySqlCommandBuilder
    Dim myBindingSource4 As New BindingSource()
    Dim defaultdata4(50, 2) As String
    Private _Lock As sevSoft.sevLock

    ''' <summary>
    ''' The designer needs a parameterless constructor. InitializeComponent runs first so the
    ''' controls exist before any later setup reaches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when the call comes from the finalizer, and then managed
            ' components are not touched. components is Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form still releases its handle and child controls
            ' even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
