' Declares the designer-side fields of the Kontakte Telerik form: a publicly settable Devart MySQL
' connection, plus private flag, counter, file-path, directory and query-text fields.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    'Die Komponentenliste. Sie ist für Windows Form-Designer erforderlich.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public, so code outside the form can assign or read the connection it uses.
    ''' </summary>
    Public oleConn1 As Devart.Data.MySql.MySqlConnection

    Dim TabEinrichtungenMoved As Boolean
    Dim Load_DataBindings2 As Boolean
    Dim Clickcount As Integer
    Dim i As Integer
    Dim jk As Integer
    Dim krg2 As Integer
    Dim fil As String
    Dim delfilename As String
    Dim nodeDirInfo As DirectoryInfo
    Dim Docid As String
    Private strSQL4 As String
End Class
