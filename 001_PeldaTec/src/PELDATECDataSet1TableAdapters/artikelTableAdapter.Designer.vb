Option Strict Off
Option Explicit On

Namespace PELDATECDataSet1TableAdapters
    
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSD"& _ 
        "esigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class artikelTableAdapter
        Inherits System.ComponentModel.Component
        
        Private WithEvents _adapter As Devart.Data.MySql.MySqlDataAdapter
        
        Private _connection As Devart.Data.MySql.MySqlConnection
        
        Private _transaction As System.Data.Common.DbTransaction
        
        Private _commandCollection() As Devart.Data.MySql.MySqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Devart.Data.MySql.MySqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Property Transaction() As System.Data.Common.DbTransaction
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Devart.Data.MySql.MySqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Devart.Data.MySql.MySqlDataAdapter()
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "artikel"
            tableMapping.ColumnMappings.Add("id", "id")
            tableMapping.ColumnMappings.Add("ArtNr", "ArtNr")
            tableMapping.ColumnMappings.Add("Lager", "Lager")
            tableMapping.ColumnMappings.Add("Artikelname", "Artikelname")
            tableMapping.ColumnMappings.Add("Artikelname_2", "Artikelname_2")
            tableMapping.ColumnMappings.Add("Einheit", "Einheit")
            tableMapping.ColumnMappings.Add("VK-Preis", "VK-Preis")
            tableMapping.ColumnMappings.Add("VK-Preis_MGL", "VK-Preis_MGL")
            tableMapping.ColumnMappings.Add("EK-Preis", "EK-Preis")
            tableMapping.ColumnMappings.Add("Letzte_Aenderung", "Letzte_Aenderung")
            tableMapping.ColumnMappings.Add("Produktgruppe", "Produktgruppe")
            tableMapping.ColumnMappings.Add("MWST", "MWST")
            tableMapping.ColumnMappings.Add("Tech_Daten", "Tech_Daten")
            tableMapping.ColumnMappings.Add("Hersteller", "Hersteller")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `peldatec`.`artikel` WHERE ((`id` = :Original_id) AND ((:IsNull_ArtNr ="& _ 
                " 1 AND `ArtNr` IS NULL) OR (`ArtNr` = :Original_ArtNr)) AND ((:IsNull_Lager = 1 "& _ 
                "AND `Lager` IS NULL) OR (`Lager` = :Original_Lager)) AND ((:IsNull_Artikelname = "& _ 
                "1 AND `Artikelname` IS NULL) OR (`Artikelname` = :Original_Artikelname)) AND ((:"& _ 
                "IsNull_Artikelname_2 = 1 AND `Artikelname_2` IS NULL) OR (`Artikelname_2` = :Ori"& _ 
                "ginal_Artikelname_2)) AND ((:IsNull_Einheit = 1 AND `Einheit` IS NULL) OR (`Einh"& _ 
                "eit` = :Original_Einheit)) AND ((:p3 = 1 AND `VK-Preis` IS NULL) OR (`VK-Preis` ="& _ 
                " :p2)) AND ((:p6 = 1 AND `VK-Preis_MGL` IS NULL) OR (`VK-Preis_MGL` = :p5)) AND "& _ 
                "((:p9 = 1 AND `EK-Preis` IS NULL) OR (`EK-Preis` = :p8)) AND ((:IsNull_Letzte_Aen"& _ 
                "derung = 1 AND `Letzte_Aenderung` IS NULL) OR (`Letzte_Aenderung` = :Original_Le"& _ 
                "tzte_Aenderung)) AND ((:IsNull_Produktgruppe = 1 AND `Produktgruppe` IS NULL) OR "& _ 
                "(`Produktgruppe` = :Original_Produktgruppe)) AND ((:IsNull_MWST = 1 AND `MWST` I"& _ 
                "S NULL) OR (`MWST` = :Original_MWST)) AND ((:IsNull_Hersteller = 1 AND `Hersteller"& _ 
                "` IS NULL) OR (`Hersteller` = :Original_Hersteller)))"
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            Dim param As Devart.Data.MySql.MySqlParameter = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_ArtNr"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ArtNr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_ArtNr"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ArtNr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lager"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Lager"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lager"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "Lager"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikelname"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikelname"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikelname"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikelname_2"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikelname_2"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikelname_2"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname_2"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Einheit"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Einheit"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p3"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p2"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p6"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VK-Preis_MGL"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p5"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis_MGL"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p9"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "EK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p8"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "EK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Letzte_Aenderung"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Letzte_Aenderung"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Letzte_Aenderung"
            param.DbType = System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Aenderung"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Produktgruppe"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Produktgruppe"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Produktgruppe"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Produktgruppe"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MWST"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MWST"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Hersteller"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Hersteller"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Hersteller"
            param.DbType = System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "Hersteller"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `peldatec`.`artikel` (`ArtNr`, `Lager`, `Artikelname`, `Artikelname_2`"& _ 
                ", `Einheit`, `VK-Preis`, `VK-Preis_MGL`, `EK-Preis`, `Letzte_Aenderung`, `Produk"& _ 
                "tgruppe`, `MWST`, `Tech_Daten`, `Hersteller`) VALUES (:ArtNr, :Lager, :Artikelna"& _ 
                "me, :Artikelname_2, :Einheit, :p1, :p4, :p7, :Letzte_Aenderung, :Produktgruppe, "& _ 
                ":MWST, :Tech_Daten, :Hersteller)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "ArtNr"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ArtNr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lager"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "Lager"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikelname"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikelname_2"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname_2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Einheit"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p1"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p4"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis_MGL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p7"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "EK-Preis"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Letzte_Aenderung"
            param.DbType = System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Aenderung"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Produktgruppe"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Produktgruppe"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MWST"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MWST"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Tech_Daten"
            param.DbType = System.Data.DbType.Binary
            param.MySqlType = Devart.Data.MySql.MySqlType.Blob
            param.IsNullable = true
            param.SourceColumn = "Tech_Daten"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Hersteller"
            param.DbType = System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "Hersteller"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Devart.Data.MySql.MySqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE `peldatec`.`artikel` SET `ArtNr` = :ArtNr, `Lager` = :Lager, `Artikelname` ="& _ 
                " :Artikelname, `Artikelname_2` = :Artikelname_2, `Einheit` = :Einheit, `VK-Preis`"& _ 
                " = :p1, `VK-Preis_MGL` = :p4, `EK-Preis` = :p7, `Letzte_Aenderung` = :Letzte_Aen"& _ 
                "derung, `Produktgruppe` = :Produktgruppe, `MWST` = :MWST, `Tech_Daten` = :Tech_D"& _ 
                "aten, `Hersteller` = :Hersteller WHERE ((`id` = :Original_id) AND ((:IsNull_ArtNr"& _ 
                " = 1 AND `ArtNr` IS NULL) OR (`ArtNr` = :Original_ArtNr)) AND ((:IsNull_Lager = 1"& _ 
                " AND `Lager` IS NULL) OR (`Lager` = :Original_Lager)) AND ((:IsNull_Artikelname "& _ 
                "= 1 AND `Artikelname` IS NULL) OR (`Artikelname` = :Original_Artikelname)) AND ("& _ 
                "(:IsNull_Artikelname_2 = 1 AND `Artikelname_2` IS NULL) OR (`Artikelname_2` = :O"& _ 
                "riginal_Artikelname_2)) AND ((:IsNull_Einheit = 1 AND `Einheit` IS NULL) OR (`Ei"& _ 
                "nheit` = :Original_Einheit)) AND ((:p3 = 1 AND `VK-Preis` IS NULL) OR (`VK-Preis"& _ 
                "` = :p2)) AND ((:p6 = 1 AND `VK-Preis_MGL` IS NULL) OR (`VK-Preis_MGL` = :p5)) A"& _ 
                "ND ((:p9 = 1 AND `EK-Preis` IS NULL) OR (`EK-Preis` = :p8)) AND ((:IsNull_Letzte"& _ 
                "_Aenderung = 1 AND `Letzte_Aenderung` IS NULL) OR (`Letzte_Aenderung` = :Origina"& _ 
                "l_Letzte_Aenderung)) AND ((:IsNull_Produktgruppe = 1 AND `Produktgruppe` IS NULL)"& _ 
                " OR (`Produktgruppe` = :Original_Produktgruppe)) AND ((:IsNull_MWST = 1 AND `MWS"& _ 
                "T` IS NULL) OR (`MWST` = :Original_MWST)) AND ((:IsNull_Hersteller = 1 AND `Herst"& _ 
                "eller` IS NULL) OR (`Hersteller` = :Original_Hersteller)))"
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "ArtNr"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ArtNr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Lager"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "Lager"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikelname"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Artikelname_2"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname_2"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Einheit"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p1"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p4"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis_MGL"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p7"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "EK-Preis"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Letzte_Aenderung"
            param.DbType = System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Aenderung"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Produktgruppe"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Produktgruppe"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "MWST"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MWST"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Tech_Daten"
            param.DbType = System.Data.DbType.Binary
            param.MySqlType = Devart.Data.MySql.MySqlType.Blob
            param.IsNullable = true
            param.SourceColumn = "Tech_Daten"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Hersteller"
            param.DbType = System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "Hersteller"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_id"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "id"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_ArtNr"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ArtNr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_ArtNr"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "ArtNr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Lager"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Lager"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Lager"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "Lager"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikelname"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikelname"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikelname"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Artikelname_2"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Artikelname_2"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Artikelname_2"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Artikelname_2"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Einheit"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Einheit"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Einheit"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p3"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p2"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p6"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "VK-Preis_MGL"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p5"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "VK-Preis_MGL"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p9"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "EK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "p8"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "EK-Preis"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Letzte_Aenderung"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Letzte_Aenderung"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Letzte_Aenderung"
            param.DbType = System.Data.DbType.DateTime
            param.MySqlType = Devart.Data.MySql.MySqlType.DateTime
            param.IsNullable = true
            param.SourceColumn = "Letzte_Aenderung"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Produktgruppe"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Produktgruppe"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Produktgruppe"
            param.MySqlType = Devart.Data.MySql.MySqlType.VarChar
            param.IsNullable = true
            param.SourceColumn = "Produktgruppe"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_MWST"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_MWST"
            param.DbType = System.Data.DbType.Decimal
            param.MySqlType = Devart.Data.MySql.MySqlType.Decimal
            param.IsNullable = true
            param.SourceColumn = "MWST"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "IsNull_Hersteller"
            param.DbType = System.Data.DbType.Int32
            param.MySqlType = Devart.Data.MySql.MySqlType.Int
            param.IsNullable = true
            param.SourceColumn = "Hersteller"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Devart.Data.MySql.MySqlParameter()
            param.ParameterName = "Original_Hersteller"
            param.DbType = System.Data.DbType.AnsiStringFixedLength
            param.MySqlType = Devart.Data.MySql.MySqlType.Char
            param.IsNullable = true
            param.SourceColumn = "Hersteller"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Devart.Data.MySql.MySqlConnection()
            Me._connection.ConnectionString = Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", My.Forms.LoginForm1.Servername), "YYY", My.Forms.LoginForm1.DBPeldaTecName), "ZZZ", My.Forms.LoginForm1.Port), "PPP", My.Forms.LoginForm1.PWRenverelMgtuser)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Devart.Data.MySql.MySqlCommand(0) {}
            Me._commandCollection(0) = New Devart.Data.MySql.MySqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT id, ArtNr, Lager, Artikelname, Artikelname_2, Einheit, `VK-Preis`, `VK-Pre"& _ 
                "is_MGL`, `EK-Preis`, Letzte_Aenderung, Produktgruppe, MWST, Tech_Daten, Hersteller"& _ 
                " FROM PELDATEC.artikel"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PELDATECDataSet1.artikelDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As PELDATECDataSet1.artikelDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As PELDATECDataSet1.artikelDataTable = New PELDATECDataSet1.artikelDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As PELDATECDataSet1.artikelDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As PELDATECDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "artikel")
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_id As Integer, ByVal Original_ArtNr As Integer?, ByVal Original_Lager As Decimal?, ByVal Original_Artikelname As String, ByVal Original_Artikelname_2 As String, ByVal Original_Einheit As String, ByVal p2 As Decimal?, ByVal p5 As Decimal?, ByVal p8 As Decimal?, ByVal Original_Letzte_Aenderung As Date?, ByVal Original_Produktgruppe As String, ByVal Original_MWST As Decimal?, ByVal Original_Hersteller As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_id,Integer)
            If (Original_ArtNr.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_ArtNr.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(1).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(2).Value = System.DBNull.Value
            End If
            If (Original_Lager.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Lager.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(4).Value = System.DBNull.Value
            End If
            If (Original_Artikelname Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Artikelname,String)
            End If
            If (Original_Artikelname_2 Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Artikelname_2,String)
            End If
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Einheit,String)
            End If
            If (p2.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(p2.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(12).Value = System.DBNull.Value
            End If
            If (p5.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(p5.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(14).Value = System.DBNull.Value
            End If
            If (p8.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(p8.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(16).Value = System.DBNull.Value
            End If
            If (Original_Letzte_Aenderung.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_Letzte_Aenderung.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(18).Value = System.DBNull.Value
            End If
            If (Original_Produktgruppe Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_Produktgruppe,String)
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_MWST.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(22).Value = System.DBNull.Value
            End If
            If (Original_Hersteller Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_Hersteller,String)
            End If
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ArtNr As Integer?, ByVal Lager As Decimal?, ByVal Artikelname As String, ByVal Artikelname_2 As String, ByVal Einheit As String, ByVal p1 As Decimal?, ByVal p4 As Decimal?, ByVal p7 As Decimal?, ByVal Letzte_Aenderung As Date?, ByVal Produktgruppe As String, ByVal MWST As Decimal?, ByVal Tech_Daten() As Byte, ByVal Hersteller As String) As Integer
            If (ArtNr.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ArtNr.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = System.DBNull.Value
            End If
            If (Lager.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Lager.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = System.DBNull.Value
            End If
            If (Artikelname Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Artikelname,String)
            End If
            If (Artikelname_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Artikelname_2,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Einheit,String)
            End If
            If (p1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(p1.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = System.DBNull.Value
            End If
            If (p4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(p4.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = System.DBNull.Value
            End If
            If (p7.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(p7.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = System.DBNull.Value
            End If
            If (Letzte_Aenderung.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Letzte_Aenderung.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = System.DBNull.Value
            End If
            If (Produktgruppe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Produktgruppe,String)
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(MWST.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = System.DBNull.Value
            End If
            If (Tech_Daten Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Tech_Daten,Byte())
            End If
            If (Hersteller Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Hersteller,String)
            End If
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal ArtNr As Integer?, ByVal Lager As Decimal?, ByVal Artikelname As String, ByVal Artikelname_2 As String, ByVal Einheit As String, ByVal p1 As Decimal?, ByVal p4 As Decimal?, ByVal p7 As Decimal?, ByVal Letzte_Aenderung As Date?, ByVal Produktgruppe As String, ByVal MWST As Decimal?, ByVal Tech_Daten() As Byte, ByVal Hersteller As String, ByVal Original_id As Integer, ByVal Original_ArtNr As Integer?, ByVal Original_Lager As Decimal?, ByVal Original_Artikelname As String, ByVal Original_Artikelname_2 As String, ByVal Original_Einheit As String, ByVal p2 As Decimal?, ByVal p5 As Decimal?, ByVal p8 As Decimal?, ByVal Original_Letzte_Aenderung As Date?, ByVal Original_Produktgruppe As String, ByVal Original_MWST As Decimal?, ByVal Original_Hersteller As String) As Integer
            If (ArtNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ArtNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = System.DBNull.Value
            End If
            If (Lager.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Lager.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = System.DBNull.Value
            End If
            If (Artikelname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Artikelname,String)
            End If
            If (Artikelname_2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Artikelname_2,String)
            End If
            If (Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Einheit,String)
            End If
            If (p1.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(p1.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = System.DBNull.Value
            End If
            If (p4.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(p4.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = System.DBNull.Value
            End If
            If (p7.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(p7.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = System.DBNull.Value
            End If
            If (Letzte_Aenderung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Letzte_Aenderung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = System.DBNull.Value
            End If
            If (Produktgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Produktgruppe,String)
            End If
            If (MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(MWST.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = System.DBNull.Value
            End If
            If (Tech_Daten Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Tech_Daten,Byte())
            End If
            If (Hersteller Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Hersteller,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_id,Integer)
            If (Original_ArtNr.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_ArtNr.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(15).Value = System.DBNull.Value
            End If
            If (Original_Lager.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_Lager.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(17).Value = System.DBNull.Value
            End If
            If (Original_Artikelname Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(19).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_Artikelname,String)
            End If
            If (Original_Artikelname_2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(21).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_Artikelname_2,String)
            End If
            If (Original_Einheit Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Einheit,String)
            End If
            If (p2.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(p2.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(25).Value = System.DBNull.Value
            End If
            If (p5.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(p5.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(27).Value = System.DBNull.Value
            End If
            If (p8.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(p8.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(29).Value = System.DBNull.Value
            End If
            If (Original_Letzte_Aenderung.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Letzte_Aenderung.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(31).Value = System.DBNull.Value
            End If
            If (Original_Produktgruppe Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_Produktgruppe,String)
            End If
            If (Original_MWST.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_MWST.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(35).Value = System.DBNull.Value
            End If
            If (Original_Hersteller Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_Hersteller,String)
            End If
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
