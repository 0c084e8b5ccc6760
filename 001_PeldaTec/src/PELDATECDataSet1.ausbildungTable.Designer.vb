Partial Public Class PELDATECDataSet1
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ausbildungDataTable
        Inherits Global.System.Data.TypedTableBase(Of ausbildungRow)
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnKontaktID As Global.System.Data.DataColumn
        
        Private columnGrundlehrgang As Global.System.Data.DataColumn
        
        Private columnAufbaulehrgang_i As Global.System.Data.DataColumn
        
        Private columnAufbaulehrgang_ii As Global.System.Data.DataColumn
        
        Private columnBaustein_1 As Global.System.Data.DataColumn
        
        Private columnBaustein_2 As Global.System.Data.DataColumn
        
        Private columnBaustein_3 As Global.System.Data.DataColumn
        
        Private columnOnlinemodul_gl As Global.System.Data.DataColumn
        
        Private columnOnlinemodule_ai As Global.System.Data.DataColumn
        
        Private columnTmR_Einsteigermodul As Global.System.Data.DataColumn
        
        Private columnTmR_TL_Modul As Global.System.Data.DataColumn
        
        Private columnWB_Flaeche As Global.System.Data.DataColumn
        
        Private columnWB_TiS As Global.System.Data.DataColumn
        
        Private columnLizenz_C_am As Global.System.Data.DataColumn
        
        Private columnLizenz_C_alt As Global.System.Data.DataColumn
        
        Private columnLizenz_C_gueltig_bis As Global.System.Data.DataColumn
        
        Private columnTL_Zertifikat_am As Global.System.Data.DataColumn
        
        Private columnTL_Zertifikat_gueltig_bis As Global.System.Data.DataColumn
        
        Private columnTiS_Zertifikat_am As Global.System.Data.DataColumn
        
        Private columnTiS_Zertifikat_gueltig_bis As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ausbildung"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property KontaktIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKontaktID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GrundlehrgangColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrundlehrgang
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Aufbaulehrgang_iColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAufbaulehrgang_i
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Aufbaulehrgang_iiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAufbaulehrgang_ii
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Baustein_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaustein_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Baustein_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaustein_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Baustein_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaustein_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Onlinemodul_glColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnlinemodul_gl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Onlinemodule_aiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnlinemodule_ai
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TmR_EinsteigermodulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTmR_Einsteigermodul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TmR_TL_ModulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTmR_TL_Modul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WB_FlaecheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWB_Flaeche
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WB_TiSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWB_TiS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Lizenz_C_amColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLizenz_C_am
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Lizenz_C_altColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLizenz_C_alt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Lizenz_C_gueltig_bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLizenz_C_gueltig_bis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TL_Zertifikat_amColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTL_Zertifikat_am
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TL_Zertifikat_gueltig_bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTL_Zertifikat_gueltig_bis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TiS_Zertifikat_amColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTiS_Zertifikat_am
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TiS_Zertifikat_gueltig_bisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTiS_Zertifikat_gueltig_bis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ausbildungRow
            Get
                Return CType(Me.Rows(index),ausbildungRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ausbildungRowChanging As ausbildungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ausbildungRowChanged As ausbildungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ausbildungRowDeleting As ausbildungRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ausbildungRowDeleted As ausbildungRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddausbildungRow(ByVal row As ausbildungRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddausbildungRow( _
                    ByVal KontaktID As Integer,  _
                    ByVal Grundlehrgang As Boolean,  _
                    ByVal Aufbaulehrgang_i As Boolean,  _
                    ByVal Aufbaulehrgang_ii As Boolean,  _
                    ByVal Baustein_1 As Boolean,  _
                    ByVal Baustein_2 As Boolean,  _
                    ByVal Baustein_3 As Boolean,  _
                    ByVal Onlinemodul_gl As Boolean,  _
                    ByVal Onlinemodule_ai As Boolean,  _
                    ByVal TmR_Einsteigermodul As Boolean,  _
                    ByVal TmR_TL_Modul As Boolean,  _
                    ByVal WB_Flaeche As Boolean,  _
                    ByVal WB_TiS As Boolean,  _
                    ByVal Lizenz_C_am As Date,  _
                    ByVal Lizenz_C_alt As Boolean,  _
                    ByVal Lizenz_C_gueltig_bis As Date,  _
                    ByVal TL_Zertifikat_am As Date,  _
                    ByVal TL_Zertifikat_gueltig_bis As Date,  _
                    ByVal TiS_Zertifikat_am As Date,  _
                    ByVal TiS_Zertifikat_gueltig_bis As Date) As ausbildungRow
            Dim rowausbildungRow As ausbildungRow = CType(Me.NewRow,ausbildungRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, KontaktID, Grundlehrgang, Aufbaulehrgang_i, Aufbaulehrgang_ii, Baustein_1, Baustein_2, Baustein_3, Onlinemodul_gl, Onlinemodule_ai, TmR_Einsteigermodul, TmR_TL_Modul, WB_Flaeche, WB_TiS, Lizenz_C_am, Lizenz_C_alt, Lizenz_C_gueltig_bis, TL_Zertifikat_am, TL_Zertifikat_gueltig_bis, TiS_Zertifikat_am, TiS_Zertifikat_gueltig_bis}
            rowausbildungRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowausbildungRow)
            Return rowausbildungRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByid(ByVal id As Integer) As ausbildungRow
            Return CType(Me.Rows.Find(New Object() {id}),ausbildungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ausbildungDataTable = CType(MyBase.Clone,ausbildungDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ausbildungDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnKontaktID = MyBase.Columns("KontaktID")
            Me.columnGrundlehrgang = MyBase.Columns("Grundlehrgang")
            Me.columnAufbaulehrgang_i = MyBase.Columns("Aufbaulehrgang_i")
            Me.columnAufbaulehrgang_ii = MyBase.Columns("Aufbaulehrgang_ii")
            Me.columnBaustein_1 = MyBase.Columns("Baustein_1")
            Me.columnBaustein_2 = MyBase.Columns("Baustein_2")
            Me.columnBaustein_3 = MyBase.Columns("Baustein_3")
            Me.columnOnlinemodul_gl = MyBase.Columns("Onlinemodul_gl")
            Me.columnOnlinemodule_ai = MyBase.Columns("Onlinemodule_ai")
            Me.columnTmR_Einsteigermodul = MyBase.Columns("TmR_Einsteigermodul")
            Me.columnTmR_TL_Modul = MyBase.Columns("TmR_TL_Modul")
            Me.columnWB_Flaeche = MyBase.Columns("WB_Flaeche")
            Me.columnWB_TiS = MyBase.Columns("WB_TiS")
            Me.columnLizenz_C_am = MyBase.Columns("Lizenz_C_am")
            Me.columnLizenz_C_alt = MyBase.Columns("Lizenz_C_alt")
            Me.columnLizenz_C_gueltig_bis = MyBase.Columns("Lizenz_C_gueltig_bis")
            Me.columnTL_Zertifikat_am = MyBase.Columns("TL_Zertifikat_am")
            Me.columnTL_Zertifikat_gueltig_bis = MyBase.Columns("TL_Zertifikat_gueltig_bis")
            Me.columnTiS_Zertifikat_am = MyBase.Columns("TiS_Zertifikat_am")
            Me.columnTiS_Zertifikat_gueltig_bis = MyBase.Columns("TiS_Zertifikat_gueltig_bis")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnKontaktID = New Global.System.Data.DataColumn("KontaktID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKontaktID)
            Me.columnGrundlehrgang = New Global.System.Data.DataColumn("Grundlehrgang", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrundlehrgang)
            Me.columnAufbaulehrgang_i = New Global.System.Data.DataColumn("Aufbaulehrgang_i", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAufbaulehrgang_i)
            Me.columnAufbaulehrgang_ii = New Global.System.Data.DataColumn("Aufbaulehrgang_ii", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAufbaulehrgang_ii)
            Me.columnBaustein_1 = New Global.System.Data.DataColumn("Baustein_1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaustein_1)
            Me.columnBaustein_2 = New Global.System.Data.DataColumn("Baustein_2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaustein_2)
            Me.columnBaustein_3 = New Global.System.Data.DataColumn("Baustein_3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaustein_3)
            Me.columnOnlinemodul_gl = New Global.System.Data.DataColumn("Onlinemodul_gl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnlinemodul_gl)
            Me.columnOnlinemodule_ai = New Global.System.Data.DataColumn("Onlinemodule_ai", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnlinemodule_ai)
            Me.columnTmR_Einsteigermodul = New Global.System.Data.DataColumn("TmR_Einsteigermodul", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTmR_Einsteigermodul)
            Me.columnTmR_TL_Modul = New Global.System.Data.DataColumn("TmR_TL_Modul", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTmR_TL_Modul)
            Me.columnWB_Flaeche = New Global.System.Data.DataColumn("WB_Flaeche", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWB_Flaeche)
            Me.columnWB_TiS = New Global.System.Data.DataColumn("WB_TiS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWB_TiS)
            Me.columnLizenz_C_am = New Global.System.Data.DataColumn("Lizenz_C_am", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLizenz_C_am)
            Me.columnLizenz_C_alt = New Global.System.Data.DataColumn("Lizenz_C_alt", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLizenz_C_alt)
            Me.columnLizenz_C_gueltig_bis = New Global.System.Data.DataColumn("Lizenz_C_gueltig_bis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLizenz_C_gueltig_bis)
            Me.columnTL_Zertifikat_am = New Global.System.Data.DataColumn("TL_Zertifikat_am", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTL_Zertifikat_am)
            Me.columnTL_Zertifikat_gueltig_bis = New Global.System.Data.DataColumn("TL_Zertifikat_gueltig_bis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTL_Zertifikat_gueltig_bis)
            Me.columnTiS_Zertifikat_am = New Global.System.Data.DataColumn("TiS_Zertifikat_am", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTiS_Zertifikat_am)
            Me.columnTiS_Zertifikat_gueltig_bis = New Global.System.Data.DataColumn("TiS_Zertifikat_gueltig_bis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTiS_Zertifikat_gueltig_bis)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AutoIncrement = true
            Me.columnid.AutoIncrementSeed = -1
            Me.columnid.AutoIncrementStep = -1
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnKontaktID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewausbildungRow() As ausbildungRow
            Return CType(Me.NewRow,ausbildungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ausbildungRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ausbildungRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ausbildungRowChanged(Me, New ausbildungRowChangeEvent(CType(e.Row,ausbildungRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ausbildungRowChanging(Me, New ausbildungRowChangeEvent(CType(e.Row,ausbildungRow), e.Action))
        End Sub
        
    End Class
    
End Class
