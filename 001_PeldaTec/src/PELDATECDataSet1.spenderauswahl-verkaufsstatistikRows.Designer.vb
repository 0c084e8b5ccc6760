Option Strict Off
Option Explicit On

Partial Public Class PELDATECDataSet1
    Inherits Global.System.Data.DataSet
    
    Partial Public Class spenderauswahlRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEinrichtungNull()
            Me(Me.tablespenderauswahl.EinrichtungColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKategorie1Null() As Boolean
            Return Me.IsNull(Me.tablespenderauswahl.Kategorie1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKategorie1Null()
            Me(Me.tablespenderauswahl.Kategorie1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKategorie2Null() As Boolean
            Return Me.IsNull(Me.tablespenderauswahl.Kategorie2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKategorie2Null()
            Me(Me.tablespenderauswahl.Kategorie2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class umsatzstatistik_ausbildungRow
        Inherits Global.System.Data.DataRow
        
        Private tableumsatzstatistik_ausbildung As umsatzstatistik_ausbildungDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableumsatzstatistik_ausbildung = CType(Me.Table,umsatzstatistik_ausbildungDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Jahr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableumsatzstatistik_ausbildung.JahrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Jahr in Tabelle umsatzstatistik_ausbildung ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableumsatzstatistik_ausbildung.JahrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property _Artikel_Nr() As String
            Get
                Try 
                    Return CType(Me(Me.tableumsatzstatistik_ausbildung._Artikel_NrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Artikel-Nr in Tabelle umsatzstatistik_ausbildung ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableumsatzstatistik_ausbildung._Artikel_NrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Menge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableumsatzstatistik_ausbildung.MengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Menge in Tabelle umsatzstatistik_ausbildung ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableumsatzstatistik_ausbildung.MengeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Umsatz() As Double
            Get
                Try 
                    Return CType(Me(Me.tableumsatzstatistik_ausbildung.UmsatzColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Umsatz in Tabelle umsatzstatistik_ausbildung ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableumsatzstatistik_ausbildung.UmsatzColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsJahrNull() As Boolean
            Return Me.IsNull(Me.tableumsatzstatistik_ausbildung.JahrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetJahrNull()
            Me(Me.tableumsatzstatistik_ausbildung.JahrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function Is_Artikel_NrNull() As Boolean
            Return Me.IsNull(Me.tableumsatzstatistik_ausbildung._Artikel_NrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub Set_Artikel_NrNull()
            Me(Me.tableumsatzstatistik_ausbildung._Artikel_NrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMengeNull() As Boolean
            Return Me.IsNull(Me.tableumsatzstatistik_ausbildung.MengeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMengeNull()
            Me(Me.tableumsatzstatistik_ausbildung.MengeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUmsatzNull() As Boolean
            Return Me.IsNull(Me.tableumsatzstatistik_ausbildung.UmsatzColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUmsatzNull()
            Me(Me.tableumsatzstatistik_ausbildung.UmsatzColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class veranstaltungsteilnehmerabfrageRow
        Inherits Global.System.Data.DataRow
        
        Private tableveranstaltungsteilnehmerabfrage As veranstaltungsteilnehmerabfrageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableveranstaltungsteilnehmerabfrage = CType(Me.Table,veranstaltungsteilnehmerabfrageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Anmeldedatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.AnmeldedatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Anmeldedatum in Tabelle veranstaltungsteilnehmerabfrage "& _ 
                            "ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.AnmeldedatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Teilnahmebesch_am() As Date
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.Teilnahmebesch_amColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Teilnahmebesch_am in Tabelle veranstaltungsteilnehmerabfra"& _ 
                            "ge ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.Teilnahmebesch_amColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Bemerkungen() As String
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.BemerkungenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Bemerkungen in Tabelle veranstaltungsteilnehmerabfrage is"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.BemerkungenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property KontaktID() As Integer
            Get
                Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.KontaktIDColumn),Integer)
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.KontaktIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Veranstaltung() As String
            Get
                Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.VeranstaltungColumn),String)
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.VeranstaltungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property KursNr() As String
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.KursNrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte KursNr in Tabelle veranstaltungsteilnehmerabfrage ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.KursNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VeranstaltungsID() As Integer
            Get
                Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.VeranstaltungsIDColumn),Integer)
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.VeranstaltungsIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Beginn() As Date
            Get
                Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.BeginnColumn),Date)
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.BeginnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Ende() As Date
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.EndeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ende in Tabelle veranstaltungsteilnehmerabfrage ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.EndeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Anr_Titel() As String
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.Anr_TitelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Anr_Titel in Tabelle veranstaltungsteilnehmerabfrage ist D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.Anr_TitelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vorname() As String
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.VornameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Vorname in Tabelle veranstaltungsteilnehmerabfrage ist DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.VornameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Name in Tabelle veranstaltungsteilnehmerabfrage ist DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RENR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.RENRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte RENR in Tabelle veranstaltungsteilnehmerabfrage ist DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.RENRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableveranstaltungsteilnehmerabfrage.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableveranstaltungsteilnehmerabfrage.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAnmeldedatumNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.AnmeldedatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAnmeldedatumNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.AnmeldedatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTeilnahmebesch_amNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.Teilnahmebesch_amColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTeilnahmebesch_amNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.Teilnahmebesch_amColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBemerkungenNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.BemerkungenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBemerkungenNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.BemerkungenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsKursNrNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.KursNrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetKursNrNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.KursNrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsEndeNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.EndeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetEndeNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.EndeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAnr_TitelNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.Anr_TitelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAnr_TitelNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.Anr_TitelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVornameNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.VornameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVornameNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.VornameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNameNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRENRNull() As Boolean
            Return Me.IsNull(Me.tableveranstaltungsteilnehmerabfrage.RENRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRENRNull()
            Me(Me.tableveranstaltungsteilnehmerabfrage.RENRColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class verkaufsstatistikRow
        Inherits Global.System.Data.DataRow
        
        Private tableverkaufsstatistik As verkaufsstatistikDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableverkaufsstatistik = CType(Me.Table,verkaufsstatistikDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Jahr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableverkaufsstatistik.JahrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Jahr in Tabelle verkaufsstatistik ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableverkaufsstatistik.JahrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property _Artikel_Nr() As String
            Get
                Try 
                    Return CType(Me(Me.tableverkaufsstatistik._Artikel_NrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Artikel-Nr in Tabelle verkaufsstatistik ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableverkaufsstatistik._Artikel_NrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Artikeltext() As String
            Get
                Try 
                    Return CType(Me(Me.tableverkaufsstatistik.ArtikeltextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Artikeltext in Tabelle verkaufsstatistik ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableverkaufsstatistik.ArtikeltextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Menge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableverkaufsstatistik.MengeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Menge in Tabelle verkaufsstatistik ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableverkaufsstatistik.MengeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
