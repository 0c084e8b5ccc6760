Namespace PELDATECDataSet1TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class rechnungenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.Devart.Data.MySql.MySqlDataAdapter
        
        Private _connection As Global.Devart.Data.MySql.MySqlConnection
        
        Private _transaction As Global.System.Data.Common.DbTransaction
        
        Private _commandCollection() As Global.Devart.Data.MySql.MySqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.Devart.Data.MySql.MySqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Property Connection() As Global.Devart.Data.MySql.MySqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.Devart.Data.MySql.MySqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.Common.DbTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    CType(Me.CommandCollection(i),Global.System.Data.Common.DbCommand).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    CType(Me.Adapter.DeleteCommand,Global.System.Data.Common.DbCommand).Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    CType(Me.Adapter.InsertCommand,Global.System.Data.Common.DbCommand).Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    CType(Me.Adapter.UpdateCommand,Global.System.Data.Common.DbCommand).Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.Devart.Data.MySql.MySqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.Devart.Data.MySql.MySqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "rechnungen"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("MGLNr_alt", "MGLNr_alt")
            tableMapping.ColumnMappings.Add("RENR", "RENR")
            tableMapping.ColumnMappings.Add("PosNR", "PosNR")
            tableMapping.ColumnMappings.Add("Artikel-Nr", "Artikel-Nr")
            tableMapping.ColumnMappings.Add("Datum", "Datum")
            tableMapping.ColumnMappings.Add("Artikeltext", "Artikeltext")
            tableMapping.ColumnMappings.Add("Artikeltext2", "Artikeltext2")
            tableMapping.ColumnMappings.Add("Einheit", "Einheit")
            tableMapping.ColumnMappings.Add("Anzahl", "Anzahl")
            tableMapping.ColumnMappings.Add("Einzelpreis", "Einzelpreis")
            tableMapping.ColumnMappings.Add("MWST", "MWST")
            tableMapping.ColumnMappings.Add("Nettobetrag", "Nettobetrag")
            tableMapping.ColumnMappings.Add("Bruttobetrag", "Bruttobetrag")
            tableMapping.ColumnMappings.Add("Preisgruppe", "Preisgruppe")
            tableMapping.ColumnMappings.Add("Bezahlt", "Bezahlt")
            tableMapping.ColumnMappings.Add("Bezahlt_am", "Bezahlt_am")
            tableMapping.ColumnMappings.Add("ANR", "ANR")
            tableMapping.ColumnMappings.Add("Projekt", "Projekt")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`rechnungen` WHERE ((`id` = :Original_id) AND (`KontaktID` ="& _ 
                " :Original_KontaktID) AND ((:IsNull_MGLNr_alt = 1 AND `MGLNr_alt` IS NULL) OR (`"& _ 
                "MGLNr_alt` = :Original_MGLNr_alt)) AND ((:IsNull_RENR = 1 AND `RENR` IS NULL) OR"& _ 
                " (`RENR` = :Original_RENR)) AND ((:IsNull_PosNR = 1 AND `PosNR` IS NULL) OR (`Po"& _ 
                "sNR` = :Original_PosNR)) AND ((:p3 = 1 AND `Artikel-Nr` IS NULL) OR (`Artikel-Nr"& _ 
                "` = :p2)) AND ((:IsNull_Datum = 1 AND `Datum` IS NULL) OR (`Datum` = :Original_Da"& _ 
                "tum)) AND ((:IsNull_Artikeltext = 1 AND `Artikeltext` IS NULL) OR (`Artikeltext`"& _ 
                " = :Original_Artikeltext)) AND ((:IsNull_Artikeltext2 = 1 AND `Artikeltext2` IS N"& _ 
                "ULL) OR (`Artikeltext2` = :Original_Artikeltext2)) AND ((:IsNull_Einheit = 1 AND"& _ 
                " `Einheit` IS NULL) OR (`Einheit` = :Original_Einheit)) AND ((:IsNull_Anzahl = 1 "& _ 
                "AND `Anzahl` IS NULL) OR (`Anzahl` = :Original_Anzahl)) AND ((:IsNull_Einzelpreis"& _ 
                " = 1 AND `Einzelpreis` IS NULL) OR (`Einzelpreis` = :Original_Einzelpreis)) AND ("& _ 
                "(:IsNull_MWST = 1 AND `MWST` IS NULL) OR (`MWST` = :Original_MWST)) AND ((:IsNull"& _ 
                "_Nettobetrag = 1 AND `Nettobetrag` IS NULL) OR (`Nettobetrag` = :Original_Nettob"& _ 
                "etrag)) AND ((:IsNull_Bruttobetrag = 1 AND `Bruttobetrag` IS NULL) OR (`Bruttobet"& _ 
                "rag` = :Original_Bruttobetrag)) AND ((:IsNull_Preisgruppe = 1 AND `Preisgruppe` I"& _ 
                "S NULL) OR (`Preisgruppe` = :Original_Preisgruppe)) AND ((:IsNull_Bezahlt = 1 AN"& _ 
                "D `Bezahlt` IS NULL) OR (`Bezahlt` = :Original_Bezahlt)) AND ((:IsNull_Bezahlt_a"& _ 
                "m = 1 AND `Bezahlt_am` IS NULL) OR (`Bezahlt_am` = :Original_Bezahlt_am)) AND ((:"& _ 
                "IsNull_ANR = 1 AND `ANR` IS NULL) OR (`ANR` = :Original_ANR)) AND ((:IsNull_Proje"& _ 
                "kt = 1 AND `Projekt` IS NULL) OR (`Projekt` = :Original_Projekt)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.Devart.Data.MySql.MySqlParameter = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MGLNr_alt"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MGLNr_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MGLNr_alt"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MGLNr_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_RENR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "RENR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_RENR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "RENR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_PosNR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PosNR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_PosNR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PosNR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p3"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikel-Nr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikel-Nr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Datum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikeltext"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikeltext"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikeltext"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikeltext2"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikeltext2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikeltext2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Einheit"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Einheit"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Anzahl"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Anzahl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Anzahl"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Anzahl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Einzelpreis"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Einzelpreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Einzelpreis"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Einzelpreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MWST"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Preisgruppe"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Preisgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Preisgruppe"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Preisgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bezahlt_am"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bezahlt_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Bezahlt_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_ANR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ANR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_ANR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "ANR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Projekt"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Projekt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Projekt"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Projekt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`rechnungen` (`KontaktID`, `MGLNr_alt`, `RENR`, `PosNR`, `Ar"& _ 
                "tikel-Nr`, `Datum`, `Artikeltext`, `Artikeltext2`, `Einheit`, `Anzahl`, `Einzelp"& _ 
                "reis`, `MWST`, `Nettobetrag`, `Bruttobetrag`, `Preisgruppe`, `Bezahlt`, `Bezahlt"& _ 
                "_am`, `ANR`, `Projekt`) VALUES (:KontaktID, :MGLNr_alt, :RENR, :PosNR, :p1, :Datu"& _ 
                "m, :Artikeltext, :Artikeltext2, :Einheit, :Anzahl, :Einzelpreis, :MWST, :Nettobe"& _ 
                "trag, :Bruttobetrag, :Preisgruppe, :Bezahlt, :Bezahlt_am, :ANR, :Projekt)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MGLNr_alt"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MGLNr_alt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "RENR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "RENR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "PosNR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PosNR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p1"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikel-Nr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Datum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikeltext"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikeltext2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Einheit"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Anzahl"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Anzahl"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Einzelpreis"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Einzelpreis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Preisgruppe"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Preisgruppe"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Bezahlt_am"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "ANR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "ANR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Projekt"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Projekt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`rechnungen` SET `KontaktID` = :KontaktID, `MGLNr_alt` = :MGLNr_a"& _ 
                "lt, `RENR` = :RENR, `PosNR` = :PosNR, `Artikel-Nr` = :p1, `Datum` = :Datum, `Arti"& _ 
                "keltext` = :Artikeltext, `Artikeltext2` = :Artikeltext2, `Einheit` = :Einheit, `"& _ 
                "Anzahl` = :Anzahl, `Einzelpreis` = :Einzelpreis, `MWST` = :MWST, `Nettobetrag` = "& _ 
                ":Nettobetrag, `Bruttobetrag` = :Bruttobetrag, `Preisgruppe` = :Preisgruppe, `Bezah"& _ 
                "lt` = :Bezahlt, `Bezahlt_am` = :Bezahlt_am, `ANR` = :ANR, `Projekt` = :Projekt WH"& _ 
                "ERE ((`id` = :Original_id) AND (`KontaktID` = :Original_KontaktID) AND ((:IsNull_"& _ 
                "MGLNr_alt = 1 AND `MGLNr_alt` IS NULL) OR (`MGLNr_alt` = :Original_MGLNr_alt)) AN"& _ 
                "D ((:IsNull_RENR = 1 AND `RENR` IS NULL) OR (`RENR` = :Original_RENR)) AND ((:IsN"& _ 
                "ull_PosNR = 1 AND `PosNR` IS NULL) OR (`PosNR` = :Original_PosNR)) AND ((:p3 = 1 "& _ 
                "AND `Artikel-Nr` IS NULL) OR (`Artikel-Nr` = :p2)) AND ((:IsNull_Datum = 1 AND `D"& _ 
                "atum` IS NULL) OR (`Datum` = :Original_Datum)) AND ((:IsNull_Artikeltext = 1 AND "& _ 
                "`Artikeltext` IS NULL) OR (`Artikeltext` = :Original_Artikeltext)) AND ((:IsNull_"& _ 
                "Artikeltext2 = 1 AND `Artikeltext2` IS NULL) OR (`Artikeltext2` = :Original_Artik"& _ 
                "eltext2)) AND ((:IsNull_Einheit = 1 AND `Einheit` IS NULL) OR (`Einheit` = :Origi"& _ 
                "nal_Einheit)) AND ((:IsNull_Anzahl = 1 AND `Anzahl` IS NULL) OR (`Anzahl` = :Orig"& _ 
                "inal_Anzahl)) AND ((:IsNull_Einzelpreis = 1 AND `Einzelpreis` IS NULL) OR (`Einze"& _ 
                "lpreis` = :Original_Einzelpreis)) AND ((:IsNull_MWST = 1 AND `MWST` IS NULL) OR ("& _ 
                "`MWST` = :Original_MWST)) AND ((:IsNull_Nettobetrag = 1 AND `Nettobetrag` IS NULL"& _ 
                ") OR (`Nettobetrag` = :Original_Nettobetrag)) AND ((:IsNull_Bruttobetrag = 1 AND "& _ 
                "`Bruttobetrag` IS NULL) OR (`Bruttobetrag` = :Original_Bruttobetrag)) AND ((:IsNu"& _ 
                "ll_Preisgruppe = 1 AND `Preisgruppe` IS NULL) OR (`Preisgruppe` = :Original_Preis"& _ 
                "gruppe)) AND ((:IsNull_Bezahlt = 1 AND `Bezahlt` IS NULL) OR (`Bezahlt` = :Origin"& _ 
                "al_Bezahlt)) AND ((:IsNull_Bezahlt_am = 1 AND `Bezahlt_am` IS NULL) OR (`Bezahlt"& _ 
                "_am` = :Original_Bezahlt_am)) AND ((:IsNull_ANR = 1 AND `ANR` IS NULL) OR (`ANR` "& _ 
                "= :Original_ANR)) AND ((:IsNull_Projekt = 1 AND `Projekt` IS NULL) OR (`Projekt` "& _ 
                "= :Original_Projekt)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MGLNr_alt"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MGLNr_alt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "RENR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "RENR"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "PosNR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PosNR"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p1"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikel-Nr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Datum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikeltext"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikeltext2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext2"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Einheit"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Anzahl"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Anzahl"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Einzelpreis"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Einzelpreis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Preisgruppe"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Preisgruppe"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Bezahlt_am"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "ANR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "ANR"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Projekt"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Projekt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MGLNr_alt"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MGLNr_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MGLNr_alt"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MGLNr_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_RENR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "RENR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_RENR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "RENR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_PosNR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PosNR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_PosNR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PosNR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p3"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikel-Nr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikel-Nr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Datum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikeltext"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikeltext"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikeltext"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikeltext2"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikeltext2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikeltext2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Artikeltext2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Einheit"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Einheit"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Anzahl"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Anzahl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Anzahl"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Anzahl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Einzelpreis"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Einzelpreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Einzelpreis"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Einzelpreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MWST"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Preisgruppe"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Preisgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Preisgruppe"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Preisgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bezahlt_am"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bezahlt_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Bezahlt_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_ANR"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ANR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_ANR"
            param.DbType = Global.System.Data.DbType.Decimal
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "ANR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Projekt"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Projekt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Projekt"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Projekt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(Global.PeldaTec.My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Global.Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, MGLNr_alt, RENR, PosNR, `Artikel-Nr`, Datum, Artikeltext, A"& _ 
                "rtikeltext2, Einheit, Anzahl, Einzelpreis, MWST, Nettobetrag, Bruttobetrag, Prei"& _ 
                "sgruppe, Bezahlt, Bezahlt_am, ANR, Projekt FROM PELDATEC.rechnungen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.rechnungenDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.rechnungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.rechnungenDataTable = New PELDATECDataSet1.rechnungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.rechnungenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "rechnungen")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_MGLNr_alt As Global.System.Nullable(Of Decimal), ByVal Original_RENR As Global.System.Nullable(Of Decimal), ByVal Original_PosNR As Global.System.Nullable(Of Integer), ByVal p2 As String, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_Artikeltext As String, ByVal Original_Artikeltext2 As String, ByVal Original_Einheit As String, ByVal Original_Anzahl As Global.System.Nullable(Of Double), ByVal Original_Einzelpreis As Global.System.Nullable(Of Double), ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_Nettobetrag As Global.System.Nullable(Of Double), ByVal Original_Bruttobetrag As Global.System.Nullable(Of Double), ByVal Original_Preisgruppe As String, ByVal Original_Bezahlt As Global.System.Nullable(Of Long), ByVal Original_Bezahlt_am As Global.System.Nullable(Of Date), ByVal Original_ANR As Global.System.Nullable(Of Decimal), ByVal Original_Projekt As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_KontaktID,Integer)
            If (Original_MGLNr_alt.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_MGLNr_alt.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_RENR.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_RENR.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_PosNR.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_PosNR.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (p2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(p2,String)
            End If
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_Artikeltext Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Artikeltext,String)
            End If
            If (Original_Artikeltext2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Artikeltext2,String)
            End If
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_Einheit,String)
            End If
            If (Original_Anzahl.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_Anzahl.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_Einzelpreis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_Einzelpreis.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_MWST.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Original_Nettobetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_Nettobetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Original_Bruttobetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_Bruttobetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Original_Preisgruppe Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_Preisgruppe,String)
            End If
            If (Original_Bezahlt.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_Bezahlt.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_Bezahlt_am.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_Bezahlt_am.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_ANR.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_ANR.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Original_Projekt Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_Projekt,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.DeleteCommand.ExecuteNonQuery,Integer)
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal MGLNr_alt As Global.System.Nullable(Of Decimal), ByVal RENR As Global.System.Nullable(Of Decimal), ByVal PosNR As Global.System.Nullable(Of Integer), ByVal p1 As String, ByVal Datum As Global.System.Nullable(Of Date), ByVal Artikeltext As String, ByVal Artikeltext2 As String, ByVal Einheit As String, ByVal Anzahl As Global.System.Nullable(Of Double), ByVal Einzelpreis As Global.System.Nullable(Of Double), ByVal MWST As Global.System.Nullable(Of Double), ByVal Nettobetrag As Global.System.Nullable(Of Double), ByVal Bruttobetrag As Global.System.Nullable(Of Double), ByVal Preisgruppe As String, ByVal Bezahlt As Global.System.Nullable(Of Long), ByVal Bezahlt_am As Global.System.Nullable(Of Date), ByVal ANR As Global.System.Nullable(Of Decimal), ByVal Projekt As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (MGLNr_alt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(MGLNr_alt.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (RENR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(RENR.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (PosNR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(PosNR.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (p1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(p1,String)
            End If
            If (Datum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Artikeltext Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Artikeltext,String)
            End If
            If (Artikeltext2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Artikeltext2,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Einheit,String)
            End If
            If (Anzahl.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Anzahl.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Einzelpreis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Einzelpreis.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Nettobetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Nettobetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Bruttobetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Bruttobetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Preisgruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Preisgruppe,String)
            End If
            If (Bezahlt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Bezahlt.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Bezahlt_am.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Bezahlt_am.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (ANR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(ANR.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Projekt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Projekt,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.InsertCommand.ExecuteNonQuery,Integer)
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal MGLNr_alt As Global.System.Nullable(Of Decimal), ByVal RENR As Global.System.Nullable(Of Decimal), ByVal PosNR As Global.System.Nullable(Of Integer), ByVal p1 As String, ByVal Datum As Global.System.Nullable(Of Date), ByVal Artikeltext As String, ByVal Artikeltext2 As String, ByVal Einheit As String, ByVal Anzahl As Global.System.Nullable(Of Double), ByVal Einzelpreis As Global.System.Nullable(Of Double), ByVal MWST As Global.System.Nullable(Of Double), ByVal Nettobetrag As Global.System.Nullable(Of Double), ByVal Bruttobetrag As Global.System.Nullable(Of Double), ByVal Preisgruppe As String, ByVal Bezahlt As Global.System.Nullable(Of Long), ByVal Bezahlt_am As Global.System.Nullable(Of Date), ByVal ANR As Global.System.Nullable(Of Decimal), ByVal Projekt As String, ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_MGLNr_alt As Global.System.Nullable(Of Decimal), ByVal Original_RENR As Global.System.Nullable(Of Decimal), ByVal Original_PosNR As Global.System.Nullable(Of Integer), ByVal p2 As String, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_Artikeltext As String, ByVal Original_Artikeltext2 As String, ByVal Original_Einheit As String, ByVal Original_Anzahl As Global.System.Nullable(Of Double), ByVal Original_Einzelpreis As Global.System.Nullable(Of Double), ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_Nettobetrag As Global.System.Nullable(Of Double), ByVal Original_Bruttobetrag As Global.System.Nullable(Of Double), ByVal Original_Preisgruppe As String, ByVal Original_Bezahlt As Global.System.Nullable(Of Long), ByVal Original_Bezahlt_am As Global.System.Nullable(Of Date), ByVal Original_ANR As Global.System.Nullable(Of Decimal), ByVal Original_Projekt As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (MGLNr_alt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(MGLNr_alt.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (RENR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(RENR.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (PosNR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(PosNR.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (p1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(p1,String)
            End If
            If (Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Artikeltext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Artikeltext,String)
            End If
            If (Artikeltext2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Artikeltext2,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Einheit,String)
            End If
            If (Anzahl.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Anzahl.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Einzelpreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Einzelpreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Nettobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Nettobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Bruttobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Bruttobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Preisgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Preisgruppe,String)
            End If
            If (Bezahlt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Bezahlt.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Bezahlt_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Bezahlt_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (ANR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(ANR.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Projekt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Projekt,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_KontaktID,Integer)
            If (Original_MGLNr_alt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_MGLNr_alt.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Original_RENR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_RENR.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_PosNR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_PosNR.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (p2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(p2,String)
            End If
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_Artikeltext Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_Artikeltext,String)
            End If
            If (Original_Artikeltext2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Artikeltext2,String)
            End If
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_Einheit,String)
            End If
            If (Original_Anzahl.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Anzahl.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Original_Einzelpreis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_Einzelpreis.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Original_Nettobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_Nettobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Original_Bruttobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_Bruttobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Original_Preisgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_Preisgruppe,String)
            End If
            If (Original_Bezahlt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_Bezahlt.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Original_Bezahlt_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_Bezahlt_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Original_ANR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_ANR.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (Original_Projekt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_Projekt,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.UpdateCommand.ExecuteNonQuery,Integer)
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
