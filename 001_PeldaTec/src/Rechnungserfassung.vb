Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Devart.Data.MySql
''' <summary>
''' Form for entering the positions of one invoice or offer. Rows are selected by KontaktID plus
''' RENR, or by ANR when MainForm1.AktReNr is "0". Every add, date change or repricing writes
''' straight to the database and then reloads the grid.
''' </summary>
Public Class Rechnungserfassung
    ''' <summary>
    ''' Helper whose feldreadMySQL, UID_DataGridView2MySQL, ExecSQLSQLMySql and load methods the
    ''' handlers below call. A non-empty message returned by these calls is shown to the user and
    ''' stops the handler.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Opened once in the Load handler and released in the Disposed handler. The grid loads and the
    ''' article list load share it.
    ''' </summary>
    Dim oleConn1 As MySqlConnection
    Dim strSQL4 As String
    Dim strSQL1 As String
    Dim DS_Counttext1 As String
    ''' <summary>
    ''' The adapter, data set, table and command builder are passed together to each
    ''' Load_RadDatagridMySql call. dataTable1 holds the rows of the current document, and its row
    ''' count drives position numbering in Hinzu.
    ''' </summary>
    Dim dtCmd1 As New MySqlDataAdapter
    Dim dtSet1 As New DataSet
    Dim dataTable1 As New DataTable
    Dim cbldr1 As New MySqlCommandBuilder
    ''' <summary>
    ''' Indexed 0..50 by 0..2, each row holds a column name, a default value as text and a .NET type
    ''' name. Load fills rows 0 to 19, and the whole array is handed to every UID_DataGridView2MySQL
    ''' call.
    ''' </summary>
    Dim defaultdata(50, 2) As String
    ''' <summary>
    ''' Last date written to the database. The date picker's LostFocus handler compares against it,
    ''' so an unchanged date causes no update.
    ''' </summary>
    Dim datumAlt As Date
    ''' <summary>
    ''' RID holds the grid row index that Hinzu uses as anchor when inserting between rows. Textfeld
    ''' and Textfeld1 carry the two article texts into the edit dialog and back.
    ''' </summary>
    Public ID As Integer,RID As Integer, Textfeld As String, Textfeld1 As String

    Public Sub New()
        InitializeComponent()
        ' CellFormatting has no Handles clause, so it is attached here once the designer controls
        ' exist.
        AddHandler DataGridView1.CellFormatting, AddressOf DataGridView1_CellFormatting
    End Sub

    ''' <summary>
    ''' Doubles each backslash and single quote so the text can sit between single quotes in a MySQL
    ''' string literal. For example, it's becomes it''s and a\b becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal wert As String) As String
        Return Replace(Replace(wert, "\", "\\"), "'", "''")
    End Function

    Private Sub Rechnungserfassung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fills the typed rechnungen table before the grid is bound to RechnungenBindingSource
        ' further down.
        Me.RechnungenTableAdapter1.Fill(Me.PeldatecDataSet11.rechnungen)
        Dim Ansp As String
        Dim fntSize11 As New Font("Segoe UI Semibold", 11.25)
        ' Sets the picker's start value and the baseline for datumAlt, so leaving the picker
        ' without changing it writes nothing.
        RadDateTimePicker1.Value = Now
        datumAlt = RadDateTimePicker1.Value.Date
        ' Every cell is blanked first, so rows 20 to 50 hold empty strings rather than Nothing.
        For i As Integer = 0 To 50
            For y As Integer = 0 To 2
                defaultdata(i, y) = ""
            Next
        Next

        ' Each default row names one Rechnungen column, its value as text and its type name.
        ' Numeric defaults use a comma decimal separator, and KontaktID defaults to the current
        ' contact.
        defaultdata(0, 0) = "id"
        defaultdata(0, 1) = "0"
        defaultdata(0, 2) = "System.Int32"

        defaultdata(1, 0) = "KontaktID"
        defaultdata(1, 1) = MainForm1.KontaktNr
        defaultdata(1, 2) = "System.Int32"

        defaultdata(2, 0) = "MGLNr"
        defaultdata(2, 1) = "0"
        defaultdata(2, 2) = "System.Int32"

        defaultdata(3, 0) = "RENR"
        defaultdata(3, 1) = "0"
        defaultdata(3, 2) = "System.Int32"

        defaultdata(4, 0) = "ANR"
        defaultdata(4, 1) = "0"
        defaultdata(4, 2) = "System.Int32"

        defaultdata(5, 0) = "PosNR"
        defaultdata(5, 1) = "0"
        defaultdata(5, 2) = "System.Int32"

        defaultdata(6, 0) = "Artikel-Nr"
        defaultdata(6, 1) = ""
        defaultdata(6, 2) = "System.String"

        defaultdata(7, 0) = "Datum"
        ' Now is stored here as text, converted by the current culture.
        defaultdata(7, 1) = Now
        defaultdata(7, 2) = "System.DateTime"

        defaultdata(8, 0) = "Projekt"
        defaultdata(8, 1) = ""
        defaultdata(8, 2) = "System.String"

        defaultdata(9, 0) = "Artikeltext"
        defaultdata(9, 1) = ""
        defaultdata(9, 2) = "System.String"

        defaultdata(10, 0) = "Artikeltext2"
        defaultdata(10, 1) = ""
        defaultdata(10, 2) = "System.String"

        defaultdata(11, 0) = "Einheit"
        defaultdata(11, 1) = ""
        defaultdata(11, 2) = "System.String"

        defaultdata(12, 0) = "Anzahl"
        defaultdata(12, 1) = "0,00"
        defaultdata(12, 2) = "System.Single"

        defaultdata(13, 0) = "Einzelpreis"
        defaultdata(13, 1) = "0,0000"
        defaultdata(13, 2) = "System.Single"

        defaultdata(14, 0) = "MWST"
        defaultdata(14, 1) = "0,0000"
        defaultdata(14, 2) = "System.Single"

        defaultdata(15, 0) = "Nettobetrag"
        defaultdata(15, 1) = "0,0000"
        defaultdata(15, 2) = "System.Single"

        defaultdata(16, 0) = "Bruttobetrag"
        defaultdata(16, 1) = "0,0000"
        defaultdata(16, 2) = "System.Single"


        defaultdata(17, 0) = "Preisgruppe"
        defaultdata(17, 1) = ""
        defaultdata(17, 2) = "System.String"



        defaultdata(18, 0) = "Bezahlt"
        defaultdata(18, 1) = "0"
        defaultdata(18, 2) = "System.Boolean"


        defaultdata(19, 0) = "Bezahlt_am"
        ' Bezahlt_am is the only entry whose default value is Nothing instead of text.
        defaultdata(19, 1) = Nothing
        defaultdata(19, 2) = "System.DateTime"


        oleConn1 = Nothing
        ' The settings connection string carries placeholder tokens. They are replaced in turn by
        ' the login form's server name, database name, port and password before the connection is
        ' opened.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.MySettings.Default.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()

        Me.DataGridView1.DataSource = RechnungenBindingSource

        ' AktReNr "0" means there is no invoice number yet, so the offer number is shown instead.
        ' The same RENR-or-ANR choice selects the rows in every query of this form.
        RENR.Text = MainForm1.AktReNr
        If MainForm1.AktReNr = "0" Then
            RENR.Text = MainForm1.AktANr
        End If
        RENR.Refresh()

        RadLabel8.Text = MainForm1.KontaktNr
        RadLabel8.Refresh()
        ' The contact's CuraPatNr goes into RadLabel9, which later supplies MGLNr_alt for each
        ' inserted row.
        RadLabel9.Text = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "CuraPatNr")
        RadLabel9.Refresh()
        If MainForm1.AktReNr <> "0" Then
            ' The column argument carries the extra condition "KontaktID=... AND RENR". The
            ' project name is therefore read from Rechnungsliste for this contact and document
            ' number.
            RadTextBoxControl2.Text = oDBClasses.feldreadMySQL("Rechnungsliste", "KontaktID=" & MainForm1.KontaktNr & " AND RENR", Trim(MainForm1.AktReNr), "Projekt")
            RadTextBoxControl2.Refresh()
        Else
            RadTextBoxControl2.Text = oDBClasses.feldreadMySQL("Rechnungsliste", "KontaktID=" & MainForm1.KontaktNr & " AND RENR", Trim(MainForm1.AktANr), "Projekt")
            RadTextBoxControl2.Refresh()
        End If

        ArtHinzu.ButtonElement.ToolTipText = "Artikel hinzufügen oder 'Ctrl + V' hinter der ausgewählter Tabellenposition"
        ' The display name is first name plus surname. If both are blank, the company and its
        ' addition are used on two lines instead.
        Ansp = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Vorname") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Name")
        If Trim(Ansp) = "" Then
            Ansp = oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma") & vbCrLf & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Firma_Zusatz")
        End If
        RadLabel5.Text = Ansp & ", " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "PLZ") & " " & oDBClasses.feldreadMySQL("Kontaktliste", "id", MainForm1.KontaktNr, "Ort")
        RadLabel5.Refresh()


        ' Cleared before the load, which leaves the record-count text that Label1 shows.
        DS_Counttext1 = ""
        If MainForm1.AktReNr <> "0" Then
            strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr) & " ORDER BY PosNR"
        Else
            strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND ANR=" & Trim(MainForm1.AktANr) & " ORDER BY PosNR"
        End If

        Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)

        ' The document date label comes from the first position's Datum, cut to ten characters.
        ' With no positions yet, it takes the first ten characters of the current date and time as
        ' text. Hinzu writes this label into every new row, so all positions share one date.
        If dataTable1.Rows.Count = 0 Then
            RadLabel10.Text = Strings.Left(Now, 10)
        Else
            RadLabel10.Text = Strings.Left(Trim(dataTable1.Rows(0).Item("Datum").ToString), 10)
        End If

        ' For these two licence names, the member/non-member choice is hidden and the technical
        ' columns are hidden in the grid.
        If UCase(MainForm1.Lizname) = "RENVEREL" Or UCase(MainForm1.Lizname) = "BDPFAKT" Then
            RadDropDownList1.Visible = False
            RadLabel6.Visible = False
            RadLabel3.Text = "Rechnung/Angebot Nr."
            RadLabel3.Location = New Point(594, 39)
            RadLabel3.Refresh()
            RadDropDownList1.Refresh()
            RadLabel6.Refresh()

            ' RadLabel9 is forced to "0" here, so new rows get MGLNr_alt 0 under these licences.
            RadLabel9.Text = "0"
            RadLabel9.Refresh()

            RadLabel4.Text = ""
            RadLabel4.Refresh()
            RadLabel9.Visible = False
            RadLabel4.Visible = False

            DataGridView1.Columns("id").IsVisible = False
            DataGridView1.Columns("KontaktID").IsVisible = False
            DataGridView1.Columns("MGLNr_alt").IsVisible = False
            DataGridView1.Columns("RENR").IsVisible = False
            DataGridView1.Columns("Datum").IsVisible = False
            DataGridView1.Columns("MWST").IsVisible = False
            DataGridView1.Columns("Preisgruppe").IsVisible = False
            DataGridView1.Columns("Einheit").IsVisible = False
            DataGridView1.Columns("Artikeltext").Width = 373
            DataGridView1.Columns("Artikeltext2").Width = 373
            DataGridView1.Columns("Artikeltext").WrapText = True
            DataGridView1.Columns("Artikeltext2").WrapText = True
            DataGridView1.Columns("Bezahlt").IsVisible = False
            DataGridView1.Columns("Bezahlt_am").IsVisible = False
            DataGridView1.Columns("ANR").IsVisible = False
            DataGridView1.Columns("Projekt").IsVisible = False
            DataGridView1.Columns("Nettobetrag").ReadOnly = True
            DataGridView1.TableElement.RowHeight = 20
            ' With exactly 20 data columns (indices 0 to 19), the edit column lands at index 20
            ' and the paste column at 21. These are the indices CommandCellClick checks.
            If DataGridView1.Columns.Count = 20 Then

                Dim gcc As New GridViewCommandColumn("Bearb") With {
                    .UseDefaultText = True
                }
                gcc.UseDefaultText = True
                gcc.DefaultText = ""
                gcc.ImageAlignment = ContentAlignment.MiddleCenter
                gcc.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
                gcc.TextAlignment = ContentAlignment.MiddleCenter
                gcc.ImageAlignment = ContentAlignment.MiddleCenter
                gcc.ImageLayout = ImageLayout.Center
                gcc.Width = 45
                DataGridView1.MasterTemplate.Columns.Add(gcc)

                Dim gcc2 As New GridViewCommandColumn("Einfg") With {
                    .UseDefaultText = True
                }
                gcc2.UseDefaultText = True
                gcc2.DefaultText = ""
                gcc2.ImageAlignment = ContentAlignment.MiddleCenter
                gcc2.Image = Image.FromFile(Application.StartupPath & "/images/clipboard_paste.png")
                gcc2.TextAlignment = ContentAlignment.MiddleCenter
                gcc2.ImageAlignment = ContentAlignment.MiddleCenter
                gcc2.ImageLayout = ImageLayout.Center
                gcc2.Width = 40
                DataGridView1.MasterTemplate.Columns.Add(gcc2)
            End If
        End If

        DataGridView1.Refresh()
        RadLabel10.Refresh()

        Label1.Text = DS_Counttext1
        Label1.Refresh()


        ' The licence here is read from Konfiguration, not from MainForm1.Lizname. Under RENVEREL,
        ' the list text adds the sales price with a comma decimal, the manufacturer and the
        ' product group; otherwise it shows only number and names. In both variants, Artikelname_2
        ' is appended only when it is not NULL.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) = "RENVEREL" Then
            strSQL4 = "Select ArtNr, " & "case When Artikelname_2 is not Null then " & "Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(Concat(LTRIM_ORACLE(RTRIM_ORACLE(cast(ArtNr as CHAR))),' - '),REPLACE(LTRIM_ORACLE(RTRIM_ORACLE(`VK-Preis`)),'.',',')),' € / '),LTRIM_ORACLE(RTRIM_ORACLE(Hersteller))),' | '),Artikelname),' | '),Artikelname_2),' | '),Produktgruppe) " & "ELSE " & "Concat(Concat(CONCAT(CONCAT(CONCAT(CONCAT(LTRIM_ORACLE(RTRIM_ORACLE(cast(ArtNr as CHAR))),' - '),REPLACE(LTRIM_ORACLE(RTRIM_ORACLE(`VK-Preis`)),'.',',')),' € / '),Artikelname),' | '),Produktgruppe) " & "end " & "AS ArtCode FROM Artikel ORDER BY ArtNr,Artikelname"
        Else
            strSQL4 = "SELECT ArtNr, " & "case When Artikelname_2 is not Null then " & "Concat(Concat(Concat(Concat(LTRIM_ORACLE(RTRIM_ORACLE(cast(ArtNr as CHAR))),' - '),Artikelname),' | '),Artikelname_2) " & "else " & "Concat(Concat(LTRIM_ORACLE(RTRIM_ORACLE(cast(ArtNr as CHAR))),' - '),Artikelname) " & "end " & "AS ArtCode FROM Artikel ORDER BY ArtNr,Artikelname"
        End If

        ' ArtCode is the shown text and ArtNr the value, so SelectedValue is the article number
        ' that Hinzu looks up.
        Call oDBClasses.Load_ComboboxMySQL(strSQL4, Artikel_Nr, oleConn1, "ArtCode", "ArtNr")
        ' Contains mode lets typing match anywhere in the combined text, such as a name or product
        ' group, not just the leading article number.
        Artikel_Nr.DropDownListElement.AutoCompleteSuggest.SuggestMode = SuggestMode.Contains
        Artikel_Nr.DropDownListElement.ItemHeight = 30
        ' Nothing is preselected; Hinzu falls back to the first entry if the index is still -1.
        Artikel_Nr.SelectedIndex = -1
        Artikel_Nr.Text = "--- Auswahl ---"

        Artikel_Nr.ListElement.ItemHeight = 30
        Artikel_Nr.DropDownListElement.AutoCompleteSuggest.DropDownList.ListElement.ItemHeight = 30
        Artikel_Nr.DropDownListElement.AutoCompleteSuggest.DropDownList.AutoSize = False
        Artikel_Nr.DropDownListElement.DropDownWidth = 1000

        Artikel_Nr.DropDownListElement.DropDownHeight = 450

        Artikel_Nr.EnableAlternatingItemColor = True
        RadDropDownList1.SelectedIndex = -1
        ' An "aktiv" membership status preselects the first entry, and any other status the
        ' second. Hinzu later reads the selected item's text and uses member prices only when it
        ' is "Mitglied".
        If oDBClasses.feldreadMySQL("Mitgliedsbeitraege", "KontaktID", "'" & MainForm1.KontaktNr & "'", "Status") = "aktiv" Then
            RadDropDownList1.Items(0).Selected = True
        Else
            RadDropDownList1.Items(1).Selected = True
        End If
        RadDropDownList1.Refresh()

        ' Repricing works on ANR only, so its button is hidden once an invoice number exists.
        If MainForm1.AktReNr <> 0 Then
            RadButton1.Visible = False
        End If

        ' When no offer number was passed in, it is taken from the loaded rows. This gives the
        ' repricing button and later ANR queries a number to use.
        If MainForm1.AktANr = 0 AndAlso dataTable1.Rows.Count > 0 Then
            MainForm1.AktANr = dataTable1.Rows(0).Item("ANR")
        End If

    End Sub

    Private Sub Artikel_Nr_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles Artikel_Nr.SelectedIndexChanged

        '       https://www.c-sharpcorner.com/blogs/auto-complete-combobox-in-c-sharp1

        If Not IsNothing(Artikel_Nr.SelectedValue) Then

            ' The lookup is skipped while SelectedValue's text is a DataRowView type name rather
            ' than an article number. Otherwise the chosen article's technical data is shown in
            ' RadTextBoxControl1.
            If InStr(Artikel_Nr.SelectedValue.ToString, "System.Data.DataRowView") = 0 Then
                RadTextBoxControl1.Text = oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "Tech_Daten")
            End If
        Else
            RadTextBoxControl1.Text = ""
        End If
    End Sub

    Private Sub DataGridView1_CellEditorInitialized(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles DataGridView1.CellEditorInitialized
        Try
            ' DirectCast raises for editors that are not text editors, and the empty Catch then
            ' leaves those editors unchanged.
            Dim editor As RadTextBoxEditor = DirectCast(e.ActiveEditor, RadTextBoxEditor)
            If editor IsNot Nothing Then
                editor.Multiline = True
            End If
            ' The header text is matched case-insensitively; both article text columns are capped
            ' at 255 characters.
            If UCase(e.Column.HeaderText) = "ARTIKELTEXT" Or UCase(e.Column.HeaderText) = "ARTIKELTEXT2" Then
                editor.MaxLength = 255
            End If
        Catch
        End Try
    End Sub

    ' https://docs.telerik.com/devtools/winforms/gridview/data-operations/notifications
    Private Sub DataGridView1_RowsChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCollectionChangedEventArgs) Handles DataGridView1.RowsChanged
        ' Only value changes of existing rows are handled; additions and removals pass through
        ' untouched.
        If e.Action = Telerik.WinControls.Data.NotifyCollectionChangedAction.ItemChanged Then
            If e.PropertyName = "Anzahl" Or e.PropertyName = "Einzelpreis" Or e.PropertyName = "MWST" Then
                ' Recomputed on the current row: Nettobetrag = Anzahl × Einzelpreis, and
                ' Bruttobetrag = Netto + Netto × MWST / 100. For example, 2 × 12.50 = 25.00 net,
                ' and 25.00 + 25.00 × 19 / 100 = 29.75 gross.
                DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Nettobetrag").Value = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Anzahl").Value * DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Einzelpreis").Value
                DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Bruttobetrag").Value = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Nettobetrag").Value + (DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("Nettobetrag").Value * DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("MWST").Value) / 100.0
                DataGridView1.Refresh()
            End If

            ' After a position number is edited, the grid is saved first and then reloaded so
            ' ORDER BY PosNR shows the new order. A non-empty save message stops before the
            ' reload.
            If e.PropertyName = "PosNR" Then
                Dim valid As String
                If MainForm1.AktReNr <> "0" Then
                    valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "RENR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
                Else
                    valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "ANR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
                End If
                If valid <> "" Then
                    RadMessageBox.Show(valid, "Information")
                    Cursor = Cursors.Default
                    Exit Sub
                End If
                If MainForm1.AktReNr <> "0" Then
                    strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr) & " ORDER BY PosNR"
                Else
                    strSQL1 = "SELECT * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " AND ANR=" & Trim(MainForm1.AktANr) & " ORDER BY PosNR"
                End If

                Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)
                DataGridView1.Refresh()
            End If
        End If

    End Sub


    ' Ermöglicht Konfiguration der Lokalisierung der Datumsprache im Editor (Heute/Löschen)

    ' https://www.telerik.com/forums/radcalendar-localization-not-working-in-grid-date-picker-editor?typo=1

    Private Sub GridView_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Only date editors are touched; for them the calendar's Today and Clear buttons get
        ' German captions.
        Dim editor As RadDateTimeEditor = TryCast(DataGridView1.ActiveEditor, RadDateTimeEditor)

        If editor IsNot Nothing Then
            Dim element As RadDateTimeEditorElement = TryCast(editor.EditorElement, RadDateTimeEditorElement)
            Dim behavior As RadDateTimePickerCalendar = TryCast(element.GetCurrentBehavior(), RadDateTimePickerCalendar)
            Dim cal As RadCalendar = behavior.Calendar
            cal.TodayButton.Text = "Heute"
            cal.ClearButton.Text = "Löschen"
        End If
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Grid conversion errors, such as text typed into a numeric cell, are swallowed instead of
        ' raised.
        e.ThrowException = False
    End Sub
    Private Sub DataGridView1_RowValidating(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.RowValidatingEventArgs) Handles DataGridView1.RowValidating
        ' Ends any active cell edit before the row is left, so the typed value reaches the bound
        ' row.
        DataGridView1.EndEdit()
    End Sub

    Private Sub RadMenuItem1_Click(sender As Object, e As EventArgs) Handles RadMenuItem1.Click

        Dim valid As String

        ' Saves the grid rows keyed by RENR or ANR. The form is disposed only when the save
        ' returns no message; otherwise it stays open and shows the message.
        If MainForm1.AktReNr <> "0" Then
            valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "RENR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        Else
            valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "ANR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        End If
        If valid <> "" Then
            RadMessageBox.Show(valid, "Information")
            Cursor = Cursors.Default
        Else
            Dispose()
        End If
    End Sub

    Private Sub ArtHinzu_Click(sender As Object, e As EventArgs) Handles ArtHinzu.Click

        ' A project name is required before adding articles this way. Ctrl+V and the paste column
        ' call Hinzu without this check.
        If Trim(RadTextBoxControl2.Text) = "" Then
            RadMessageBox.Show("Bitte zuerst ein 'Projekt' eingeben!", "Information")
            RadTextBoxControl2.Focus()
            Exit Sub
        End If
        Call Hinzu(sender, e, False)

    End Sub

    ''' <summary>
    ''' Adds one article, either at the end or between rows when posins is True, plus its active
    ''' bundle components, then reloads and selects the new row. Pending grid edits are saved first,
    ''' because the reload replaces dataTable1.
    ''' </summary>
    Private Sub Hinzu(sender As Object, e As EventArgs, posins As Boolean)

        Dim valid As String, sql As String, mgl As String, anew As String, bnew As String, mgln As String, sql2 As String, artnr As String
        Dim optart As Double, unitcost As Double, retail As Double, memretail As Double, mwst As Double, netto As Double, brutto As Double, ds As DataSet, i As Integer, posNummer As Integer
        Dim anzahl As Double
        Dim dt As New DataTable

        If MainForm1.AktReNr <> "0" Then
            valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "RENR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        Else
            valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "ANR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        End If
        If valid <> "" Then
            RadMessageBox.Show(valid, "Information")
            Cursor = Cursors.Default
            Exit Sub
        End If

        DS_Counttext1 = ""
        ' mgl decides both the price used and the Preisgruppe text written, which is 'MGL' or
        ' empty.
        If RadDropDownList1.SelectedItem.Text = "Mitglied" Then
            mgl = "MGL"
        Else
            mgl = ""
        End If
        ' With nothing chosen, the first article in the list is used.
        If Artikel_Nr.SelectedIndex = -1 Then
            Artikel_Nr.SelectedIndex = 0
        End If

        ' Each price field is read once to test for empty and once more to convert; an empty field
        ' counts as 0.
        If oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "EK-Preis") <> "" Then
            unitcost = oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "EK-Preis")
        Else
            unitcost = 0
        End If

        If oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "VK-Preis") <> "" Then
            retail = oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "VK-Preis")
        Else
            retail = 0
        End If

        If oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "VK-Preis_MGL") <> "" Then
            memretail = oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "VK-Preis_MGL")
        Else
            memretail = 0
        End If

        If oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "MWST") <> "" Then
            mwst = oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "MWST")
        Else
            mwst = 0
        End If

        ' Einheit is copied as text without an empty check.
        anew = oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "Einheit")

        ' Members get VK-Preis_MGL, everyone else VK-Preis.
        If mgl = "MGL" Then
            optart = memretail
        Else
            optart = retail
        End If

        ' The quantity is checked only after the price lookups; a non-numeric entry aborts before
        ' anything is written.
        If Not IsNumeric(Trim(Menge.Text)) Then
            RadMessageBox.Show("Bitte eine gültige Menge eingeben!", "Information")
            Exit Sub
        End If
        anzahl = Trim(Menge.Text)
        ' For example, quantity 3 at price 10 with MWST 7 gives netto 30 and brutto 30 + 30 × 7 /
        ' 100 = 32.10.
        netto = optart * anzahl
        brutto = netto + (netto * mwst / 100)

        ' Appended rows get (row count + 1) × 10000, so 3 rows give 40000. Inserting takes the
        ' midpoint between the current row and the row at RID + 1, so 20000 and 30000 give 25000.
        ' A value typed into PosNR overrides both.
        If PosNR.Text = "" Then
            If posins = True Then '   Zeile einfügen nach markierter Zeile
                Try
                    posNummer = (DataGridView1.CurrentRow.Cells("PosNr").Value + DataGridView1.Rows(RID + 1).Cells("PosNr").Value) / 2
                Catch
                    posNummer = (dataTable1.Rows.Count + 1) * 10000 '   Zeile hinzufügen
                End Try
            Else    '   Zeile hinzufügen
                posNummer = (dataTable1.Rows.Count + 1) * 10000
            End If
        Else    '   aus Scrolllistenposition ermitteln
            posNummer = PosNR.Text
        End If
        ' Numbers are turned into text by the current culture and commas swapped for dots, so 1,5
        ' becomes 1.5. Both RENR and ANR are written from MainForm1, Bezahlt is 0 and Bezahlt_am
        ' is NULL.
        sql = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Projekt,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am) " & "VALUES(" & MainForm1.KontaktNr & ",'" & SqlText(RadLabel9.Text) & "'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & posNummer & ",'" & Artikel_Nr.SelectedValue & "','" & oDBClasses.Datum_english(RadLabel10.Text) & "','" & SqlText(Trim(RadTextBoxControl2.Text)) & "','" & SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "Artikelname")) & "','" & SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", Artikel_Nr.SelectedValue, "Artikelname_2")) & "','" & SqlText(anew) & "'," & Replace(anzahl, ",", ".") & "," & Replace(optart, ",", ".") & "," & Replace(mwst, ",", ".") & "," & Replace(netto, ",", ".") & "," & Replace(brutto, ",", ".") & ",'" & mgl & "',0,Null)"
        valid = oDBClasses.ExecSQLSQLMySql(sql)

        If valid <> "" Then
            RadMessageBox.Show(valid, "Information")
            Cursor = Cursors.Default
            Exit Sub
        End If

        'Load Bundle Array 
        sql2 = "Select * from Bundles where BundleNr='" & Artikel_Nr.SelectedValue & "' AND Status='aktiv'"
        ds = New DataSet
        ' Only bundles whose BundleNr is the chosen article and whose status is 'aktiv' add
        ' component rows.
        oDBClasses.Load_DatasetMySQL(sql2, ds)
        ' With no table or no rows, control jumps straight to the reload.
        If ds.Tables.Count = 0 Then
            GoTo Auswahl
        End If
        dt = ds.Tables(0)
        i = dt.Rows.Count
        If dt.Rows.Count = 0 Then
            GoTo Auswahl
        End If
        ' anz steps through 10, 30, 40, 50 and so on; 20 is skipped because the first pass uses
        ' two slots. With base P, the header gets P+10, the first component P+20, and the next
        ' ones P+30, P+40 and so on.
        Dim anz As Integer = 0
        For Each dr As DataRow In dt.Rows
            anz = anz + 10
            If anz = 20 Then anz = 30
            artnr = dr("BundleArtikel").ToString
            If RadDropDownList1.SelectedItem.Text = "Mitglied" Then
                mgl = "MGL"
            Else
                mgl = ""
            End If
            If oDBClasses.feldreadMySQL("Artikel", "ArtNr", artnr, "MWST") <> "" Then
                mwst = oDBClasses.feldreadMySQL("Artikel", "ArtNr", artnr, "MWST")
            Else
                mwst = 0
            End If

            anew = oDBClasses.feldreadMySQL("Artikel", "ArtNr", artnr, "Einheit")

            ' dataTable1 is not reloaded inside the loop, so the base P is the same value the main
            ' article received.
            If PosNR.Text = "" Then
                If posins = True Then
                    Try
                        posNummer = (DataGridView1.CurrentRow.Cells("PosNr").Value + DataGridView1.Rows(RID + 1).Cells("PosNr").Value) / 2
                    Catch
                        posNummer = (dataTable1.Rows.Count + 1) * 10000
                    End Try
                Else
                    posNummer = (dataTable1.Rows.Count + 1) * 10000
                End If
            Else
                posNummer = PosNR.Text
            End If

            ' On the first pass only, a priceless header row is inserted with Artikel-Nr '0' and
            ' the text "bestehend aus:" above a dashed line.
            If anz = 10 Then
                posNummer = posNummer + anz
                sql = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Projekt,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am) " & "VALUES(" & MainForm1.KontaktNr & ",'" & SqlText(RadLabel9.Text) & "'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & posNummer & ",'0','" & oDBClasses.Datum_english(RadLabel10.Text) & "','" & SqlText(Trim(RadTextBoxControl2.Text)) & "','bestehend aus: " & vbLf & "---------------------------','','" & SqlText(anew) & "'," & Replace(anzahl, ",", ".") & ",0.0," & Replace(mwst, ",", ".") & ",0.0,0.0,'" & mgl & "',0,Null)"
                valid = oDBClasses.ExecSQLSQLMySql(sql)

                If valid <> "" Then
                    RadMessageBox.Show(valid, "Information")
                    Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            ' On the first pass this second addition moves the component from P+10 to P+20.
            posNummer = posNummer + anz

            ' Components carry the main article's quantity, an "x " prefix on the name and zero
            ' prices; MWST and Einheit come from the component article itself.
            sql = "INSERT RECHNUNGEN (KontaktID,MGLNr_alt,RENR,ANR,PosNR,`Artikel-Nr`,Datum,Projekt,Artikeltext,Artikeltext2,Einheit,Anzahl,Einzelpreis,MWST,Nettobetrag,Bruttobetrag,Preisgruppe,Bezahlt,Bezahlt_am) " & "VALUES(" & MainForm1.KontaktNr & ",'" & SqlText(RadLabel9.Text) & "'," & MainForm1.AktReNr & "," & MainForm1.AktANr & "," & posNummer & ",'" & artnr & "','" & oDBClasses.Datum_english(RadLabel10.Text) & "','" & SqlText(Trim(RadTextBoxControl2.Text)) & "','x " & SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", artnr, "Artikelname")) & "','" & SqlText(oDBClasses.feldreadMySQL("Artikel", "ArtNr", artnr, "Artikelname_2")) & "','" & SqlText(anew) & "'," & Replace(anzahl, ",", ".") & ",0.0," & Replace(mwst, ",", ".") & ",0.0,0.0,'" & mgl & "',0,Null)"
            valid = oDBClasses.ExecSQLSQLMySql(sql)

            If valid <> "" Then
                RadMessageBox.Show(valid, "Information")
                Cursor = Cursors.Default
                Exit Sub
            End If

        Next

' Common exit: reloads the rows, resets the date label and selects the row holding the last
' position number written. For a bundle, that is its last component.
Auswahl:
        If MainForm1.AktReNr <> "0" Then
            strSQL1 = "Select * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " And RENR=" & Trim(MainForm1.AktReNr) & " ORDER BY PosNR"
        Else
            strSQL1 = "Select * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " And ANR=" & Trim(MainForm1.AktANr) & " ORDER BY PosNR"
        End If

        Call oDBClasses.Load_RadDatagridMySql(strSQL1, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)

        If dataTable1.Rows.Count = 0 Then
            RadLabel10.Text = Strings.Left(Now, 10)
        Else
            RadLabel10.Text = Strings.Left(Trim(dataTable1.Rows(0).Item("Datum").ToString), 10)
        End If
        ' Each match clears the selection first, so at most the last matching row stays selected.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells("PosNr").Value = posNummer Then
                DataGridView1.ClearSelection()
                DataGridView1.Rows(i).IsSelected = True
            End If
        Next i

        RadLabel10.Refresh()

        Label1.Text = DS_Counttext1
        Label1.Refresh()


    End Sub

    Private Sub DataGridView1_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles DataGridView1.DataBindingComplete
        ' Every row gets a fixed height of 50 after binding, and the first row is selected.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            DataGridView1.Rows(i).Height = 50
            If i = 0 Then
                DataGridView1.Rows(0).IsSelected = True
            End If

        Next

    End Sub

 
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Ctrl+V in the grid inserts the chosen article after the current row. RID is taken from
        ' the current row before Hinzu uses it as the anchor.
        If e.KeyData = (Keys.Control Or Keys.V) Then   'Einsetzen an markierter Stelle
            If DataGridView1.CurrentRow IsNot Nothing Then RID = DataGridView1.CurrentRow.Index
            Call Hinzu(sender, e, True)
        End If
    End Sub

    ''' <summary>
    ''' Runs on LostFocus despite its name. The project name is written to every row of the current
    ''' invoice or offer for this contact.
    ''' </summary>
    Private Sub RadTextBoxControl2_TextChanged(sender As Object, e As EventArgs) Handles RadTextBoxControl2.LostFocus
        Dim sql As String, mgs As String
        sql = "UPDATE RECHNUNGEN Set PROJEKT='" & SqlText(Trim(RadTextBoxControl2.Text)) & "'"
        If MainForm1.AktReNr <> "0" Then
            sql = sql & " Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr)
        Else
            sql = sql & " Where KontaktID=" & MainForm1.KontaktNr & " AND ANR=" & Trim(MainForm1.AktANr)
        End If
        mgs = oDBClasses.ExecSQLSQLMySql(sql)
        If mgs <> "" Then
            RadMessageBox.Show(mgs, "Information")
        Else
            ' Only repaints; the grid's data is not reloaded here.
            DataGridView1.Refresh()
        End If

    End Sub

    Private Sub DataGridView1_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles DataGridView1.CommandCellClick
        ' The command columns react only under the RENVEREL licence read from Konfiguration.
        If Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt"))) = "RENVEREL" Then

            ' The column and row index are stored in the public fields. RID becomes the insert
            ' anchor if the paste column was clicked.
            ID = e.ColumnIndex.ToString()
            RID = e.RowIndex.ToString

            ' Column 20 is the edit column. The texts go out via Textfeld and Textfeld1, the modal
            ' dialog runs, and whatever the fields hold afterwards is written back to the cells.
            If ID = 20 Then
                Textfeld = DataGridView1.Rows(e.RowIndex).Cells("Artikeltext").Value.ToString
                Textfeld1 = DataGridView1.Rows(e.RowIndex).Cells("Artikeltext2").Value.ToString
                Dim cc As New GridViewEditDialog.EditForm
                cc.StartPosition = FormStartPosition.Manual
                With cc
                    ' Centres the dialog over this form. For example, a form at X 100 that is 1000
                    ' wide, with a dialog 400 wide, gives X = 100 + 500 − 200 = 400.
                    .Location = New Point(Me.Location.X + (Me.Size.Width \ 2) - (.Size.Width \ 2), Me.Location.Y + (Me.Size.Height \ 2) - (.Size.Height \ 2))
                    .ShowDialog()
                End With
                DataGridView1.Rows(e.RowIndex).Cells("Artikeltext").Value = Textfeld
                DataGridView1.Rows(e.RowIndex).Cells("Artikeltext2").Value = Textfeld1

            End If
            ' Column 21 is the paste column and inserts after the clicked row.
            If ID = 21 Then
                Call Hinzu(sender, e, True)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Runs on LostFocus despite its name, and does nothing while the date equals datumAlt.
    ''' </summary>
    Private Sub RadDateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles RadDateTimePicker1.LostFocus
        Dim sql As String, mgs As String
        Dim valid As String
        If RadDateTimePicker1.Value.Date = datumAlt Then Exit Sub
        ' The Date becomes text by the current culture; anything beyond ten characters, such as a
        ' time part, is cut off.
        RadLabel10.Text = RadDateTimePicker1.Value.Date
        If Len(RadLabel10.Text) > 10 Then
            RadLabel10.Text = Strings.Left(RadLabel10.Text, 10)
        End If
        sql = "UPDATE RECHNUNGEN Set Datum='" & oDBClasses.Datum_english(Trim(RadLabel10.Text)) & "'"
        If MainForm1.AktReNr <> "0" Then
            ' Pending grid edits are saved before the UPDATE; a save message aborts the date
            ' change.
            valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "RENR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        Else
            valid = oDBClasses.UID_DataGridView2MySQL("Rechnungen", RENR, "ANR", dataTable1, defaultdata, DS_Counttext1, "I", "id", "id")
        End If
        If valid <> "" Then
            RadMessageBox.Show(valid, "Information")
            Cursor = Cursors.Default
            Exit Sub
        End If

        If MainForm1.AktReNr <> "0" Then
            sql = sql & " Where KontaktID=" & MainForm1.KontaktNr & " AND RENR=" & Trim(MainForm1.AktReNr)
        Else
            sql = sql & " Where KontaktID=" & MainForm1.KontaktNr & " AND ANR=" & Trim(MainForm1.AktANr)
        End If
        ' On success datumAlt moves to the new date, so leaving the picker again without a change
        ' does nothing.
        mgs = oDBClasses.ExecSQLSQLMySql(sql)
        If mgs <> "" Then
            RadMessageBox.Show(mgs, "Information")
        Else
            datumAlt = RadDateTimePicker1.Value.Date
            RadMessageBox.Show("Das Datum wurde geändert!", "Information")
            DataGridView1.Refresh()
        End If

    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        Dim mgs As String, mgs2 As String, sql As String, mgl As String, ds As DataSet, response As MsgBoxResult

        ' Requires an offer number; both updates filter by ANR only, not by contact.
        If MainForm1.AktANr = 0 Then
            Exit Sub
        End If
        If RadDropDownList1.SelectedItem.Text = "Mitglied" Then
            mgl = "MGL"
        Else
            mgl = ""
        End If
        
        ' Each position with Artikel-Nr > 0 gets its Einzelpreis from Artikel, using the member or
        ' normal sales price. This excludes bundle headers, which carry '0'.
        If mgl = "MGL" Then
            sql = "UPDATE Rechnungen Set Einzelpreis=(SELECT `VK-Preis_MGL` from Artikel WHERE ArtNr=Rechnungen.`Artikel-Nr`) WHERE `Artikel-Nr` > 0 and ANR=" & MainForm1.AktANr
        Else
            sql = "UPDATE Rechnungen Set Einzelpreis=(SELECT `VK-Preis` from Artikel WHERE ArtNr=Rechnungen.`Artikel-Nr`) WHERE `Artikel-Nr` > 0 and ANR=" & MainForm1.AktANr
        End If
        mgs = oDBClasses.ExecSQLSQLMySql(sql)
        ' Then the totals: Netto = Einzelpreis × Anzahl, and Brutto is rounded to two places. For
        ' example, 12.50 × 2 at 19 gives 25.00 and 29.75.
        sql = "UPDATE Rechnungen Set Nettobetrag=Einzelpreis*Anzahl, Bruttobetrag=Round(Einzelpreis*Anzahl*((MWST/100.0)+1.0),2) WHERE `Artikel-Nr` > 0 and ANR=" & MainForm1.AktANr
        mgs2 = oDBClasses.ExecSQLSQLMySql(sql)
        ' Both statements run regardless of the first one's result. Either message is shown, and
        ' only full success reloads the grid.
        If mgs <> "" Or mgs2 <> "" Then
            RadMessageBox.Show(mgs & vbCrLf & mgs2, "Information")
        Else
            RadMessageBox.Show("Die Preise wurde aktualisiert!", "Information")
            If MainForm1.AktReNr <> "0" Then
                sql = "Select * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " And RENR=" & Trim(MainForm1.AktReNr) & " ORDER BY PosNR"
            Else
                sql = "Select * FROM Rechnungen Where KontaktID=" & MainForm1.KontaktNr & " And ANR=" & Trim(MainForm1.AktANr) & " ORDER BY PosNR"
            End If

            Call oDBClasses.Load_RadDatagridMySql(sql, DataGridView1, dataTable1, dtSet1, oleConn1, dtCmd1, DS_Counttext1, cbldr1, RechnungenBindingSource)

            If dataTable1.Rows.Count = 0 Then
                RadLabel10.Text = Strings.Left(Now, 10)
            Else
                RadLabel10.Text = Strings.Left(Trim(dataTable1.Rows(0).Item("Datum").ToString), 10)
            End If
            RadLabel10.Refresh()

            Label1.Text = DS_Counttext1
            Label1.Refresh()

        End If
    End Sub

    Private Sub Artikel_Nr_KeyDown(sender As Object, e As KeyEventArgs) Handles Artikel_Nr.KeyDown

        Dim SearchItem As String
        ' Ctrl+V is swallowed in the article list so it does not paste text there; the grid's own
        ' Ctrl+V handling does the insert.
        If e.Control AndAlso e.KeyValue = Keys.V Then
            e.Handled = True
            e.SuppressKeyPress = True
        End If


    End Sub

    Private Sub Rechnungserfassung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing on close raises Disposed, which releases the connection.
        Dispose()
    End Sub

    Private Sub Rechnungserfassung_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        ' Releases the connection opened in Load. Setting it to Nothing lets a repeated Disposed
        ' pass skip it.
        If oleConn1 IsNot Nothing Then
            oleConn1.Dispose()
            oleConn1 = Nothing
        End If
    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
