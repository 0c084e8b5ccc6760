Option Strict Off
Option Explicit On

Partial Public Class PELDATECDataSet1
    Inherits Global.System.Data.DataSet

    Partial Public Class austrittslisteRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetGeburtsdatumNull()
            Me(Me.tableaustrittsliste.GeburtsdatumColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsAustrittsdatumNull() As Boolean
            Return Me.IsNull(Me.tableaustrittsliste.AustrittsdatumColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetAustrittsdatumNull()
            Me(Me.tableaustrittsliste.AustrittsdatumColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsLandesverbandNull() As Boolean
            Return Me.IsNull(Me.tableaustrittsliste.LandesverbandColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetLandesverbandNull()
            Me(Me.tableaustrittsliste.LandesverbandColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class beitragseinzugslisteRow
        Inherits Global.System.Data.DataRow

        Private tablebeitragseinzugsliste As beitragseinzugslisteDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebeitragseinzugsliste = CType(Me.Table, beitragseinzugslisteDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property KontaktID() As Integer
            Get
                Return CType(Me(Me.tablebeitragseinzugsliste.KontaktIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebeitragseinzugsliste.KontaktIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Beitrag() As Double
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.BeitragColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Beitrag in Tabelle beitragseinzugsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebeitragseinzugsliste.BeitragColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Naechste_Zahlung() As Date
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.Naechste_ZahlungColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Naechste_Zahlung in Tabelle beitragseinzugsliste ist DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebeitragseinzugsliste.Naechste_ZahlungColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Kontoinhaber() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.KontoinhaberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Kontoinhaber in Tabelle beitragseinzugsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragseinzugsliste.KontoinhaberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Zahlungsweise() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.ZahlungsweiseColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zahlungsweise in Tabelle beitragseinzugsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragseinzugsliste.ZahlungsweiseColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property IBAN() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.IBANColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte IBAN in Tabelle beitragseinzugsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragseinzugsliste.IBANColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Mandat() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.MandatColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Mandat in Tabelle beitragseinzugsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragseinzugsliste.MandatColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Mandat_vom() As Date
            Get
                Try
                    Return CType(Me(Me.tablebeitragseinzugsliste.Mandat_vomColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Mandat_vom in Tabelle beitragseinzugsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebeitragseinzugsliste.Mandat_vomColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsBeitragNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.BeitragColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetBeitragNull()
            Me(Me.tablebeitragseinzugsliste.BeitragColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsNaechste_ZahlungNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.Naechste_ZahlungColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetNaechste_ZahlungNull()
            Me(Me.tablebeitragseinzugsliste.Naechste_ZahlungColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsKontoinhaberNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.KontoinhaberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetKontoinhaberNull()
            Me(Me.tablebeitragseinzugsliste.KontoinhaberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsZahlungsweiseNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.ZahlungsweiseColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetZahlungsweiseNull()
            Me(Me.tablebeitragseinzugsliste.ZahlungsweiseColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsIBANNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.IBANColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetIBANNull()
            Me(Me.tablebeitragseinzugsliste.IBANColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsMandatNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.MandatColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetMandatNull()
            Me(Me.tablebeitragseinzugsliste.MandatColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsMandat_vomNull() As Boolean
            Return Me.IsNull(Me.tablebeitragseinzugsliste.Mandat_vomColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetMandat_vomNull()
            Me(Me.tablebeitragseinzugsliste.Mandat_vomColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class beitragsrechnungslisteRow
        Inherits Global.System.Data.DataRow

        Private tablebeitragsrechnungsliste As beitragsrechnungslisteDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebeitragsrechnungsliste = CType(Me.Table, beitragsrechnungslisteDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property KontaktID() As Integer
            Get
                Return CType(Me(Me.tablebeitragsrechnungsliste.KontaktIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablebeitragsrechnungsliste.KontaktIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Beitrag() As Double
            Get
                Try
                    Return CType(Me(Me.tablebeitragsrechnungsliste.BeitragColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Beitrag in Tabelle beitragsrechnungsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablebeitragsrechnungsliste.BeitragColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Naechste_Zahlung() As Date
            Get
                Try
                    Return CType(Me(Me.tablebeitragsrechnungsliste.Naechste_ZahlungColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Naechste_Zahlung in Tabelle beitragsrechnungsliste ist DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablebeitragsrechnungsliste.Naechste_ZahlungColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Empf() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragsrechnungsliste.EmpfColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Empf in Tabelle beitragsrechnungsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragsrechnungsliste.EmpfColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property PLZ() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragsrechnungsliste.PLZColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PLZ in Tabelle beitragsrechnungsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragsrechnungsliste.PLZColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Ort() As String
            Get
                Try
                    Return CType(Me(Me.tablebeitragsrechnungsliste.OrtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ort in Tabelle beitragsrechnungsliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablebeitragsrechnungsliste.OrtColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsBeitragNull() As Boolean
            Return Me.IsNull(Me.tablebeitragsrechnungsliste.BeitragColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetBeitragNull()
            Me(Me.tablebeitragsrechnungsliste.BeitragColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsNaechste_ZahlungNull() As Boolean
            Return Me.IsNull(Me.tablebeitragsrechnungsliste.Naechste_ZahlungColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetNaechste_ZahlungNull()
            Me(Me.tablebeitragsrechnungsliste.Naechste_ZahlungColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsEmpfNull() As Boolean
            Return Me.IsNull(Me.tablebeitragsrechnungsliste.EmpfColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetEmpfNull()
            Me(Me.tablebeitragsrechnungsliste.EmpfColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsPLZNull() As Boolean
            Return Me.IsNull(Me.tablebeitragsrechnungsliste.PLZColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetPLZNull()
            Me(Me.tablebeitragsrechnungsliste.PLZColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function IsOrtNull() As Boolean
            Return Me.IsNull(Me.tablebeitragsrechnungsliste.OrtColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub SetOrtNull()
            Me(Me.tablebeitragsrechnungsliste.OrtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dauerspendenlisteRow
        Inherits Global.System.Data.DataRow

        Private tabledauerspendenliste As dauerspendenlisteDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledauerspendenliste = CType(Me.Table, dauerspendenlisteDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property KontaktID() As Integer
            Get
                Return CType(Me(Me.tabledauerspendenliste.KontaktIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledauerspendenliste.KontaktIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Einrichtung() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.EinrichtungColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Einrichtung in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.EinrichtungColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Name in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Firma() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.FirmaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Firma in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.FirmaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property PLZ() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.PLZColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte PLZ in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.PLZColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Ort() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.OrtColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ort in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.OrtColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Spendenart() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.SpendenartColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Spendenart in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.SpendenartColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Betrag() As Double
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.BetragColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Betrag in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabledauerspendenliste.BetragColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Zahlweise() As String
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.ZahlweiseColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zahlweise in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledauerspendenliste.ZahlweiseColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Property Erste_Zahlung() As Date
            Get
                Try
                    Return CType(Me(Me.tabledauerspendenliste.Erste_ZahlungColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Erste Zahlung in Tabelle dauerspendenliste ist DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledauerspendenliste.Erste_ZahlungColumn) = value
            End Set
        End Property

    End Class

End Class
