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
    Public Class bankdatenTableAdapter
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
                        CType(Me.CommandCollection(i),Devart.Data.MySql.MySqlCommand).Connection = value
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
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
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
            tableMapping.DataSetTable = "bankdaten"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("Kontoinhaber", "Kontoinhaber")
            tableMapping.ColumnMappings.Add("Zahlungsweise", "Zahlungsweise")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("Name_Zusatz", "Name_Zusatz")
            tableMapping.ColumnMappings.Add("Adresse", "Adresse")
            tableMapping.ColumnMappings.Add("Adresse_Zusatz", "Adresse_Zusatz")
            tableMapping.ColumnMappings.Add("Ort", "Ort")
            tableMapping.ColumnMappings.Add("PLZ", "PLZ")
            tableMapping.ColumnMappings.Add("BLZ", "BLZ")
            tableMapping.ColumnMappings.Add("Kontonummer", "Kontonummer")
            tableMapping.ColumnMappings.Add("IBAN", "IBAN")
            tableMapping.ColumnMappings.Add("SWIFT", "SWIFT")
            tableMapping.ColumnMappings.Add("Mandat", "Mandat")
            tableMapping.ColumnMappings.Add("Mandat_vom", "Mandat_vom")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`bankdaten` WHERE ((`id` = :Original_id) AND (`KontaktID` = "& _ 
                ":Original_KontaktID) AND ((:IsNull_Kontoinhaber = 1 AND `Kontoinhaber` IS NULL) "& _ 
                "OR (`Kontoinhaber` = :Original_Kontoinhaber)) AND ((:IsNull_Zahlungsweise = 1 AN"& _ 
                "D `Zahlungsweise` IS NULL) OR (`Zahlungsweise` = :Original_Zahlungsweise)) AND ("& _ 
                "(:IsNull_Name = 1 AND `Name` IS NULL) OR (`Name` = :Original_Name)) AND ((:IsNull"& _ 
                "_Name_Zusatz = 1 AND `Name_Zusatz` IS NULL) OR (`Name_Zusatz` = :Original_Name_Z"& _ 
                "usatz)) AND ((:IsNull_Adresse = 1 AND `Adresse` IS NULL) OR (`Adresse` = :Origin"& _ 
                "al_Adresse)) AND ((:IsNull_Adresse_Zusatz = 1 AND `Adresse_Zusatz` IS NULL) OR ("& _ 
                "`Adresse_Zusatz` = :Original_Adresse_Zusatz)) AND ((:IsNull_Ort = 1 AND `Ort` IS"& _ 
                " NULL) OR (`Ort` = :Original_Ort)) AND ((:IsNull_PLZ = 1 AND `PLZ` IS NULL) OR ("& _ 
                "`PLZ` = :Original_PLZ)) AND ((:IsNull_BLZ = 1 AND `BLZ` IS NULL) OR (`BLZ` = :Or"& _ 
                "iginal_BLZ)) AND ((:IsNull_Kontonummer = 1 AND `Kontonummer` IS NULL) OR (`Konto"& _ 
                "nummer` = :Original_Kontonummer)) AND ((:IsNull_IBAN = 1 AND `IBAN` IS NULL) OR "& _ 
                "(`IBAN` = :Original_IBAN)) AND ((:IsNull_SWIFT = 1 AND `SWIFT` IS NULL) OR (`SWI"& _ 
                "FT` = :Original_SWIFT)) AND ((:IsNull_Mandat = 1 AND `Mandat` IS NULL) OR (`Mand"& _ 
                "at` = :Original_Mandat)) AND ((:IsNull_Mandat_vom = 1 AND `Mandat_vom` IS NULL) "& _ 
                "OR (`Mandat_vom` = :Original_Mandat_vom)))"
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
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Kontoinhaber"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Kontoinhaber"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Zahlungsweise"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Zahlungsweise"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Zahlungsweise"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlungsweise"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Name"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Name"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Name_Zusatz"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Name_Zusatz"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Name_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name_Zusatz"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Adresse"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Adresse"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Adresse"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Adresse_Zusatz"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Adresse_Zusatz"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Adresse_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse_Zusatz"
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
            param.ParameterName = "IsNull_PLZ"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_PLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "PLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_BLZ"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "BLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_BLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "BLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Kontonummer"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Kontonummer"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Kontonummer"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontonummer"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_IBAN"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_IBAN"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_SWIFT"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SWIFT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_SWIFT"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "SWIFT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Mandat"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Mandat"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Mandat"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Mandat"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Mandat_vom"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Mandat_vom"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Mandat_vom"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Mandat_vom"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`bankdaten` (`KontaktID`, `Kontoinhaber`, `Zahlungsweise`, `"& _ 
                "Name`, `Name_Zusatz`, `Adresse`, `Adresse_Zusatz`, `Ort`, `PLZ`, `BLZ`, `Konton"& _ 
                "ummer`, `IBAN`, `SWIFT`, `Mandat`, `Mandat_vom`) VALUES (:KontaktID, :Kontoinhab"& _ 
                "er, :Zahlungsweise, :Name, :Name_Zusatz, :Adresse, :Adresse_Zusatz, :Ort, :PLZ, "& _ 
                ":BLZ, :Kontonummer, :IBAN, :SWIFT, :Mandat, :Mandat_vom)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Kontoinhaber"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Zahlungsweise"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlungsweise"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Name"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Name_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name_Zusatz"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Adresse"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Adresse_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse_Zusatz"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ort"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Ort"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "PLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "PLZ"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "BLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "BLZ"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Kontonummer"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontonummer"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IBAN"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "SWIFT"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "SWIFT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Mandat"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Mandat"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Mandat_vom"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Mandat_vom"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`bankdaten` SET `KontaktID` = :KontaktID, `Kontoinhaber` = :Konto"& _ 
                "inhaber, `Zahlungsweise` = :Zahlungsweise, `Name` = :Name, `Name_Zusatz` = :Name"& _ 
                "_Zusatz, `Adresse` = :Adresse, `Adresse_Zusatz` = :Adresse_Zusatz, `Ort` = :Ort,"& _ 
                " `PLZ` = :PLZ, `BLZ` = :BLZ, `Kontonummer` = :Kontonummer, `IBAN` = :IBAN, `SWIF"& _ 
                "T` = :SWIFT, `Mandat` = :Mandat, `Mandat_vom` = :Mandat_vom WHERE ((`id` = :Orig"& _ 
                "inal_id) AND (`KontaktID` = :Original_KontaktID) AND ((:IsNull_Kontoinhaber = 1 "& _ 
                "AND `Kontoinhaber` IS NULL) OR (`Kontoinhaber` = :Original_Kontoinhaber)) AND (("& _ 
                ":IsNull_Zahlungsweise = 1 AND `Zahlungsweise` IS NULL) OR (`Zahlungsweise` = :Or"& _ 
                "iginal_Zahlungsweise)) AND ((:IsNull_Name = 1 AND `Name` IS NULL) OR (`Name` = :"& _ 
                "Original_Name)) AND ((:IsNull_Name_Zusatz = 1 AND `Name_Zusatz` IS NULL) OR (`Na"& _ 
                "me_Zusatz` = :Original_Name_Zusatz)) AND ((:IsNull_Adresse = 1 AND `Adresse` IS "& _ 
                "NULL) OR (`Adresse` = :Original_Adresse)) AND ((:IsNull_Adresse_Zusatz = 1 AND `"& _ 
                "Adresse_Zusatz` IS NULL) OR (`Adresse_Zusatz` = :Original_Adresse_Zusatz)) AND ("& _ 
                "(:IsNull_Ort = 1 AND `Ort` IS NULL) OR (`Ort` = :Original_Ort)) AND ((:IsNull_PL"& _ 
                "Z = 1 AND `PLZ` IS NULL) OR (`PLZ` = :Original_PLZ)) AND ((:IsNull_BLZ = 1 AND `"& _ 
                "BLZ` IS NULL) OR (`BLZ` = :Original_BLZ)) AND ((:IsNull_Kontonummer = 1 AND `Kon"& _ 
                "tonummer` IS NULL) OR (`Kontonummer` = :Original_Kontonummer)) AND ((:IsNull_IBA"& _ 
                "N = 1 AND `IBAN` IS NULL) OR (`IBAN` = :Original_IBAN)) AND ((:IsNull_SWIFT = 1 "& _ 
                "AND `SWIFT` IS NULL) OR (`SWIFT` = :Original_SWIFT)) AND ((:IsNull_Mandat = 1 AND"& _ 
                " `Mandat` IS NULL) OR (`Mandat` = :Original_Mandat)) AND ((:IsNull_Mandat_vom = "& _ 
                "1 AND `Mandat_vom` IS NULL) OR (`Mandat_vom` = :Original_Mandat_vom)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Kontoinhaber"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Zahlungsweise"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlungsweise"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Name"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Name_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name_Zusatz"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Adresse"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Adresse_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse_Zusatz"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ort"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Ort"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "PLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "PLZ"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "BLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "BLZ"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Kontonummer"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontonummer"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IBAN"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "SWIFT"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "SWIFT"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Mandat"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Mandat"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Mandat_vom"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Mandat_vom"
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
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Kontoinhaber"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Kontoinhaber"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Zahlungsweise"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Zahlungsweise"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Zahlungsweise"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlungsweise"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Name"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Name"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Name_Zusatz"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Name_Zusatz"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Name_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Name_Zusatz"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Adresse"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Adresse"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Adresse"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Adresse_Zusatz"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Adresse_Zusatz"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Adresse_Zusatz"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Adresse_Zusatz"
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
            param.ParameterName = "IsNull_PLZ"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "PLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_PLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "PLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_BLZ"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "BLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_BLZ"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "BLZ"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Kontonummer"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Kontonummer"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Kontonummer"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Kontonummer"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_IBAN"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_IBAN"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_SWIFT"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SWIFT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_SWIFT"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "SWIFT"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Mandat"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Mandat"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Mandat"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Mandat"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Mandat_vom"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Mandat_vom"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Mandat_vom"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Mandat_vom"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(Global.PeldaTec.My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, Kontoinhaber, Zahlungsweise, Name, Name_Zusatz, Adresse, A"& _ 
                "dresse_Zusatz, Ort, PLZ, BLZ, Kontonummer, IBAN, SWIFT, Mandat, Mandat_vom FROM "& _ 
                "PELDATEC.bankdaten"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.bankdatenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.bankdatenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.bankdatenDataTable = New PELDATECDataSet1.bankdatenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.bankdatenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "bankdaten")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Kontoinhaber As String, ByVal Original_Zahlungsweise As String, ByVal Original_Name As String, ByVal Original_Name_Zusatz As String, ByVal Original_Adresse As String, ByVal Original_Adresse_Zusatz As String, ByVal Original_Ort As String, ByVal Original_PLZ As String, ByVal Original_BLZ As String, ByVal Original_Kontonummer As String, ByVal Original_IBAN As String, ByVal Original_SWIFT As String, ByVal Original_Mandat As String, ByVal Original_Mandat_vom As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_KontaktID,Integer)
            If (Original_Kontoinhaber Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Kontoinhaber,String)
            End If
            If (Original_Zahlungsweise Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Zahlungsweise,String)
            End If
            If (Original_Name Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Name,String)
            End If
            If (Original_Name_Zusatz Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Name_Zusatz,String)
            End If
            If (Original_Adresse Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Adresse,String)
            End If
            If (Original_Adresse_Zusatz Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Adresse_Zusatz,String)
            End If
            If (Original_Ort Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Ort,String)
            End If
            If (Original_PLZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_PLZ,String)
            End If
            If (Original_BLZ Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_BLZ,String)
            End If
            If (Original_Kontonummer Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_Kontonummer,String)
            End If
            If (Original_IBAN Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_IBAN,String)
            End If
            If (Original_SWIFT Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_SWIFT,String)
            End If
            If (Original_Mandat Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_Mandat,String)
            End If
            If (Original_Mandat_vom.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_Mandat_vom.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal Kontoinhaber As String, ByVal Zahlungsweise As String, ByVal Name As String, ByVal Name_Zusatz As String, ByVal Adresse As String, ByVal Adresse_Zusatz As String, ByVal Ort As String, ByVal PLZ As String, ByVal BLZ As String, ByVal Kontonummer As String, ByVal IBAN As String, ByVal SWIFT As String, ByVal Mandat As String, ByVal Mandat_vom As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (Kontoinhaber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Kontoinhaber,String)
            End If
            If (Zahlungsweise Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Zahlungsweise,String)
            End If
            If (Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Name,String)
            End If
            If (Name_Zusatz Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Name_Zusatz,String)
            End If
            If (Adresse Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Adresse,String)
            End If
            If (Adresse_Zusatz Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Adresse_Zusatz,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Ort,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(PLZ,String)
            End If
            If (BLZ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(BLZ,String)
            End If
            If (Kontonummer Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Kontonummer,String)
            End If
            If (IBAN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(IBAN,String)
            End If
            If (SWIFT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(SWIFT,String)
            End If
            If (Mandat Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Mandat,String)
            End If
            If (Mandat_vom.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Mandat_vom.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal Kontoinhaber As String, ByVal Zahlungsweise As String, ByVal Name As String, ByVal Name_Zusatz As String, ByVal Adresse As String, ByVal Adresse_Zusatz As String, ByVal Ort As String, ByVal PLZ As String, ByVal BLZ As String, ByVal Kontonummer As String, ByVal IBAN As String, ByVal SWIFT As String, ByVal Mandat As String, ByVal Mandat_vom As Global.System.Nullable(Of Date), ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Kontoinhaber As String, ByVal Original_Zahlungsweise As String, ByVal Original_Name As String, ByVal Original_Name_Zusatz As String, ByVal Original_Adresse As String, ByVal Original_Adresse_Zusatz As String, ByVal Original_Ort As String, ByVal Original_PLZ As String, ByVal Original_BLZ As String, ByVal Original_Kontonummer As String, ByVal Original_IBAN As String, ByVal Original_SWIFT As String, ByVal Original_Mandat As String, ByVal Original_Mandat_vom As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (Kontoinhaber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Kontoinhaber,String)
            End If
            If (Zahlungsweise Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Zahlungsweise,String)
            End If
            If (Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Name,String)
            End If
            If (Name_Zusatz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Name_Zusatz,String)
            End If
            If (Adresse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Adresse,String)
            End If
            If (Adresse_Zusatz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Adresse_Zusatz,String)
            End If
            If (Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Ort,String)
            End If
            If (PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(PLZ,String)
            End If
            If (BLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(BLZ,String)
            End If
            If (Kontonummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Kontonummer,String)
            End If
            If (IBAN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(IBAN,String)
            End If
            If (SWIFT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(SWIFT,String)
            End If
            If (Mandat Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Mandat,String)
            End If
            If (Mandat_vom.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Mandat_vom.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_KontaktID,Integer)
            If (Original_Kontoinhaber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_Kontoinhaber,String)
            End If
            If (Original_Zahlungsweise Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_Zahlungsweise,String)
            End If
            If (Original_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_Name,String)
            End If
            If (Original_Name_Zusatz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Name_Zusatz,String)
            End If
            If (Original_Adresse Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Adresse,String)
            End If
            If (Original_Adresse_Zusatz Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_Adresse_Zusatz,String)
            End If
            If (Original_Ort Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_Ort,String)
            End If
            If (Original_PLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_PLZ,String)
            End If
            If (Original_BLZ Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_BLZ,String)
            End If
            If (Original_Kontonummer Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_Kontonummer,String)
            End If
            If (Original_IBAN Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_IBAN,String)
            End If
            If (Original_SWIFT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_SWIFT,String)
            End If
            If (Original_Mandat Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_Mandat,String)
            End If
            If (Original_Mandat_vom.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_Mandat_vom.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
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
