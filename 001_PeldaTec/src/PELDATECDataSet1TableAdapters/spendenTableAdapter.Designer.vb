Namespace PELDATECDataSet1TableAdapters
    
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class spendenTableAdapter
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
            tableMapping.DataSetTable = "spenden"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("KampagnenID", "KampagnenID")
            tableMapping.ColumnMappings.Add("Betrag", "Betrag")
            tableMapping.ColumnMappings.Add("Betrag_in_Worten", "Betrag_in_Worten")
            tableMapping.ColumnMappings.Add("Bezahlt", "Bezahlt")
            tableMapping.ColumnMappings.Add("Tag_der_Zuwendung", "Tag_der_Zuwendung")
            tableMapping.ColumnMappings.Add("SpendenzweckID", "SpendenzweckID")
            tableMapping.ColumnMappings.Add("ZahlungsmethodeID", "ZahlungsmethodeID")
            tableMapping.ColumnMappings.Add("SpendenartID", "SpendenartID")
            tableMapping.ColumnMappings.Add("Kontoinhaber", "Kontoinhaber")
            tableMapping.ColumnMappings.Add("IBAN", "IBAN")
            tableMapping.ColumnMappings.Add("Spendenbesch_am", "Spendenbesch_am")
            tableMapping.ColumnMappings.Add("Bemerkungen", "Bemerkungen")
            tableMapping.ColumnMappings.Add("EinrichtungID", "EinrichtungID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`spenden` WHERE ((`id` = :Original_id) AND (`KontaktID` = :"& _ 
                "Original_KontaktID) AND (`KampagnenID` = :Original_KampagnenID) AND ((:IsNull_Be"& _ 
                "trag = 1 AND `Betrag` IS NULL) OR (`Betrag` = :Original_Betrag)) AND ((:IsNull_B"& _ 
                "etrag_in_Worten = 1 AND `Betrag_in_Worten` IS NULL) OR (`Betrag_in_Worten` = :Or"& _ 
                "iginal_Betrag_in_Worten)) AND (`Bezahlt` = :Original_Bezahlt) AND ((:IsNull_Tag_"& _ 
                "der_Zuwendung = 1 AND `Tag_der_Zuwendung` IS NULL) OR (`Tag_der_Zuwendung` = :Or"& _ 
                "iginal_Tag_der_Zuwendung)) AND (`SpendenzweckID` = :Original_SpendenzweckID) AND"& _ 
                " (`ZahlungsmethodeID` = :Original_ZahlungsmethodeID) AND (`SpendenartID` = :Orig"& _ 
                "inal_SpendenartID) AND ((:IsNull_Kontoinhaber = 1 AND `Kontoinhaber` IS NULL) OR"& _ 
                " (`Kontoinhaber` = :Original_Kontoinhaber)) AND ((:IsNull_IBAN = 1 AND `IBAN` IS"& _ 
                " NULL) OR (`IBAN` = :Original_IBAN)) AND ((:IsNull_Spendenbesch_am = 1 AND `Spen"& _ 
                "denbesch_am` IS NULL) OR (`Spendenbesch_am` = :Original_Spendenbesch_am)) AND (("& _ 
                ":IsNull_Bemerkungen = 1 AND `Bemerkungen` IS NULL) OR (`Bemerkungen` = :Original"& _ 
                "_Bemerkungen)) AND (`EinrichtungID` = :Original_EinrichtungID))"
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
            param.ParameterName = "Original_KampagnenID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KampagnenID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Betrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Betrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Betrag"
            param.DbType = Global.System.Data.DbType.[Single]
            param.MySqlType = Devart.Data.MySql.MySqlType.Float
            param.IsNullable = true
            param.SourceColumn = "Betrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Betrag_in_Worten"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Betrag_in_Worten"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Betrag_in_Worten"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Betrag_in_Worten"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Tag_der_Zuwendung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Tag_der_Zuwendung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Tag_der_Zuwendung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Tag_der_Zuwendung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_SpendenzweckID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenzweckID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_ZahlungsmethodeID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ZahlungsmethodeID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_SpendenartID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenartID"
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
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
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
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Spendenbesch_am"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Spendenbesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Spendenbesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Spendenbesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bemerkungen"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bemerkungen"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_EinrichtungID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "EinrichtungID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`spenden` (`KontaktID`, `KampagnenID`, `Betrag`, `Betrag_in"& _ 
                "_Worten`, `Bezahlt`, `Tag_der_Zuwendung`, `SpendenzweckID`, `ZahlungsmethodeID`,"& _ 
                " `SpendenartID`, `Kontoinhaber`, `IBAN`, `Spendenbesch_am`, `Bemerkungen`, `Einr"& _ 
                "ichtungID`) VALUES (:KontaktID, :KampagnenID, :Betrag, :Betrag_in_Worten, :Bezah"& _ 
                "lt, :Tag_der_Zuwendung, :SpendenzweckID, :ZahlungsmethodeID, :SpendenartID, :Kon"& _ 
                "toinhaber, :IBAN, :Spendenbesch_am, :Bemerkungen, :EinrichtungID)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KampagnenID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KampagnenID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Betrag"
            param.DbType = Global.System.Data.DbType.[Single]
            param.MySqlType = Devart.Data.MySql.MySqlType.Float
            param.IsNullable = true
            param.SourceColumn = "Betrag"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Betrag_in_Worten"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Betrag_in_Worten"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Tag_der_Zuwendung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Tag_der_Zuwendung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "SpendenzweckID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenzweckID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "ZahlungsmethodeID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ZahlungsmethodeID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "SpendenartID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenartID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Kontoinhaber"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IBAN"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Spendenbesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Spendenbesch_am"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bemerkungen"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "EinrichtungID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "EinrichtungID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`spenden` SET `KontaktID` = :KontaktID, `KampagnenID` = :Kampagn"& _ 
                "enID, `Betrag` = :Betrag, `Betrag_in_Worten` = :Betrag_in_Worten, `Bezahlt` = :B"& _ 
                "ezahlt, `Tag_der_Zuwendung` = :Tag_der_Zuwendung, `SpendenzweckID` = :Spendenzwe"& _ 
                "ckID, `ZahlungsmethodeID` = :ZahlungsmethodeID, `SpendenartID` = :SpendenartID, "& _ 
                "`Kontoinhaber` = :Kontoinhaber, `IBAN` = :IBAN, `Spendenbesch_am` = :Spendenbesc"& _ 
                "h_am, `Bemerkungen` = :Bemerkungen, `EinrichtungID` = :EinrichtungID WHERE ((`id"& _ 
                "` = :Original_id) AND (`KontaktID` = :Original_KontaktID) AND (`KampagnenID` = :"& _ 
                "Original_KampagnenID) AND ((:IsNull_Betrag = 1 AND `Betrag` IS NULL) OR (`Betrag"& _ 
                "` = :Original_Betrag)) AND ((:IsNull_Betrag_in_Worten = 1 AND `Betrag_in_Worten`"& _ 
                " IS NULL) OR (`Betrag_in_Worten` = :Original_Betrag_in_Worten)) AND (`Bezahlt` ="& _ 
                " :Original_Bezahlt) AND ((:IsNull_Tag_der_Zuwendung = 1 AND `Tag_der_Zuwendung`"& _ 
                " IS NULL) OR (`Tag_der_Zuwendung` = :Original_Tag_der_Zuwendung)) AND (`Spendenz"& _ 
                "weckID` = :Original_SpendenzweckID) AND (`ZahlungsmethodeID` = :Original_Zahlung"& _ 
                "smethodeID) AND (`SpendenartID` = :Original_SpendenartID) AND ((:IsNull_Kontoinh"& _ 
                "aber = 1 AND `Kontoinhaber` IS NULL) OR (`Kontoinhaber` = :Original_Kontoinhaber"& _ 
                ")) AND ((:IsNull_IBAN = 1 AND `IBAN` IS NULL) OR (`IBAN` = :Original_IBAN)) AND "& _ 
                "((:IsNull_Spendenbesch_am = 1 AND `Spendenbesch_am` IS NULL) OR (`Spendenbesch_a"& _ 
                "m` = :Original_Spendenbesch_am)) AND ((:IsNull_Bemerkungen = 1 AND `Bemerkungen"& _ 
                "` IS NULL) OR (`Bemerkungen` = :Original_Bemerkungen)) AND (`EinrichtungID` = :O"& _ 
                "riginal_EinrichtungID))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KampagnenID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KampagnenID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Betrag"
            param.DbType = Global.System.Data.DbType.[Single]
            param.MySqlType = Devart.Data.MySql.MySqlType.Float
            param.IsNullable = true
            param.SourceColumn = "Betrag"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Betrag_in_Worten"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Betrag_in_Worten"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Tag_der_Zuwendung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Tag_der_Zuwendung"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "SpendenzweckID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenzweckID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "ZahlungsmethodeID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ZahlungsmethodeID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "SpendenartID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenartID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Kontoinhaber"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IBAN"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Spendenbesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Spendenbesch_am"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Bemerkungen"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "EinrichtungID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "EinrichtungID"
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
            param.ParameterName = "Original_KampagnenID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "KampagnenID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Betrag"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Betrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Betrag"
            param.DbType = Global.System.Data.DbType.[Single]
            param.MySqlType = Devart.Data.MySql.MySqlType.Float
            param.IsNullable = true
            param.SourceColumn = "Betrag"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Betrag_in_Worten"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Betrag_in_Worten"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Betrag_in_Worten"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Betrag_in_Worten"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bezahlt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Devart.Data.MySql.MySqlType.Bit
            param.IsNullable = true
            param.SourceColumn = "Bezahlt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Tag_der_Zuwendung"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Tag_der_Zuwendung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Tag_der_Zuwendung"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Tag_der_Zuwendung"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_SpendenzweckID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenzweckID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_ZahlungsmethodeID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ZahlungsmethodeID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_SpendenartID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "SpendenartID"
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
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Kontoinhaber"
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
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "IBAN"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Spendenbesch_am"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Spendenbesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Spendenbesch_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Spendenbesch_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Bemerkungen"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Bemerkungen"
            param.MySqlType = Devart.Data.MySql.MySqlType.Text
            param.IsNullable = true
            param.SourceColumn = "Bemerkungen"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_EinrichtungID"
            param.DbType = Global.System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "EinrichtungID"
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
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, KampagnenID, Betrag, Betrag_in_Worten, Bezahlt, Tag_der_Zu"& _ 
                "wendung, SpendenzweckID, ZahlungsmethodeID, SpendenartID, Kontoinhaber, IBAN, Sp"& _ 
                "endenbesch_am, Bemerkungen, EinrichtungID FROM PELDATEC.spenden"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.spendenDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.spendenDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.spendenDataTable = New PELDATECDataSet1.spendenDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.spendenDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "spenden")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_KampagnenID As Integer, ByVal Original_Betrag As Global.System.Nullable(Of Single), ByVal Original_Betrag_in_Worten As String, ByVal Original_Bezahlt As Long, ByVal Original_Tag_der_Zuwendung As Global.System.Nullable(Of Date), ByVal Original_SpendenzweckID As Integer, ByVal Original_ZahlungsmethodeID As Integer, ByVal Original_SpendenartID As Integer, ByVal Original_Kontoinhaber As String, ByVal Original_IBAN As String, ByVal Original_Spendenbesch_am As Global.System.Nullable(Of Date), ByVal Original_Bemerkungen As String, ByVal Original_EinrichtungID As Integer) As Integer
            CType(Me.Adapter.DeleteCommand.Parameters(0),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_id,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KontaktID,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KampagnenID,Integer)
            If (Original_Betrag.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Betrag.Value,Single)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Betrag_in_Worten Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Betrag_in_Worten,String)
            End If
            CType(Me.Adapter.DeleteCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Bezahlt,Long)
            If (Original_Tag_der_Zuwendung.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Tag_der_Zuwendung.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            CType(Me.Adapter.DeleteCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_SpendenzweckID,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_ZahlungsmethodeID,Integer)
            CType(Me.Adapter.DeleteCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_SpendenartID,Integer)
            If (Original_Kontoinhaber Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Kontoinhaber,String)
            End If
            If (Original_IBAN Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_IBAN,String)
            End If
            If (Original_Spendenbesch_am.HasValue = true) Then
                CType(Me.Adapter.DeleteCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Spendenbesch_am.Value,Date)
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Bemerkungen Is Nothing) Then
                CType(Me.Adapter.DeleteCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.DeleteCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.DeleteCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Bemerkungen,String)
            End If
            CType(Me.Adapter.DeleteCommand.Parameters(21),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_EinrichtungID,Integer)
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
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal KampagnenID As Integer, ByVal Betrag As Global.System.Nullable(Of Single), ByVal Betrag_in_Worten As String, ByVal Bezahlt As Long, ByVal Tag_der_Zuwendung As Global.System.Nullable(Of Date), ByVal SpendenzweckID As Integer, ByVal ZahlungsmethodeID As Integer, ByVal SpendenartID As Integer, ByVal Kontoinhaber As String, ByVal IBAN As String, ByVal Spendenbesch_am As Global.System.Nullable(Of Date), ByVal Bemerkungen As String, ByVal EinrichtungID As Integer) As Integer
            CType(Me.Adapter.InsertCommand.Parameters(0),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KontaktID,Integer)
            CType(Me.Adapter.InsertCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KampagnenID,Integer)
            If (Betrag.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Betrag.Value,Single)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Betrag_in_Worten Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Betrag_in_Worten,String)
            End If
            CType(Me.Adapter.InsertCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Bezahlt,Long)
            If (Tag_der_Zuwendung.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Tag_der_Zuwendung.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            CType(Me.Adapter.InsertCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(SpendenzweckID,Integer)
            CType(Me.Adapter.InsertCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = CType(ZahlungsmethodeID,Integer)
            CType(Me.Adapter.InsertCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(SpendenartID,Integer)
            If (Kontoinhaber Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Kontoinhaber,String)
            End If
            If (IBAN Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(IBAN,String)
            End If
            If (Spendenbesch_am.HasValue = true) Then
                CType(Me.Adapter.InsertCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Spendenbesch_am.Value,Date)
            Else
                CType(Me.Adapter.InsertCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Bemerkungen Is Nothing) Then
                CType(Me.Adapter.InsertCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.InsertCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Bemerkungen,String)
            End If
            CType(Me.Adapter.InsertCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = CType(EinrichtungID,Integer)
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
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal KampagnenID As Integer, ByVal Betrag As Global.System.Nullable(Of Single), ByVal Betrag_in_Worten As String, ByVal Bezahlt As Long, ByVal Tag_der_Zuwendung As Global.System.Nullable(Of Date), ByVal SpendenzweckID As Integer, ByVal ZahlungsmethodeID As Integer, ByVal SpendenartID As Integer, ByVal Kontoinhaber As String, ByVal IBAN As String, ByVal Spendenbesch_am As Global.System.Nullable(Of Date), ByVal Bemerkungen As String, ByVal EinrichtungID As Integer, ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_KampagnenID As Integer, ByVal Original_Betrag As Global.System.Nullable(Of Single), ByVal Original_Betrag_in_Worten As String, ByVal Original_Bezahlt As Long, ByVal Original_Tag_der_Zuwendung As Global.System.Nullable(Of Date), ByVal Original_SpendenzweckID As Integer, ByVal Original_ZahlungsmethodeID As Integer, ByVal Original_SpendenartID As Integer, ByVal Original_Kontoinhaber As String, ByVal Original_IBAN As String, ByVal Original_Spendenbesch_am As Global.System.Nullable(Of Date), ByVal Original_Bemerkungen As String, ByVal Original_EinrichtungID As Integer) As Integer
            CType(Me.Adapter.UpdateCommand.Parameters(0),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KontaktID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(1),Global.Devart.Data.MySql.MySqlParameter).Value = CType(KampagnenID,Integer)
            If (Betrag.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Betrag.Value,Single)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(2),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Betrag_in_Worten Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(3),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Betrag_in_Worten,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(4),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Bezahlt,Long)
            If (Tag_der_Zuwendung.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Tag_der_Zuwendung.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(5),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(6),Global.Devart.Data.MySql.MySqlParameter).Value = CType(SpendenzweckID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(7),Global.Devart.Data.MySql.MySqlParameter).Value = CType(ZahlungsmethodeID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(8),Global.Devart.Data.MySql.MySqlParameter).Value = CType(SpendenartID,Integer)
            If (Kontoinhaber Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(9),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Kontoinhaber,String)
            End If
            If (IBAN Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(10),Global.Devart.Data.MySql.MySqlParameter).Value = CType(IBAN,String)
            End If
            If (Spendenbesch_am.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Spendenbesch_am.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(11),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Bemerkungen Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(12),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Bemerkungen,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(13),Global.Devart.Data.MySql.MySqlParameter).Value = CType(EinrichtungID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(14),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_id,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(15),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KontaktID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(16),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_KampagnenID,Integer)
            If (Original_Betrag.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Betrag.Value,Single)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(17),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(18),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Betrag_in_Worten Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(19),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(20),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Betrag_in_Worten,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(21),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Bezahlt,Long)
            If (Original_Tag_der_Zuwendung.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(22),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(23),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Tag_der_Zuwendung.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(22),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(23),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(24),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_SpendenzweckID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(25),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_ZahlungsmethodeID,Integer)
            CType(Me.Adapter.UpdateCommand.Parameters(26),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_SpendenartID,Integer)
            If (Original_Kontoinhaber Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(27),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(28),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(27),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(28),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Kontoinhaber,String)
            End If
            If (Original_IBAN Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(29),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(30),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(29),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(30),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_IBAN,String)
            End If
            If (Original_Spendenbesch_am.HasValue = true) Then
                CType(Me.Adapter.UpdateCommand.Parameters(31),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(32),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Spendenbesch_am.Value,Date)
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(31),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(32),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            End If
            If (Original_Bemerkungen Is Nothing) Then
                CType(Me.Adapter.UpdateCommand.Parameters(33),Global.Devart.Data.MySql.MySqlParameter).Value = CType(1,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(34),Global.Devart.Data.MySql.MySqlParameter).Value = Global.System.DBNull.Value
            Else
                CType(Me.Adapter.UpdateCommand.Parameters(33),Global.Devart.Data.MySql.MySqlParameter).Value = CType(0,Object)
                CType(Me.Adapter.UpdateCommand.Parameters(34),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_Bemerkungen,String)
            End If
            CType(Me.Adapter.UpdateCommand.Parameters(35),Global.Devart.Data.MySql.MySqlParameter).Value = CType(Original_EinrichtungID,Integer)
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
