' Declares the designer-managed members of a Telerik RadForm that shows a single contact. These
' members are typed table adapters and binding sources for several dataset tables, a selection
' dropdown, buttons, a panel, a grid, and a PDF viewer with its navigator. Because the class is
' Partial, every field here is shared with the class's other declarations, so Handles clauses in
' any part of the class can attach to these controls. A public MySQL connection and several
' form-level flags and counters carry state between calls.
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports System.Security.Permissions
Imports WellaRia.FacturX
Imports System.Data.OleDb
Imports TelerikExport
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports RadMessageBox = Telerik.WinControls.RadMessageBox
Imports Telerik.WinControls.UI.Export
Imports sev.Lock
Imports System.Windows.Markup
Imports Telerik.Windows.Documents.Spreadsheet.Utilities
Imports Devart.Data.MySql
Imports Telerik.ReportViewer.WinForms
Imports System.IO
Imports Telerik.WinControls.Data
Imports System.Net.Mime.MediaTypeNames
Imports System.ComponentModel
Imports PeldaTec.Kontaktsingle
Imports Telerik.WinControls.Enumerations
Imports Telerik.Windows.Diagrams.Core
Imports System.ServiceProcess
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each adapter is declared WithEvents. Assigning a new instance to one of these fields
    ''' detaches handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents MitgliedsbeitraegeTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.mitgliedsbeitraegeTableAdapter
    Friend WithEvents AusbildungTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.ausbildungTableAdapter
    Friend WithEvents BankdatenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.bankdatenTableAdapter
    Friend WithEvents KampagnenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.kampagnenTableAdapter
    Friend WithEvents EinrichtungTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.einrichtungTableAdapter
    Friend WithEvents SpendenartTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.spendenartTableAdapter
    Friend WithEvents SpendenzweckTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.spendenzweckTableAdapter
    Friend WithEvents ZahlungsmethodeTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.zahlungsmethodeTableAdapter
    Friend WithEvents StatusTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.statusTableAdapter
    Friend WithEvents SpendenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.spendenTableAdapter
    ''' <summary>
    ''' Each BindingSource keeps its own current position, filter and sort, so these two
    ''' contact-list sources can move independently of each other.
    ''' </summary>
    Friend WithEvents KontaktlisteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KontaktlisteBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents VeranstaltungsteilnehmerabfrageBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Each table adapter is paired with a binding source: the adapter fills the dataset table, and
    ''' the binding source exposes that table to bound controls.
    ''' </summary>
    Friend WithEvents VeranstaltungsteilnehmerabfrageTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.veranstaltungsteilnehmerabfrageTableAdapter
    Friend WithEvents RechnungslisteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RechnungslisteTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.rechnungslisteTableAdapter
    Friend WithEvents SonstigedatenBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents SonstigedatenTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.sonstigedatenTableAdapter
    Friend WithEvents Auswahl1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadButton8 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel9 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadButton9 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton10 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton12 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton13 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton14 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPdfViewer1 As Telerik.WinControls.UI.RadPdfViewer
    Friend WithEvents RadGridView2 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPdfViewerNavigator1 As Telerik.WinControls.UI.RadPdfViewerNavigator

    Dim strSQL4 As String 'Suchstring für späteres Löschen des Dokumentes
    Dim Docid As String 'Für vorheriges Löschen des Dokumentes 
    ' -----------Unterscheidung ob Fenster letztes Element ist, damit es im Fenstermenü angezeigt wird (Liste wird immer von unten abgearbeitet)----------
    Dim TabEinrichtungenMoved As Boolean 'Variable wird angelegt
    ''' <summary>
    ''' Class-level Dim fields are Private to the form and keep their values across handler calls.
    ''' Booleans start as False and Integers as 0 until something assigns them.
    ''' </summary>
    Dim Load_DataBindings2 As Boolean
    Dim Clickcount As Integer
    ''' <summary>
    ''' Because i is a field rather than a local, every method that uses it shares it. A value left
    ''' by one call persists into the next.
    ''' </summary>
    Dim i As Integer
    Dim jk As Integer 'nur temporär
    Dim krg2 As Integer 'nur temporär
    Dim delfilename As String
    Dim nodeDirInfo As System.IO.DirectoryInfo 'Werden für TreeView benötigt
    ''' <summary>
    ''' The connection is Public, so other classes can read or replace it. It stays Nothing until
    ''' assigned, and using it before then throws a NullReferenceException.
    ''' </summary>
    Public oleConn1 As Devart.Data.MySql.MySqlConnection

    ''' <summary>
    ''' Like the other reference-type fields, fil holds Nothing until a method of the class assigns
    ''' it.
    ''' </summary>
    Private fil As String

End Class
