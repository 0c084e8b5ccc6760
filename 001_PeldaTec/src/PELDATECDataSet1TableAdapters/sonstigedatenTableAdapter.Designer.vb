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
    Public Class sonstigedatenTableAdapter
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
            tableMapping.DataSetTable = "sonstigedaten"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("Geburtsdatum", "Geburtsdatum")
            tableMapping.ColumnMappings.Add("Adresse Zusatz2", "Adresse Zusatz2")
            tableMapping.ColumnMappings.Add("Landesverband", "Landesverband")
            tableMapping.ColumnMappings.Add("Arbeitskreis", "Arbeitskreis")
            tableMapping.ColumnMappings.Add("Eintrittsdatum", "Eintrittsdatum")
            tableMapping.ColumnMappings.Add("Eintrittsbest", "Eintrittsbest")
            tableMapping.ColumnMappings.Add("Austrittsdatum", "Austrittsdatum")
            tableMapping.ColumnMappings.Add("Vat_id", "Vat_id")
            tableMapping.ColumnMappings.Add("Sonstige_Merkmale", "Sonstige_Merkmale")
            tableMapping.ColumnMappings.Add("KontaktNr_NAV", "KontaktNr_NAV")
            tableMapping.ColumnMappings.Add("Zeitung", "Zeitung")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`sonstigedaten` WHERE ((`id` = :Original_id) AND (`KontaktI"& _ 
                "D` = :Original_KontaktID) AND ((:IsNull_Geburtsdatum = 1 AND `Geburtsdatum` IS N"& _ 
                "ULL) OR (`Geburtsdatum` = :Original_Geburtsdatum)) AND ((:IsNull_Adresse_Zusatz2"& _ 
                " = 1 AND `Adresse Zusatz2` IS NULL) OR (`Adresse Zusatz2` = :Original_Adresse_Zu"& _ 
                "satz2)) AND ((:IsNull_Landesverband = 1 AND `Landesverband` IS NULL) OR (`Landes"& _ 
                "verband` = :Original_Landesverband)) AND ((:IsNull_Arbeitskreis = 1 AND `Arbeits"& _ 
                "kreis` IS NULL) OR (`Arbeitskreis` = :Original_Arbeitskreis)) AND ((:IsNull_Eintr"& _ 
                "ittsdatum = 1 AND `Eintrittsdatum` IS NULL) OR (`Eintrittsdatum` = :Original_Eint"& _ 
                "rittsdatum)) AND ((:IsNull_Eintrittsbest = 1 AND `Eintrittsbest` IS NULL) OR (`Ei"& _ 
                "ntrittsbest` = :Original_Eintrittsbest)) AND ((:IsNull_Austrittsdatum = 1 AND `Au"& _ 
                "strittsdatum` IS NULL) OR (`Austrittsdatum` = :Original_Austrittsdatum)) AND ((:I"& _ 
                "sNull_Vat_id = 1 AND `Vat_id` IS NULL) OR (`Vat_id` = :Original_Vat_id)) AND ((:I"& _ 
                "sNull_Sonstige_Merkmale = 1 AND `Sonstige_Merkmale` IS NULL) OR (`Sonstige_Merkm"& _ 
                "ale` = :Original_Sonstige_Merkmale)) AND ((:IsNull_KontaktNr_NAV = 1 AND `Kontakt"& _ 
                "Nr_NAV` IS NULL) OR (`KontaktNr_NAV` = :Original_KontaktNr_NAV)) AND (`Zeitung` ="& _ 
                " :Original_Zeitung))"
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
            param.ParameterName = "IsNull_Geburtsdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Geburtsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Geburtsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Geburtsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Adresse_Zusatz2"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Adresse Zusatz2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Adresse_Zusatz2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse Zusatz2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Landesverband"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Landesverband"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Landesverband"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Landesverband"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Arbeitskreis"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Arbeitskreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Arbeitskreis"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Arbeitskreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Eintrittsdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Eintrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Eintrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Eintrittsbest"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Eintrittsbest"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Eintrittsbest"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsbest"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Austrittsdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Austrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Austrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Austrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Vat_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Vat_id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Vat_id"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Vat_id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Sonstige_Merkmale"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Sonstige_Merkmale"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Sonstige_Merkmale"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Sonstige_Merkmale"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_KontaktNr_NAV"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktNr_NAV"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktNr_NAV"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "KontaktNr_NAV"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Zeitung"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Zeitung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`sonstigedaten` (`KontaktID`, `Geburtsdatum`, `Adresse Zusa"& _ 
                "tz2`, `Landesverband`, `Arbeitskreis`, `Eintrittsdatum`, `Eintrittsbest`, `Austr"& _ 
                "ittsdatum`, `Vat_id`, `Sonstige_Merkmale`, `KontaktNr_NAV`, `Zeitung`) VALUES (:"& _ 
                "KontaktID, :Geburtsdatum, :Adresse_Zusatz2, :Landesverband, :Arbeitskreis, :Eint"& _ 
                "rittsdatum, :Eintrittsbest, :Austrittsdatum, :Vat_id, :Sonstige_Merkmale, :Kontak"& _ 
                "tNr_NAV, :Zeitung)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Geburtsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Geburtsdatum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Adresse_Zusatz2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse Zusatz2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Landesverband"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Landesverband"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Arbeitskreis"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Arbeitskreis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Eintrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsdatum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Eintrittsbest"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsbest"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Austrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Austrittsdatum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Vat_id"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Vat_id"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Sonstige_Merkmale"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Sonstige_Merkmale"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktNr_NAV"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "KontaktNr_NAV"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Zeitung"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Zeitung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`sonstigedaten` SET `KontaktID` = :KontaktID, `Geburtsdatum` = :"& _ 
                "Geburtsdatum, `Adresse Zusatz2` = :Adresse_Zusatz2, `Landesverband` = :Landesver"& _ 
                "band, `Arbeitskreis` = :Arbeitskreis, `Eintrittsdatum` = :Eintrittsdatum, `Eintri"& _ 
                "ttsbest` = :Eintrittsbest, `Austrittsdatum` = :Austrittsdatum, `Vat_id` = :Vat_id"& _ 
                ", `Sonstige_Merkmale` = :Sonstige_Merkmale, `KontaktNr_NAV` = :KontaktNr_NAV, `Z"& _ 
                "eitung` = :Zeitung WHERE ((`id` = :Original_id) AND (`KontaktID` = :Original_Kont"& _ 
                "aktID) AND ((:IsNull_Geburtsdatum = 1 AND `Geburtsdatum` IS NULL) OR (`Geburtsda"& _ 
                "tum` = :Original_Geburtsdatum)) AND ((:IsNull_Adresse_Zusatz2 = 1 AND `Adresse Z"& _ 
                "usatz2` IS NULL) OR (`Adresse Zusatz2` = :Original_Adress"& _ 
                "e_Zusatz2)) AND ((:IsNull_Landesverband = 1 AND `Landesverband` IS NULL) OR (`La"& _ 
                "ndesverband` = :Original_Landesverband)) AND ((:IsNull_Arbeitskreis = 1 AND `Arbe"& _ 
                "itskreis` IS NULL) OR (`Arbeitskreis` = :Original_Arbeitskreis)) AND ((:IsNull_Ei"& _ 
                "ntrittsdatum = 1 AND `Eintrittsdatum` IS NULL) OR (`Eintrittsdatum` = :Original_E"& _ 
                "intrittsdatum)) AND ((:IsNull_Eintrittsbest = 1 AND `Eintrittsbest` IS NULL) OR ("& _ 
                "`Eintrittsbest` = :Original_Eintrittsbest)) AND ((:IsNull_Austrittsdatum = 1 AND "& _ 
                "`Austrittsdatum` IS NULL) OR (`Austrittsdatum` = :Original_Austrittsdatum)) AND ("& _ 
                "(:IsNull_Vat_id = 1 AND `Vat_id` IS NULL) OR (`Vat_id` = :Original_Vat_id)) AND ("& _ 
                "(:IsNull_Sonstige_Merkmale = 1 AND `Sonstige_Merkmale` IS NULL) OR (`Sonstige_Me"& _ 
                "rkmale` = :Original_Sonstige_Merkmale)) AND ((:IsNull_KontaktNr_NAV = 1 AND `Kont"& _ 
                "aktNr_NAV` IS NULL) OR (`KontaktNr_NAV` = :Original_KontaktNr_NAV)) AND (`Zeitung"& _ 
                "` = :Original_Zeitung))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Geburtsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Geburtsdatum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Adresse_Zusatz2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse Zusatz2"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Landesverband"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Landesverband"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Arbeitskreis"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Arbeitskreis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Eintrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsdatum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Eintrittsbest"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsbest"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Austrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Austrittsdatum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Vat_id"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Vat_id"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Sonstige_Merkmale"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Sonstige_Merkmale"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktNr_NAV"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "KontaktNr_NAV"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Zeitung"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Zeitung"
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
            param.ParameterName = "IsNull_Geburtsdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Geburtsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Geburtsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Geburtsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Adresse_Zusatz2"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Adresse Zusatz2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Adresse_Zusatz2"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse Zusatz2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Landesverband"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Landesverband"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Landesverband"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Landesverband"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Arbeitskreis"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Arbeitskreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Arbeitskreis"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Arbeitskreis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Eintrittsdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Eintrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Eintrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Eintrittsbest"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Eintrittsbest"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Eintrittsbest"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Eintrittsbest"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Austrittsdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Austrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Austrittsdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Austrittsdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Vat_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Vat_id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Vat_id"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Vat_id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Sonstige_Merkmale"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Sonstige_Merkmale"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Sonstige_Merkmale"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Sonstige_Merkmale"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_KontaktNr_NAV"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktNr_NAV"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktNr_NAV"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "KontaktNr_NAV"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Zeitung"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Zeitung"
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
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, Geburtsdatum, `Adresse Zusatz2`, Landesverband, Arbeitskreis"& _ 
                ", Eintrittsdatum, Eintrittsbest, Austrittsdatum, Vat_id, Sonstige_Merkmale, KontaktNr_NAV, Zeitung FROM PELDATEC.sonstigedaten"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.sonstigedatenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.sonstigedatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.sonstigedatenDataTable = New PELDATECDataSet1.sonstigedatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.sonstigedatenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "sonstigedaten")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Geburtsdatum As Global.System.Nullable(Of Date), ByVal Original_Adresse_Zusatz2 As String, ByVal Original_Landesverband As String, ByVal Original_Arbeitskreis As String, ByVal Original_Eintrittsdatum As Global.System.Nullable(Of Date), ByVal Original_Eintrittsbest As Global.System.Nullable(Of Date), ByVal Original_Austrittsdatum As Global.System.Nullable(Of Date), ByVal Original_Vat_id As String, ByVal Original_Sonstige_Merkmale As String, ByVal Original_KontaktNr_NAV As String, ByVal Original_Zeitung As Long) As Integer
            CType(Me.Adapter.DeleteCommand.Parameters(0),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_id,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KontaktID,Integer)
            If (Original_Geburtsdatum.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Geburtsdatum.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Adresse_Zusatz2 Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Adresse_Zusatz2,String)
            End If
            If (Original_Landesverband Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Landesverband,String)
            End If
            If (Original_Arbeitskreis Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Arbeitskreis,String)
            End If
            If (Original_Eintrittsdatum.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Eintrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Eintrittsbest.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Eintrittsbest.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Austrittsdatum.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Austrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Vat_id Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Vat_id,String)
            End If
            If (Original_Sonstige_Merkmale Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Sonstige_Merkmale,String)
            End If
            If (Original_KontaktNr_NAV Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(21),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(21),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KontaktNr_NAV,String)
            End If
            CType(Me.Adapter.DeleteCommand.Parameters(22),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Zeitung,Long)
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
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal Geburtsdatum As Global.System.Nullable(Of Date), ByVal Adresse_Zusatz2 As String, ByVal Landesverband As String, ByVal Arbeitskreis As String, ByVal Eintrittsdatum As Global.System.Nullable(Of Date), ByVal Eintrittsbest As Global.System.Nullable(Of Date), ByVal Austrittsdatum As Global.System.Nullable(Of Date), ByVal Vat_id As String, ByVal Sonstige_Merkmale As String, ByVal KontaktNr_NAV As String, ByVal Zeitung As Long) As Integer
            CType(Me.Adapter.InsertCommand.Parameters(0),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KontaktID,Integer)
            If (Geburtsdatum.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Geburtsdatum.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Adresse_Zusatz2 Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Adresse_Zusatz2,String)
            End If
            If (Landesverband Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Landesverband,String)
            End If
            If (Arbeitskreis Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Arbeitskreis,String)
            End If
            If (Eintrittsdatum.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Eintrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Eintrittsbest.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Eintrittsbest.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Austrittsdatum.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Austrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Vat_id Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Vat_id,String)
            End If
            If (Sonstige_Merkmale Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Sonstige_Merkmale,String)
            End If
            If (KontaktNr_NAV Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KontaktNr_NAV,String)
            End If
            CType(Me.Adapter.InsertCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Zeitung,Long)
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
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal Geburtsdatum As Global.System.Nullable(Of Date), ByVal Adresse_Zusatz2 As String, ByVal Landesverband As String, ByVal Arbeitskreis As String, ByVal Eintrittsdatum As Global.System.Nullable(Of Date), ByVal Eintrittsbest As Global.System.Nullable(Of Date), ByVal Austrittsdatum As Global.System.Nullable(Of Date), ByVal Vat_id As String, ByVal Sonstige_Merkmale As String, ByVal KontaktNr_NAV As String, ByVal Zeitung As Long, ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Geburtsdatum As Global.System.Nullable(Of Date), ByVal Original_Adresse_Zusatz2 As String, ByVal Original_Landesverband As String, ByVal Original_Arbeitskreis As String, ByVal Original_Eintrittsdatum As Global.System.Nullable(Of Date), ByVal Original_Eintrittsbest As Global.System.Nullable(Of Date), ByVal Original_Austrittsdatum As Global.System.Nullable(Of Date), ByVal Original_Vat_id As String, ByVal Original_Sonstige_Merkmale As String, ByVal Original_KontaktNr_NAV As String, ByVal Original_Zeitung As Long) As Integer
            CType(Me.Adapter.UpdateCommand.Parameters(0),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KontaktID,Integer)
            If (Geburtsdatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Geburtsdatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Adresse_Zusatz2 Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Adresse_Zusatz2,String)
            End If
            If (Landesverband Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Landesverband,String)
            End If
            If (Arbeitskreis Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Arbeitskreis,String)
            End If
            If (Eintrittsdatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Eintrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Eintrittsbest.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Eintrittsbest.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Austrittsdatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Austrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Vat_id Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Vat_id,String)
            End If
            If (Sonstige_Merkmale Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Sonstige_Merkmale,String)
            End If
            If (KontaktNr_NAV Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KontaktNr_NAV,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Zeitung,Long)
            CType(Me.Adapter.UpdateCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_id,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KontaktID,Integer)
            If (Original_Geburtsdatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Geburtsdatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Adresse_Zusatz2 Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Adresse_Zusatz2,String)
            End If
            If (Original_Landesverband Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Landesverband,String)
            End If
            If (Original_Arbeitskreis Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(21),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(21),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Arbeitskreis,String)
            End If
            If (Original_Eintrittsdatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(22),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(23),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Eintrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(22),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(23),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Eintrittsbest.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(24),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(25),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Eintrittsbest.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(24),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(25),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Austrittsdatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(26),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(27),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Austrittsdatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(26),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(27),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Vat_id Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(28),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(29),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(28),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(29),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Vat_id,String)
            End If
            If (Original_Sonstige_Merkmale Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(30),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(31),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(30),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(31),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Sonstige_Merkmale,String)
            End If
            If (Original_KontaktNr_NAV Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(32),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(33),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(32),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(33),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KontaktNr_NAV,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(34),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Zeitung,Long)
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
