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
    Public Class konfigurationTableAdapter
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
            tableMapping.DataSetTable = "konfiguration"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("Alias_Inhalt", "Alias_Inhalt")
            tableMapping.ColumnMappings.Add("docpath", "docpath")
            tableMapping.ColumnMappings.Add("Status", "Status")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`konfiguration` WHERE ((`id` = :Original_id) AND (`Name` = :"& _ 
                "Original_Name) AND ((:IsNull_Alias_Inhalt = 1 AND `Alias_Inhalt` IS NULL) OR (`A"& _ 
                "lias_Inhalt` = :Original_Alias_Inhalt)) AND ((:IsNull_docpath = 1 AND `docpath` "& _ 
                "IS NULL) OR (`docpath` = :Original_docpath)) AND (`Status` = :Original_Status))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim field As Devart.Data.MySql.MySqlParameter = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_id"
            field.DbType = Global.System.Data.DbType.Int32
            field.MySqlType = Devart.Data.MySql.MySqlType.Int
            field.IsNullable = true
            field.SourceColumn = "id"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_Name"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Name"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "IsNull_Alias_Inhalt"
            field.DbType = Global.System.Data.DbType.Int32
            field.MySqlType = Devart.Data.MySql.MySqlType.Int
            field.IsNullable = true
            field.SourceColumn = "Alias_Inhalt"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            field.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_Alias_Inhalt"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Alias_Inhalt"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "IsNull_docpath"
            field.DbType = Global.System.Data.DbType.Int32
            field.MySqlType = Devart.Data.MySql.MySqlType.Int
            field.IsNullable = true
            field.SourceColumn = "docpath"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            field.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_docpath"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "docpath"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_Status"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Status"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(field)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`konfiguration` (`Name`, `Alias_Inhalt`, `docpath`, `Status`"& _ 
                ") VALUES (:Name, :Alias_Inhalt, :docpath, :Status)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Name"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Name"
            Me._adapter.InsertCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Alias_Inhalt"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Alias_Inhalt"
            Me._adapter.InsertCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "docpath"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "docpath"
            Me._adapter.InsertCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Status"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Status"
            Me._adapter.InsertCommand.Parameters.Add(field)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`konfiguration` SET `Name` = :Name, `Alias_Inhalt` = :Alias_Inhal"& _ 
                "t, `docpath` = :docpath, `Status` = :Status WHERE ((`id` = :Original_id) AND (`N"& _ 
                "ame` = :Original_Name) AND ((:IsNull_Alias_Inhalt = 1 AND `Alias_Inhalt` IS NULL"& _ 
                ") OR (`Alias_Inhalt` = :Original_Alias_Inhalt)) AND ((:IsNull_docpath = 1 AND `d"& _ 
                "ocpath` IS NULL) OR (`docpath` = :Original_docpath)) AND (`Status` = :Original_S"& _ 
                "tatus))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Name"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Name"
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Alias_Inhalt"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Alias_Inhalt"
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "docpath"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "docpath"
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Status"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Status"
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_id"
            field.DbType = Global.System.Data.DbType.Int32
            field.MySqlType = Devart.Data.MySql.MySqlType.Int
            field.IsNullable = true
            field.SourceColumn = "id"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_Name"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Name"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "IsNull_Alias_Inhalt"
            field.DbType = Global.System.Data.DbType.Int32
            field.MySqlType = Devart.Data.MySql.MySqlType.Int
            field.IsNullable = true
            field.SourceColumn = "Alias_Inhalt"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            field.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_Alias_Inhalt"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Alias_Inhalt"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "IsNull_docpath"
            field.DbType = Global.System.Data.DbType.Int32
            field.MySqlType = Devart.Data.MySql.MySqlType.Int
            field.IsNullable = true
            field.SourceColumn = "docpath"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            field.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_docpath"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "docpath"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(field)
            field = New Devart.Data.MySql.MySqlParameter()
            field.ParameterName = "Original_Status"
            field.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            field.IsNullable = true
            field.SourceColumn = "Status"
            field.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(field)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(Global.PeldaTec.My.MySettings.Default.PELDATECConnectionString1, "XXX", Global.PeldaTec.My.Forms.LoginForm1.Servername), "YYY", Global.PeldaTec.My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", Global.PeldaTec.My.Forms.LoginForm1.Port), "PPP", Global.PeldaTec.My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, Name, Alias_Inhalt, docpath, Status FROM PELDATEC.konfiguration"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.konfigurationDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.konfigurationDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.konfigurationDataTable = New PELDATECDataSet1.konfigurationDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.konfigurationDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "konfiguration")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_Name As String, ByVal Original_Alias_Inhalt As String, ByVal Original_docpath As String, ByVal Original_Status As String) As Integer
            CType(Me.Adapter.DeleteCommand.Parameters(0),Devart.Data.MySql.MySqlParameter).Value = CType(Original_id,Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(1),Devart.Data.MySql.MySqlParameter).Value = CType(Original_Name,String)
            End If
            If (Original_Alias_Inhalt Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(2),Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(3),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(2),Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(3),Devart.Data.MySql.MySqlParameter).Value = CType(Original_Alias_Inhalt,String)
            End If
            If (Original_docpath Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(4),Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(5),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(4),Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(5),Devart.Data.MySql.MySqlParameter).Value = CType(Original_docpath,String)
            End If
            If (Original_Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Status")
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(6),Devart.Data.MySql.MySqlParameter).Value = CType(Original_Status,String)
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
        Public Overloads Overridable Function Insert(ByVal Name As String, ByVal Alias_Inhalt As String, ByVal docpath As String, ByVal Status As String) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                CType(Me.Adapter.InsertCommand.Parameters(0),Devart.Data.MySql.MySqlParameter).Value = CType(Name,String)
            End If
            If (Alias_Inhalt Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(1),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(1),Devart.Data.MySql.MySqlParameter).Value = CType(Alias_Inhalt,String)
            End If
            If (docpath Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(2),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(2),Devart.Data.MySql.MySqlParameter).Value = CType(docpath,String)
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                CType(Me.Adapter.InsertCommand.Parameters(3),Devart.Data.MySql.MySqlParameter).Value = CType(Status,String)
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
        Public Overloads Overridable Function Update(ByVal Name As String, ByVal Alias_Inhalt As String, ByVal docpath As String, ByVal Status As String, ByVal Original_id As Integer, ByVal Original_Name As String, ByVal Original_Alias_Inhalt As String, ByVal Original_docpath As String, ByVal Original_Status As String) As Integer
            If (Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Name")
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(0),Devart.Data.MySql.MySqlParameter).Value = CType(Name,String)
            End If
            If (Alias_Inhalt Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(1),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(1),Devart.Data.MySql.MySqlParameter).Value = CType(Alias_Inhalt,String)
            End If
            If (docpath Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(2),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(2),Devart.Data.MySql.MySqlParameter).Value = CType(docpath,String)
            End If
            If (Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Status")
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(3),Devart.Data.MySql.MySqlParameter).Value = CType(Status,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(4),Devart.Data.MySql.MySqlParameter).Value = CType(Original_id,Integer)
            If (Original_Name Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Name")
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(5),Devart.Data.MySql.MySqlParameter).Value = CType(Original_Name,String)
            End If
            If (Original_Alias_Inhalt Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(6),Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(7),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(6),Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(7),Devart.Data.MySql.MySqlParameter).Value = CType(Original_Alias_Inhalt,String)
            End If
            If (Original_docpath Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(8),Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(9),Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(8),Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(9),Devart.Data.MySql.MySqlParameter).Value = CType(Original_docpath,String)
            End If
            If (Original_Status Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Status")
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(10),Devart.Data.MySql.MySqlParameter).Value = CType(Original_Status,String)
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
