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
    Public Class mitgliedsbeitraegeTableAdapter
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
            tableMapping.DataSetTable = "mitgliedsbeitraege"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("Mitgliedsart", "Mitgliedsart")
            tableMapping.ColumnMappings.Add("Beitrag", "Beitrag")
            tableMapping.ColumnMappings.Add("Bezahlt", "Bezahlt")
            tableMapping.ColumnMappings.Add("Letzte_Zahlung", "Letzte_Zahlung")
            tableMapping.ColumnMappings.Add("Naechste_Zahlung", "Naechste_Zahlung")
            tableMapping.ColumnMappings.Add("Zahlung_Zeitraum", "Zahlung_Zeitraum")
            tableMapping.ColumnMappings.Add("Status", "Status")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`mitgliedsbeitraege` WHERE ((`id` = :Original_id) AND (`Kont"& _ 
                "aktID` = :Original_KontaktID) AND ((:IsNull_Mitgliedsart = 1 AND `Mitgliedsart` "& _ 
                "IS NULL) OR (`Mitgliedsart` = :Original_Mitgliedsart)) AND ((:IsNull_Beitrag = 1"& _ 
                " AND `Beitrag` IS NULL) OR (`Beitrag` = :Original_Beitrag)) AND (`Bezahlt` = :Or"& _ 
                "iginal_Bezahlt) AND ((:IsNull_Letzte_Zahlung = 1 AND `Letzte_Zahlung` IS NULL) "& _ 
                "OR (`Letzte_Zahlung` = :Original_Letzte_Zahlung)) AND ((:IsNull_Naechste_Zahlung"& _ 
                " = 1 AND `Naechste_Zahlung` IS NULL) OR (`Naechste_Zahlung` = :Original_Naechste"& _ 
                "_Zahlung)) AND ((:IsNull_Zahlung_Zeitraum = 1 AND `Zahlung_Zeitraum` IS NULL) OR"& _ 
                " (`Zahlung_Zeitraum` = :Original_Zahlung_Zeitraum)) AND (`Status` = :Original_St"& _ 
                "atus))"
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
            param.ParameterName = "IsNull_Mitgliedsart"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Mitgliedsart"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Mitgliedsart"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Mitgliedsart"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Beitrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Beitrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Beitrag"
            param.DbType = Global.System.Data.DbType.[Double]
            param.MySqlType = Devart.Data.MySql.MySqlType.[Float]
            param.IsNullable = true
            param.SourceColumn = "Beitrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.TinyInt
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Letzte_Zahlung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Letzte_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Letzte_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Naechste_Zahlung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Naechste_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Naechste_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Naechste_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Zahlung_Zeitraum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Zahlung_Zeitraum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Zahlung_Zeitraum"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlung_Zeitraum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`mitgliedsbeitraege` (`KontaktID`, `Mitgliedsart`, `Beitrag`"& _ 
                ", `Bezahlt`, `Letzte_Zahlung`, `Naechste_Zahlung`, `Zahlung_Zeitraum`, `Status`)"& _ 
                " VALUES (:KontaktID, :Mitgliedsart, :Beitrag, :Bezahlt, :Letzte_Zahlung, :Naechst"& _ 
                "e_Zahlung, :Zahlung_Zeitraum, :Status)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Mitgliedsart"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Mitgliedsart"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Beitrag"
            param.DbType = Global.System.Data.DbType.[Double]
            param.MySqlType = Devart.Data.MySql.MySqlType.[Float]
            param.IsNullable = true
            param.SourceColumn = "Beitrag"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.TinyInt
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Letzte_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Zahlung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Naechste_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Naechste_Zahlung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Zahlung_Zeitraum"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlung_Zeitraum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`mitgliedsbeitraege` SET `KontaktID` = :KontaktID, `Mitgliedsart`"& _ 
                " = :Mitgliedsart, `Beitrag` = :Beitrag, `Bezahlt` = :Bezahlt, `Letzte_Zahlung` ="& _ 
                " :Letzte_Zahlung, `Naechste_Zahlung` = :Naechste_Zahlung, `Zahlung_Zeitraum` = "& _ 
                ":Zahlung_Zeitraum, `Status` = :Status WHERE ((`id` = :Original_id) AND (`Kontak"& _ 
                "tID` = :Original_KontaktID) AND ((:IsNull_Mitgliedsart = 1 AND `Mitgliedsart` IS"& _ 
                " NULL) OR (`Mitgliedsart` = :Original_Mitgliedsart)) AND ((:IsNull_Beitrag = 1 A"& _ 
                "ND `Beitrag` IS NULL) OR (`Beitrag` = :Original_Beitrag)) AND (`Bezahlt` = :Orig"& _ 
                "inal_Bezahlt) AND ((:IsNull_Letzte_Zahlung = 1 AND `Letzte_Zahlung` IS NULL) OR"& _ 
                " (`Letzte_Zahlung` = :Original_Letzte_Zahlung)) AND ((:IsNull_Naechste_Zahlung ="& _ 
                " 1 AND `Naechste_Zahlung` IS NULL) OR (`Naechste_Zahlung` = :Original_Naechste_Z"& _ 
                "ahlung)) AND ((:IsNull_Zahlung_Zeitraum = 1 AND `Zahlung_Zeitraum` IS NULL) OR ("& _ 
                "`Zahlung_Zeitraum` = :Original_Zahlung_Zeitraum)) AND (`Status` = :Original_Stat"& _ 
                "us))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Mitgliedsart"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Mitgliedsart"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Beitrag"
            param.DbType = Global.System.Data.DbType.[Double]
            param.MySqlType = Devart.Data.MySql.MySqlType.[Float]
            param.IsNullable = true
            param.SourceColumn = "Beitrag"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.TinyInt
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Letzte_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Zahlung"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Naechste_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Naechste_Zahlung"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Zahlung_Zeitraum"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlung_Zeitraum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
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
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Mitgliedsart"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Mitgliedsart"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Mitgliedsart"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Mitgliedsart"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Beitrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Beitrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Beitrag"
            param.DbType = Global.System.Data.DbType.[Double]
            param.MySqlType = Devart.Data.MySql.MySqlType.[Float]
            param.IsNullable = true
            param.SourceColumn = "Beitrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.TinyInt
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Letzte_Zahlung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Letzte_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Letzte_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Naechste_Zahlung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Naechste_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Naechste_Zahlung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Naechste_Zahlung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Zahlung_Zeitraum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Zahlung_Zeitraum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Zahlung_Zeitraum"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Zahlung_Zeitraum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Status"
            param.MySqlType = Devart.Data.MySql.MySqlType.NVarChar
            param.IsNullable = true
            param.SourceColumn = "Status"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, Mitgliedsart, Beitrag, Bezahlt, Letzte_Zahlung, Naechste_Za"& _ 
                "hlung, Zahlung_Zeitraum, Status FROM PELDATEC.mitgliedsbeitraege"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.mitgliedsbeitraegeDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.mitgliedsbeitraegeDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.mitgliedsbeitraegeDataTable = New PELDATECDataSet1.mitgliedsbeitraegeDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.mitgliedsbeitraegeDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "mitgliedsbeitraege")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Mitgliedsart As String, ByVal Original_Beitrag As Global.System.Nullable(Of Double), ByVal Original_Bezahlt As Long, ByVal Original_Letzte_Zahlung As Global.System.Nullable(Of Date), ByVal Original_Naechste_Zahlung As Global.System.Nullable(Of Date), ByVal Original_Zahlung_Zeitraum As String, ByVal Original_Status As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_KontaktID,Integer)
            If (Original_Mitgliedsart Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Mitgliedsart,String)
            End If
            If (Original_Beitrag.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Beitrag.Value,Double)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Bezahlt,Long)
            If (Original_Letzte_Zahlung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Letzte_Zahlung.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_Naechste_Zahlung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Naechste_Zahlung.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_Zahlung_Zeitraum Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Zahlung_Zeitraum,String)
            End If
            If (Original_Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Status")
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Status,String)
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
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal Mitgliedsart As String, ByVal Beitrag As Global.System.Nullable(Of Double), ByVal Bezahlt As Long, ByVal Letzte_Zahlung As Global.System.Nullable(Of Date), ByVal Naechste_Zahlung As Global.System.Nullable(Of Date), ByVal Zahlung_Zeitraum As String, ByVal Status As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (Mitgliedsart Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Mitgliedsart,String)
            End If
            If (Beitrag.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Beitrag.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Bezahlt,Long)
            If (Letzte_Zahlung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Letzte_Zahlung.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Naechste_Zahlung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Naechste_Zahlung.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Zahlung_Zeitraum Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Zahlung_Zeitraum,String)
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Status,String)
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
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal Mitgliedsart As String, ByVal Beitrag As Global.System.Nullable(Of Double), ByVal Bezahlt As Long, ByVal Letzte_Zahlung As Global.System.Nullable(Of Date), ByVal Naechste_Zahlung As Global.System.Nullable(Of Date), ByVal Zahlung_Zeitraum As String, ByVal Status As String, ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Mitgliedsart As String, ByVal Original_Beitrag As Global.System.Nullable(Of Double), ByVal Original_Bezahlt As Long, ByVal Original_Letzte_Zahlung As Global.System.Nullable(Of Date), ByVal Original_Naechste_Zahlung As Global.System.Nullable(Of Date), ByVal Original_Zahlung_Zeitraum As String, ByVal Original_Status As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (Mitgliedsart Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Mitgliedsart,String)
            End If
            If (Beitrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Beitrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Bezahlt,Long)
            If (Letzte_Zahlung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Letzte_Zahlung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Naechste_Zahlung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Naechste_Zahlung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Zahlung_Zeitraum Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Zahlung_Zeitraum,String)
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Status,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_KontaktID,Integer)
            If (Original_Mitgliedsart Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_Mitgliedsart,String)
            End If
            If (Original_Beitrag.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_Beitrag.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_Bezahlt,Long)
            If (Original_Letzte_Zahlung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_Letzte_Zahlung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (Original_Naechste_Zahlung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_Naechste_Zahlung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Original_Zahlung_Zeitraum Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_Zahlung_Zeitraum,String)
            End If
            If (Original_Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Status")
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_Status,String)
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
