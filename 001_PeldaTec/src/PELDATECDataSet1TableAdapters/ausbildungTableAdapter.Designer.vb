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
    Public Class ausbildungTableAdapter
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
            tableMapping.DataSetTable = "ausbildung"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("KontaktID", "KontaktID")
            tableMapping.ColumnMappings.Add("Grundlehrgang", "Grundlehrgang")
            tableMapping.ColumnMappings.Add("Aufbaulehrgang_i", "Aufbaulehrgang_i")
            tableMapping.ColumnMappings.Add("Aufbaulehrgang_ii", "Aufbaulehrgang_ii")
            tableMapping.ColumnMappings.Add("Baustein_1", "Baustein_1")
            tableMapping.ColumnMappings.Add("Baustein_2", "Baustein_2")
            tableMapping.ColumnMappings.Add("Baustein_3", "Baustein_3")
            tableMapping.ColumnMappings.Add("Onlinemodul_gl", "Onlinemodul_gl")
            tableMapping.ColumnMappings.Add("Onlinemodule_ai", "Onlinemodule_ai")
            tableMapping.ColumnMappings.Add("TmR_Einsteigermodul", "TmR_Einsteigermodul")
            tableMapping.ColumnMappings.Add("TmR_TL_Modul", "TmR_TL_Modul")
            tableMapping.ColumnMappings.Add("WB_Flaeche", "WB_Flaeche")
            tableMapping.ColumnMappings.Add("WB_TiS", "WB_TiS")
            tableMapping.ColumnMappings.Add("Lizenz_C_am", "Lizenz_C_am")
            tableMapping.ColumnMappings.Add("Lizenz_C_alt", "Lizenz_C_alt")
            tableMapping.ColumnMappings.Add("Lizenz_C_gueltig_bis", "Lizenz_C_gueltig_bis")
            tableMapping.ColumnMappings.Add("TL_Zertifikat_am", "TL_Zertifikat_am")
            tableMapping.ColumnMappings.Add("TL_Zertifikat_gueltig_bis", "TL_Zertifikat_gueltig_bis")
            tableMapping.ColumnMappings.Add("TiS_Zertifikat_am", "TiS_Zertifikat_am")
            tableMapping.ColumnMappings.Add("TiS_Zertifikat_gueltig_bis", "TiS_Zertifikat_gueltig_bis")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`ausbildung` WHERE ((`id` = :Original_id) AND (`KontaktID` ="& _ 
                " :Original_KontaktID) AND ((:IsNull_Grundlehrgang = 1 AND `Grundlehrgang` IS NUL"& _ 
                "L) OR (`Grundlehrgang` = :Original_Grundlehrgang)) AND ((:IsNull_Aufbaulehrgang_"& _ 
                "i = 1 AND `Aufbaulehrgang_i` IS NULL) OR (`Aufbaulehrgang_i` = :Original_Aufbaul"& _ 
                "ehrgang_i)) AND ((:IsNull_Aufbaulehrgang_ii = 1 AND `Aufbaulehrgang_ii` IS NULL)"& _ 
                " OR (`Aufbaulehrgang_ii` = :Original_Aufbaulehrgang_ii)) AND ((:IsNull_Baustein_1"& _ 
                " = 1 AND `Baustein_1` IS NULL) OR (`Baustein_1` = :Original_Baustein_1)) AND ((:"& _ 
                "IsNull_Baustein_2 = 1 AND `Baustein_2` IS NULL) OR (`Baustein_2` = :Original_Bau"& _ 
                "stein_2)) AND ((:IsNull_Baustein_3 = 1 AND `Baustein_3` IS NULL) OR (`Baustein_3"& _ 
                "` = :Original_Baustein_3)) AND ((:IsNull_Onlinemodul_gl = 1 AND `Onlinemodul_gl`"& _ 
                " IS NULL) OR (`Onlinemodul_gl` = :Original_Onlinemodul_gl)) AND ((:IsNull_Onlinem"& _ 
                "odule_ai = 1 AND `Onlinemodule_ai` IS NULL) OR (`Onlinemodule_ai` = :Original_On"& _ 
                "linemodule_ai)) AND ((:IsNull_TmR_Einsteigermodul = 1 AND `TmR_Einsteigermodul` "& _ 
                "IS NULL) OR (`TmR_Einsteigermodul` = :Original_TmR_Einsteigermodul)) AND ((:IsNu"& _ 
                "ll_TmR_TL_Modul = 1 AND `TmR_TL_Modul` IS NULL) OR (`TmR_TL_Modul` = :Original_T"& _ 
                "mR_TL_Modul)) AND ((:IsNull_WB_Flaeche = 1 AND `WB_Flaeche` IS NULL) OR (`WB_Fla"& _ 
                "eche` = :Original_WB_Flaeche)) AND ((:IsNull_WB_TiS = 1 AND `WB_TiS` IS NULL) OR"& _ 
                " (`WB_TiS` = :Original_WB_TiS)) AND ((:IsNull_Lizenz_C_am = 1 AND `Lizenz_C_am` "& _ 
                "IS NULL) OR (`Lizenz_C_am` = :Original_Lizenz_C_am)) AND ((:IsNull_Lizenz_C_alt "& _ 
                "= 1 AND `Lizenz_C_alt` IS NULL) OR (`Lizenz_C_alt` = :Original_Lizenz_C_alt)) AN"& _ 
                "D ((:IsNull_Lizenz_C_gueltig_bis = 1 AND `Lizenz_C_gueltig_bis` IS NULL) OR (`Li"& _ 
                "zenz_C_gueltig_bis` = :Original_Lizenz_C_gueltig_bis)) AND ((:IsNull_TL_Zertifika"& _ 
                "t_am = 1 AND `TL_Zertifikat_am` IS NULL) OR (`TL_Zertifikat_am` = :Original_TL_Ze"& _ 
                "rtifikat_am)) AND ((:IsNull_TL_Zertifikat_gueltig_bis = 1 AND `TL_Zertifikat_gue"& _ 
                "ltig_bis` IS NULL) OR (`TL_Zertifikat_gueltig_bis` = :Original_TL_Zertifikat_gue"& _ 
                "ltig_bis)) AND ((:IsNull_TiS_Zertifikat_am = 1 AND `TiS_Zertifikat_am` IS NULL) "& _ 
                "OR (`TiS_Zertifikat_am` = :Original_TiS_Zertifikat_am)) AND ((:IsNull_TiS_Zertif"& _ 
                "ikat_gueltig_bis = 1 AND `TiS_Zertifikat_gueltig_bis` IS NULL) OR (`TiS_Zertifik"& _ 
                "at_gueltig_bis` = :Original_TiS_Zertifikat_gueltig_bis)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.Devart.Data.MySql.MySqlParameter = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Grundlehrgang"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Grundlehrgang"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Grundlehrgang"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Grundlehrgang"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Aufbaulehrgang_i"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_i"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Aufbaulehrgang_i"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_i"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Aufbaulehrgang_ii"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_ii"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Aufbaulehrgang_ii"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_ii"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Baustein_1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Baustein_1"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Baustein_1"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_1"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Baustein_2"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Baustein_2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Baustein_2"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Baustein_3"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Baustein_3"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Baustein_3"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_3"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Onlinemodul_gl"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Onlinemodul_gl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Onlinemodul_gl"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodul_gl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Onlinemodule_ai"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Onlinemodule_ai"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Onlinemodule_ai"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodule_ai"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TmR_Einsteigermodul"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TmR_Einsteigermodul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TmR_Einsteigermodul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_Einsteigermodul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TmR_TL_Modul"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TmR_TL_Modul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TmR_TL_Modul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_TL_Modul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_WB_Flaeche"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "WB_Flaeche"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_WB_Flaeche"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_Flaeche"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_WB_TiS"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "WB_TiS"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_WB_TiS"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_TiS"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lizenz_C_am"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lizenz_C_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lizenz_C_alt"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lizenz_C_alt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lizenz_C_gueltig_bis"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lizenz_C_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TL_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TL_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TL_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TL_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TiS_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TiS_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TiS_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TiS_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`ausbildung` (`KontaktID`, `Grundlehrgang`, `Aufbaulehrgang_"& _ 
                "i`, `Aufbaulehrgang_ii`, `Baustein_1`, `Baustein_2`, `Baustein_3`, `Onlinemodul"& _ 
                "_gl`, `Onlinemodule_ai`, `TmR_Einsteigermodul`, `TmR_TL_Modul`, `WB_Flaeche`, `W"& _ 
                "B_TiS`, `Lizenz_C_am`, `Lizenz_C_alt`, `Lizenz_C_gueltig_bis`, `TL_Zertifikat_am"& _ 
                "`, `TL_Zertifikat_gueltig_bis`, `TiS_Zertifikat_am`, `TiS_Zertifikat_gueltig_bis"& _ 
                "`) VALUES (:KontaktID, :Grundlehrgang, :Aufbaulehrgang_i, :Aufbaulehrgang_ii, :"& _ 
                "Baustein_1, :Baustein_2, :Baustein_3, :Onlinemodul_gl, :Onlinemodule_ai, :TmR_Ei"& _ 
                "nsteigermodul, :TmR_TL_Modul, :WB_Flaeche, :WB_TiS, :Lizenz_C_am, :Lizenz_C_alt"& _ 
                ", :Lizenz_C_gueltig_bis, :TL_Zertifikat_am, :TL_Zertifikat_gueltig_bis, :TiS_Zer"& _ 
                "tifikat_am, :TiS_Zertifikat_gueltig_bis)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Grundlehrgang"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Grundlehrgang"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Aufbaulehrgang_i"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_i"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Aufbaulehrgang_ii"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_ii"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Baustein_1"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_1"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Baustein_2"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Baustein_3"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_3"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Onlinemodul_gl"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodul_gl"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Onlinemodule_ai"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodule_ai"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TmR_Einsteigermodul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_Einsteigermodul"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TmR_TL_Modul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_TL_Modul"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "WB_Flaeche"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_Flaeche"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "WB_TiS"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_TiS"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lizenz_C_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_am"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lizenz_C_alt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_alt"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lizenz_C_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_gueltig_bis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TL_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_am"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TL_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_gueltig_bis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TiS_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_am"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TiS_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_gueltig_bis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`ausbildung` SET `KontaktID` = :KontaktID, `Grundlehrgang` = :Gru"& _ 
                "ndlehrgang, `Aufbaulehrgang_i` = :Aufbaulehrgang_i, `Aufbaulehrgang_ii` = :Aufb"& _ 
                "aulehrgang_ii, `Baustein_1` = :Baustein_1, `Baustein_2` = :Baustein_2, `Baustein"& _ 
                "_3` = :Baustein_3, `Onlinemodul_gl` = :Onlinemodul_gl, `Onlinemodule_ai` = :Onli"& _ 
                "nemodule_ai, `TmR_Einsteigermodul` = :TmR_Einsteigermodul, `TmR_TL_Modul` = :TmR"& _ 
                "_TL_Modul, `WB_Flaeche` = :WB_Flaeche, `WB_TiS` = :WB_TiS, `Lizenz_C_am` = :Lizen"& _ 
                "z_C_am, `Lizenz_C_alt` = :Lizenz_C_alt, `Lizenz_C_gueltig_bis` = :Lizenz_C_gueltig"& _ 
                "_bis, `TL_Zertifikat_am` = :TL_Zertifikat_am, `TL_Zertifikat_gueltig_bis` = :TL_Z"& _ 
                "ertifikat_gueltig_bis, `TiS_Zertifikat_am` = :TiS_Zertifikat_am, `TiS_Zertifikat"& _ 
                "_gueltig_bis` = :TiS_Zertifikat_gueltig_bis WHERE ((`id` = :Original_id) AND (`Ko"& _ 
                "ntaktID` = :Original_KontaktID) AND ((:IsNull_Grundlehrgang = 1 AND `Grundlehrga"& _ 
                "ng` IS NULL) OR (`Grundlehrgang` = :Original_Grundlehrgang)) AND ((:IsNull_Aufba"& _ 
                "ulehrgang_i = 1 AND `Aufbaulehrgang_i` IS NULL) OR (`Aufbaulehrgang_i` = :Origin"& _ 
                "al_Aufbaulehrgang_i)) AND ((:IsNull_Aufbaulehrgang_ii = 1 AND `Aufbaulehrgang_ii"& _ 
                "` IS NULL) OR (`Aufbaulehrgang_ii` = :Original_Aufbaulehrgang_ii)) AND ((:IsNull_"& _ 
                "Baustein_1 = 1 AND `Baustein_1` IS NULL) OR (`Baustein_1` = :Original_Baustein_1"& _ 
                ")) AND ((:IsNull_Baustein_2 = 1 AND `Baustein_2` IS NULL) OR (`Baustein_2` = :Or"& _ 
                "iginal_Baustein_2)) AND ((:IsNull_Baustein_3 = 1 AND `Baustein_3` IS NULL) OR (`"& _ 
                "Baustein_3` = :Original_Baustein_3)) AND ((:IsNull_Onlinemodul_gl = 1 AND `Onlin"& _ 
                "emodul_gl` IS NULL) OR (`Onlinemodul_gl` = :Original_Onlinemodul_gl)) AND ((:IsN"& _ 
                "ull_Onlinemodule_ai = 1 AND `Onlinemodule_ai` IS NULL) OR (`Onlinemodule_ai` = :"& _ 
                "Original_Onlinemodule_ai)) AND ((:IsNull_TmR_Einsteigermodul = 1 AND `TmR_Einste"& _ 
                "igermodul` IS NULL) OR (`TmR_Einsteigermodul` = :Original_TmR_Einsteigermodul)) A"& _ 
                "ND ((:IsNull_TmR_TL_Modul = 1 AND `TmR_TL_Modul` IS NULL) OR (`TmR_TL_Modul` = :"& _ 
                "Original_TmR_TL_Modul)) AND ((:IsNull_WB_Flaeche = 1 AND `WB_Flaeche` IS NULL) O"& _ 
                "R (`WB_Flaeche` = :Original_WB_Flaeche)) AND ((:IsNull_WB_TiS = 1 AND `WB_TiS` I"& _ 
                "S NULL) OR (`WB_TiS` = :Original_WB_TiS)) AND ((:IsNull_Lizenz_C_am = 1 AND `Liz"& _ 
                "enz_C_am` IS NULL) OR (`Lizenz_C_am` = :Original_Lizenz_C_am)) AND ((:IsNull_Liz"& _ 
                "enz_C_alt = 1 AND `Lizenz_C_alt` IS NULL) OR (`Lizenz_C_alt` = :Original_Lizenz_"& _ 
                "C_alt)) AND ((:IsNull_Lizenz_C_gueltig_bis = 1 AND `Lizenz_C_gueltig_bis` IS NULL"& _ 
                ") OR (`Lizenz_C_gueltig_bis` = :Original_Lizenz_C_gueltig_bis)) AND ((:IsNull_TL_"& _ 
                "Zertifikat_am = 1 AND `TL_Zertifikat_am` IS NULL) OR (`TL_Zertifikat_am` = :Orig"& _ 
                "inal_TL_Zertifikat_am)) AND ((:IsNull_TL_Zertifikat_gueltig_bis = 1 AND `TL_Zert"& _ 
                "ifikat_gueltig_bis` IS NULL) OR (`TL_Zertifikat_gueltig_bis` = :Original_TL_Zerti"& _ 
                "fikat_gueltig_bis)) AND ((:IsNull_TiS_Zertifikat_am = 1 AND `TiS_Zertifikat_am` "& _ 
                "IS NULL) OR (`TiS_Zertifikat_am` = :Original_TiS_Zertifikat_am)) AND ((:IsNull_Ti"& _ 
                "S_Zertifikat_gueltig_bis = 1 AND `TiS_Zertifikat_gueltig_bis` IS NULL) OR (`TiS_"& _ 
                "Zertifikat_gueltig_bis` = :Original_TiS_Zertifikat_gueltig_bis)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "KontaktID"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Grundlehrgang"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Grundlehrgang"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Aufbaulehrgang_i"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_i"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Aufbaulehrgang_ii"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_ii"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Baustein_1"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_1"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Baustein_2"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_2"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Baustein_3"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_3"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Onlinemodul_gl"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodul_gl"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Onlinemodule_ai"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodule_ai"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TmR_Einsteigermodul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_Einsteigermodul"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TmR_TL_Modul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_TL_Modul"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "WB_Flaeche"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_Flaeche"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "WB_TiS"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_TiS"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lizenz_C_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_am"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lizenz_C_alt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_alt"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lizenz_C_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_gueltig_bis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TL_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_am"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TL_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_gueltig_bis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TiS_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_am"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "TiS_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_gueltig_bis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_KontaktID"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "KontaktID"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Grundlehrgang"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Grundlehrgang"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Grundlehrgang"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Grundlehrgang"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Aufbaulehrgang_i"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_i"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Aufbaulehrgang_i"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_i"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Aufbaulehrgang_ii"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_ii"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Aufbaulehrgang_ii"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Aufbaulehrgang_ii"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Baustein_1"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Baustein_1"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Baustein_1"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_1"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Baustein_2"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Baustein_2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Baustein_2"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_2"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Baustein_3"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Baustein_3"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Baustein_3"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Baustein_3"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Onlinemodul_gl"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Onlinemodul_gl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Onlinemodul_gl"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodul_gl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Onlinemodule_ai"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Onlinemodule_ai"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Onlinemodule_ai"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Onlinemodule_ai"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TmR_Einsteigermodul"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TmR_Einsteigermodul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TmR_Einsteigermodul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_Einsteigermodul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TmR_TL_Modul"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TmR_TL_Modul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TmR_TL_Modul"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "TmR_TL_Modul"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_WB_Flaeche"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "WB_Flaeche"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_WB_Flaeche"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_Flaeche"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_WB_TiS"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "WB_TiS"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_WB_TiS"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "WB_TiS"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lizenz_C_am"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lizenz_C_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lizenz_C_alt"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lizenz_C_alt"
            param.DbType = Global.System.Data.DbType.Int64
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.BigInt
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_alt"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lizenz_C_gueltig_bis"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lizenz_C_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Lizenz_C_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TL_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TL_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TL_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TL_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TL_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TiS_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TiS_Zertifikat_am"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_am"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_TiS_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.[Int32]
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.[Int]
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_TiS_Zertifikat_gueltig_bis"
            param.DbType = Global.System.Data.DbType.DateTime
            param.MySqlType = Global.Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "TiS_Zertifikat_gueltig_bis"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(Global.PeldaTec.My.MySettings.Default.PELDATECConnectionString1,"XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Global.Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, KontaktID, Grundlehrgang, Aufbaulehrgang_i, Aufbaulehrgang_ii, Baustein"& _ 
                "_1, Baustein_2, Baustein_3, Onlinemodul_gl, Onlinemodule_ai, TmR_Einsteigermodul"& _ 
                ", TmR_TL_Modul, WB_Flaeche, WB_TiS, Lizenz_C_am, Lizenz_C_alt, Lizenz_C_gueltig_"& _ 
                "bis, TL_Zertifikat_am, TL_Zertifikat_gueltig_bis, TiS_Zertifikat_am, TiS_Zertifi"& _ 
                "kat_gueltig_bis FROM PELDATEC.ausbildung"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.ausbildungDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.ausbildungDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.ausbildungDataTable = New PELDATECDataSet1.ausbildungDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.ausbildungDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "ausbildung")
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
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Grundlehrgang As Global.System.Nullable(Of Long), ByVal Original_Aufbaulehrgang_i As Global.System.Nullable(Of Long), ByVal Original_Aufbaulehrgang_ii As Global.System.Nullable(Of Long), ByVal Original_Baustein_1 As Global.System.Nullable(Of Long), ByVal Original_Baustein_2 As Global.System.Nullable(Of Long), ByVal Original_Baustein_3 As Global.System.Nullable(Of Long), ByVal Original_Onlinemodul_gl As Global.System.Nullable(Of Long), ByVal Original_Onlinemodule_ai As Global.System.Nullable(Of Long), ByVal Original_TmR_Einsteigermodul As Global.System.Nullable(Of Long), ByVal Original_TmR_TL_Modul As Global.System.Nullable(Of Long), ByVal Original_WB_Flaeche As Global.System.Nullable(Of Long), ByVal Original_WB_TiS As Global.System.Nullable(Of Long), ByVal Original_Lizenz_C_am As Global.System.Nullable(Of Date), ByVal Original_Lizenz_C_alt As Global.System.Nullable(Of Long), ByVal Original_Lizenz_C_gueltig_bis As Global.System.Nullable(Of Date), ByVal Original_TL_Zertifikat_am As Global.System.Nullable(Of Date), ByVal Original_TL_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date), ByVal Original_TiS_Zertifikat_am As Global.System.Nullable(Of Date), ByVal Original_TiS_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_KontaktID,Integer)
            If (Original_Grundlehrgang.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Grundlehrgang.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufbaulehrgang_i.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Aufbaulehrgang_i.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufbaulehrgang_ii.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Aufbaulehrgang_ii.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Original_Baustein_1.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_Baustein_1.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Original_Baustein_2.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_Baustein_2.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_Baustein_3.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Baustein_3.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_Onlinemodul_gl.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_Onlinemodul_gl.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Original_Onlinemodule_ai.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_Onlinemodule_ai.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Original_TmR_Einsteigermodul.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_TmR_Einsteigermodul.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_TmR_TL_Modul.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_TmR_TL_Modul.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Original_WB_Flaeche.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_WB_Flaeche.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Original_WB_TiS.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_WB_TiS.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Original_Lizenz_C_am.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_Lizenz_C_am.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Original_Lizenz_C_alt.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_Lizenz_C_alt.Value,Long)
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Original_Lizenz_C_gueltig_bis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_Lizenz_C_gueltig_bis.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_TL_Zertifikat_am.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_TL_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_TL_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_TL_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Original_TiS_Zertifikat_am.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_TiS_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Original_TiS_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_TiS_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal KontaktID As Integer, ByVal Grundlehrgang As Global.System.Nullable(Of Long), ByVal Aufbaulehrgang_i As Global.System.Nullable(Of Long), ByVal Aufbaulehrgang_ii As Global.System.Nullable(Of Long), ByVal Baustein_1 As Global.System.Nullable(Of Long), ByVal Baustein_2 As Global.System.Nullable(Of Long), ByVal Baustein_3 As Global.System.Nullable(Of Long), ByVal Onlinemodul_gl As Global.System.Nullable(Of Long), ByVal Onlinemodule_ai As Global.System.Nullable(Of Long), ByVal TmR_Einsteigermodul As Global.System.Nullable(Of Long), ByVal TmR_TL_Modul As Global.System.Nullable(Of Long), ByVal WB_Flaeche As Global.System.Nullable(Of Long), ByVal WB_TiS As Global.System.Nullable(Of Long), ByVal Lizenz_C_am As Global.System.Nullable(Of Date), ByVal Lizenz_C_alt As Global.System.Nullable(Of Long), ByVal Lizenz_C_gueltig_bis As Global.System.Nullable(Of Date), ByVal TL_Zertifikat_am As Global.System.Nullable(Of Date), ByVal TL_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date), ByVal TiS_Zertifikat_am As Global.System.Nullable(Of Date), ByVal TiS_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (Grundlehrgang.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Grundlehrgang.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Aufbaulehrgang_i.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Aufbaulehrgang_i.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Aufbaulehrgang_ii.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Aufbaulehrgang_ii.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Baustein_1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Baustein_1.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Baustein_2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Baustein_2.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Baustein_3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Baustein_3.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Onlinemodul_gl.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Onlinemodul_gl.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Onlinemodule_ai.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Onlinemodule_ai.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (TmR_Einsteigermodul.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(TmR_Einsteigermodul.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (TmR_TL_Modul.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(TmR_TL_Modul.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (WB_Flaeche.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(WB_Flaeche.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (WB_TiS.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(WB_TiS.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Lizenz_C_am.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Lizenz_C_am.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Lizenz_C_alt.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Lizenz_C_alt.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Lizenz_C_gueltig_bis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Lizenz_C_gueltig_bis.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (TL_Zertifikat_am.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(TL_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (TL_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(TL_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (TiS_Zertifikat_am.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(TiS_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (TiS_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(TiS_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal KontaktID As Integer, ByVal Grundlehrgang As Global.System.Nullable(Of Long), ByVal Aufbaulehrgang_i As Global.System.Nullable(Of Long), ByVal Aufbaulehrgang_ii As Global.System.Nullable(Of Long), ByVal Baustein_1 As Global.System.Nullable(Of Long), ByVal Baustein_2 As Global.System.Nullable(Of Long), ByVal Baustein_3 As Global.System.Nullable(Of Long), ByVal Onlinemodul_gl As Global.System.Nullable(Of Long), ByVal Onlinemodule_ai As Global.System.Nullable(Of Long), ByVal TmR_Einsteigermodul As Global.System.Nullable(Of Long), ByVal TmR_TL_Modul As Global.System.Nullable(Of Long), ByVal WB_Flaeche As Global.System.Nullable(Of Long), ByVal WB_TiS As Global.System.Nullable(Of Long), ByVal Lizenz_C_am As Global.System.Nullable(Of Date), ByVal Lizenz_C_alt As Global.System.Nullable(Of Long), ByVal Lizenz_C_gueltig_bis As Global.System.Nullable(Of Date), ByVal TL_Zertifikat_am As Global.System.Nullable(Of Date), ByVal TL_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date), ByVal TiS_Zertifikat_am As Global.System.Nullable(Of Date), ByVal TiS_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date), ByVal Original_id As Integer, ByVal Original_KontaktID As Integer, ByVal Original_Grundlehrgang As Global.System.Nullable(Of Long), ByVal Original_Aufbaulehrgang_i As Global.System.Nullable(Of Long), ByVal Original_Aufbaulehrgang_ii As Global.System.Nullable(Of Long), ByVal Original_Baustein_1 As Global.System.Nullable(Of Long), ByVal Original_Baustein_2 As Global.System.Nullable(Of Long), ByVal Original_Baustein_3 As Global.System.Nullable(Of Long), ByVal Original_Onlinemodul_gl As Global.System.Nullable(Of Long), ByVal Original_Onlinemodule_ai As Global.System.Nullable(Of Long), ByVal Original_TmR_Einsteigermodul As Global.System.Nullable(Of Long), ByVal Original_TmR_TL_Modul As Global.System.Nullable(Of Long), ByVal Original_WB_Flaeche As Global.System.Nullable(Of Long), ByVal Original_WB_TiS As Global.System.Nullable(Of Long), ByVal Original_Lizenz_C_am As Global.System.Nullable(Of Date), ByVal Original_Lizenz_C_alt As Global.System.Nullable(Of Long), ByVal Original_Lizenz_C_gueltig_bis As Global.System.Nullable(Of Date), ByVal Original_TL_Zertifikat_am As Global.System.Nullable(Of Date), ByVal Original_TL_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date), ByVal Original_TiS_Zertifikat_am As Global.System.Nullable(Of Date), ByVal Original_TiS_Zertifikat_gueltig_bis As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(KontaktID,Integer)
            If (Grundlehrgang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Grundlehrgang.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (Aufbaulehrgang_i.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Aufbaulehrgang_i.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (Aufbaulehrgang_ii.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Aufbaulehrgang_ii.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Baustein_1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Baustein_1.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Baustein_2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Baustein_2.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Baustein_3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Baustein_3.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Onlinemodul_gl.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Onlinemodul_gl.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Onlinemodule_ai.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Onlinemodule_ai.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (TmR_Einsteigermodul.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(TmR_Einsteigermodul.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (TmR_TL_Modul.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(TmR_TL_Modul.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (WB_Flaeche.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(WB_Flaeche.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (WB_TiS.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(WB_TiS.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Lizenz_C_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Lizenz_C_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Lizenz_C_alt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Lizenz_C_alt.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (Lizenz_C_gueltig_bis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Lizenz_C_gueltig_bis.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (TL_Zertifikat_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(TL_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (TL_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(TL_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (TiS_Zertifikat_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(TiS_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (TiS_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(TiS_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_id,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_KontaktID,Integer)
            If (Original_Grundlehrgang.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Grundlehrgang.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufbaulehrgang_i.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Aufbaulehrgang_i.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Original_Aufbaulehrgang_ii.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_Aufbaulehrgang_ii.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Original_Baustein_1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_Baustein_1.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Original_Baustein_2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Baustein_2.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_Baustein_3.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_Baustein_3.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_Onlinemodul_gl.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_Onlinemodul_gl.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Original_Onlinemodule_ai.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Onlinemodule_ai.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Original_TmR_Einsteigermodul.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_TmR_Einsteigermodul.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Original_TmR_TL_Modul.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_TmR_TL_Modul.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Original_WB_Flaeche.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_WB_Flaeche.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Original_WB_TiS.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_WB_TiS.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Original_Lizenz_C_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_Lizenz_C_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_Lizenz_C_alt.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_Lizenz_C_alt.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Original_Lizenz_C_gueltig_bis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_Lizenz_C_gueltig_bis.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_TL_Zertifikat_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_TL_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Original_TL_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_TL_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Original_TiS_Zertifikat_am.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_TiS_Zertifikat_am.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Original_TiS_Zertifikat_gueltig_bis.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_TiS_Zertifikat_gueltig_bis.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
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
