Option Strict Off
Option Explicit On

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
    Public Class veranstaltungenTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Devart.Data.MySql.MySqlDataAdapter
        
        Private _connection As Devart.Data.MySql.MySqlConnection
        
        Private _transaction As Global.System.Data.Common.DbTransaction
        
        Private _commandCollection() As Devart.Data.MySql.MySqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Devart.Data.MySql.MySqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Property Connection() As Devart.Data.MySql.MySqlConnection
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
                        Me.CommandCollection(i).Connection = value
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
        Protected ReadOnly Property CommandCollection() As Devart.Data.MySql.MySqlCommand()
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
            Me._adapter = New Devart.Data.MySql.MySqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "veranstaltungen"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("Veranstaltung", "Veranstaltung")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("Beschreibung", "Beschreibung")
            tableMapping.ColumnMappings.Add("Ort", "Ort")
            tableMapping.ColumnMappings.Add("Teilnehmer_max", "Teilnehmer_max")
            tableMapping.ColumnMappings.Add("Beginn", "Beginn")
            tableMapping.ColumnMappings.Add("Ende", "Ende")
            tableMapping.ColumnMappings.Add("Weitere_Termine", "Weitere_Termine")
            tableMapping.ColumnMappings.Add("KursNr", "KursNr")
            tableMapping.ColumnMappings.Add("MWST", "MWST")
            tableMapping.ColumnMappings.Add("Nettobetrag", "Nettobetrag")
            tableMapping.ColumnMappings.Add("Bruttobetrag", "Bruttobetrag")
            tableMapping.ColumnMappings.Add("Status", "Status")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`veranstaltungen` WHERE ((`id` = :Original_id) AND (`Veranst"& _ 
                "altung` = :Original_Veranstaltung) AND (`KontaktID` = :Original_KontaktID) AND (("& _ 
                ":IsNull_Beschreibung = 1 AND `Beschreibung` IS NULL) OR (`Beschreibung` = :Origin"& _ 
                "al_Beschreibung)) AND ((:IsNull_Ort = 1 AND `Ort` IS NULL) OR (`Ort` = :Original_"& _ 
                "Ort)) AND ((:IsNull_Teilnehmer_max = 1 AND `Teilnehmer_max` IS NULL) OR (`Teilne"& _ 
                "hmer_max` = :Original_Teilnehmer_max)) AND (`Beginn` = :Original_Beginn) AND ((:I"& _ 
                "sNull_Ende = 1 AND `Ende` IS NULL) OR (`Ende` = :Original_Ende)) AND ((:IsNull_We"& _ 
                "itere_Termine = 1 AND `Weitere_Termine` IS NULL) OR (`Weitere_Termine` = :Origina"& _ 
                "l_Weitere_Termine)) AND ((:IsNull_KursNr = 1 AND `KursNr` IS NULL) OR (`KursNr` ="& _ 
                " :Original_KursNr)) AND ((:IsNull_MWST = 1 AND `MWST` IS NULL) OR (`MWST` = :Orig"& _ 
                "inal_MWST)) AND ((:IsNull_Nettobetrag = 1 AND `Nettobetrag` IS NULL) OR (`Nettobe"& _ 
                "trag` = :Original_Nettobetrag)) AND ((:IsNull_Bruttobetrag = 1 AND `Bruttobetrag`"& _ 
                " IS NULL) OR (`Bruttobetrag` = :Original_Bruttobetrag)) AND (`Status` = :Original"& _ 
                "_Status))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Devart.Data.MySql.MySqlParameter = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Veranstaltung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Veranstaltung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Beschreibung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Beschreibung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Beschreibung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Beschreibung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Ort"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Ort"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Ort"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Ort"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Teilnehmer_max"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Teilnehmer_max"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Teilnehmer_max"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Teilnehmer_max"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Beginn"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Beginn"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Ende"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Ende"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Ende"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Ende"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Weitere_Termine"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Weitere_Termine"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Weitere_Termine"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Weitere_Termine"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_KursNr"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KursNr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KursNr"
            param.DbType = Global.System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "KursNr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MWST"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`veranstaltungen` (`Veranstaltung`, `KontaktID`, `Beschreibu"& _ 
                "ng`, `Ort`, `Teilnehmer_max`, `Beginn`, `Ende`, `Weitere_Termine`, `KursNr`, `MW"& _ 
                "ST`, `Nettobetrag`, `Bruttobetrag`, `Status`) VALUES (:Veranstaltung, :KontaktID"& _ 
                ", :Beschreibung, :Ort, :Teilnehmer_max, :Beginn, :Ende, :Weitere_Termine, :KursN"& _ 
                "r, :MWST, :Nettobetrag, :Bruttobetrag, :Status)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Veranstaltung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Veranstaltung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Beschreibung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Beschreibung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ort"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Ort"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Teilnehmer_max"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Teilnehmer_max"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Beginn"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Beginn"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ende"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Ende"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Weitere_Termine"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Weitere_Termine"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KursNr"
            param.DbType = Global.System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "KursNr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`veranstaltungen` SET `Veranstaltung` = :Veranstaltung, `KontaktI"& _ 
                "D` = :KontaktID, `Beschreibung` = :Beschreibung, `Ort` = :Ort, `Teilnehmer_max` "& _ 
                "= :Teilnehmer_max, `Beginn` = :Beginn, `Ende` = :Ende, `Weitere_Termine` = :Weite"& _ 
                "re_Termine, `KursNr` = :KursNr, `MWST` = :MWST, `Nettobetrag` = :Nettobetrag, `Br"& _ 
                "uttobetrag` = :Bruttobetrag, `Status` = :Status WHERE ((`id` = :Original_id) AND "& _ 
                "(`Veranstaltung` = :Original_Veranstaltung) AND (`KontaktID` = :Original_KontaktI"& _ 
                "D) AND ((:IsNull_Beschreibung = 1 AND `Beschreibung` IS NULL) OR (`Beschreibung`"& _ 
                " = :Original_Beschreibung)) AND ((:IsNull_Ort = 1 AND `Ort` IS NULL) OR (`Ort` ="& _ 
                " :Original_Ort)) AND ((:IsNull_Teilnehmer_max = 1 AND `Teilnehmer_max` IS NULL) "& _ 
                "OR (`Teilnehmer_max` = :Original_Teilnehmer_max)) AND (`Beginn` = :Original_Begi"& _ 
                "nn) AND ((:IsNull_Ende = 1 AND `Ende` IS NULL) OR (`Ende` = :Original_Ende)) AND"& _ 
                " ((:IsNull_Weitere_Termine = 1 AND `Weitere_Termine` IS NULL) OR (`Weitere_Termi"& _ 
                "ne` = :Original_Weitere_Termine)) AND ((:IsNull_KursNr = 1 AND `KursNr` IS NULL) "& _ 
                "OR (`KursNr` = :Original_KursNr)) AND ((:IsNull_MWST = 1 AND `MWST` IS NULL) OR "& _ 
                "(`MWST` = :Original_MWST)) AND ((:IsNull_Nettobetrag = 1 AND `Nettobetrag` IS NUL"& _ 
                "L) OR (`Nettobetrag` = :Original_Nettobetrag)) AND ((:IsNull_Bruttobetrag = 1 AND"& _ 
                " `Bruttobetrag` IS NULL) OR (`Bruttobetrag` = :Original_Bruttobetrag)) AND (`Stat"& _ 
                "us` = :Original_Status))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Veranstaltung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Veranstaltung"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Beschreibung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Beschreibung"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ort"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Ort"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Teilnehmer_max"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Teilnehmer_max"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Beginn"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Beginn"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ende"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Ende"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Weitere_Termine"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Weitere_Termine"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KursNr"
            param.DbType = Global.System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "KursNr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Veranstaltung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Veranstaltung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Beschreibung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Beschreibung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Beschreibung"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Beschreibung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Ort"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Ort"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Ort"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Ort"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Teilnehmer_max"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Teilnehmer_max"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Teilnehmer_max"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Teilnehmer_max"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Beginn"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Beginn"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Ende"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Ende"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Ende"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Ende"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Weitere_Termine"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Weitere_Termine"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Weitere_Termine"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Weitere_Termine"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_KursNr"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KursNr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KursNr"
            param.DbType = Global.System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "KursNr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MWST"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MWST"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Nettobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Nettobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bruttobetrag"
            param.DbType = Global.System.Data.DbType.Double
            param.MySqlType = Devart.Data.MySql.MySqlType.Double
            param.IsNullable = true
            param.SourceColumn = "Bruttobetrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1,"XXX",My.Forms.LoginForm1.Servername),"YYY",My.Forms.LoginForm1.DBPeldaTecName),"ZZZ",My.Forms.LoginForm1.Port),"PPP",My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, Veranstaltung, KontaktID, Beschreibung, Ort, Teilnehmer_max, Beginn, "& _ 
                "Ende, Weitere_Termine, KursNr, MWST, Nettobetrag, Bruttobetrag, Status FROM "& _ 
                "veranstaltungen"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.veranstaltungenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.veranstaltungenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.veranstaltungenDataTable = New PELDATECDataSet1.veranstaltungenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.veranstaltungenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "veranstaltungen")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_Veranstaltung As String, ByVal Original_KontaktID As Integer, ByVal Original_Beschreibung As String, ByVal Original_Ort As String, ByVal Original_Teilnehmer_max As String, ByVal Original_Beginn As Date, ByVal Original_Ende As Global.System.Nullable(Of Date), ByVal Original_Weitere_Termine As String, ByVal Original_KursNr As String, ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_Nettobetrag As Global.System.Nullable(Of Double), ByVal Original_Bruttobetrag As Global.System.Nullable(Of Double), ByVal Original_Status As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            If (Original_Veranstaltung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Veranstaltung")
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Veranstaltung,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_KontaktID,Integer)
            If (Original_Beschreibung Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Beschreibung,String)
            End If
            If (Original_Ort Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Ort,String)
            End If
            If (Original_Teilnehmer_max Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Teilnehmer_max,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Beginn,Date)
            If (Original_Ende.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Ende.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_Weitere_Termine Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Weitere_Termine,String)
            End If
            If (Original_KursNr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_KursNr,String)
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_MWST.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Original_Nettobetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_Nettobetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_Bruttobetrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_Bruttobetrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Original_Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Status")
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_Status,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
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
        Public Overloads Overridable Function Insert(ByVal Veranstaltung As String, ByVal KontaktID As Integer, ByVal Beschreibung As String, ByVal Ort As String, ByVal Teilnehmer_max As String, ByVal Beginn As Date, ByVal Ende As Global.System.Nullable(Of Date), ByVal Weitere_Termine As String, ByVal KursNr As String, ByVal MWST As Global.System.Nullable(Of Double), ByVal Nettobetrag As Global.System.Nullable(Of Double), ByVal Bruttobetrag As Global.System.Nullable(Of Double), ByVal Status As String) As Integer
            If (Veranstaltung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Veranstaltung")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Veranstaltung,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(KontaktID,Integer)
            If (Beschreibung Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Beschreibung,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Ort,String)
            End If
            If (Teilnehmer_max Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Teilnehmer_max,String)
            End If
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Beginn,Date)
            If (Ende.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Ende.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Weitere_Termine Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Weitere_Termine,String)
            End If
            If (KursNr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(KursNr,String)
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Nettobetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Nettobetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Bruttobetrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Bruttobetrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Status,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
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
        Public Overloads Overridable Function Update(ByVal Veranstaltung As String, ByVal KontaktID As Integer, ByVal Beschreibung As String, ByVal Ort As String, ByVal Teilnehmer_max As String, ByVal Beginn As Date, ByVal Ende As Global.System.Nullable(Of Date), ByVal Weitere_Termine As String, ByVal KursNr As String, ByVal MWST As Global.System.Nullable(Of Double), ByVal Nettobetrag As Global.System.Nullable(Of Double), ByVal Bruttobetrag As Global.System.Nullable(Of Double), ByVal Status As String, ByVal Original_id As Integer, ByVal Original_Veranstaltung As String, ByVal Original_KontaktID As Integer, ByVal Original_Beschreibung As String, ByVal Original_Ort As String, ByVal Original_Teilnehmer_max As String, ByVal Original_Beginn As Date, ByVal Original_Ende As Global.System.Nullable(Of Date), ByVal Original_Weitere_Termine As String, ByVal Original_KursNr As String, ByVal Original_MWST As Global.System.Nullable(Of Double), ByVal Original_Nettobetrag As Global.System.Nullable(Of Double), ByVal Original_Bruttobetrag As Global.System.Nullable(Of Double), ByVal Original_Status As String) As Integer
            If (Veranstaltung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Veranstaltung")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Veranstaltung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(KontaktID,Integer)
            If (Beschreibung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Beschreibung,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Ort,String)
            End If
            If (Teilnehmer_max Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Teilnehmer_max,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Beginn,Date)
            If (Ende.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Ende.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Weitere_Termine Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Weitere_Termine,String)
            End If
            If (KursNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(KursNr,String)
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Nettobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Nettobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Bruttobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Bruttobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Status,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_id,Integer)
            If (Original_Veranstaltung Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Veranstaltung")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_Veranstaltung,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_KontaktID,Integer)
            If (Original_Beschreibung Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_Beschreibung,String)
            End If
            If (Original_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_Ort,String)
            End If
            If (Original_Teilnehmer_max Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_Teilnehmer_max,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Beginn,Date)
            If (Original_Ende.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Ende.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Original_Weitere_Termine Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Weitere_Termine,String)
            End If
            If (Original_KursNr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_KursNr,String)
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_MWST.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Original_Nettobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_Nettobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Original_Bruttobetrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_Bruttobetrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Original_Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Status")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Status,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
