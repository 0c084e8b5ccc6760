Option Strict Off
Option Explicit On

Namespace PELDATECDataSet1TableAdapters
    
    '''<summary>
    '''TableAdapterManager is used to coordinate TableAdapters in the dataset to enable Hierarchical Update scenarios
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerDesigner, Microsoft.VSD"& _ 
        "esigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapterManager")>  _
    Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component
        
        Private _updateOrder As UpdateOrderOption
        
        Private _archivTableAdapter As archivTableAdapter
        
        Private _artikelTableAdapter As artikelTableAdapter
        
        Private _artikelimportTableAdapter As artikelimportTableAdapter
        
        Private _ausbildungTableAdapter As ausbildungTableAdapter
        
        Private _bankdatenTableAdapter As bankdatenTableAdapter
        
        Private _benutzerfilterTableAdapter As benutzerfilterTableAdapter
        
        Private _benutzerverwaltungTableAdapter As benutzerverwaltungTableAdapter
        
        Private _bereicheTableAdapter As bereicheTableAdapter
        
        Private _contentTableAdapter As contentTableAdapter
        
        Private _dokumenteTableAdapter As dokumenteTableAdapter
        
        Private _einrichtungTableAdapter As einrichtungTableAdapter
        
        Private _kampagnenTableAdapter As kampagnenTableAdapter
        
        Private _kategorieTableAdapter As kategorieTableAdapter
        
        Private _konfigurationTableAdapter As konfigurationTableAdapter
        
        Private _lastimportTableAdapter As lastimportTableAdapter
        
        Private _mitgliedsbeitraegeTableAdapter As mitgliedsbeitraegeTableAdapter
        
        Private _rechnungenTableAdapter As rechnungenTableAdapter
        
        Private _spendenTableAdapter As spendenTableAdapter
        
        Private _spendenartTableAdapter As spendenartTableAdapter
        
        Private _spendenzweckTableAdapter As spendenzweckTableAdapter
        
        Private _statusTableAdapter As statusTableAdapter
        
        Private _tabellenmanagerTableAdapter As tabellenmanagerTableAdapter
        
        Private _veranstaltungenTableAdapter As veranstaltungenTableAdapter
        
        Private _veranstaltungsteilnehmerTableAdapter As veranstaltungsteilnehmerTableAdapter
        
        Private _verwaltungTableAdapter As verwaltungTableAdapter
        
        Private _zahlungsmethodeTableAdapter As zahlungsmethodeTableAdapter
        
        Private _zugriffsbeschraenkungenTableAdapter As zugriffsbeschraenkungenTableAdapter
        
        Private _kontaktlisteTableAdapter As kontaktlisteTableAdapter
        
        Private _sonstigedatenTableAdapter As sonstigedatenTableAdapter
        
        Private _backupDataSetBeforeUpdate As Boolean
        
        Private _connection As Global.System.Data.IDbConnection
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UpdateOrder() As UpdateOrderOption
            Get
                Return Me._updateOrder
            End Get
            Set
                Me._updateOrder = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property archivTableAdapter() As archivTableAdapter
            Get
                Return Me._archivTableAdapter
            End Get
            Set
                Me._archivTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property artikelTableAdapter() As artikelTableAdapter
            Get
                Return Me._artikelTableAdapter
            End Get
            Set
                Me._artikelTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property artikelimportTableAdapter() As artikelimportTableAdapter
            Get
                Return Me._artikelimportTableAdapter
            End Get
            Set
                Me._artikelimportTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property ausbildungTableAdapter() As ausbildungTableAdapter
            Get
                Return Me._ausbildungTableAdapter
            End Get
            Set
                Me._ausbildungTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property bankdatenTableAdapter() As bankdatenTableAdapter
            Get
                Return Me._bankdatenTableAdapter
            End Get
            Set
                Me._bankdatenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property benutzerfilterTableAdapter() As benutzerfilterTableAdapter
            Get
                Return Me._benutzerfilterTableAdapter
            End Get
            Set
                Me._benutzerfilterTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property benutzerverwaltungTableAdapter() As benutzerverwaltungTableAdapter
            Get
                Return Me._benutzerverwaltungTableAdapter
            End Get
            Set
                Me._benutzerverwaltungTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property bereicheTableAdapter() As bereicheTableAdapter
            Get
                Return Me._bereicheTableAdapter
            End Get
            Set
                Me._bereicheTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property contentTableAdapter() As contentTableAdapter
            Get
                Return Me._contentTableAdapter
            End Get
            Set
                Me._contentTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property dokumenteTableAdapter() As dokumenteTableAdapter
            Get
                Return Me._dokumenteTableAdapter
            End Get
            Set
                Me._dokumenteTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property einrichtungTableAdapter() As einrichtungTableAdapter
            Get
                Return Me._einrichtungTableAdapter
            End Get
            Set
                Me._einrichtungTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property kampagnenTableAdapter() As kampagnenTableAdapter
            Get
                Return Me._kampagnenTableAdapter
            End Get
            Set
                Me._kampagnenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property kategorieTableAdapter() As kategorieTableAdapter
            Get
                Return Me._kategorieTableAdapter
            End Get
            Set
                Me._kategorieTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property konfigurationTableAdapter() As konfigurationTableAdapter
            Get
                Return Me._konfigurationTableAdapter
            End Get
            Set
                Me._konfigurationTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property lastimportTableAdapter() As lastimportTableAdapter
            Get
                Return Me._lastimportTableAdapter
            End Get
            Set
                Me._lastimportTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property mitgliedsbeitraegeTableAdapter() As mitgliedsbeitraegeTableAdapter
            Get
                Return Me._mitgliedsbeitraegeTableAdapter
            End Get
            Set
                Me._mitgliedsbeitraegeTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property rechnungenTableAdapter() As rechnungenTableAdapter
            Get
                Return Me._rechnungenTableAdapter
            End Get
            Set
                Me._rechnungenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property spendenTableAdapter() As spendenTableAdapter
            Get
                Return Me._spendenTableAdapter
            End Get
            Set
                Me._spendenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property spendenartTableAdapter() As spendenartTableAdapter
            Get
                Return Me._spendenartTableAdapter
            End Get
            Set
                Me._spendenartTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property spendenzweckTableAdapter() As spendenzweckTableAdapter
            Get
                Return Me._spendenzweckTableAdapter
            End Get
            Set
                Me._spendenzweckTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property statusTableAdapter() As statusTableAdapter
            Get
                Return Me._statusTableAdapter
            End Get
            Set
                Me._statusTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property tabellenmanagerTableAdapter() As tabellenmanagerTableAdapter
            Get
                Return Me._tabellenmanagerTableAdapter
            End Get
            Set
                Me._tabellenmanagerTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property veranstaltungenTableAdapter() As veranstaltungenTableAdapter
            Get
                Return Me._veranstaltungenTableAdapter
            End Get
            Set
                Me._veranstaltungenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property veranstaltungsteilnehmerTableAdapter() As veranstaltungsteilnehmerTableAdapter
            Get
                Return Me._veranstaltungsteilnehmerTableAdapter
            End Get
            Set
                Me._veranstaltungsteilnehmerTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property verwaltungTableAdapter() As verwaltungTableAdapter
            Get
                Return Me._verwaltungTableAdapter
            End Get
            Set
                Me._verwaltungTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property zahlungsmethodeTableAdapter() As zahlungsmethodeTableAdapter
            Get
                Return Me._zahlungsmethodeTableAdapter
            End Get
            Set
                Me._zahlungsmethodeTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property zugriffsbeschraenkungenTableAdapter() As zugriffsbeschraenkungenTableAdapter
            Get
                Return Me._zugriffsbeschraenkungenTableAdapter
            End Get
            Set
                Me._zugriffsbeschraenkungenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property kontaktlisteTableAdapter() As kontaktlisteTableAdapter
            Get
                Return Me._kontaktlisteTableAdapter
            End Get
            Set
                Me._kontaktlisteTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.EditorAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterManagerPropertyEditor, Microsoft"& _ 
            ".VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"& _ 
            "", "System.Drawing.Design.UITypeEditor")>  _
        Public Property sonstigedatenTableAdapter() As sonstigedatenTableAdapter
            Get
                Return Me._sonstigedatenTableAdapter
            End Get
            Set
                Me._sonstigedatenTableAdapter = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BackupDataSetBeforeUpdate() As Boolean
            Get
                Return Me._backupDataSetBeforeUpdate
            End Get
            Set
                Me._backupDataSetBeforeUpdate = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public Property Connection() As Global.System.Data.IDbConnection
            Get
                If (Not (Me._connection) Is Nothing) Then
                    Return Me._connection
                End If
                If ((Not (Me._archivTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._archivTableAdapter.Connection) Is Nothing)) Then
                    Return Me._archivTableAdapter.Connection
                End If
                If ((Not (Me._artikelTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._artikelTableAdapter.Connection) Is Nothing)) Then
                    Return Me._artikelTableAdapter.Connection
                End If
                If ((Not (Me._artikelimportTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._artikelimportTableAdapter.Connection) Is Nothing)) Then
                    Return Me._artikelimportTableAdapter.Connection
                End If
                If ((Not (Me._ausbildungTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._ausbildungTableAdapter.Connection) Is Nothing)) Then
                    Return Me._ausbildungTableAdapter.Connection
                End If
                If ((Not (Me._bankdatenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._bankdatenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._bankdatenTableAdapter.Connection
                End If
                If ((Not (Me._benutzerfilterTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._benutzerfilterTableAdapter.Connection) Is Nothing)) Then
                    Return Me._benutzerfilterTableAdapter.Connection
                End If
                If ((Not (Me._benutzerverwaltungTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._benutzerverwaltungTableAdapter.Connection) Is Nothing)) Then
                    Return Me._benutzerverwaltungTableAdapter.Connection
                End If
                If ((Not (Me._bereicheTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._bereicheTableAdapter.Connection) Is Nothing)) Then
                    Return Me._bereicheTableAdapter.Connection
                End If
                If ((Not (Me._contentTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._contentTableAdapter.Connection) Is Nothing)) Then
                    Return Me._contentTableAdapter.Connection
                End If
                If ((Not (Me._dokumenteTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._dokumenteTableAdapter.Connection) Is Nothing)) Then
                    Return Me._dokumenteTableAdapter.Connection
                End If
                If ((Not (Me._einrichtungTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._einrichtungTableAdapter.Connection) Is Nothing)) Then
                    Return Me._einrichtungTableAdapter.Connection
                End If
                If ((Not (Me._kampagnenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._kampagnenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._kampagnenTableAdapter.Connection
                End If
                If ((Not (Me._kategorieTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._kategorieTableAdapter.Connection) Is Nothing)) Then
                    Return Me._kategorieTableAdapter.Connection
                End If
                If ((Not (Me._konfigurationTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._konfigurationTableAdapter.Connection) Is Nothing)) Then
                    Return Me._konfigurationTableAdapter.Connection
                End If
                If ((Not (Me._lastimportTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._lastimportTableAdapter.Connection) Is Nothing)) Then
                    Return Me._lastimportTableAdapter.Connection
                End If
                If ((Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._mitgliedsbeitraegeTableAdapter.Connection) Is Nothing)) Then
                    Return Me._mitgliedsbeitraegeTableAdapter.Connection
                End If
                If ((Not (Me._rechnungenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._rechnungenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._rechnungenTableAdapter.Connection
                End If
                If ((Not (Me._spendenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._spendenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._spendenTableAdapter.Connection
                End If
                If ((Not (Me._spendenartTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._spendenartTableAdapter.Connection) Is Nothing)) Then
                    Return Me._spendenartTableAdapter.Connection
                End If
                If ((Not (Me._spendenzweckTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._spendenzweckTableAdapter.Connection) Is Nothing)) Then
                    Return Me._spendenzweckTableAdapter.Connection
                End If
                If ((Not (Me._statusTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._statusTableAdapter.Connection) Is Nothing)) Then
                    Return Me._statusTableAdapter.Connection
                End If
                If ((Not (Me._tabellenmanagerTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._tabellenmanagerTableAdapter.Connection) Is Nothing)) Then
                    Return Me._tabellenmanagerTableAdapter.Connection
                End If
                If ((Not (Me._veranstaltungenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._veranstaltungenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._veranstaltungenTableAdapter.Connection
                End If
                If ((Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._veranstaltungsteilnehmerTableAdapter.Connection) Is Nothing)) Then
                    Return Me._veranstaltungsteilnehmerTableAdapter.Connection
                End If
                If ((Not (Me._verwaltungTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._verwaltungTableAdapter.Connection) Is Nothing)) Then
                    Return Me._verwaltungTableAdapter.Connection
                End If
                If ((Not (Me._zahlungsmethodeTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._zahlungsmethodeTableAdapter.Connection) Is Nothing)) Then
                    Return Me._zahlungsmethodeTableAdapter.Connection
                End If
                If ((Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._zugriffsbeschraenkungenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._zugriffsbeschraenkungenTableAdapter.Connection
                End If
                If ((Not (Me._kontaktlisteTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._kontaktlisteTableAdapter.Connection) Is Nothing)) Then
                    Return Me._kontaktlisteTableAdapter.Connection
                End If
                If ((Not (Me._sonstigedatenTableAdapter) Is Nothing)  _
                            AndAlso (Not (Me._sonstigedatenTableAdapter.Connection) Is Nothing)) Then
                    Return Me._sonstigedatenTableAdapter.Connection
                End If
                Return Nothing
            End Get
            Set
                Me._connection = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property TableAdapterInstanceCount() As Integer
            Get
                Dim count As Integer = 0
                If (Not (Me._archivTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._artikelTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._artikelimportTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._ausbildungTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._bankdatenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._benutzerfilterTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._benutzerverwaltungTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._bereicheTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._contentTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._dokumenteTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._einrichtungTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._kampagnenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._kategorieTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._konfigurationTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._lastimportTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._rechnungenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._spendenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._spendenartTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._spendenzweckTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._statusTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._tabellenmanagerTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._veranstaltungenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._verwaltungTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._zahlungsmethodeTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._kontaktlisteTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                If (Not (Me._sonstigedatenTableAdapter) Is Nothing) Then
                    count = (count + 1)
                End If
                Return count
            End Get
        End Property
        
        '''<summary>
        '''Update rows in top-down order.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Function UpdateUpdatedRows(ByVal dataSet As PELDATECDataSet1, ByVal allChangedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow), ByVal allAddedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            If (Not (Me._archivTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.archiv.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._archivTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._kontaktlisteTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.kontaktliste.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._kontaktlisteTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.zugriffsbeschraenkungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._zugriffsbeschraenkungenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._verwaltungTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.verwaltung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._verwaltungTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._artikelTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.artikel.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._artikelTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._artikelimportTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.artikelimport.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._artikelimportTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._ausbildungTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.ausbildung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._ausbildungTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._bankdatenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.bankdaten.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._bankdatenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._benutzerfilterTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.benutzerfilter.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._benutzerfilterTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._benutzerverwaltungTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.benutzerverwaltung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._benutzerverwaltungTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._bereicheTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.bereiche.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._bereicheTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._contentTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.content.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._contentTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._dokumenteTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.dokumente.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._dokumenteTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._einrichtungTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.einrichtung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._einrichtungTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._kampagnenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.kampagnen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._kampagnenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._kategorieTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.kategorie.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._kategorieTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._konfigurationTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.konfiguration.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._konfigurationTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._lastimportTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.lastimport.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._lastimportTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.mitgliedsbeitraege.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._mitgliedsbeitraegeTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._rechnungenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.rechnungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._rechnungenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._spendenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.spenden.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._spendenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._spendenartTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.spendenart.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._spendenartTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._spendenzweckTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.spendenzweck.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._spendenzweckTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._statusTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.status.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._statusTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._tabellenmanagerTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.tabellenmanager.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._tabellenmanagerTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._veranstaltungenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.veranstaltungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._veranstaltungenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.veranstaltungsteilnehmer.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._veranstaltungsteilnehmerTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._zahlungsmethodeTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.zahlungsmethode.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._zahlungsmethodeTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            If (Not (Me._sonstigedatenTableAdapter) Is Nothing) Then
                Dim updatedRows() As Global.System.Data.DataRow = dataSet.sonstigedaten.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.ModifiedCurrent)
                updatedRows = Me.GetRealUpdatedRows(updatedRows, allAddedRows)
                If ((Not (updatedRows) Is Nothing)  _
                            AndAlso (0 < updatedRows.Length)) Then
                    result = (result + Me._sonstigedatenTableAdapter.Update(updatedRows))
                    allChangedRows.AddRange(updatedRows)
                End If
            End If
            Return result
        End Function
        
        '''<summary>
        '''Insert rows in top-down order.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Function UpdateInsertedRows(ByVal dataSet As PELDATECDataSet1, ByVal allAddedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            If (Not (Me._archivTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.archiv.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._archivTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._kontaktlisteTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.kontaktliste.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._kontaktlisteTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.zugriffsbeschraenkungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._zugriffsbeschraenkungenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._verwaltungTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.verwaltung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._verwaltungTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._artikelTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.artikel.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._artikelTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._artikelimportTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.artikelimport.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._artikelimportTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._ausbildungTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.ausbildung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._ausbildungTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._bankdatenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.bankdaten.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._bankdatenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._benutzerfilterTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.benutzerfilter.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._benutzerfilterTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._benutzerverwaltungTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.benutzerverwaltung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._benutzerverwaltungTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._bereicheTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.bereiche.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._bereicheTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._contentTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.content.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._contentTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._dokumenteTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.dokumente.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._dokumenteTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._einrichtungTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.einrichtung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._einrichtungTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._kampagnenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.kampagnen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._kampagnenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._kategorieTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.kategorie.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._kategorieTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._konfigurationTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.konfiguration.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._konfigurationTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._lastimportTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.lastimport.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._lastimportTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.mitgliedsbeitraege.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._mitgliedsbeitraegeTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._rechnungenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.rechnungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._rechnungenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._spendenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.spenden.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._spendenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._spendenartTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.spendenart.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._spendenartTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._spendenzweckTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.spendenzweck.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._spendenzweckTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._statusTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.status.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._statusTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._tabellenmanagerTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.tabellenmanager.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._tabellenmanagerTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._veranstaltungenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.veranstaltungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._veranstaltungenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.veranstaltungsteilnehmer.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._veranstaltungsteilnehmerTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._zahlungsmethodeTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.zahlungsmethode.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._zahlungsmethodeTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            If (Not (Me._sonstigedatenTableAdapter) Is Nothing) Then
                Dim addedRows() As Global.System.Data.DataRow = dataSet.sonstigedaten.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Added)
                If ((Not (addedRows) Is Nothing)  _
                            AndAlso (0 < addedRows.Length)) Then
                    result = (result + Me._sonstigedatenTableAdapter.Update(addedRows))
                    allAddedRows.AddRange(addedRows)
                End If
            End If
            Return result
        End Function
        
        '''<summary>
        '''Delete rows in bottom-up order.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Function UpdateDeletedRows(ByVal dataSet As PELDATECDataSet1, ByVal allChangedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)) As Integer
            Dim result As Integer = 0
            If (Not (Me._sonstigedatenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.sonstigedaten.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._sonstigedatenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._zahlungsmethodeTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.zahlungsmethode.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._zahlungsmethodeTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.veranstaltungsteilnehmer.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._veranstaltungsteilnehmerTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._veranstaltungenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.veranstaltungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._veranstaltungenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._tabellenmanagerTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.tabellenmanager.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._tabellenmanagerTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._statusTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.status.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._statusTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._spendenzweckTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.spendenzweck.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._spendenzweckTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._spendenartTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.spendenart.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._spendenartTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._spendenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.spenden.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._spendenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._rechnungenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.rechnungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._rechnungenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.mitgliedsbeitraege.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._mitgliedsbeitraegeTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._lastimportTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.lastimport.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._lastimportTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._konfigurationTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.konfiguration.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._konfigurationTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._kategorieTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.kategorie.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._kategorieTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._kampagnenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.kampagnen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._kampagnenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._einrichtungTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.einrichtung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._einrichtungTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._dokumenteTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.dokumente.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._dokumenteTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._contentTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.content.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._contentTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._bereicheTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.bereiche.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._bereicheTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._benutzerverwaltungTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.benutzerverwaltung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._benutzerverwaltungTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._benutzerfilterTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.benutzerfilter.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._benutzerfilterTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._bankdatenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.bankdaten.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._bankdatenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._ausbildungTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.ausbildung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._ausbildungTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._artikelimportTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.artikelimport.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._artikelimportTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._artikelTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.artikel.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._artikelTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._verwaltungTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.verwaltung.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._verwaltungTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.zugriffsbeschraenkungen.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._zugriffsbeschraenkungenTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._kontaktlisteTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.kontaktliste.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._kontaktlisteTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            If (Not (Me._archivTableAdapter) Is Nothing) Then
                Dim deletedRows() As Global.System.Data.DataRow = dataSet.archiv.Select(Nothing, Nothing, Global.System.Data.DataViewRowState.Deleted)
                If ((Not (deletedRows) Is Nothing)  _
                            AndAlso (0 < deletedRows.Length)) Then
                    result = (result + Me._archivTableAdapter.Update(deletedRows))
                    allChangedRows.AddRange(deletedRows)
                End If
            End If
            Return result
        End Function
        
        '''<summary>
        '''Remove inserted rows that become updated rows after calling TableAdapter.Update(inserted rows) first
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Function GetRealUpdatedRows(ByVal updatedRows() As Global.System.Data.DataRow, ByVal allAddedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)) As Global.System.Data.DataRow()
            If ((updatedRows Is Nothing)  _
                        OrElse (updatedRows.Length < 1)) Then
                Return updatedRows
            End If
            If ((allAddedRows Is Nothing)  _
                        OrElse (allAddedRows.Count < 1)) Then
                Return updatedRows
            End If
            Dim realUpdatedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow) = New Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)()
            Dim i As Integer = 0
            Do While (i < updatedRows.Length)
                Dim row As Global.System.Data.DataRow = updatedRows(i)
                If (allAddedRows.Contains(row) = false) Then
                    realUpdatedRows.Add(row)
                End If
                i = (i + 1)
            Loop
            Return realUpdatedRows.ToArray
        End Function
        
        '''<summary>
        '''Update all changes to the dataset.
        '''</summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overridable Function UpdateAll(ByVal dataSet As PELDATECDataSet1) As Integer
            If (dataSet Is Nothing) Then
                Throw New Global.System.ArgumentNullException("dataSet")
            End If
            If (dataSet.HasChanges = false) Then
                Return 0
            End If
            If ((Not (Me._archivTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._archivTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._artikelTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._artikelTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._artikelimportTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._artikelimportTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._ausbildungTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._ausbildungTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._bankdatenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._bankdatenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._benutzerfilterTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._benutzerfilterTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._benutzerverwaltungTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._benutzerverwaltungTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._bereicheTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._bereicheTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._contentTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._contentTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._dokumenteTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._dokumenteTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._einrichtungTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._einrichtungTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._kampagnenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._kampagnenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._kategorieTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._kategorieTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._konfigurationTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._konfigurationTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._lastimportTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._lastimportTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._mitgliedsbeitraegeTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._rechnungenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._rechnungenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._spendenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._spendenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._spendenartTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._spendenartTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._spendenzweckTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._spendenzweckTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._statusTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._statusTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._tabellenmanagerTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._tabellenmanagerTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._veranstaltungenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._veranstaltungenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._veranstaltungsteilnehmerTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._verwaltungTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._verwaltungTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._zahlungsmethodeTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._zahlungsmethodeTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._zugriffsbeschraenkungenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._kontaktlisteTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._kontaktlisteTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            If ((Not (Me._sonstigedatenTableAdapter) Is Nothing)  _
                        AndAlso (Me.MatchTableAdapterConnection(Me._sonstigedatenTableAdapter.Connection) = false)) Then
                Throw New Global.System.ArgumentException("Für alle von einem TableAdapterManager verwalteten Instanzen von TableAdapter muss"& _ 
                        " die gleiche Verbindungszeichenfolge verwendet werden.")
            End If
            Dim workConnection As Global.System.Data.IDbConnection = Me.Connection
            If (workConnection Is Nothing) Then
                Throw New Global.System.ApplicationException("TableAdapterManager enthält keine Verbindungsinformationen. Legen Sie jede TableA"& _ 
                        "dapterManager TableAdapter-Eigenschaft auf eine gültige TableAdapter-Instanz fest"& _ 
                        ".")
            End If
            Dim workConnOpened As Boolean = false
            If ((workConnection.State And Global.System.Data.ConnectionState.Broken)  _
                        = Global.System.Data.ConnectionState.Broken) Then
                workConnection.Close
            End If
            If (workConnection.State = Global.System.Data.ConnectionState.Closed) Then
                workConnection.Open
                workConnOpened = true
            End If
            Dim workTransaction As Global.System.Data.IDbTransaction = workConnection.BeginTransaction
            If (workTransaction Is Nothing) Then
                Throw New Global.System.ApplicationException("Die Transaktion kann nicht gestartet werden. Die aktuelle Datenverbindung unterstü"& _ 
                        "tzt keine Transaktionen, oder der aktuelle Zustand lässt den Start der Transaktio"& _ 
                        "n nicht zu.")
            End If
            Dim allChangedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow) = New Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)()
            Dim allAddedRows As Global.System.Collections.Generic.List(Of Global.System.Data.DataRow) = New Global.System.Collections.Generic.List(Of Global.System.Data.DataRow)()
            Dim adaptersWithAcceptChangesDuringUpdate As Global.System.Collections.Generic.List(Of Global.System.Data.Common.DataAdapter) = New Global.System.Collections.Generic.List(Of Global.System.Data.Common.DataAdapter)()
            Dim revertConnections As Global.System.Collections.Generic.Dictionary(Of Object, Global.System.Data.IDbConnection) = New Global.System.Collections.Generic.Dictionary(Of Object, Global.System.Data.IDbConnection)()
            Dim result As Integer = 0
            Dim backupDataSet As Global.System.Data.DataSet = Nothing
            If Me.BackupDataSetBeforeUpdate Then
                backupDataSet = New Global.System.Data.DataSet()
                backupDataSet.Merge(dataSet)
            End If
            Try 
                '---- Prepare for update -----------
                '
                If (Not (Me._archivTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._archivTableAdapter, Me._archivTableAdapter.Connection)
                    Me._archivTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._archivTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._archivTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._archivTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._archivTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._artikelTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._artikelTableAdapter, Me._artikelTableAdapter.Connection)
                    Me._artikelTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._artikelTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._artikelTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._artikelTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._artikelTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._artikelimportTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._artikelimportTableAdapter, Me._artikelimportTableAdapter.Connection)
                    Me._artikelimportTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._artikelimportTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._artikelimportTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._artikelimportTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._artikelimportTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._ausbildungTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._ausbildungTableAdapter, Me._ausbildungTableAdapter.Connection)
                    Me._ausbildungTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._ausbildungTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._ausbildungTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._ausbildungTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._ausbildungTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._bankdatenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._bankdatenTableAdapter, Me._bankdatenTableAdapter.Connection)
                    Me._bankdatenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._bankdatenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._bankdatenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._bankdatenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._bankdatenTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._benutzerfilterTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._benutzerfilterTableAdapter, Me._benutzerfilterTableAdapter.Connection)
                    Me._benutzerfilterTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._benutzerfilterTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._benutzerfilterTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._benutzerfilterTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._benutzerfilterTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._benutzerverwaltungTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._benutzerverwaltungTableAdapter, Me._benutzerverwaltungTableAdapter.Connection)
                    Me._benutzerverwaltungTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._benutzerverwaltungTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._benutzerverwaltungTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._benutzerverwaltungTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._benutzerverwaltungTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._bereicheTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._bereicheTableAdapter, Me._bereicheTableAdapter.Connection)
                    Me._bereicheTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._bereicheTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._bereicheTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._bereicheTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._bereicheTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._contentTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._contentTableAdapter, Me._contentTableAdapter.Connection)
                    Me._contentTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._contentTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._contentTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._contentTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._contentTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._dokumenteTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._dokumenteTableAdapter, Me._dokumenteTableAdapter.Connection)
                    Me._dokumenteTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._dokumenteTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._dokumenteTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._dokumenteTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._dokumenteTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._einrichtungTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._einrichtungTableAdapter, Me._einrichtungTableAdapter.Connection)
                    Me._einrichtungTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._einrichtungTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._einrichtungTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._einrichtungTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._einrichtungTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._kampagnenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._kampagnenTableAdapter, Me._kampagnenTableAdapter.Connection)
                    Me._kampagnenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._kampagnenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._kampagnenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._kampagnenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._kampagnenTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._kategorieTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._kategorieTableAdapter, Me._kategorieTableAdapter.Connection)
                    Me._kategorieTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._kategorieTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._kategorieTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._kategorieTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._kategorieTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._konfigurationTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._konfigurationTableAdapter, Me._konfigurationTableAdapter.Connection)
                    Me._konfigurationTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._konfigurationTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._konfigurationTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._konfigurationTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._konfigurationTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._lastimportTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._lastimportTableAdapter, Me._lastimportTableAdapter.Connection)
                    Me._lastimportTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._lastimportTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._lastimportTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._lastimportTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._lastimportTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._mitgliedsbeitraegeTableAdapter, Me._mitgliedsbeitraegeTableAdapter.Connection)
                    Me._mitgliedsbeitraegeTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._mitgliedsbeitraegeTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._mitgliedsbeitraegeTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._mitgliedsbeitraegeTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._mitgliedsbeitraegeTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._rechnungenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._rechnungenTableAdapter, Me._rechnungenTableAdapter.Connection)
                    Me._rechnungenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._rechnungenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._rechnungenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._rechnungenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._rechnungenTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._spendenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._spendenTableAdapter, Me._spendenTableAdapter.Connection)
                    Me._spendenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._spendenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._spendenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._spendenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._spendenTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._spendenartTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._spendenartTableAdapter, Me._spendenartTableAdapter.Connection)
                    Me._spendenartTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._spendenartTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._spendenartTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._spendenartTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._spendenartTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._spendenzweckTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._spendenzweckTableAdapter, Me._spendenzweckTableAdapter.Connection)
                    Me._spendenzweckTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._spendenzweckTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._spendenzweckTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._spendenzweckTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._spendenzweckTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._statusTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._statusTableAdapter, Me._statusTableAdapter.Connection)
                    Me._statusTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._statusTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._statusTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._statusTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._statusTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._tabellenmanagerTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._tabellenmanagerTableAdapter, Me._tabellenmanagerTableAdapter.Connection)
                    Me._tabellenmanagerTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._tabellenmanagerTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._tabellenmanagerTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._tabellenmanagerTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._tabellenmanagerTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._veranstaltungenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._veranstaltungenTableAdapter, Me._veranstaltungenTableAdapter.Connection)
                    Me._veranstaltungenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._veranstaltungenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._veranstaltungenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._veranstaltungenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._veranstaltungenTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._veranstaltungsteilnehmerTableAdapter, Me._veranstaltungsteilnehmerTableAdapter.Connection)
                    Me._veranstaltungsteilnehmerTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._veranstaltungsteilnehmerTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._veranstaltungsteilnehmerTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._veranstaltungsteilnehmerTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._veranstaltungsteilnehmerTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._verwaltungTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._verwaltungTableAdapter, Me._verwaltungTableAdapter.Connection)
                    Me._verwaltungTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._verwaltungTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._verwaltungTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._verwaltungTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._verwaltungTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._zahlungsmethodeTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._zahlungsmethodeTableAdapter, Me._zahlungsmethodeTableAdapter.Connection)
                    Me._zahlungsmethodeTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._zahlungsmethodeTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._zahlungsmethodeTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._zahlungsmethodeTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._zahlungsmethodeTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._zugriffsbeschraenkungenTableAdapter, Me._zugriffsbeschraenkungenTableAdapter.Connection)
                    Me._zugriffsbeschraenkungenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._zugriffsbeschraenkungenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._zugriffsbeschraenkungenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._zugriffsbeschraenkungenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._zugriffsbeschraenkungenTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._kontaktlisteTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._kontaktlisteTableAdapter, Me._kontaktlisteTableAdapter.Connection)
                    Me._kontaktlisteTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._kontaktlisteTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._kontaktlisteTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._kontaktlisteTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._kontaktlisteTableAdapter.Adapter)
                    End If
                End If
                If (Not (Me._sonstigedatenTableAdapter) Is Nothing) Then
                    revertConnections.Add(Me._sonstigedatenTableAdapter, Me._sonstigedatenTableAdapter.Connection)
                    Me._sonstigedatenTableAdapter.Connection = CType(workConnection,Global.Devart.Data.MySql.MySqlConnection)
                    Me._sonstigedatenTableAdapter.Transaction = CType(workTransaction,Global.System.Data.Common.DbTransaction)
                    If Me._sonstigedatenTableAdapter.Adapter.AcceptChangesDuringUpdate Then
                        Me._sonstigedatenTableAdapter.Adapter.AcceptChangesDuringUpdate = false
                        adaptersWithAcceptChangesDuringUpdate.Add(Me._sonstigedatenTableAdapter.Adapter)
                    End If
                End If
                '
                '---- Perform updates -----------
                '
                If (Me.UpdateOrder = UpdateOrderOption.UpdateInsertDelete) Then
                    result = (result + Me.UpdateUpdatedRows(dataSet, allChangedRows, allAddedRows))
                    result = (result + Me.UpdateInsertedRows(dataSet, allAddedRows))
                Else
                    result = (result + Me.UpdateInsertedRows(dataSet, allAddedRows))
                    result = (result + Me.UpdateUpdatedRows(dataSet, allChangedRows, allAddedRows))
                End If
                result = (result + Me.UpdateDeletedRows(dataSet, allChangedRows))
                '
                '---- Commit updates -----------
                '
                workTransaction.Commit
                If (0 < allAddedRows.Count) Then
                    Dim rows((allAddedRows.Count) - 1) As Global.System.Data.DataRow
                    allAddedRows.CopyTo(rows)
                    Dim i As Integer = 0
                    Do While (i < rows.Length)
                        Dim row As Global.System.Data.DataRow = rows(i)
                        row.AcceptChanges
                        i = (i + 1)
                    Loop
                End If
                If (0 < allChangedRows.Count) Then
                    Dim rows((allChangedRows.Count) - 1) As Global.System.Data.DataRow
                    allChangedRows.CopyTo(rows)
                    Dim i As Integer = 0
                    Do While (i < rows.Length)
                        Dim row As Global.System.Data.DataRow = rows(i)
                        row.AcceptChanges
                        i = (i + 1)
                    Loop
                End If
            Catch ex As Global.System.Exception
                workTransaction.Rollback
                '---- Restore the dataset -----------
                If Me.BackupDataSetBeforeUpdate Then
                    Global.System.Diagnostics.Debug.Assert((Not (backupDataSet) Is Nothing))
                    dataSet.Clear
                    dataSet.Merge(backupDataSet)
                Else
                    If (0 < allAddedRows.Count) Then
                        Dim rows((allAddedRows.Count) - 1) As Global.System.Data.DataRow
                        allAddedRows.CopyTo(rows)
                        Dim i As Integer = 0
                        Do While (i < rows.Length)
                            Dim row As Global.System.Data.DataRow = rows(i)
                            row.AcceptChanges
                            row.SetAdded
                            i = (i + 1)
                        Loop
                    End If
                End If
                Throw ex
            Finally
                If workConnOpened Then
                    workConnection.Close
                End If
                If (Not (Me._archivTableAdapter) Is Nothing) Then
                    Me._archivTableAdapter.Connection = CType(revertConnections(Me._archivTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._archivTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._artikelTableAdapter) Is Nothing) Then
                    Me._artikelTableAdapter.Connection = CType(revertConnections(Me._artikelTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._artikelTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._artikelimportTableAdapter) Is Nothing) Then
                    Me._artikelimportTableAdapter.Connection = CType(revertConnections(Me._artikelimportTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._artikelimportTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._ausbildungTableAdapter) Is Nothing) Then
                    Me._ausbildungTableAdapter.Connection = CType(revertConnections(Me._ausbildungTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._ausbildungTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._bankdatenTableAdapter) Is Nothing) Then
                    Me._bankdatenTableAdapter.Connection = CType(revertConnections(Me._bankdatenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._bankdatenTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._benutzerfilterTableAdapter) Is Nothing) Then
                    Me._benutzerfilterTableAdapter.Connection = CType(revertConnections(Me._benutzerfilterTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._benutzerfilterTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._benutzerverwaltungTableAdapter) Is Nothing) Then
                    Me._benutzerverwaltungTableAdapter.Connection = CType(revertConnections(Me._benutzerverwaltungTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._benutzerverwaltungTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._bereicheTableAdapter) Is Nothing) Then
                    Me._bereicheTableAdapter.Connection = CType(revertConnections(Me._bereicheTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._bereicheTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._contentTableAdapter) Is Nothing) Then
                    Me._contentTableAdapter.Connection = CType(revertConnections(Me._contentTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._contentTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._dokumenteTableAdapter) Is Nothing) Then
                    Me._dokumenteTableAdapter.Connection = CType(revertConnections(Me._dokumenteTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._dokumenteTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._einrichtungTableAdapter) Is Nothing) Then
                    Me._einrichtungTableAdapter.Connection = CType(revertConnections(Me._einrichtungTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._einrichtungTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._kampagnenTableAdapter) Is Nothing) Then
                    Me._kampagnenTableAdapter.Connection = CType(revertConnections(Me._kampagnenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._kampagnenTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._kategorieTableAdapter) Is Nothing) Then
                    Me._kategorieTableAdapter.Connection = CType(revertConnections(Me._kategorieTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._kategorieTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._konfigurationTableAdapter) Is Nothing) Then
                    Me._konfigurationTableAdapter.Connection = CType(revertConnections(Me._konfigurationTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._konfigurationTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._lastimportTableAdapter) Is Nothing) Then
                    Me._lastimportTableAdapter.Connection = CType(revertConnections(Me._lastimportTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._lastimportTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._mitgliedsbeitraegeTableAdapter) Is Nothing) Then
                    Me._mitgliedsbeitraegeTableAdapter.Connection = CType(revertConnections(Me._mitgliedsbeitraegeTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._mitgliedsbeitraegeTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._rechnungenTableAdapter) Is Nothing) Then
                    Me._rechnungenTableAdapter.Connection = CType(revertConnections(Me._rechnungenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._rechnungenTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._spendenTableAdapter) Is Nothing) Then
                    Me._spendenTableAdapter.Connection = CType(revertConnections(Me._spendenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._spendenTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._spendenartTableAdapter) Is Nothing) Then
                    Me._spendenartTableAdapter.Connection = CType(revertConnections(Me._spendenartTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._spendenartTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._spendenzweckTableAdapter) Is Nothing) Then
                    Me._spendenzweckTableAdapter.Connection = CType(revertConnections(Me._spendenzweckTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._spendenzweckTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._statusTableAdapter) Is Nothing) Then
                    Me._statusTableAdapter.Connection = CType(revertConnections(Me._statusTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._statusTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._tabellenmanagerTableAdapter) Is Nothing) Then
                    Me._tabellenmanagerTableAdapter.Connection = CType(revertConnections(Me._tabellenmanagerTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._tabellenmanagerTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._veranstaltungenTableAdapter) Is Nothing) Then
                    Me._veranstaltungenTableAdapter.Connection = CType(revertConnections(Me._veranstaltungenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._veranstaltungenTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._veranstaltungsteilnehmerTableAdapter) Is Nothing) Then
                    Me._veranstaltungsteilnehmerTableAdapter.Connection = CType(revertConnections(Me._veranstaltungsteilnehmerTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._veranstaltungsteilnehmerTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._verwaltungTableAdapter) Is Nothing) Then
                    Me._verwaltungTableAdapter.Connection = CType(revertConnections(Me._verwaltungTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._verwaltungTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._zahlungsmethodeTableAdapter) Is Nothing) Then
                    Me._zahlungsmethodeTableAdapter.Connection = CType(revertConnections(Me._zahlungsmethodeTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._zahlungsmethodeTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._zugriffsbeschraenkungenTableAdapter) Is Nothing) Then
                    Me._zugriffsbeschraenkungenTableAdapter.Connection = CType(revertConnections(Me._zugriffsbeschraenkungenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._zugriffsbeschraenkungenTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._kontaktlisteTableAdapter) Is Nothing) Then
                    Me._kontaktlisteTableAdapter.Connection = CType(revertConnections(Me._kontaktlisteTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._kontaktlisteTableAdapter.Transaction = Nothing
                End If
                If (Not (Me._sonstigedatenTableAdapter) Is Nothing) Then
                    Me._sonstigedatenTableAdapter.Connection = CType(revertConnections(Me._sonstigedatenTableAdapter),Global.Devart.Data.MySql.MySqlConnection)
                    Me._sonstigedatenTableAdapter.Transaction = Nothing
                End If
                If (0 < adaptersWithAcceptChangesDuringUpdate.Count) Then
                    Dim adapters((adaptersWithAcceptChangesDuringUpdate.Count) - 1) As Global.System.Data.Common.DataAdapter
                    adaptersWithAcceptChangesDuringUpdate.CopyTo(adapters)
                    Dim i As Integer = 0
                    Do While (i < adapters.Length)
                        Dim adapter As Global.System.Data.Common.DataAdapter = adapters(i)
                        adapter.AcceptChangesDuringUpdate = true
                        i = (i + 1)
                    Loop
                End If
            End Try
            Return result
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overridable Sub SortSelfReferenceRows(ByVal rows() As Global.System.Data.DataRow, ByVal relation As Global.System.Data.DataRelation, ByVal childFirst As Boolean)
            Global.System.Array.Sort(Of Global.System.Data.DataRow)(rows, New SelfReferenceComparer(relation, childFirst))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overridable Function MatchTableAdapterConnection(ByVal inputConnection As Global.System.Data.IDbConnection) As Boolean
            If (Not (Me._connection) Is Nothing) Then
                Return true
            End If
            If ((Me.Connection Is Nothing)  _
                        OrElse (inputConnection Is Nothing)) Then
                Return true
            End If
            If String.Equals(Me.Connection.ConnectionString, inputConnection.ConnectionString, Global.System.StringComparison.Ordinal) Then
                Return true
            End If
            Return false
        End Function
        
        '''<summary>
        '''Update Order Option
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Enum UpdateOrderOption
            
            InsertUpdateDelete = 0
            
            UpdateInsertDelete = 1
        End Enum
        
        '''<summary>
        '''Used to sort self-referenced table's rows
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Class SelfReferenceComparer
            Inherits Object
            Implements Global.System.Collections.Generic.IComparer(Of Global.System.Data.DataRow)
            
            Private _relation As Global.System.Data.DataRelation
            
            Private _childFirst As Integer
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Friend Sub New(ByVal relation As Global.System.Data.DataRelation, ByVal childFirst As Boolean)
                MyBase.New
                Me._relation = relation
                If childFirst Then
                    Me._childFirst = -1
                Else
                    Me._childFirst = 1
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Private Function GetRoot(ByVal row As Global.System.Data.DataRow, ByRef distance As Integer) As Global.System.Data.DataRow
                Global.System.Diagnostics.Debug.Assert((Not (row) Is Nothing))
                Dim root As Global.System.Data.DataRow = row
                distance = 0

                Dim traversedRows As Global.System.Collections.Generic.IDictionary(Of Global.System.Data.DataRow, Global.System.Data.DataRow) = New Global.System.Collections.Generic.Dictionary(Of Global.System.Data.DataRow, Global.System.Data.DataRow)()
                traversedRows(row) = row

                Dim parent As Global.System.Data.DataRow = row.GetParentRow(Me._relation, Global.System.Data.DataRowVersion.[Default])

                Do While ((Not (parent) Is Nothing)  _
                            AndAlso (traversedRows.ContainsKey(parent) = false))
                    distance = (distance + 1)
                    root = parent
                    traversedRows(parent) = parent
                    parent = parent.GetParentRow(Me._relation, Global.System.Data.DataRowVersion.[Default])

                Loop

                If (distance = 0) Then
                    traversedRows.Clear
                    traversedRows(row) = row
                    parent = row.GetParentRow(Me._relation, Global.System.Data.DataRowVersion.Original)

                    Do While ((Not (parent) Is Nothing)  _
                                AndAlso (traversedRows.ContainsKey(parent) = false))
                        distance = (distance + 1)
                        root = parent
                        traversedRows(parent) = parent
                        parent = parent.GetParentRow(Me._relation, Global.System.Data.DataRowVersion.Original)

                    Loop
                End If

                Return root
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
            Public Function Compare(ByVal row1 As Global.System.Data.DataRow, ByVal row2 As Global.System.Data.DataRow) As Integer Implements Global.System.Collections.Generic.IComparer(Of Global.System.Data.DataRow).Compare
                If Object.ReferenceEquals(row1, row2) Then
                    Return 0
                End If
                If (row1 Is Nothing) Then
                    Return -1
                End If
                If (row2 Is Nothing) Then
                    Return 1
                End If

                Dim distance1 = 0
                Dim root1 As Global.System.Data.DataRow = Me.GetRoot(row1, distance1)

                Dim distance2 = 0
                Dim root2 As Global.System.Data.DataRow = Me.GetRoot(row2, distance2)

                If Object.ReferenceEquals(root1, root2) Then
                    Return (Me._childFirst * distance1.CompareTo(distance2))
                Else
                    Global.System.Diagnostics.Debug.Assert(((Not (root1.Table) Is Nothing)  _
                                    AndAlso (Not (root2.Table) Is Nothing)))
                    If (root1.Table.Rows.IndexOf(root1) < root2.Table.Rows.IndexOf(root2)) Then
                        Return -1
                    Else
                        Return 1
                    End If
                End If
            End Function
        End Class
    End Class
End Namespace
