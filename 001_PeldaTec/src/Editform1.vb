Imports System.Windows.Forms
Imports Spire.Doc
Imports Spire.Doc.Documents
Imports Spire.Doc.Interface
Imports Spire.Doc.Fields
Imports Devart.Data.MySql
Imports System.Linq
Imports System.ComponentModel
''' <summary>
''' Modal form that loads one database row and builds one caption and one editor per column at run
''' time. It lays the fields out in one or two columns and saves the edited row through DBClasses
''' when the save button is pressed.
''' </summary>
Public Class Editform1

    Protected m_BlankValid As Boolean = True
    ''' <summary>
    ''' Return code handed back through ShowDialog's EnteredText. It is "J" after a save whose
    ''' update call reports no message, and "N" after the cancel button or any close without an OK
    ''' result.
    ''' </summary>
    Protected m_ReturnText As String = ""
    ''' <summary>
    ''' A new adapter is built on every Loaddata call. dtSet is created once per form instance and
    ''' receives both the schema and the row; its first table becomes dataTable1.
    ''' </summary>
    Dim dtCmd As MySqlDataAdapter
    Dim dtSet As New DataSet

    ''' <summary>
    ''' Opened in Loaddata and left open while Feld_DataBindings runs, because the KontaktID lookup
    ''' builds its command on this connection. Loaddata closes it once all editors exist.
    ''' </summary>
    Dim oleConn1 As MySqlConnection
    ''' <summary>
    ''' Holds the edited record. Its columns decide which editors are created and in which order,
    ''' and row 0 is read directly when the contact caption on the event table is filled.
    ''' </summary>
    Dim dataTable1 As New DataTable
    ''' <summary>
    ''' Shared helper used here for configuration reads (feldreadMySQL), lookup lists
    ''' (Load_DatasetMySQL), string length lookups and the final update of the record.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Every bound editor binds to this one source, so all of them show and edit the same current
    ''' row of dataTable1.
    ''' </summary>
    Dim myBindingSource As New BindingSource
    ''' <summary>
    ''' Only row 0 is written in this form: column 0 gets the slot counter after the loop and column
    ''' 1 the name of the first editor. The array is then handed by reference to the update call.
    ''' </summary>
    Private Datafields(100, 2) As String
    Dim cbldr As MySqlCommandBuilder
    ''' <summary>
    ''' Row 0 column 0 is set to "3" after the loop. Rows 1 to 3 are filled only when a
    ''' Zahlungsweise, Landesverband or Arbeitskreis drop-down is built; each names the row's
    ''' column, the lookup table and that table's column twice.
    ''' </summary>
    Dim Field_Tablebindings(100, 3) As String
    Dim defaultdata(50, 2) As String
    ''' <summary>
    ''' Declared without a type, so this is an Object array and every member access below is
    ''' late-bound. That lets one slot hold a text box, drop-down, masked box or check box; slot i
    ''' belongs to the i-th column, counting from 1.
    ''' </summary>
    Dim Textbox(25)
    ''' <summary>
    ''' Caption labels, indexed like Textbox, one per column whether or not an editor is created for
    ''' it.
    ''' </summary>
    Dim Labelbox(25) As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' Extra label placed one row under the contact drop-down on the event table. It shows the
    ''' stored contact text and is emptied once another entry is chosen.
    ''' </summary>
    Dim Labelbox1 As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' i is the 1-based slot of the current column and, after the loop, the column count plus one.
    ''' ji is 0 for the left column and 1 once i passes 11. hadd and hadd2 collect the extra height
    ''' of tall editors in the left and right column, and count1 counts drop-down change events.
    ''' </summary>
    Dim i, ii, ji, hadd, hadd2, count1 As Integer
    ''' <summary>
    ''' Kept from ShowDialog so the save handler knows which table to update.
    ''' </summary>
    Dim Tablename As String
    ''' <summary>
    ''' Entry point that rebuilds the whole form for the row whose ID equals AktID in Tabname, shows
    ''' it modally and reports back "J" or "N" in EnteredText. Aliasname supplies captions as pairs
    ''' of column name and caption. AktID is placed unquoted into the WHERE clause, so it is
    ''' expected to be the numeric ID as text.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal AktID As String, ByRef Aliasname(,) As String, ByVal Tabname As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As System.Windows.Forms.DialogResult
        m_BlankValid = BlankValid       ' Wert zwischenspeichern
        Tablename = Tabname
        ' Clearing removes every control, including those placed by the designer, so each call
        ' starts from an empty form. The counters below must be reset as well, because
        ' Feld_DataBindings positions every control from them.
        Me.Controls.Clear()
        i = 1
        hadd = 0
        hadd2 = 0
        ji = 0
        count1 = 0
        ' Because the save and cancel handlers use Handles, these fields are WithEvents, and
        ' assigning a new button moves the click wiring onto the new instance.
        Me.But_Cancel = New Telerik.WinControls.UI.RadButton
        Me.Controls.Add(Me.But_Cancel)
        But_Cancel.Name = "But_Cancel"
        But_Cancel.Text = "Abbrechen"
        ' Provisional position only; Feld_DataBindings moves both buttons below the last field
        ' once the number of rows is known.
        But_Cancel.Location = New System.Drawing.Point(227, 436)
        But_Cancel.ThemeName = "Office2019Light"
        But_Cancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
        But_Cancel.Size() = New System.Drawing.Size(100, 36)
        ' Save gets TabIndex 1 and cancel gets 2, so of the two buttons save is reached first with
        ' the tab key.
        But_Cancel.TabIndex = 2
        ' The font is set both on the button and on its first child element; the save button below
        ' repeats the same pair of steps.
        CType(But_Cancel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.But_OK = New Telerik.WinControls.UI.RadButton
        Me.Controls.Add(Me.But_OK)
        Me.But_OK.Name = "But_OK"
        But_OK.Text = "Speichern"
        Me.But_OK.Location = New System.Drawing.Point(342, 436)
        But_OK.ThemeName = "Office2019Light"
        But_OK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
        But_OK.Size() = New System.Drawing.Size(100, 36)
        But_OK.TabIndex = 1
        Me.But_OK.Focus()
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        ' Must run before the dialog is shown: it loads the row, creates all editors and sizes the
        ' form and buttons.
        Loaddata(AktID, Aliasname, Tabname)
        Me.ShowDialog()                                         ' die eigentliche Anzeige
        ' Read after the modal loop ends, by which time the button or Closing handlers have set it
        ' to "J" or "N".
        EnteredText = m_ReturnText
        Return Me.DialogResult                                  ' das Resultat liefern
    End Function
    ''' <summary>
    ''' Sets the result and the return code before disposing, so ShowDialog still sees Cancel and
    ''' "N" once the modal loop returns.
    ''' </summary>
    Private Sub But_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        m_ReturnText = "N"
        Me.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves through DBClasses and closes only when the update returns an empty text. Otherwise the
    ''' returned text is shown and the form stays open for another attempt.
    ''' </summary>
    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_OK.Click

        Dim Ret As String

        ' Textbox(1) is the editor of the first column, shrunk to zero size in Feld_DataBindings.
        ' Its bound Text is the key value and its Name the key column; Datafields and
        ' Field_Tablebindings are passed as Feld_DataBindings left them.
        Ret = oDBClasses.Update_EditformDatensatzMySQL(Me.Controls, Tablename, Datafields, Textbox(1).Text, Textbox(1).Name, False, Field_Tablebindings)
        ' An empty string counts as success, and any other text is treated as a message for the
        ' user.
        If Ret <> "" Then
            Telerik.WinControls.RadMessageBox.Show(Ret, "Information")
            ' Resets the cursor so the form is usable again after a refused save.
            Me.Cursor = Cursors.Default
        Else
            ' Result and return code are set before Dispose and Close, in the same order as the
            ' cancel handler, so ShowDialog returns OK and EnteredText "J".
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            m_ReturnText = "J"
            Me.Dispose()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Opens a connection and picks the SELECT for the table. It fills dtSet with schema and row,
    ''' points the binding source at the table and lets Feld_DataBindings create the editors while
    ''' the connection is still open.
    ''' </summary>
    Private Sub Loaddata(ByVal AktID As String, ByRef Aliasname(,) As String, ByVal Tabname As String)
        Dim cmdString As String

        ' The setting holds a template whose tokens XXX, YYY, ZZZ and PPP are replaced by the
        ' Servername, DBPeldaTecName, Port and PWRenverelMgtuser values of LoginForm1 before
        ' connecting.
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))

        oleConn1.Open()

        ' Default query: every column of the row with this ID. The branches below narrow the
        ' column list for two tables.
        cmdString = "Select * from " & Tabname & " where ID=" & AktID
        ' UCase makes this test match however the table name is cased; the Benutzerfilter test
        ' further down compares exactly.
        If UCase(Tabname) = "SONSTIGEDATEN" Then
            ' With MainForm1.Personal set, eight columns are selected, starting with ID. This
            ' column order also becomes the order of the editors on the form.
            If MainForm1.Personal = True Then
                cmdString = "Select ID,KontaktID,Geburtsdatum,`Adresse Zusatz2`, Eintrittsdatum, Austrittsdatum,Vat_id, Sonstige_Merkmale from " & Tabname & " where ID=" & AktID
            Else
                ' Otherwise the eleven-column list is used when the configured FormName or
                ' MainForm1.Lizname matches one of the listed values. If neither matches, the
                ' SELECT * from above stays.
                If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt") = "Spendenmanagement" Or MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then
                    cmdString = "Select ID,KontaktID,Geburtsdatum, `Adresse Zusatz2`,Landesverband,Arbeitskreis,Eintrittsdatum, Austrittsdatum,Vat_id, Sonstige_Merkmale,Zeitung from " & Tabname & " where ID=" & AktID
                End If
            End If

        End If

        If Tabname = "Benutzerfilter" Then
            ' In SQL, '''' is a literal holding one quote and '''''' holds two, so every quote in
            ' Filter comes back doubled. For example, a stored a='x' is read as a=''x''.
            cmdString = "Select ID,Filtername,Replace(Filter,'''','''''') as Filter,Status from Benutzerfilter where ID=" & AktID
        End If
        ' The adapter gets only the connection string, not oleConn1, so it fills through its own
        ' connection.
        dtCmd = New MySqlDataAdapter(cmdString, oleConn1.ConnectionString)
        ' The command builder is attached to the adapter, and its schema is refreshed before the
        ' adapter is used.
        cbldr = New MySqlCommandBuilder(dtCmd)
        cbldr.RefreshSchema()

        ' FillSchema runs first so the columns carry their types and MaxLength, which
        ' Feld_DataBindings uses to choose and size editors. String columns whose length stays -1,
        ' the DataColumn default, are looked up separately there.
        dtCmd.FillSchema(dtSet, SchemaType.Mapped)
        dtCmd.Fill(dtSet)

        ' Only the first table is used; it holds the rows matching the ID in the WHERE clause.
        dataTable1 = dtSet.Tables(0)

        Dim AnzString As String
        Dim DTAnzahl As Integer
        AnzString = dataTable1.Rows.Count.ToString & " Datensätze"
        DTAnzahl = dataTable1.Rows.Count
        If DTAnzahl = 0 Then
            AnzString = "keine Datensätze"
        End If
        If DTAnzahl = 1 Then
            AnzString = "1 Datensatz"
        End If
        ' The data source is set before the editors are created, so every binding added in
        ' Feld_DataBindings attaches to the loaded row.
        myBindingSource.DataSource = dataTable1

        ' Runs while oleConn1 is still open, which the contact lookup inside depends on.
        Feld_DataBindings(Datafields, Field_Tablebindings, Aliasname, Tabname, AktID)
        oleConn1.Close()

    End Sub
    ''' <summary>
    ''' Walks the columns of dataTable1 in order and, per column, creates a caption label and an
    ''' editor chosen by data type and column name. The editors are plain or multiline text boxes,
    ''' drop-downs filled from fixed lists, configuration or lookup tables, masked date boxes and
    ''' check boxes. It relies on the counters reset in ShowDialog, writes the lookup rows of
    ''' Field_Tablebindings and row 0 of Datafields, and finally places the buttons and sizes the
    ''' form.
    ''' </summary>
    Private Sub Feld_DataBindings(ByRef Datafields(,) As String, ByRef Field_Tablebindings(,) As String, ByRef Aliasname(,) As String, ByRef Tabname As String, ByRef AktID As String)
        Dim Maxlength As Integer
        Dim Edittexts As String
        Dim Editread As String
        Dim Lizname As String


        ' Licence read from the Konfiguration table into a local. It is used only in the
        ' event-table contact branch, while every other licence test uses MainForm1.Lizname.
        Lizname = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt")

        ' i is not reset here, so it counts on from the value ShowDialog set. Each pass handles
        ' exactly one column and ends by incrementing i.
        For Each datacolumn2 As DataColumn In dataTable1.Columns
            ' Because i starts at 1 and rises once per column, Columns(i - 1) is the same column
            ' as datacolumn2.
            Maxlength = dataTable1.Columns(i - 1).MaxLength
            ' A string column still reporting -1 got no length from the schema, so the helper is
            ' asked for the length by column name.
            If Maxlength = -1 And datacolumn2.DataType.ToString = "System.String" Then
                Maxlength = oDBClasses.MaxLength(datacolumn2.ColumnName)
            End If
            '
            Edittexts = ""
            ' Assumes a two-column alias array with the column name at index 0 and the caption at
            ' index 1. A (10,1) array has 22 elements, and 22 / 2 - 1 = 10, so ii runs from 0 to
            ' 10; the first match wins.
            For ii = 0 To Aliasname.Length / 2 - 1
                If Aliasname(ii, 0) = datacolumn2.ColumnName Then
                    Edittexts = Aliasname(ii, 1)
                    Exit For
                End If
            Next
            ' Without an alias, the caption is the raw column name, which the renames below may
            ' still replace.
            If Edittexts = "" Then
                Edittexts = datacolumn2.ColumnName
            End If
            ' This rename runs before the general one below, so in personal mode Vat_id ends as
            ' "Führerschein" and the later "U.St-ID." test no longer matches.
            If UCase(Tabname) = "SONSTIGEDATEN" And MainForm1.Personal = True Then
                If Edittexts = "Vat_id" Then
                    Edittexts = "Führerschein"
                End If
            End If
            ' These renames compare against the caption, not the column name, so a column whose
            ' alias already changed the text skips them.
            If UCase(Tabname) = "SONSTIGEDATEN" Then
                If Edittexts = "Sonstige_Merkmale" Then
                    Edittexts = "Sonstiges"
                End If
                If Edittexts = "Vat_id" Then
                    Edittexts = "U.St-ID."
                End If

            End If


            ' The configuration read is repeated for every column. The renames in this block apply
            ' when the FormName setting or MainForm1.Lizname matches one of the listed values.
            If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt") = "Spendenmanagement" Or MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then
                If Edittexts = "Mitgliedsart" Then
                    ' Two of the licence names keep the original caption, while the others show
                    ' "Spendenart".
                    If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Then
                        Edittexts = "Mitgliedsart"
                    Else
                        Edittexts = "Spendenart"
                    End If
                End If
                If Edittexts = "Beitrag" Then
                    Edittexts = "Betrag"
                End If
                If Edittexts = "Letzte_Zahlung" Then
                    Edittexts = "Erste Zahlung"
                End If
                If Edittexts = "Naechste_Zahlung" Then
                    Edittexts = "Nächste Zahlung"
                End If

                If Edittexts = "Zahlung_Zeitraum" Then
                    Edittexts = "Zahlweise"
                End If
                If Edittexts = "LKZ" Then
                    Edittexts = "gelöscht (J/N)"
                End If
            End If

            ' A label is created for every column, even when no editor follows for it.
            Labelbox(i) = New Telerik.WinControls.UI.RadLabel
            Me.Controls.Add(Labelbox(i))
            ' Landesverband and Arbeitskreis get generic category captions for the same licence
            ' and FormName values that select the Kategorie lookup further down.
            If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "PELDATEC" Or oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt") = "Spendenmanagement" Or MainForm1.Lizname = "BDPSPENDE" Then
                If Edittexts = "Landesverband" Then
                    Edittexts = "Kategorie 1"
                End If
                If Edittexts = "Arbeitskreis" Then
                    Edittexts = "Kategorie 2"
                End If
            End If
            Labelbox(i).Text = Edittexts
            ' Left-column labels sit at x 10 and right-column labels at x 510, and y is 37 pixels
            ' per row plus that column's extra height. For example, slot 3 on the left with hadd
            ' 47 gives y = 111 + 47 = 158, and slot 12, the first on the right, gives y = 37 +
            ' hadd2.
            If ji = 0 Then
                Labelbox(i).Location = New System.Drawing.Point(10 + ji * 500, 37 * (i - ji * 11) + hadd)
            Else
                Labelbox(i).Location = New System.Drawing.Point(10 + ji * 500, 37 * (i - ji * 11) + hadd2)
            End If
            Labelbox(i).ThemeName = "Office2019Light"
            Labelbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
            ' Labels are 130 wide and wrap, leaving room before the editors start at x 145, or 645
            ' on the right.
            Labelbox(i).Width = 130
            Labelbox(i).TextWrap = True
            Labelbox(i).Refresh()
            ' String columns get text boxes unless the column is one of the names served by a
            ' drop-down below.
            If datacolumn2.DataType.ToString = "System.String" Then
                ' And binds tighter than Or in VB. The condition therefore reads: the name is none
                ' of the nine listed, or it is Mitgliedsart inside the Mitgliedsart table, or
                ' Produktgruppe inside the Produktgruppe table. Those two tables thus edit their
                ' own name column as plain text.
                If datacolumn2.ColumnName <> "Status" _
                    And datacolumn2.ColumnName <> "MWST" _
                    And datacolumn2.ColumnName <> "Produktgruppe" _
                    And datacolumn2.ColumnName <> "Landesverband" _
                    And datacolumn2.ColumnName <> "Arbeitskreis" _
                    And datacolumn2.ColumnName <> "Zahlungsweise" _
                    And datacolumn2.ColumnName <> "Mitgliedsart" _
                    And datacolumn2.ColumnName <> "Zahlung_Zeitraum" _
                    And datacolumn2.ColumnName <> "Einheit" _
                      Or (datacolumn2.ColumnName = "Mitgliedsart" And Tabname = "Mitgliedsart") _
                      Or (datacolumn2.ColumnName = "Produktgruppe" And Tabname = "Produktgruppe") Then
                    Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                    Me.Controls.Add(Textbox(i))
                    ' The editor is named after its column; Textbox(1).Name is later read as the
                    ' key column name.
                    Textbox(i).Name = datacolumn2.ColumnName
                    If ji = 0 Then
                        Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                    Else
                        Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                    End If

                    Textbox(i).DataBindings.Clear()
                    ' A plain Binding on Text writes back when the control validates, the Binding
                    ' default, rather than on every keystroke.
                    Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                              datacolumn2.ColumnName))
                    Textbox(i).ThemeName = "Office2019Light"
                    ' Limits input to the length taken from the schema or from the helper.
                    Textbox(i).MaxLength = Maxlength
                    Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                    Textbox(i).Width = 290
                    ' The password column shows masking characters instead of its text.
                    If datacolumn2.ColumnName = "Passwort" Then
                        Textbox(i).PasswordChar = "*"c
                    End If
                    ' Medium-length columns become taller boxes. For example, MaxLength 150 gives
                    ' height 74, and the rows after it in the same column move down by 47.
                    If Maxlength >= 100 And Maxlength < 255 Then
                        Textbox(i).Multiline = True
                        Textbox(i).Height = 74
                        Textbox(i).MaxLength = Maxlength
                        Textbox(i).ScrollBars = ScrollBars.Vertical
                        If ji = 0 Then
                            hadd = hadd + 47
                        Else
                            hadd2 = hadd2 + 47
                        End If
                    End If
                    ' Long columns get height 137 and shift the following rows by 110. This test
                    ' excludes the range above, so a column matches only one of the two.
                    If Maxlength >= 255 Then
                        Textbox(i).Multiline = True
                        Textbox(i).Height = 137
                        Textbox(i).MaxLength = Maxlength
                        Textbox(i).ScrollBars = ScrollBars.Vertical
                        ' This column keeps a limit of 10240 and a fixed 350 by 100 size, while
                        ' the layout still reserves the 110 added below.
                        If datacolumn2.ColumnName = "Sonstige_Merkmale" Then
                            Textbox(i).MaxLength = 10240
                            Textbox(i).Height = 100
                            Textbox(i).Size = New Size(350, 100)
                        End If
                        If ji = 0 Then
                            hadd = hadd + 110
                        Else
                            hadd2 = hadd2 + 110
                        End If
                    End If
                    ' docpath is tested independently of the length tests, so when its length is
                    ' 255 or more both blocks add 110 and the rows below move by 220.
                    If datacolumn2.ColumnName = "docpath" Then
                        Textbox(i).Multiline = True
                        Textbox(i).Height = 137
                        Textbox(i).MaxLength = 255
                        Textbox(i).ScrollBars = ScrollBars.Vertical
                        ' The path text is masked like the password field.
                        Textbox(i).PasswordChar = "*"c
                        If ji = 0 Then
                            hadd = hadd + 110
                        Else
                            hadd2 = hadd2 + 110
                        End If
                    End If
                Else
                    ' Status offers two fixed choices. Because the binding is on Text, the
                    ' displayed word aktiv or gesperrt is what the control exchanges with the row.
                    If datacolumn2.ColumnName = "Status" Then
                        Dim itemList1 As New List(Of Item)
                        itemList1.Add(New Item(1, "aktiv"))
                        itemList1.Add(New Item(1, "gesperrt"))
                        ' Putting a different control type into the same slot works because
                        ' Textbox is late-bound.
                        Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                        Me.Controls.Add(Textbox(i))
                        ' The list is used directly as DataSource, so the entries appear in the
                        ' order they were added.
                        Textbox(i).DataSource = itemList1
                        Textbox(i).DisplayMember = "Description"
                        Textbox(i).ValueMember = "id"
                        Textbox(i).Name = datacolumn2.ColumnName
                        If ji = 0 Then
                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                        Else
                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                        End If

                        Textbox(i).DataBindings.Clear()
                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                  datacolumn2.ColumnName))
                        Textbox(i).ThemeName = "Office2019Light"
                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                        Textbox(i).Width = 150
                        ' Drop-down fonts are set on both the control and its first child element,
                        ' as for the buttons.
                        CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                    Else
                        ' The VAT choices come from two configuration entries plus a fixed zero.
                        If datacolumn2.ColumnName = "MWST" Then
                            Dim itemList2 As New List(Of Item1)
                            ' Each entry is read twice: once with commas turned into dots and
                            ' converted by CDbl for Id1, and once trimmed with " %" appended for
                            ' the caption. A stored value of 19 becomes Id1 19 and caption "19 %".
                            itemList2.Add(New Item1(CDbl(Replace(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'MWST19'", "Alias_Inhalt")), ",", ".")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'MWST19'", "Alias_Inhalt")) & " %"))
                            itemList2.Add(New Item1(CDbl(Replace(Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'MWST7'", "Alias_Inhalt")), ",", ".")), Trim(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'MWST7'", "Alias_Inhalt")) & " %"))
                            itemList2.Add(New Item1(0, "0 %"))

                            Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                            Me.Controls.Add(Textbox(i))
                            Textbox(i).DataSource = itemList2
                            Textbox(i).DisplayMember = "Description1"
                            Textbox(i).ValueMember = "Id1"
                            ' Typed text is completed from the list, and suggestions are shown
                            ' while typing.
                            Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                            Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                            Textbox(i).Name = datacolumn2.ColumnName
                            If ji = 0 Then
                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                            Else
                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                            End If

                            Textbox(i).DataBindings.Clear()
                            Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                    datacolumn2.ColumnName))
                            Textbox(i).ThemeName = "Office2019Light"
                            Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                            Textbox(i).Width = 150
                            CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                        Else
                            ' Inside the Produktgruppe table itself this column already got a
                            ' plain text box above, so the lookup applies only in other tables.
                            If datacolumn2.ColumnName = "Produktgruppe" And Tabname <> "Produktgruppe" Then
                                Dim itemList3 As New List(Of Item2)

                                Dim aktString3 As String
                                Dim dataset3 As New DataSet
                                ' Only active product groups are offered; the group name is the
                                ' item value and Beschreibung the caption.
                                aktString3 = "SELECT * FROM Produktgruppe WHERE Status='aktiv'"
                                oDBClasses.Load_DatasetMySQL(aktString3, dataset3)
                                For Each row As DataRow In dataset3.Tables(0).Rows
                                    itemList3.Add(New Item2(row("Produktgruppe").ToString(), row("Beschreibung").ToString()))
                                Next

                                Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                Me.Controls.Add(Textbox(i))
                                Textbox(i).DataSource = itemList3
                                Textbox(i).DisplayMember = "Description2"
                                Textbox(i).ValueMember = "Id2"
                                Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                Textbox(i).Name = datacolumn2.ColumnName
                                If ji = 0 Then
                                    Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                Else
                                    Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                End If

                                Textbox(i).DataBindings.Clear()
                                Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                        datacolumn2.ColumnName))
                                Textbox(i).ThemeName = "Office2019Light"
                                Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                Textbox(i).Width = 150
                                CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                            Else
                                ' Outside the Mitgliedsart table this column becomes a drop-down
                                ' whose items depend on FormName and licence.
                                If datacolumn2.ColumnName = "Mitgliedsart" And Tabname <> "Mitgliedsart" Then
                                    Dim itemList4 As New List(Of Item3)
                                    ' Here the licence comes from a configuration read rather than
                                    ' MainForm1.Lizname. When either test holds, four fixed items
                                    ' with equal value and caption are used.
                                    If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'FormName'", "Alias_Inhalt") = "Spendenmanagement" Or oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Lizenz'", "Alias_Inhalt") = "FENSADEX" Then
                                        itemList4.Add(New Item3("Bankeinzug HO-Brücke", "Bankeinzug HO-Brücke"))
                                        itemList4.Add(New Item3("Bankeinzug HO-Sirius", "Bankeinzug HO-Sirius"))
                                        itemList4.Add(New Item3("Bankeinzug KinderSAPV", "Bankeinzug KinderSAPV"))
                                        itemList4.Add(New Item3("Bankeinzug SAPV", "Bankeinzug SAPV"))
                                    Else
                                        ' For the four listed licence names the items come from a
                                        ' lookup table. For any other licence the list stays
                                        ' empty, and the drop-down is still created.
                                        If MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "TORSATEC" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then

                                            Dim aktString4 As String
                                            Dim dataset4 As New DataSet

                                            aktString4 = "SELECT * FROM Mitgliedsart WHERE Status='aktiv'"
                                            ' Two of these licence names read from Spendenart
                                            ' instead, and the loop below picks the column that
                                            ' matches the table queried.
                                            If MainForm1.Lizname = "BDPSPENDE" Or MainForm1.Lizname = "ASH" Then
                                                aktString4 = "SELECT * FROM Spendenart WHERE Status='aktiv'"
                                            End If

                                            oDBClasses.Load_DatasetMySQL(aktString4, dataset4)
                                            For Each row As DataRow In dataset4.Tables(0).Rows
                                                If MainForm1.Lizname = "BDPSPENDE" Or MainForm1.Lizname = "ASH" Then
                                                    itemList4.Add(New Item3(row("Spendenart").ToString(), row("Beschreibung").ToString()))
                                                Else
                                                    itemList4.Add(New Item3(row("Mitgliedsart").ToString(), row("Beschreibung").ToString()))
                                                End If


                                            Next
                                        End If


                                    End If
                                    ' The drop-down is 290 wide here, wider than the 150 used for
                                    ' the short fixed lists.
                                    Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                    Me.Controls.Add(Textbox(i))
                                    Textbox(i).DataSource = itemList4
                                    Textbox(i).DisplayMember = "Description3"
                                    Textbox(i).ValueMember = "Id3"
                                    Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                    Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                    Textbox(i).Name = datacolumn2.ColumnName
                                    If ji = 0 Then
                                        Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                    Else
                                        Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                    End If

                                    Textbox(i).DataBindings.Clear()
                                    Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                            datacolumn2.ColumnName))
                                    Textbox(i).ThemeName = "Office2019Light"
                                    Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                    Textbox(i).Width = 290
                                    CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                Else
                                    ' Payment periods are a fixed list of five entries with equal
                                    ' value and caption.
                                    If datacolumn2.ColumnName = "Zahlung_Zeitraum" Then
                                        Dim itemList5 As New List(Of Item4)
                                        itemList5.Add(New Item4("monatlich", "monatlich"))
                                        itemList5.Add(New Item4("zweimonatlich", "zweimonatlich"))
                                        itemList5.Add(New Item4("vierteljährlich", "vierteljährlich"))
                                        itemList5.Add(New Item4("halbjährlich", "halbjährlich"))
                                        itemList5.Add(New Item4("jährlich", "jährlich"))
                                        Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                        Me.Controls.Add(Textbox(i))
                                        Textbox(i).DataSource = itemList5
                                        Textbox(i).DisplayMember = "Description4"
                                        Textbox(i).ValueMember = "Id4"
                                        Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                        Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                        Textbox(i).Name = datacolumn2.ColumnName
                                        If ji = 0 Then
                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                        Else
                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                        End If

                                        Textbox(i).DataBindings.Clear()
                                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                datacolumn2.ColumnName))
                                        Textbox(i).ThemeName = "Office2019Light"
                                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                        Textbox(i).Width = 150
                                        CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                    Else
                                        ' Payment methods come from the active rows of
                                        ' Zahlungsmethode, using the method name as both value and
                                        ' caption.
                                        If datacolumn2.ColumnName = "Zahlungsweise" Then
                                            Dim itemList6 As New List(Of Item5)
                                            Dim aktString6 As String
                                            Dim dataset6 As New DataSet
                                            aktString6 = "SELECT * FROM Zahlungsmethode WHERE Status='aktiv'"
                                            oDBClasses.Load_DatasetMySQL(aktString6, dataset6)
                                            For Each row As DataRow In dataset6.Tables(0).Rows
                                                itemList6.Add(New Item5(row("Zahlungsmethode").ToString(), row("Zahlungsmethode").ToString()))
                                            Next

                                            Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                            Me.Controls.Add(Textbox(i))
                                            Textbox(i).DataSource = itemList6
                                            Textbox(i).DisplayMember = "Description5"
                                            Textbox(i).ValueMember = "Id5"
                                            Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                            Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                            Textbox(i).Name = datacolumn2.ColumnName
                                            If ji = 0 Then
                                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                            Else
                                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                            End If

                                            Textbox(i).DataBindings.Clear()
                                            Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                    datacolumn2.ColumnName))
                                            ' Row 1 of Field_Tablebindings records that the
                                            ' Zahlungsweise column is backed by
                                            ' Zahlungsmethode.Zahlungsmethode. This row is written
                                            ' only when the column is present.
                                            Field_Tablebindings(1, 0) = "Zahlungsweise"
                                            Field_Tablebindings(1, 1) = "Zahlungsmethode"
                                            Field_Tablebindings(1, 2) = "Zahlungsmethode"
                                            Field_Tablebindings(1, 3) = "Zahlungsmethode"
                                            Textbox(i).ThemeName = "Office2019Light"
                                            Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                            Textbox(i).Width = 290
                                            CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                        Else
                                            ' Landesverband depends on the licence: one licence
                                            ' reads Einrichtung, four others read Kategorie, and
                                            ' any other licence gets no editor here, only the
                                            ' label.
                                            If datacolumn2.ColumnName = "Landesverband" Then
                                                If MainForm1.Lizname = "TORSATEC" Then

                                                    Dim itemList7 As New List(Of Item6)

                                                    Dim aktString7 As String
                                                    Dim dataset7 As New DataSet

                                                    ' Only active Einrichtung rows whose trimmed
                                                    ' Beschreibung is 'LV' are offered, sorted by name.
                                                    aktString7 = "SELECT * FROM Einrichtung WHERE LTRIM_ORACLE(RTRIM_ORACLE(Beschreibung))='LV' and Status='aktiv' ORDER BY Name "
                                                    oDBClasses.Load_DatasetMySQL(aktString7, dataset7)
                                                    For Each row As DataRow In dataset7.Tables(0).Rows
                                                        itemList7.Add(New Item6(row("Name").ToString(), row("Name").ToString()))
                                                    Next

                                                    Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                                    Me.Controls.Add(Textbox(i))
                                                    Textbox(i).DataSource = itemList7
                                                    Textbox(i).DisplayMember = "Description6"
                                                    Textbox(i).ValueMember = "Id6"
                                                    Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                                    Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                                    Textbox(i).Name = datacolumn2.ColumnName
                                                    If ji = 0 Then
                                                        Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                                    Else
                                                        Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                                    End If

                                                    Textbox(i).DataBindings.Clear()
                                                    Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                                datacolumn2.ColumnName))
                                                    ' Row 2 of Field_Tablebindings maps Landesverband to
                                                    ' Einrichtung.Name for this licence.
                                                    Field_Tablebindings(2, 0) = "Landesverband"
                                                    Field_Tablebindings(2, 1) = "Einrichtung"
                                                    Field_Tablebindings(2, 2) = "Name"
                                                    Field_Tablebindings(2, 3) = "Name"
                                                    Textbox(i).ThemeName = "Office2019Light"
                                                    Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                                    Textbox(i).Width = 290
                                                    CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                                Else
                                                    If MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then

                                                        Dim itemList9 As New List(Of Item6)

                                                        Dim aktString9 As String
                                                        Dim dataset9 As New DataSet

                                                        ' LOCATE returns 0 when the text is absent, and
                                                        ' UPPER makes the test case-insensitive, so rows
                                                        ' whose Beschreibung contains UPLOADNAME in any
                                                        ' casing are left out. A NULL Beschreibung would
                                                        ' give NULL from LOCATE, so those rows are kept by
                                                        ' the explicit IS NULL test.
                                                        aktString9 = "SELECT * FROM Kategorie WHERE " _
                                                            & " Status='aktiv' And " _
                                                            & "(LOCATE('UPLOADNAME',UPPER(Beschreibung))=0 or Beschreibung is Null) ORDER BY Name "
                                                        oDBClasses.Load_DatasetMySQL(aktString9, dataset9)
                                                        For Each row As DataRow In dataset9.Tables(0).Rows
                                                            itemList9.Add(New Item6(row("Name").ToString(), row("Name").ToString()))
                                                        Next

                                                        Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                                        Me.Controls.Add(Textbox(i))
                                                        Textbox(i).DataSource = itemList9
                                                        Textbox(i).DisplayMember = "Description6"
                                                        Textbox(i).ValueMember = "Id6"
                                                        Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                                        Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                                        Textbox(i).Name = datacolumn2.ColumnName
                                                        If ji = 0 Then
                                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                                        Else
                                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                                        End If

                                                        Textbox(i).DataBindings.Clear()
                                                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                                    datacolumn2.ColumnName))
                                                        ' For these licences the same row 2 points at
                                                        ' Kategorie.Name instead.
                                                        Field_Tablebindings(2, 0) = "Landesverband"
                                                        Field_Tablebindings(2, 1) = "Kategorie"
                                                        Field_Tablebindings(2, 2) = "Name"
                                                        Field_Tablebindings(2, 3) = "Name"
                                                        Textbox(i).ThemeName = "Office2019Light"
                                                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                                        Textbox(i).Width = 290
                                                        CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                                    End If
                                                End If

                                            Else
                                                ' Arbeitskreis follows the same licence split as
                                                ' Landesverband, using row 3 of Field_Tablebindings.
                                                If datacolumn2.ColumnName = "Arbeitskreis" Then
                                                    If MainForm1.Lizname = "TORSATEC" Then
                                                        Dim itemList8 As New List(Of Item7)

                                                        Dim aktString8 As String
                                                        Dim dataset8 As New DataSet

                                                        ' This is the complement of the Landesverband list,
                                                        ' except that rows whose Beschreibung is NULL match
                                                        ' neither, since a NULL compared with <> is not true
                                                        ' in SQL.
                                                        aktString8 = "SELECT * FROM Einrichtung WHERE LTRIM_ORACLE(RTRIM_ORACLE(Beschreibung))<>'LV' and Status='aktiv' ORDER BY Name "
                                                        oDBClasses.Load_DatasetMySQL(aktString8, dataset8)
                                                        For Each row As DataRow In dataset8.Tables(0).Rows
                                                            itemList8.Add(New Item7(row("Name").ToString(), row("Name").ToString()))
                                                        Next

                                                        Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                                        Me.Controls.Add(Textbox(i))
                                                        Textbox(i).DataSource = itemList8
                                                        Textbox(i).DisplayMember = "Description7"
                                                        Textbox(i).ValueMember = "Id7"
                                                        Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                                        Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                                        Textbox(i).Name = datacolumn2.ColumnName
                                                        If ji = 0 Then
                                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                                        Else
                                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                                        End If

                                                        Textbox(i).DataBindings.Clear()
                                                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                                    datacolumn2.ColumnName))
                                                        Field_Tablebindings(3, 0) = "Arbeitskreis"
                                                        Field_Tablebindings(3, 1) = "Einrichtung"
                                                        Field_Tablebindings(3, 2) = "Name"
                                                        Field_Tablebindings(3, 3) = "Name"
                                                        Textbox(i).ThemeName = "Office2019Light"
                                                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                                        Textbox(i).Width = 290
                                                        CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                                    Else
                                                        If MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then

                                                            Dim itemList10 As New List(Of Item7)

                                                            Dim aktString10 As String
                                                            Dim dataset10 As New DataSet

                                                            ' Same Kategorie filter as for Landesverband, so
                                                            ' both drop-downs offer the same names.
                                                            aktString10 = "SELECT * FROM Kategorie WHERE Status='aktiv' And " _
                                                                & "(LOCATE('UPLOADNAME',UPPER(Beschreibung))=0 or Beschreibung is Null) ORDER BY Name "
                                                            oDBClasses.Load_DatasetMySQL(aktString10, dataset10)
                                                            For Each row As DataRow In dataset10.Tables(0).Rows
                                                                itemList10.Add(New Item7(row("Name").ToString(), row("Name").ToString()))
                                                            Next

                                                            Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                                            Me.Controls.Add(Textbox(i))
                                                            Textbox(i).DataSource = itemList10
                                                            Textbox(i).DisplayMember = "Description7"
                                                            Textbox(i).ValueMember = "Id7"
                                                            Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                                            Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                                            Textbox(i).Name = datacolumn2.ColumnName
                                                            If ji = 0 Then
                                                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                                            Else
                                                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                                            End If

                                                            Textbox(i).DataBindings.Clear()
                                                            Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                                        datacolumn2.ColumnName))
                                                            Field_Tablebindings(3, 0) = "Arbeitskreis"
                                                            Field_Tablebindings(3, 1) = "Kategorie"
                                                            Field_Tablebindings(3, 2) = "Name"
                                                            Field_Tablebindings(3, 3) = "Name"
                                                            Textbox(i).ThemeName = "Office2019Light"
                                                            Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                                            Textbox(i).Width = 290
                                                            CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                                        End If

                                                    End If
                                                Else
                                                    ' Units are a fixed list with upper-case values and
                                                    ' mixed-case captions. The Text binding carries the
                                                    ' caption shown.
                                                    If datacolumn2.ColumnName = "Einheit" Then
                                                        Dim itemList11 As New List(Of Item8)
                                                        itemList11.Add(New Item8("PACK", "Pack"))
                                                        itemList11.Add(New Item8("SATZ", "Satz"))
                                                        itemList11.Add(New Item8("SET", "Set"))
                                                        itemList11.Add(New Item8("STCK", "Stck"))
                                                        Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                                                        Me.Controls.Add(Textbox(i))
                                                        Textbox(i).DataSource = itemList11
                                                        Textbox(i).DisplayMember = "Description8"
                                                        Textbox(i).ValueMember = "Id8"
                                                        Textbox(i).AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                                        Textbox(i).DropDownListElement.AutoCompleteSuggest.SuggestMode = 1
                                                        Textbox(i).Name = datacolumn2.ColumnName
                                                        If ji = 0 Then
                                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                                        Else
                                                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                                        End If

                                                        Textbox(i).DataBindings.Clear()
                                                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                                                datacolumn2.ColumnName))
                                                        Textbox(i).ThemeName = "Office2019Light"
                                                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                                        Textbox(i).Width = 150
                                                        CType(Textbox(i).GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                                    Else
                                                    End If

                                                End If

                                            End If


                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If
                End If

            Else

                ' Integer columns get a plain text box 150 wide, while KontaktID is handled
                ' separately below.
                If datacolumn2.DataType.ToString = "System.Int32" Or datacolumn2.DataType.ToString = "System.Int64" Then
                    If datacolumn2.ColumnName <> "KontaktID" Then
                        Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                        Me.Controls.Add(Textbox(i))
                        Textbox(i).Name = datacolumn2.ColumnName
                        If ji = 0 Then
                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                        Else
                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                        End If

                        Textbox(i).DataBindings.Clear()
                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                  datacolumn2.ColumnName))
                        Textbox(i).ThemeName = "Office2019Light"
                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                        Textbox(i).Width = 150
                    Else
                        If datacolumn2.ColumnName = "KontaktID" Then
                            Dim itemList17 As New List(Of Item9)
                            Dim aktString17 As String
                            Dim dataset17 As New DataSet
                            ' Outside the event table the contact is taken from the calling form
                            ' and shown as unbound text. In the event table it can be chosen from
                            ' all active or blocked contacts.
                            If Tabname <> "Veranstaltungen" Then

                                Dim KontaktID As String
                                ' The ID is taken from RadTextBox22 on Kontakte and, when that is
                                ' empty, from the same box on Kontaktsingle. VB treats an empty
                                ' string as equal to Nothing in this comparison.
                                KontaktID = Trim(Kontakte.RadTextBox22.Text)
                                If KontaktID = Nothing Then
                                    KontaktID = Trim(Kontaktsingle.RadTextBox22.Text)
                                End If
                                ' For this licence the caption also carries CuraPatNr in brackets.
                                If MainForm1.Lizname = "TORSATEC" Then
                                    aktString17 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz,'(',CuraPatNr,')'))) " _
                                            & "ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME,' (',CuraPatNr,')'))) END AS KontaktCode " _
                                            & "FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') and ID=:KontaktID ORDER BY id,Name,Vorname,Firma"
                                Else
                                    ' CONCAT_WS joins the non-NULL parts with a space, so id 42
                                    ' with Firma A and Firma_Zusatz B yields "42 - A B". Without a
                                    ' firm, the text is built from Vorname and NAME instead.
                                    aktString17 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz))) " _
                                            & "ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME))) END AS KontaktCode " _
                                            & "FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') and ID=:KontaktID ORDER BY id,Name,Vorname,Firma"
                                End If

                                ' The contact ID is passed as the parameter :KontaktID on
                                ' oleConn1, which Loaddata keeps open until all editors exist.
                                Dim cmd17 As New MySqlCommand(aktString17, oleConn1)
                                cmd17.Parameters.AddWithValue("KontaktID", Trim(KontaktID))
                                Dim adapter17 As New MySqlDataAdapter(cmd17)
                                adapter17.Fill(dataset17)

                                Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                                Me.Controls.Add(Textbox(i))
                                Textbox(i).Name = datacolumn2.ColumnName
                                If ji = 0 Then
                                    Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                Else
                                    Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                End If

                                ' This text box gets no binding; it only displays the contact, so
                                ' typing in it does not reach the binding source.
                                Textbox(i).DataBindings.Clear()
                                ' With no matching active or blocked contact, the raw ID text is
                                ' shown instead.
                                If dataset17.Tables(0).Rows.Count > 0 Then
                                    Textbox(i).Text = dataset17.Tables(0).Rows(0).Item("KontaktCode").ToString()
                                End If
                                If Textbox(i).Text = "" Then
                                    Textbox(i).Text = KontaktID
                                End If
                                Textbox(i).ThemeName = "Office2019Light"
                                Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                Textbox(i).Width = 290
                            Else
                                ' The event-table branch tests the licence read from
                                ' configuration, not MainForm1.Lizname.
                                If Lizname = "TORSATEC" Then
                                    aktString17 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz,'(',CuraPatNr,')'))) " _
                                            & "ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME,' (',CuraPatNr,')'))) END AS KontaktCode " _
                                            & "FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') ORDER BY id,Name,Vorname,Firma"
                                Else
                                    aktString17 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz))) " _
                                            & "ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME))) END AS KontaktCode " _
                                            & "FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') ORDER BY id,Name,Vorname,Firma"
                                End If

                                ' All active and blocked contacts are loaded, each with its
                                ' numeric id and display code.
                                oDBClasses.Load_DatasetMySQL(aktString17, dataset17)
                                For Each row As DataRow In dataset17.Tables(0).Rows
                                    itemList17.Add(New Item9(row("id"), row("KontaktCode").ToString()))
                                Next
                                ' RadDropDownList1 is a form field handled by
                                ' RadDropDownList1_SelectedIndexChanged, and assigning the new
                                ' instance moves that handler onto it. The slot Textbox(i) stays
                                ' empty for this column.
                                RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList
                                Me.Controls.Add(RadDropDownList1)
                                RadDropDownList1.DataSource = itemList17
                                RadDropDownList1.DisplayMember = "Description9"
                                RadDropDownList1.ValueMember = "Id9"
                                RadDropDownList1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
                                ' Suggestions match anywhere in the caption, so typing part of a
                                ' name or an id finds the contact.
                                RadDropDownList1.DropDownListElement.AutoCompleteSuggest.SuggestMode = Telerik.WinControls.UI.SuggestMode.Contains
                                RadDropDownList1.Name = datacolumn2.ColumnName
                                If ji = 0 Then
                                    RadDropDownList1.Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                Else
                                    RadDropDownList1.Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                End If

                                RadDropDownList1.DataBindings.Clear()
                                ' The binding uses Text, the caption shown, rather than
                                ' SelectedValue.
                                RadDropDownList1.DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                        datacolumn2.ColumnName))
                                RadDropDownList1.ThemeName = "Office2019Light"
                                RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                RadDropDownList1.Width = 290
                                CType(RadDropDownList1.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
                                ' Editread stays empty when the stored KontaktID is not positive.
                                Editread = ""
                                ' Reads row 0 of the edited record directly, so this branch
                                ' expects a loaded record whose KontaktID converts to an integer.
                                If CInt(dataTable1.Rows(0).Item("KontaktID").ToString()) > 0 Then
                                    If Lizname = "TORSATEC" Then
                                        aktString17 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz,'(',CuraPatNr,')'))) " _
                                                & "ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME,' (',CuraPatNr,')'))) END AS KontaktCode " _
                                                & "FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') and ID=" & dataTable1.Rows(0).Item("KontaktID").ToString() & " ORDER BY id,Name,Vorname,Firma"
                                    Else
                                        aktString17 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz))) " _
                                                & "ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME))) END AS KontaktCode " _
                                                & "FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') and ID=" & dataTable1.Rows(0).Item("KontaktID").ToString() & " ORDER BY id,Name,Vorname,Firma"
                                    End If

                                    oDBClasses.Load_DatasetMySQL(aktString17, dataset17)
                                    ' The first row of this lookup gives the caption of the stored
                                    ' contact.
                                    Editread = dataset17.Tables(0).Rows(0).Item("KontaktCode").ToString()
                                End If
                                Labelbox1 = New Telerik.WinControls.UI.RadLabel
                                Me.Controls.Add(Labelbox1)
                                Labelbox1.Text = Editread
                                ' hadd, or hadd2 on the right, is raised by 37 before placing. The
                                ' label therefore sits one row below the drop-down, and every
                                ' later row in that column moves down by one row too.
                                If ji = 0 Then
                                    hadd = hadd + 37
                                    Labelbox1.Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                Else
                                    hadd2 = hadd2 + 37
                                    Labelbox1.Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                End If

                                Labelbox1.ThemeName = "Office2019Light"
                                Labelbox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                Labelbox1.Width = 290
                                Labelbox1.TextWrap = True
                                Labelbox1.Refresh()
                            End If
                        End If
                    End If

                Else
                    ' Floating-point and decimal columns use a formatted binding.
                    If datacolumn2.DataType.ToString = "System.Double" Or datacolumn2.DataType.ToString = "System.Decimal" Or datacolumn2.DataType.ToString = "System.Single" Then
                        Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                        Me.Controls.Add(Textbox(i))
                        Textbox(i).Name = datacolumn2.ColumnName
                        If ji = 0 Then
                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                        Else
                            Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                        End If

                        Textbox(i).DataBindings.Clear()
                        Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                               datacolumn2.ColumnName, True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "n2"))
                        Textbox(i).ThemeName = "Office2019Light"
                        Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                        Textbox(i).Width = 150

                    Else
                        ' Dates use a masked box in free-form date mode.
                        If datacolumn2.DataType.ToString = "System.DateTime" Then

                            Textbox(i) = New Telerik.WinControls.UI.RadMaskedEditBox
                            ' maskType  
                            Textbox(i).MaskType = Telerik.WinControls.UI.MaskType.FreeFormDateTime
                            ' Mask and binding format both use day.month.year, so typed text and
                            ' displayed values follow the same pattern.
                            Textbox(i).Mask = "dd.MM.yyyy"
                            ' maskProvider gives you access to the text that is present in the mask and format settings  
                            Dim maskProvider As Telerik.WinControls.UI.MaskDateTimeProvider = TryCast(Textbox(i).MaskedEditBoxElement.Provider,  _
                            Telerik.WinControls.UI.MaskDateTimeProvider)
                            Me.Controls.Add(Textbox(i))
                            Textbox(i).Name = datacolumn2.ColumnName
                            If ji = 0 Then
                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                            Else
                                Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                            End If

                            Textbox(i).DataBindings.Clear()
                            Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Text", myBindingSource,
                                                datacolumn2.ColumnName, True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
                            Textbox(i).ThemeName = "Office2019Light"
                            Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                            Textbox(i).Width = 100

                        Else
                            ' Boolean and Int16 columns are shown as check boxes.
                            If datacolumn2.DataType.ToString = "System.Boolean" Or datacolumn2.DataType.ToString = "System.Int16" Then
                                Textbox(i) = New Telerik.WinControls.UI.RadCheckBox
                                Me.Controls.Add(Textbox(i))
                                Textbox(i).Name = datacolumn2.ColumnName
                                If ji = 0 Then
                                    Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                Else
                                    Textbox(i).Location = New System.Drawing.Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                End If

                                Textbox(i).DataBindings.Clear()
                                ' Bound through Checked rather than Text, so the column value
                                ' follows the tick state.
                                Textbox(i).DataBindings.Add(New System.Windows.Forms.Binding("Checked", myBindingSource,
                                                         datacolumn2.ColumnName))
                                Textbox(i).ThemeName = "Office2019Light"
                                Textbox(i).Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular)
                                Textbox(i).Width = 150


                            Else
                            End If
                        End If

                    End If

                End If

            End If

            ' The column named exactly id (the comparison is case-sensitive) and the first column
            ' are hidden. The editor is shrunk to zero and left out of tab order, while the label
            ' shows the running number from AktID. The first slot must therefore have an editor,
            ' which the save also reads through Textbox(1).
            If datacolumn2.ColumnName = "id" Or i = 1 Then
                Textbox(i).ReadOnly = False
                Textbox(i).TabStop = False
                Textbox(i).Width = 0
                Textbox(i).Height = 0
                Textbox(i).Refresh()
                Labelbox(i).Text = "Lfd.-Nr. " & AktID
                Labelbox(i).Refresh()
            End If
            ' Repaints the event-table contact drop-down after its column has been placed.
            If Tabname = "Veranstaltungen" And datacolumn2.ColumnName = "KontaktID" Then
                RadDropDownList1.Refresh()
            End If
            ' After eleven slots on the left, ji switches to 1, and every later slot goes to the
            ' right column, starting again at row 1.
            i = i + 1
            If i > 11 Then
                ji = 1
            End If
        Next

        ' i now equals the number of columns plus one and is stored as text in row 0.
        Datafields(0, 0) = i
        ' The first editor's name, the key column, travels with Datafields to the update call.
        Datafields(0, 1) = Textbox(1).Name

        Field_Tablebindings(0, 0) = "3"
        ' With one column the buttons sit 42 pixels below the last row. For example, five columns
        ' without tall editors leave i at 6, so the buttons are at y 222 + 42 = 264 and the form
        ' height is 37 + 222 + 79 = 338.
        But_Cancel.Location = New System.Drawing.Point(227, 37 * (i - ji * 11) + hadd + 42)
        But_OK.Location = New System.Drawing.Point(342, 37 * (i - ji * 11) + hadd + 42)
        Me.Height = 37 + 37 * (i - ji * 11) + hadd + 79
        ' With a right column, positions use the fixed height of eleven rows (407 = 11 × 37) plus
        ' the left column's extra height hadd, and the form is widened to 1000.
        If ji = 1 Then
            But_Cancel.Location = New System.Drawing.Point(727, 407 + hadd + 42)
            But_OK.Location = New System.Drawing.Point(842, 407 + hadd + 42)
            ' 444 is twelve rows of 37; the right column's extra height hadd2 does not enter this
            ' height.
            Me.Height = 444 + hadd + 79
            Me.Width = 1000
        End If

    End Sub
    ''' <summary>
    ''' Empties the label showing the stored contact once the user picks another contact.
    ''' </summary>
    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged
        count1 = count1 + 1
        ' The first change event after ShowDialog is skipped, so the label survives the initial
        ' selection; count1 is reset to 0 in ShowDialog.
        If count1 > 1 Then
            If Not IsNothing(RadDropDownList1.SelectedValue) Then
                ' Values whose text contains System.Data.DataRowView are ignored and leave the
                ' label unchanged.
                If InStr(RadDropDownList1.SelectedValue.ToString, "System.Data.DataRowView") = 0 Then
                    Labelbox1.Text = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any close that is not an OK save, such as the window's close button, becomes Cancel with
    ''' return code "N", so ShowDialog reports it the same way as the cancel button.
    ''' </summary>
    Private Sub Editform1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            m_ReturnText = "N"
            Me.Dispose()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Item for the Status drop-down; Id and Description are the names given as ValueMember and
    ''' DisplayMember.
    ''' </summary>
    Public Class Item
        Public Sub New(ByVal id As Integer, ByVal description As String)
            Me.Id = id
            Me.Description = description
        End Sub
        Private m_Id As Integer
        Public Property Id() As Integer
            Get
                Return m_Id
            End Get
            Set(ByVal value As Integer)
                m_Id = value
            End Set
        End Property
        Private m_Description As String
        Public Property Description() As String
            Get
                Return m_Description
            End Get
            Set(ByVal value As String)
                m_Description = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for the VAT drop-down; Id1 holds the rate as a Double and Description1 the caption with
    ''' a percent sign.
    ''' </summary>
    Public Class Item1
        Public Sub New(ByVal id1 As Double, ByVal description1 As String)
            Me.Id1 = id1
            Me.Description1 = description1
        End Sub
        Private m_Id1 As Double
        Public Property Id1() As Double
            Get
                Return m_Id1
            End Get
            Set(ByVal value As Double)
                m_Id1 = value
            End Set
        End Property
        Private m_Description1 As String
        Public Property Description1() As String
            Get
                Return m_Description1
            End Get
            Set(ByVal value As String)
                m_Description1 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for product groups, with the group name as Id2 and its description as Description2.
    ''' </summary>
    Public Class Item2
        Public Sub New(ByVal id2 As String, ByVal description2 As String)
            Me.Id2 = id2
            Me.Description2 = description2
        End Sub
        Private m_Id2 As String
        Public Property Id2() As String
            Get
                Return m_Id2
            End Get
            Set(ByVal value As String)
                m_Id2 = value
            End Set
        End Property
        Private m_Description2 As String
        Public Property Description2() As String
            Get
                Return m_Description2
            End Get
            Set(ByVal value As String)
                m_Description2 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for the Mitgliedsart drop-down. Like every Item class here, its property names are
    ''' matched by the DisplayMember and ValueMember strings at run time, so renaming one needs the
    ''' same change in Feld_DataBindings.
    ''' </summary>
    Public Class Item3
        Public Sub New(ByVal id3 As String, ByVal description3 As String)
            Me.Id3 = id3
            Me.Description3 = description3
        End Sub
        Private m_Id3 As String
        Public Property Id3() As String
            Get
                Return m_Id3
            End Get
            Set(ByVal value As String)
                m_Id3 = value
            End Set
        End Property
        Private m_Description3 As String
        Public Property Description3() As String
            Get
                Return m_Description3
            End Get
            Set(ByVal value As String)
                m_Description3 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for the fixed list of payment periods.
    ''' </summary>
    Public Class Item4
        Public Sub New(ByVal id4 As String, ByVal description4 As String)
            Me.Id4 = id4
            Me.Description4 = description4
        End Sub
        Private m_Id4 As String
        Public Property Id4() As String
            Get
                Return m_Id4
            End Get
            Set(ByVal value As String)
                m_Id4 = value
            End Set
        End Property
        Private m_Description4 As String
        Public Property Description4() As String
            Get
                Return m_Description4
            End Get
            Set(ByVal value As String)
                m_Description4 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for payment methods, value and caption both taken from Zahlungsmethode.
    ''' </summary>
    Public Class Item5
        Public Sub New(ByVal id5 As String, ByVal description5 As String)
            Me.Id5 = id5
            Me.Description5 = description5
        End Sub
        Private m_Id5 As String
        Public Property Id5() As String
            Get
                Return m_Id5
            End Get
            Set(ByVal value As String)
                m_Id5 = value
            End Set
        End Property
        Private m_Description5 As String
        Public Property Description5() As String
            Get
                Return m_Description5
            End Get
            Set(ByVal value As String)
                m_Description5 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item shared by both Landesverband lists, Einrichtung or Kategorie, each using Name for value
    ''' and caption.
    ''' </summary>
    Public Class Item6
        Public Sub New(ByVal id6 As String, ByVal description6 As String)
            Me.Id6 = id6
            Me.Description6 = description6
        End Sub
        Private m_Id6 As String
        Public Property Id6() As String
            Get
                Return m_Id6
            End Get
            Set(ByVal value As String)
                m_Id6 = value
            End Set
        End Property
        Private m_Description6 As String
        Public Property Description6() As String
            Get
                Return m_Description6
            End Get
            Set(ByVal value As String)
                m_Description6 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item shared by both Arbeitskreis lists, built the same way as Item6.
    ''' </summary>
    Public Class Item7
        Public Sub New(ByVal id7 As String, ByVal description7 As String)
            Me.Id7 = id7
            Me.Description7 = description7
        End Sub
        Private m_Id7 As String
        Public Property Id7() As String
            Get
                Return m_Id7
            End Get
            Set(ByVal value As String)
                m_Id7 = value
            End Set
        End Property
        Private m_Description7 As String
        Public Property Description7() As String
            Get
                Return m_Description7
            End Get
            Set(ByVal value As String)
                m_Description7 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for the fixed unit list.
    ''' </summary>
    Public Class Item8
        Public Sub New(ByVal id8 As String, ByVal description8 As String)
            Me.Id8 = id8
            Me.Description8 = description8
        End Sub
        Private m_Id8 As String
        Public Property Id8() As String
            Get
                Return m_Id8
            End Get
            Set(ByVal value As String)
                m_Id8 = value
            End Set
        End Property
        Private m_Description8 As String
        Public Property Description8() As String
            Get
                Return m_Description8
            End Get
            Set(ByVal value As String)
                m_Description8 = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Item for contacts; Id9 is an Integer, so row("id") is converted implicitly when it is passed
    ''' in.
    ''' </summary>
    Public Class Item9
        Public Sub New(ByVal id9 As Integer, ByVal description9 As String)
            Me.Id9 = id9
            Me.Description9 = description9
        End Sub
        Private m_Id9 As Integer
        Public Property Id9() As Integer
            Get
                Return m_Id9
            End Get
            Set(ByVal value As Integer)
                m_Id9 = value
            End Set
        End Property
        Private m_Description9 As String
        Public Property Description9() As String
            Get
                Return m_Description9
            End Get
            Set(ByVal value As String)
                m_Description9 = value
            End Set
        End Property

    End Class
End Class
