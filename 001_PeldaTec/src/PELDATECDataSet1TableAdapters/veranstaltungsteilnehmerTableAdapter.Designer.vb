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
    Public Class veranstaltungsteilnehmerTableAdapter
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
            tableMapping.DataSetTable = "veranstaltungsteilnehmer"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("VeranstaltungsID", "VeranstaltungsID")
            tableMapping.ColumnMappings.Add("Anmeldedatum", "Anmeldedatum")
            tableMapping.ColumnMappings.Add("Teilnahmebesch_am", "Teilnahmebesch_am")
            tableMapping.ColumnMappings.Add("Bemerkungen", "Bemerkungen")
            tableMapping.ColumnMappings.Add("RENR", "RENR")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`veranstaltungsteilnehmer` WHERE ((`id` = :Original_id) AND"& _ 
                " (`KontaktID` = :Original_KontaktID) AND (`VeranstaltungsID` = :Original_Veransta"& _ 
                "ltungsID) AND ((:IsNull_Anmeldedatum = 1 AND `Anmeldedatum` IS NULL) OR (`Anmeld"& _ 
                "edatum` = :Original_Anmeldedatum)) AND ((:IsNull_Teilnahmebesch_am = 1 AND `Teiln"& _ 
                "ahmebesch_am` IS NULL) OR (`Teilnahmebesch_am` = :Original_Teilnahmebesch_am)) A"& _ 
                "ND ((:IsNull_Bemerkungen = 1 AND `Bemerkungen` IS NULL) OR (`Bemerkungen` = :Ori"& _ 
                "ginal_Bemerkungen)) AND ((:IsNull_RENR = 1 AND `RENR` IS NULL) OR (`RENR` = :Ori"& _ 
                "ginal_RENR)))"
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
            param.ParameterName = "Original_VeranstaltungsID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VeranstaltungsID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Anmeldedatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Anmeldedatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Anmeldedatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Anmeldedatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Teilnahmebesch_am"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Teilnahmebesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Teilnahmebesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Teilnahmebesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bemerkungen"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bemerkungen"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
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
            param.DbType = Global.System.Data.DbType.[Decimal]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Decimal]
            param.IsNullable = true
            param.SourceColumn = "RENR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`veranstaltungsteilnehmer` (`KontaktID`, `VeranstaltungsID`"& _ 
                ", `Anmeldedatum`, `Teilnahmebesch_am`, `Bemerkungen`, `RENR`) VALUES (:KontaktID,"& _ 
                " :VeranstaltungsID, :Anmeldedatum, :Teilnahmebesch_am, :Bemerkungen, :RENR)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "VeranstaltungsID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VeranstaltungsID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Anmeldedatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Anmeldedatum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Teilnahmebesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Teilnahmebesch_am"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bemerkungen"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "RENR"
            param.DbType = Global.System.Data.DbType.[Decimal]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Decimal]
            param.IsNullable = true
            param.SourceColumn = "RENR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`veranstaltungsteilnehmer` SET `KontaktID` = :KontaktID, `Veransta"& _ 
                "ltungsID` = :VeranstaltungsID, `Anmeldedatum` = :Anmeldedatum, `Teilnahmebesch_a"& _ 
                "m` = :Teilnahmebesch_am, `Bemerkungen` = :Bemerkungen, `RENR` = :RENR WHERE ((`i"& _ 
                "d` = :Original_id) AND (`KontaktID` = :Original_KontaktID) AND (`VeranstaltungsI"& _ 
                "D` = :Original_VeranstaltungsID) AND ((:IsNull_Anmeldedatum = 1 AND `Anmeldedatu"& _ 
                "m` IS NULL) OR (`Anmeldedatum` = :Original_Anmeldedatum)) AND ((:IsNull_Teilnahme"& _ 
                "besch_am = 1 AND `Teilnahmebesch_am` IS NULL) OR (`Teilnahmebesch_am` = :Origina"& _ 
                "l_Teilnahmebesch_am)) AND ((:IsNull_Bemerkungen = 1 AND `Bemerkungen` IS NULL) O"& _ 
                "R (`Bemerkungen` = :Original_Bemerkungen)) AND ((:IsNull_RENR = 1 AND `RENR` IS "& _ 
                "NULL) OR (`RENR` = :Original_RENR)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "VeranstaltungsID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VeranstaltungsID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Anmeldedatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Anmeldedatum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Teilnahmebesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Teilnahmebesch_am"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bemerkungen"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "RENR"
            param.DbType = Global.System.Data.DbType.[Decimal]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Decimal]
            param.IsNullable = true
            param.SourceColumn = "RENR"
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
            param.ParameterName = "Original_VeranstaltungsID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VeranstaltungsID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Anmeldedatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Anmeldedatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Anmeldedatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Anmeldedatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Teilnahmebesch_am"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Teilnahmebesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Teilnahmebesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Teilnahmebesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bemerkungen"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bemerkungen"
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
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
            param.DbType = Global.System.Data.DbType.[Decimal]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Decimal]
            param.IsNullable = true
            param.SourceColumn = "RENR"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Global.Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, VeranstaltungsID, Anmeldedatum, Teilnahmebesch_am, Bemerkun"& _ 
                "gen, RENR FROM PELDATEC.veranstaltungsteilnehmer"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.veranstaltungsteilnehmerDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.veranstaltungsteilnehmerDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.veranstaltungsteilnehmerDataTable = New PELDATECDataSet1.veranstaltungsteilnehmerDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.veranstaltungsteilnehmerDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "veranstaltungsteilnehmer")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_VeranstaltungsID As Integer, ByVal Original_Anmeldedatum As Global.System.Nullable(Of Date), ByVal Original_Teilnahmebesch_am As Global.System.Nullable(Of Date), ByVal Original_Bemerkungen As String, ByVal Original_RENR As Global.System.Nullable(Of Decimal)) As Integer
            CType(Me.Adapter.DeleteCommand.Parameters(0),Global.Devart.Common.DbParameterBase).Value = CType(Original_id,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(1),Global.Devart.Common.DbParameterBase).Value = CType(Original_KontaktID,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(2),Global.Devart.Common.DbParameterBase).Value = CType(Original_VeranstaltungsID,Integer)
            If (Original_Anmeldedatum.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(3),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(4),Global.Devart.Common.DbParameterBase).Value = CType(Original_Anmeldedatum.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(3),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(4),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Original_Teilnahmebesch_am.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(5),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(6),Global.Devart.Common.DbParameterBase).Value = CType(Original_Teilnahmebesch_am.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(5),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(6),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Original_Bemerkungen Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(7),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(8),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(7),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(8),Global.Devart.Common.DbParameterBase).Value = CType(Original_Bemerkungen,String)
            End If
            If (Original_RENR.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(9),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(10),Global.Devart.Common.DbParameterBase).Value = CType(Original_RENR.Value,Decimal)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(9),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(10),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.DeleteCommand,Global.Devart.Common.DbCommandBase).ExecuteNonQuery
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
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal VeranstaltungsID As Integer, ByVal Anmeldedatum As Global.System.Nullable(Of Date), ByVal Teilnahmebesch_am As Global.System.Nullable(Of Date), ByVal Bemerkungen As String, ByVal RENR As Global.System.Nullable(Of Decimal)) As Integer
            CType(Me.Adapter.InsertCommand.Parameters(0),Global.Devart.Common.DbParameterBase).Value = CType(KontaktID,Integer)
            CType(Me.Adapter.InsertCommand.Parameters(1),Global.Devart.Common.DbParameterBase).Value = CType(VeranstaltungsID,Integer)
            If (Anmeldedatum.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(2),Global.Devart.Common.DbParameterBase).Value = CType(Anmeldedatum.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(2),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Teilnahmebesch_am.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(3),Global.Devart.Common.DbParameterBase).Value = CType(Teilnahmebesch_am.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(3),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Bemerkungen Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(4),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(4),Global.Devart.Common.DbParameterBase).Value = CType(Bemerkungen,String)
            End If
            If (RENR.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(5),Global.Devart.Common.DbParameterBase).Value = CType(RENR.Value,Decimal)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(5),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.InsertCommand,Global.Devart.Common.DbCommandBase).ExecuteNonQuery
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
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal VeranstaltungsID As Integer, ByVal Anmeldedatum As Global.System.Nullable(Of Date), ByVal Teilnahmebesch_am As Global.System.Nullable(Of Date), ByVal Bemerkungen As String, ByVal RENR As Global.System.Nullable(Of Decimal), ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_VeranstaltungsID As Integer, ByVal Original_Anmeldedatum As Global.System.Nullable(Of Date), ByVal Original_Teilnahmebesch_am As Global.System.Nullable(Of Date), ByVal Original_Bemerkungen As String, ByVal Original_RENR As Global.System.Nullable(Of Decimal)) As Integer
            CType(Me.Adapter.UpdateCommand.Parameters(0),Global.Devart.Common.DbParameterBase).Value = CType(KontaktID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(1),Global.Devart.Common.DbParameterBase).Value = CType(VeranstaltungsID,Integer)
            If (Anmeldedatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(2),Global.Devart.Common.DbParameterBase).Value = CType(Anmeldedatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(2),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Teilnahmebesch_am.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(3),Global.Devart.Common.DbParameterBase).Value = CType(Teilnahmebesch_am.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(3),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Bemerkungen Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(4),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(4),Global.Devart.Common.DbParameterBase).Value = CType(Bemerkungen,String)
            End If
            If (RENR.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(5),Global.Devart.Common.DbParameterBase).Value = CType(RENR.Value,Decimal)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(5),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(6),Global.Devart.Common.DbParameterBase).Value = CType(Original_id,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(7),Global.Devart.Common.DbParameterBase).Value = CType(Original_KontaktID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(8),Global.Devart.Common.DbParameterBase).Value = CType(Original_VeranstaltungsID,Integer)
            If (Original_Anmeldedatum.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(9),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(10),Global.Devart.Common.DbParameterBase).Value = CType(Original_Anmeldedatum.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(9),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(10),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Original_Teilnahmebesch_am.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(11),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(12),Global.Devart.Common.DbParameterBase).Value = CType(Original_Teilnahmebesch_am.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(11),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(12),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            If (Original_Bemerkungen Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(13),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(14),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(13),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(14),Global.Devart.Common.DbParameterBase).Value = CType(Original_Bemerkungen,String)
            End If
            If (Original_RENR.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(15),Global.Devart.Common.DbParameterBase).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(16),Global.Devart.Common.DbParameterBase).Value = CType(Original_RENR.Value,Decimal)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(15),Global.Devart.Common.DbParameterBase).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(16),Global.Devart.Common.DbParameterBase).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = CType(Me.Adapter.UpdateCommand,Global.Devart.Common.DbCommandBase).ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
