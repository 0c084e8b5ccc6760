' The partial Kontakte form manages a contact's photo and binds the form's controls to data for
' two record sets. Photo storage depends on MainForm1.docdigital: when it is False, pictures are
' files named "<id>.jpg" in anlagenpath's Bilder folder; when it is True, they are handled through
' oDBClasses and the archiv and dokumente tables. Feld_DataBindings binds the contact fields, then
' loads the photo for the bound id, so the photo follows the current record. Both binding methods
' also fill two caller-owned string arrays: one maps controls to columns, and the other describes
' each lookup drop-down by bound field, table, display column and value column.
Imports System.ComponentModel
Imports Telerik.WinControls

Partial Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Each time the menu opens, the edit, cut, copy, paste and save entries are removed from the
    ''' built-in picture menu. The click handler below only reacts to items whose AccessibleName is
    ''' "Öffnen" or "Löschen".
    ''' </summary>
    Private Sub RadPictureBox1_ContextMenuOpening(sender As Object, e As CancelEventArgs) Handles RadPictureBox1.ContextMenuOpening
        RadPictureBox1.ContextMenuDropDown.Items.Remove(RadPictureBox1.ContextMenuProperties.EditItem)
        RadPictureBox1.ContextMenuDropDown.Items.Remove(RadPictureBox1.ContextMenuProperties.CutItem)
        RadPictureBox1.ContextMenuDropDown.Items.Remove(RadPictureBox1.ContextMenuProperties.CopyItem)
        RadPictureBox1.ContextMenuDropDown.Items.Remove(RadPictureBox1.ContextMenuProperties.PasteItem)
        RadPictureBox1.ContextMenuDropDown.Items.Remove(RadPictureBox1.ContextMenuProperties.SaveItem)

    End Sub

    ''' <summary>
    ''' Items are told apart by reading AccessibleName on the untyped sender, which is a late-bound
    ''' call. Setting e.Handled to True replaces the control's own open behaviour with the import
    ''' done here.
    ''' </summary>
    Private Sub RadPictureBox1_ContextMenuItemClick(sender As Object, e As HandledEventArgs) Handles RadPictureBox1.ContextMenuItemClick
        If sender.AccessibleName = "Öffnen" Then
            e.Handled = True
            Dim currentCommand As String

            Dim ofdia As New OpenFileDialog
            ofdia.FileName = ""
            ' Only .jpg files are offered, which matches the fixed ".jpg" name the picture is
            ' stored under.
            ofdia.Filter = "Alle Dateien(*.jpg)|*.jpg"
            ofdia.InitialDirectory = MainForm1.vorlagenpath

            ' The wait cursor is shown while the dialog is open and reset right after, before the
            ' cancel check can leave the method.
            Me.Cursor = Cursors.WaitCursor
            Dim result As DialogResult = ofdia.ShowDialog()
            Me.Cursor = Cursors.Default

            ' On cancel the method returns before anything is deleted or written, so the current
            ' picture stays as it is.
            If (result = DialogResult.OK) Then
                currentCommand = ofdia.FileName
            Else
                Exit Sub
            End If

            If Not MainForm1.docdigital Then

                ' The Bilder folder is created on first use so that the write below has a target
                ' directory.
                If Not System.IO.Directory.Exists(MainForm1.anlagenpath & "Bilder") Then
                    System.IO.Directory.CreateDirectory(MainForm1.anlagenpath & "Bilder")
                End If

                ' The new picture is read in full before the old one is removed, so a failed read
                ' leaves the stored picture in place. The picture name is the trimmed contact id plus ".jpg", so id
                ' 42 gives "Bilder\42.jpg". anlagenpath is concatenated directly, so it must end
                ' with a path separator.
                Dim newPicture As Byte() = System.IO.File.ReadAllBytes(currentCommand)
                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg") Then
                    ' The displayed image is cleared before its file is deleted so that the box
                    ' does not keep showing a picture whose file is gone.
                    RadPictureBox1.Image() = Nothing
                    My.Computer.FileSystem.DeleteFile(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg")
                End If


                ' The bytes read earlier are written under the contact's name. This creates the
                ' file, because any older file was deleted just above.
                System.IO.File.WriteAllBytes(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg", newPicture)
            Else
                ' In database mode the chosen file is handed to oDBClasses with the trimmed id,
                ' the stored name "<id>.jpg" and the source path. No file is written under Bilder.
                oDBClasses.AddDoc2ArchivSave(Trim(RadTextBox22.Text), Trim(RadTextBox22.Text) & ".jpg", currentCommand, False)
            End If

            ' The picture is reloaded from where it was just stored, not from the chosen file, so
            ' the box shows what a later load of this contact will show.
            If Not MainForm1.docdigital Then
                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg") Then
                    ' The stream is opened read-only and the image is copied into a new Bitmap.
                    ' Image.FromStream needs its stream to stay open for the image's lifetime, so
                    ' the copy lets both be disposed and leaves the file unlocked for a later
                    ' delete or overwrite.
                    Using fs2 As New System.IO.FileStream(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
                        Using img As Image = Image.FromStream(fs2)
                            RadPictureBox1.Image = New Bitmap(img)
                        End Using
                    End Using
                Else
                    RadPictureBox1.Image = Nothing
                End If
                RadPictureBox1.Refresh()
            Else
                ' The box is cleared first so that the previous picture does not stay visible if
                ' the database call sets no image.
                RadPictureBox1.Image = Nothing
                oDBClasses.ShowImageFromDb(RadPictureBox1, Trim(RadTextBox22.Text) & ".jpg")
                RadPictureBox1.Refresh()
            End If

        End If

        ' Delete removes the stored picture for the id currently shown in RadTextBox22.
        If sender.AccessibleName = "Löschen" Then
            If Not MainForm1.docdigital Then
                e.Handled = True
                ' The display is cleared whether or not a file exists, so deleting with no stored
                ' picture just leaves an empty box.
                RadPictureBox1.Image() = Nothing

                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg") Then
                    My.Computer.FileSystem.DeleteFile(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg")
                End If
                RadPictureBox1.Refresh()
            Else

                ' In database mode the picture lives in two tables, so the dokumente row and the
                ' archiv row that points to it are deleted in turn. The locals below are only used
                ' for the grid reload at the end.
                Dim sql As String
                Dim strinfobox As String
                Dim sqlmod As String
                Dim adapter As New Devart.Data.MySql.MySqlDataAdapter
                Dim dataset As New DataSet
                Dim datatable As New DataTable
                Dim commandbuilder As New Devart.Data.MySql.MySqlCommandBuilder
                Dim dbconn As Devart.Data.MySql.MySqlConnection
                Dim bindingsource As New BindingSource
                Dim columnnames As String


                ' The archiv row is found by file name without regard to case: an id text of " 42
                ' " becomes "42.JPG" and matches a Dateiname of "42.jpg". Backslashes and single
                ' quotes are doubled so they stay inside the MySQL string literal. If more than
                ' one archiv row matches, MySQL rejects the "=" subquery, and that error reaches
                ' the check below.
                sql = "DELETE FROM dokumente WHERE ID = (SELECT docid FROM archiv WHERE Upper(Dateiname)='" & UCase(Trim(RadTextBox22.Text).Replace("\", "\\").Replace("'", "''") & ".jpg") & "')"

                strinfobox = oDBClasses.ExecSQLSQLMySql(sql)

                ' The archiv row is only deleted once the dokumente delete has succeeded; a
                ' non-empty return is treated as error text and shown.
                If strinfobox <> "" Then
                    RadMessageBox.Show(Me, strinfobox, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' The same escaped, upper-cased name selects the archiv row. This runs second
                ' because the dokumente delete above finds its target through this row's docid.
                sql = "DELETE FROM Archiv WHERE Upper(Dateiname)='" & UCase(Trim(RadTextBox22.Text).Replace("\", "\\").Replace("'", "''") & ".jpg") & "'"

                sqlmod = oDBClasses.ExecSQLSQLMySql(sql)

                ' A failure here also ends the handler, and the grid below is not reloaded.
                If sqlmod <> "" Then
                    RadMessageBox.Show(Me, sqlmod, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                columnnames = ""
                dbconn = Nothing


                ' The archive grid is reloaded for this contact, newest first, so the deleted
                ' entry disappears from RadGridView2.
                sql = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID='" & RadTextBox22.Text.Replace("\", "\\").Replace("'", "''") & "' order by Datum Desc"


                ' The new adapter, dataset, table, command builder and binding source created
                ' above are all handed to the loader, along with an empty column list and no
                ' connection.
                oDBClasses.Load_RadDatagridMySql(sql, RadGridView2, datatable, dataset, dbconn, adapter, columnnames, commandbuilder, bindingsource)
                RadGridView2.Refresh()
                Me.Refresh()
            End If
        End If
    End Sub


    ''' <summary>
    ''' The arrays are caller-owned. Row 0 of each holds the highest row number this method fills,
    ''' and the other rows hold the mappings. In Datafields, column 0 is the control name and column
    ''' 1 the column name. In Field_Tablebindings, the columns are bound field, lookup table,
    ''' display column and value column.
    ''' </summary>
    Private Sub Feld_DataBindings(ByRef Datafields(,) As String, ByRef Field_Tablebindings(,) As String, ByRef myBindingSource As BindingSource)

        ' Each control's bindings are cleared before adding a new one. WinForms throws when a
        ' second binding is added to the same property, so this lets the method run again on a new
        ' BindingSource.
        RadTextBox22.DataBindings.Clear()
        RadTextBox22.DataBindings.Add(New Binding("Text", myBindingSource, "id"))
        ' The id binding must come before the photo load below, because the file or database name
        ' is built from RadTextBox22.Text.
        RadTextBox22.Refresh()
        Datafields(1, 0) = "RadTextBox22"
        Datafields(1, 1) = "id"

        ' The photo load here follows the same two paths as after an upload, and uses the id of
        ' the record that is current when binding happens.
        If Not MainForm1.docdigital Then

            If Not System.IO.Directory.Exists(MainForm1.anlagenpath & "Bilder") Then
                System.IO.Directory.CreateDirectory(MainForm1.anlagenpath & "Bilder")
            End If

            If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg") Then
                Using fs2 As New System.IO.FileStream(MainForm1.anlagenpath & "Bilder\" & Trim(RadTextBox22.Text) & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
                    Using img As Image = Image.FromStream(fs2)
                        RadPictureBox1.Image = New Bitmap(img)
                    End Using
                End Using
            Else
                RadPictureBox1.Image = Nothing
            End If
            RadPictureBox1.Refresh()
        Else
            RadPictureBox1.Image = Nothing
            oDBClasses.ShowImageFromDb(RadPictureBox1, Trim(RadTextBox22.Text) & ".jpg")
            RadPictureBox1.Refresh()
        End If


        ' Of these text fields, only Nachname (row 4) gets a Datafields entry. The others are
        ' bound but not recorded in the array.
        Anr_Titel.DataBindings.Clear()
        Anr_Titel.DataBindings.Add(New Binding("Text", myBindingSource, "Anr_Titel"))
        Anr_Titel.Refresh()

        Vorname.DataBindings.Clear()
        Vorname.DataBindings.Add(New Binding("Text", myBindingSource, "Vorname"))
        Vorname.Refresh()

        Nachname.DataBindings.Clear()
        Nachname.DataBindings.Add(New Binding("Text", myBindingSource, "Name"))
        Nachname.Refresh()
        Datafields(4, 0) = "Nachname"
        Datafields(4, 1) = "Name"

        Firma.DataBindings.Clear()
        Firma.DataBindings.Add(New Binding("Text", myBindingSource, "Firma"))
        Firma.Refresh()


        Firma_Zusatz.DataBindings.Clear()
        Firma_Zusatz.DataBindings.Add(New Binding("Text", myBindingSource, "Firma_Zusatz"))
        Firma_Zusatz.Refresh()

        Adresse.DataBindings.Clear()
        Adresse.DataBindings.Add(New Binding("Text", myBindingSource, "Adresse"))
        Adresse.Refresh()

        Adresse_Zusatz.DataBindings.Clear()
        Adresse_Zusatz.DataBindings.Add(New Binding("Text", myBindingSource, "Adresse_Zusatz"))
        Adresse_Zusatz.Refresh()

        PLZ.DataBindings.Clear()
        PLZ.DataBindings.Add(New Binding("Text", myBindingSource, "PLZ"))
        PLZ.Refresh()

        Ort.DataBindings.Clear()
        Ort.DataBindings.Add(New Binding("Text", myBindingSource, "Ort"))
        Ort.Refresh()

        Land.DataBindings.Clear()
        Land.DataBindings.Add(New Binding("Text", myBindingSource, "Land"))
        Land.Refresh()

        Bemerkungen.DataBindings.Clear()
        Bemerkungen.DataBindings.Add(New Binding("Text", myBindingSource, "Bemerkungen"))
        Bemerkungen.Refresh()

        Email.DataBindings.Clear()
        Email.DataBindings.Add(New Binding("Text", myBindingSource, "Email"))
        Email.Refresh()

        Tel_gesch.DataBindings.Clear()
        Tel_gesch.DataBindings.Add(New Binding("Text", myBindingSource, "Tel_gesch"))
        Tel_gesch.Refresh()

        Tel_priv.DataBindings.Clear()
        Tel_priv.DataBindings.Add(New Binding("Text", myBindingSource, "Tel_priv"))
        Tel_priv.Refresh()

        Mobil.DataBindings.Clear()
        Mobil.DataBindings.Add(New Binding("Text", myBindingSource, "Mobil"))
        Mobil.Refresh()

        Fax.DataBindings.Clear()
        Fax.DataBindings.Add(New Binding("Text", myBindingSource, "Fax"))
        Fax.Refresh()

        Webseite.DataBindings.Clear()
        Webseite.DataBindings.Add(New Binding("Text", myBindingSource, "Webseite"))
        Webseite.Refresh()

        CuraPatNr.DataBindings.Clear()
        CuraPatNr.DataBindings.Add(New Binding("Text", myBindingSource, "CuraPatNr"))
        CuraPatNr.Refresh()

        Angeh_Name.DataBindings.Clear()
        Angeh_Name.DataBindings.Add(New Binding("Text", myBindingSource, "Angeh_Name"))
        Angeh_Name.Refresh()


        ' DisplayMember and ValueMember are set before DataSource. The list shows the Einrichtung
        ' Name, while SelectedValue, which is bound to Angeh_EinrichtungID, carries the
        ' Einrichtung id.
        RadDropDownList2.DataBindings.Clear()
        RadDropDownList2.DisplayMember = "Name"
        RadDropDownList2.ValueMember = "id"
        RadDropDownList2.DataSource = EinrichtungBindingSource

        RadDropDownList2.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Angeh_EinrichtungID"))
        RadDropDownList2.Refresh()

        Datafields(5, 0) = "RadDropDownList2"
        Datafields(5, 1) = "Angeh_EinrichtungID"

        ' This row mirrors the drop-down setup: the bound field, the lookup table, the display
        ' column and the value column.
        Field_Tablebindings(1, 0) = "Angeh_EinrichtungID"
        Field_Tablebindings(1, 1) = "Einrichtung"
        Field_Tablebindings(1, 2) = "Name"
        Field_Tablebindings(1, 3) = "id"

        ' For the Status list, both the display and value members are "Status", so the record
        ' stores the shown text itself.
        RadDropDownList3.DataBindings.Clear()
        RadDropDownList3.DisplayMember = "Status"
        RadDropDownList3.ValueMember = "Status"
        RadDropDownList3.DataSource = StatusBindingSource

        RadDropDownList3.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Status"))
        RadDropDownList3.Refresh()

        Datafields(6, 0) = "RadDropDownList3"
        Datafields(6, 1) = "Status"

        Field_Tablebindings(2, 0) = "Status"
        Field_Tablebindings(2, 1) = "Status"
        Field_Tablebindings(2, 2) = "Status"
        Field_Tablebindings(2, 3) = "Status"


        ' "6" is the highest Datafields row set here, not a count of rows: rows 1, 4, 5 and 6 are
        ' filled, and rows 2 and 3 are left as they are.
        Datafields(0, 0) = "6"
        Datafields(0, 1) = "id"

        ' "2" matches the two lookup rows filled above. Column 2 holds "DropDownList" in this
        ' header row.
        Field_Tablebindings(0, 0) = "2"
        Field_Tablebindings(0, 1) = ""
        Field_Tablebindings(0, 2) = "DropDownList"
        Field_Tablebindings(0, 3) = ""
    End Sub
    ''' <summary>
    ''' The layout matches Feld_DataBindings. The four lookup tables are filled only while
    ''' Load_DataBindings2 is False, and this method never sets that flag.
    ''' </summary>
    Private Sub Feld_DataBindings2(ByRef Datafields2(,) As String, ByRef Field_Tablebindings2(,) As String, ByRef myBindingSource As BindingSource)
        If Not Load_DataBindings2 Then
            Me.KampagnenTableAdapter1.Fill(PeldatecDataSet11.kampagnen)
            Me.SpendenartTableAdapter1.Fill(PeldatecDataSet11.spendenart)
            Me.SpendenzweckTableAdapter1.Fill(PeldatecDataSet11.spendenzweck)
            Me.ZahlungsmethodeTableAdapter1.Fill(PeldatecDataSet11.zahlungsmethode)
        End If
        RadTextBox2_1.DataBindings.Clear()
        RadTextBox2_1.DataBindings.Add(New Binding("Text", myBindingSource, "id"))
        RadTextBox2_1.Refresh()
        Datafields2(1, 0) = "RadTextBox2_1"
        Datafields2(1, 1) = "id"

        RadTextBox2_2.DataBindings.Clear()
        ' With formatting enabled, "n2" shows Betrag with two decimals and culture-specific
        ' grouping: 1234.5 shows as "1,234.50" under en-US. OnPropertyChanged writes each edit
        ' back to the source at once, not when the box loses focus.
        RadTextBox2_2.DataBindings.Add(New Binding("Text", myBindingSource, "Betrag", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "n2"))
        RadTextBox2_2.Refresh()
        Datafields2(2, 0) = "RadTextBox2_2"
        Datafields2(2, 1) = "Betrag"

        RadTextBox2_3.DataBindings.Clear()
        RadTextBox2_3.DataBindings.Add(New Binding("Text", myBindingSource, "Betrag_in_worten"))
        RadTextBox2_3.Refresh()
        Datafields2(3, 0) = "RadTextBox2_3"
        Datafields2(3, 1) = "Betrag_in_worten"

        RadTextBox2_4.DataBindings.Clear()
        RadTextBox2_4.DataBindings.Add(New Binding("Text", myBindingSource, "Kontoinhaber"))
        RadTextBox2_4.Refresh()
        Datafields2(4, 0) = "RadTextBox2_4"
        Datafields2(4, 1) = "Kontoinhaber"

        RadTextBox2_5.DataBindings.Clear()
        RadTextBox2_5.DataBindings.Add(New Binding("Text", myBindingSource, "IBAN"))
        RadTextBox2_5.Refresh()
        Datafields2(5, 0) = "RadTextBox2_5"
        Datafields2(5, 1) = "IBAN"

        RadTextBox2_6.DataBindings.Clear()
        RadTextBox2_6.DataBindings.Add(New Binding("Text", myBindingSource, "Bemerkungen"))
        RadTextBox2_6.Refresh()
        Datafields2(6, 0) = "RadTextBox2_6"
        Datafields2(6, 1) = "Bemerkungen"

        RadCheckBox2_1.DataBindings.Clear()
        ' The checkbox binds Checked, not Text, to the Bezahlt column.
        RadCheckBox2_1.DataBindings.Add(New Binding("Checked", myBindingSource, "Bezahlt"))
        RadCheckBox2_1.Refresh()
        Datafields2(7, 0) = "RadCheckBox2_1"
        Datafields2(7, 1) = "Bezahlt"

        RadDropDownList2_1.DataBindings.Clear()
        RadDropDownList2_1.DisplayMember = "Bezeichnung"
        RadDropDownList2_1.ValueMember = "id"
        ' The drop-downs here all follow one pattern: the record stores the lookup id, and the
        ' list shows that id's descriptive column.
        RadDropDownList2_1.DataSource = KampagnenBindingSource
        RadDropDownList2_1.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "KampagnenID"))
        RadDropDownList2_1.Refresh()

        Datafields2(8, 0) = "RadDropDownList2_1"
        Datafields2(8, 1) = "KampagnenID"

        Field_Tablebindings2(1, 0) = "KampagnenID"
        Field_Tablebindings2(1, 1) = "Kampagnen"
        Field_Tablebindings2(1, 2) = "Bezeichnung"
        Field_Tablebindings2(1, 3) = "id"

        RadDropDownList2_2.DataBindings.Clear()
        RadDropDownList2_2.DisplayMember = "Zweck"
        RadDropDownList2_2.ValueMember = "id"
        RadDropDownList2_2.DataSource = SpendenzweckBindingSource
        RadDropDownList2_2.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "SpendenzweckID"))
        RadDropDownList2_2.Refresh()
        Datafields2(9, 0) = "RadDropDownList2_2"
        Datafields2(9, 1) = "SpendenzweckID"

        Field_Tablebindings2(2, 0) = "SpendenzweckID"
        Field_Tablebindings2(2, 1) = "Spendenzweck"
        Field_Tablebindings2(2, 2) = "Zweck"
        Field_Tablebindings2(2, 3) = "id"

        RadDropDownList2_3.DataBindings.Clear()
        RadDropDownList2_3.DisplayMember = "Zahlungsmethode"
        RadDropDownList2_3.ValueMember = "id"
        RadDropDownList2_3.DataSource = ZahlungsmethodeBindingSource
        RadDropDownList2_3.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "ZahlungsmethodeID"))
        RadDropDownList2_3.Refresh()
        Datafields2(10, 0) = "RadDropDownList2_3"
        Datafields2(10, 1) = "ZahlungsmethodeID"

        Field_Tablebindings2(3, 0) = "ZahlungsmethodeID"
        Field_Tablebindings2(3, 1) = "Zahlungsmethode"
        Field_Tablebindings2(3, 2) = "Zahlungsmethode"
        Field_Tablebindings2(3, 3) = "id"

        RadDropDownList2_4.DataBindings.Clear()
        RadDropDownList2_4.DisplayMember = "Spendenart"
        RadDropDownList2_4.ValueMember = "id"
        RadDropDownList2_4.DataSource = SpendenartBindingSource
        RadDropDownList2_4.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "SpendenartID"))
        RadDropDownList2_4.Refresh()
        Datafields2(11, 0) = "RadDropDownList2_4"
        Datafields2(11, 1) = "SpendenartID"

        Field_Tablebindings2(4, 0) = "SpendenartID"
        Field_Tablebindings2(4, 1) = "Spendenart"
        Field_Tablebindings2(4, 2) = "Spendenart"
        Field_Tablebindings2(4, 3) = "id"

        RadTextBox2_7.DataBindings.Clear()
        ' Dates are shown as two-digit day and month and four-digit year, separated by dots. The
        ' same pattern is used for Spendenbesch_am below.
        RadTextBox2_7.DataBindings.Add(New Binding("Text", myBindingSource, "Tag_der_Zuwendung", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        RadTextBox2_7.Refresh()
        Datafields2(12, 0) = "RadTextBox2_7"
        Datafields2(12, 1) = "Tag_der_Zuwendung"

        RadDropDownList2_5.DataBindings.Clear()
        RadDropDownList2_5.DisplayMember = "Name"
        RadDropDownList2_5.ValueMember = "id"
        ' This is the same EinrichtungBindingSource instance that RadDropDownList2 uses in
        ' Feld_DataBindings, but here it is bound to EinrichtungID.
        RadDropDownList2_5.DataSource = EinrichtungBindingSource
        RadDropDownList2_5.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "EinrichtungID"))

        RadDropDownList2_5.Refresh()
        Datafields2(13, 0) = "RadDropDownList2_5"
        Datafields2(13, 1) = "EinrichtungID"

        Field_Tablebindings2(5, 0) = "EinrichtungID"
        Field_Tablebindings2(5, 1) = "Einrichtung"
        Field_Tablebindings2(5, 2) = "Name"
        Field_Tablebindings2(5, 3) = "id"

        RadTextBox2_9.DataBindings.Clear()
        RadTextBox2_9.DataBindings.Add(New Binding("Text", myBindingSource, "Spendenbesch_am", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        RadTextBox2_9.Refresh()
        Datafields2(14, 0) = "RadTextBox2_9"
        Datafields2(14, 1) = "Spendenbesch_am"

        ' "14" is the highest row set, and here every row from 1 to 14 is filled.
        Datafields2(0, 0) = "14"
        Datafields2(0, 1) = "id"

        ' "5" matches the five lookup rows, 1 to 5: campaign, purpose, payment method, donation
        ' type and Einrichtung.
        Field_Tablebindings2(0, 0) = "5"
        Field_Tablebindings2(0, 1) = ""
        Field_Tablebindings2(0, 2) = "DropDownList"
        Field_Tablebindings2(0, 3) = ""

    End Sub

End Class
