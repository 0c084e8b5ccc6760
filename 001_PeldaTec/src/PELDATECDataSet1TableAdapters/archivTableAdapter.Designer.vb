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
    Public Class archivTableAdapter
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
            tableMapping.DataSetTable = "archiv"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("Datum", "Datum")
            tableMapping.ColumnMappings.Add("Ordnerdatum", "Ordnerdatum")
            tableMapping.ColumnMappings.Add("Docgruppe", "Docgruppe")
            tableMapping.ColumnMappings.Add("Dateiname", "Dateiname")
            tableMapping.ColumnMappings.Add("docid", "docid")
            tableMapping.ColumnMappings.Add("Inhalt", "Inhalt")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`archiv` WHERE ((`id` = :Original_id) AND ((:IsNull_Datum = "& _ 
                "1 AND `Datum` IS NULL) OR (`Datum` = :Original_Datum)) AND ((:IsNull_Ordnerdatu"& _ 
                "m = 1 AND `Ordnerdatum` IS NULL) OR (`Ordnerdatum` = :Original_Ordnerdatum)) AN"& _ 
                "D ((:IsNull_Docgruppe = 1 AND `Docgruppe` IS NULL) OR (`Docgruppe` = :Original_D"& _ 
                "ocgruppe)) AND ((:IsNull_Dateiname = 1 AND `Dateiname` IS NULL) OR (`Dateiname` "& _ 
                "= :Original_Dateiname)) AND ((:IsNull_docid = 1 AND `docid` IS NULL) OR (`docid`"& _ 
                " = :Original_docid)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Devart.Data.MySql.MySqlParameter = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Datum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Ordnerdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Ordnerdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Ordnerdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Ordnerdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Docgruppe"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Docgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Docgruppe"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Docgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Dateiname"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Dateiname"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Dateiname"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Dateiname"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_docid"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "docid"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_docid"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "docid"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`archiv` (`Datum`, `Ordnerdatum`, `Docgruppe`, `Dateiname`, "& _ 
                "`docid`, `Inhalt`) VALUES (:Datum, :Ordnerdatum, :Docgruppe, :Dateiname, :docid,"& _ 
                " :Inhalt)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Datum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ordnerdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Ordnerdatum"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Docgruppe"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Docgruppe"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Dateiname"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Dateiname"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "docid"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "docid"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Inhalt"
            param.DbType = Global.System.Data.DbType.Binary
            param.MySqlType = CType(4,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Inhalt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`archiv` SET `Datum` = :Datum, `Ordnerdatum` = :Ordnerdatum, `Doc"& _ 
                "gruppe` = :Docgruppe, `Dateiname` = :Dateiname, `docid` = :docid, `Inhalt` = :In"& _ 
                "halt WHERE ((`id` = :Original_id) AND ((:IsNull_Datum = 1 AND `Datum` IS NULL) O"& _ 
                "R (`Datum` = :Original_Datum)) AND ((:IsNull_Ordnerdatum = 1 AND `Ordnerdatum` I"& _ 
                "S NULL) OR (`Ordnerdatum` = :Original_Ordnerdatum)) AND ((:IsNull_Docgruppe = 1 "& _ 
                "AND `Docgruppe` IS NULL) OR (`Docgruppe` = :Original_Docgruppe)) AND ((:IsNull_D"& _ 
                "ateiname = 1 AND `Dateiname` IS NULL) OR (`Dateiname` = :Original_Dateiname)) AN"& _ 
                "D ((:IsNull_docid = 1 AND `docid` IS NULL) OR (`docid` = :Original_docid)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Datum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Ordnerdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Ordnerdatum"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Docgruppe"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Docgruppe"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Dateiname"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Dateiname"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "docid"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "docid"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Inhalt"
            param.DbType = Global.System.Data.DbType.Binary
            param.MySqlType = CType(4,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Inhalt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Datum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Datum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Datum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Ordnerdatum"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Ordnerdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Ordnerdatum"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = CType(7,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Ordnerdatum"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Docgruppe"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Docgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Docgruppe"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Docgruppe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Dateiname"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Dateiname"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Dateiname"
            param.MySqlType = CType(18,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "Dateiname"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_docid"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "docid"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_docid"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = CType(11,Devart.Data.MySql.MySqlType)
            param.IsNullable = true
            param.SourceColumn = "docid"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace (Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, Datum, Ordnerdatum, Docgruppe, Dateiname, docid, Inhalt FROM PELDATEC.ar"& _ 
                "chiv"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.archivDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.archivDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.archivDataTable = New PELDATECDataSet1.archivDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.archivDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "archiv")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_Ordnerdatum As Global.System.Nullable(Of Date), ByVal Original_Docgruppe As String, ByVal Original_Dateiname As String, ByVal Original_docid As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Original_Ordnerdatum.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Ordnerdatum.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Original_Docgruppe Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Docgruppe,String)
            End If
            If (Original_Dateiname Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Dateiname,String)
            End If
            If (Original_docid.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_docid.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal Datum As Global.System.Nullable(Of Date), ByVal Ordnerdatum As Global.System.Nullable(Of Date), ByVal Docgruppe As String, ByVal Dateiname As String, ByVal docid As Global.System.Nullable(Of Integer), ByVal Inhalt() As Byte) As Integer
            If (Datum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (Ordnerdatum.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Ordnerdatum.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Docgruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Docgruppe,String)
            End If
            If (Dateiname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Dateiname,String)
            End If
            If (docid.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(docid.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Inhalt Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Inhalt,Byte())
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
        Public Overloads Overridable Function Update(ByVal Datum As Global.System.Nullable(Of Date), ByVal Ordnerdatum As Global.System.Nullable(Of Date), ByVal Docgruppe As String, ByVal Dateiname As String, ByVal docid As Global.System.Nullable(Of Integer), ByVal Inhalt() As Byte, ByVal Original_id As Integer, ByVal Original_Datum As Global.System.Nullable(Of Date), ByVal Original_Ordnerdatum As Global.System.Nullable(Of Date), ByVal Original_Docgruppe As String, ByVal Original_Dateiname As String, ByVal Original_docid As Global.System.Nullable(Of Integer)) As Integer
            If (Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (Ordnerdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Ordnerdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Docgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Docgruppe,String)
            End If
            If (Dateiname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Dateiname,String)
            End If
            If (docid.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(docid.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Inhalt Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Inhalt,Byte())
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_id,Integer)
            If (Original_Datum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_Datum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (Original_Ordnerdatum.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_Ordnerdatum.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Original_Docgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_Docgruppe,String)
            End If
            If (Original_Dateiname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_Dateiname,String)
            End If
            If (Original_docid.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_docid.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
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
