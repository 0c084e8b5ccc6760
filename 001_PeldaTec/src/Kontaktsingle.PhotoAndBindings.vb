' Binds the contact form's controls to data and manages the contact's photo. The photo is kept in
' one of two places, and MainForm1.docdigital decides which. When the flag is not set, the photo
' is a JPEG named after the contact id in a "Bilder" folder under MainForm1.anlagenpath. When it
' is set, the photo lives in the database archive and is handled through oDBClasses. The
' context-menu handler and the first binding method both choose the store by that flag. Each
' binding method clears and re-adds every control's binding, then fills the caller's Datafields
' and Field_Tablebindings arrays with control-to-column and lookup-table mappings, with row 0
' acting as a header.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports Devart.Data.MySql
Imports System.Deployment.Application
Imports sev.Lock
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Export
Imports System.Web
Imports System.Web.UI
Imports Telerik.WinControls.Layouts
Imports WellaRia.FacturX
Imports programmersdigest.MT940Parser
Imports System.Security.Cryptography
Imports System.Resources
Imports System.Net.Mail
Imports Telerik.WinControls.Enumerations

Partial Public Class Kontaktsingle
    Inherits RadForm

''' <summary>
''' Removes the edit, cut, copy, paste and save entries from the picture box menu every time it
''' opens. The remaining entries are matched by AccessibleName in
''' RadPictureBox1_ContextMenuItemClick.
''' </summary>
Private Sub RadPictureBox1_ContextMenuOpening(sender As Object, e As CancelEventArgs) Handles RadPictureBox1.ContextMenuOpening

    CType(RadPictureBox1.ContextMenuDropDown, RadItemsPopupControl).Items.Remove(RadPictureBox1.ContextMenuProperties.EditItem)
    CType(RadPictureBox1.ContextMenuDropDown, RadItemsPopupControl).Items.Remove(RadPictureBox1.ContextMenuProperties.CutItem)
    CType(RadPictureBox1.ContextMenuDropDown, RadItemsPopupControl).Items.Remove(RadPictureBox1.ContextMenuProperties.CopyItem)
    CType(RadPictureBox1.ContextMenuDropDown, RadItemsPopupControl).Items.Remove(RadPictureBox1.ContextMenuProperties.PasteItem)
    CType(RadPictureBox1.ContextMenuDropDown, RadItemsPopupControl).Items.Remove(RadPictureBox1.ContextMenuProperties.SaveItem)


End Sub
    ''' <summary>
    ''' Reacts to the "Öffnen" and "Löschen" entries by reading AccessibleName late-bound from
    ''' sender, and acts on the photo of the contact whose id is in RadTextBox22. Any other entry
    ''' fails both checks and is left to the control.
    ''' </summary>
    Private Sub RadPictureBox1_ContextMenuItemClick(sender As Object, e As HandledEventArgs) Handles RadPictureBox1.ContextMenuItemClick

        If sender.AccessibleName = "Öffnen" Then
            ' Handled is set so the picture box does not also run its own action for this entry.
            e.Handled = True
            Dim Ofn As New OpenFileDialog
            Dim Result As Windows.Forms.DialogResult
            Dim FileName01 As String
            Ofn.FileName = ""
            ' Only .jpg files are offered, matching the fixed ".jpg" name the photo is stored
            ' under.
            Ofn.Filter = "Alle Dateien(*.jpg)|*.jpg"
            Ofn.InitialDirectory = MainForm1.vorlagenpath

            Me.Cursor = Cursors.WaitCursor
            Result = Ofn.ShowDialog
            Me.Cursor = Cursors.Default
            ' Cancelling the dialog leaves both the stored photo and the displayed image
            ' unchanged.
            If Result = DialogResult.OK Then
                FileName01 = Ofn.FileName
            Else
                Exit Sub
            End If
            If Not MainForm1.docdigital Then

                ' The base path is joined to "Bilder" without a separator, so anlagenpath must end
                ' in a backslash. For example, a contact id of " 42 " is trimmed and gives
                ' anlagenpath & "Bilder\42.jpg".
                If Not System.IO.Directory.Exists(MainForm1.anlagenpath & "Bilder") Then
                    System.IO.Directory.CreateDirectory(MainForm1.anlagenpath & "Bilder")
                End If
                ' The new photo is read in full before an old photo is deleted, so a failed read
                ' leaves the stored photo in place. The box is emptied beforehand so it no longer
                ' shows that file.
                Dim newPhoto As Byte() = System.IO.File.ReadAllBytes(FileName01)
                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg") Then
                    RadPictureBox1.Image = Nothing
                    My.Computer.FileSystem.DeleteFile(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg")
                End If
                System.IO.File.WriteAllBytes(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg", newPhoto)
            Else
                ' In archive mode the chosen file goes to AddDoc2ArchivSave with the trimmed
                ' contact id first and the stored name id & ".jpg". Nothing is written to the
                ' Bilder folder in this mode.
                oDBClasses.AddDoc2ArchivSave(Trim(RadTextBox22.Text), Trim(RadTextBox22.Text) & ".jpg", FileName01, False)
            End If



            ' The display is rebuilt from the store just written, so the box shows what was saved
            ' rather than the file picked in the dialog.
            If Not MainForm1.docdigital Then
                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg") Then
                    Dim fo4 As System.IO.FileStream
                    fo4 = New System.IO.FileStream(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
                    Using fo4
                        ' The image is copied into a new Bitmap before the image and stream are
                        ' disposed. An Image made by FromStream needs its stream open for its
                        ' whole life; the copy holds nothing on the file, so a later delete or
                        ' overwrite of the JPEG is not blocked.
                        Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fo4)
                            RadPictureBox1.Image = New System.Drawing.Bitmap(img)
                        End Using
                    End Using
                Else
                    RadPictureBox1.Image = Nothing
                End If
                RadPictureBox1.Refresh()
            Else
                ' The box is emptied first, then ShowImageFromDb is asked for the archived entry
                ' named id & ".jpg".
                RadPictureBox1.Image = Nothing
                oDBClasses.ShowImageFromDb(RadPictureBox1, Trim(RadTextBox22.Text) & ".jpg")
                RadPictureBox1.Refresh()
            End If
        End If
        If sender.AccessibleName = "Löschen" Then
            If Not MainForm1.docdigital Then
                e.Handled = True
                ' The image is taken out of the box before the file is deleted. A missing file is
                ' skipped without error and the box stays empty.
                RadPictureBox1.Image = Nothing
                If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg") Then
                    My.Computer.FileSystem.DeleteFile(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg")
                End If
                RadPictureBox1.Refresh()
            Else
                Dim sql As String
                Dim pathPropID As String
                Dim DA As New MySqlDataAdapter
                Dim ds As New DataSet
                Dim DT As New DataTable
                Dim cb As New MySqlCommandBuilder
                Dim MySQLConn As MySqlConnection
                Dim BS As New BindingSource
                ' The dokumente row must be deleted first. Its ID is found through the archiv
                ' row's docid, so removing the archiv row first would leave this subquery with no
                ' match. The name is uppercased, then backslashes and single quotes are doubled;
                ' for example, id "a'b" is compared as 'A''B.JPG'.
                sql = "DELETE FROM dokumente WHERE ID = (SELECT docid FROM archiv WHERE Upper(Dateiname)='" & Replace(Replace(UCase(Trim(RadTextBox22.Text) & ".jpg"), "\", "\\"), "'", "''") & "')"
                ' The returned string decides whether the Archiv delete below runs at all.
                pathPropID = oDBClasses.ExecSQLSQLMySql(sql)
                sql = "DELETE FROM Archiv WHERE Upper(Dateiname)='" & Replace(Replace(UCase(Trim(RadTextBox22.Text) & ".jpg"), "\", "\\"), "'", "''") & "'"

                Dim pathPropPath As String = ""
                ' When the first delete failed, pathPropPath stays empty, so only the first error
                ' text reaches the message box.
                If pathPropID = "" Then pathPropPath = oDBClasses.ExecSQLSQLMySql(sql)
                ' The Archiv row is only deleted once the dokumente delete has succeeded. A
                ' non-empty result is shown as the error text.
                If pathPropID <> "" Then
                    RadMessageBox.Show(Me, pathPropID, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                If pathPropPath <> "" Then
                    RadMessageBox.Show(Me, pathPropPath, "Fehler")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' The archive grid is reloaded for this contact, newest first, so the deleted row
                ' no longer shows. KontaktID is compared with the untrimmed text box value,
                ' escaped the same way as above.
                Dim SQL_Result As String = ""
                MySQLConn = Nothing
                sql = "Select id, Docid, Datum, Dateiname from Archiv WHERE KontaktID='" & Replace(Replace(RadTextBox22.Text, "\", "\\"), "'", "''") & "' order by Datum Desc"
                ' Fresh DataTable, DataSet, adapter, command builder and BindingSource objects are
                ' handed over, with MySQLConn set to Nothing.
                oDBClasses.Load_RadDatagridMySql(sql, RadGridView2, DT, ds, MySQLConn, DA, SQL_Result, cb, BS)
                RadGridView2.Refresh()
                Me.Refresh()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Binds the contact fields to myBindingSource and records which controls map to which columns.
    ''' The arrays are written by index, so the caller must size Datafields to at least (6,1) and
    ''' Field_Tablebindings to at least (2,3). Only rows 1, 4, 5 and 6 of Datafields are written
    ''' here; other rows keep whatever the caller put there.
    ''' </summary>
    Private Sub Feld_DataBindings(ByRef Datafields As String(,), ByRef Field_Tablebindings As String(,), ByRef myBindingSource As BindingSource)
        ' Each binding is cleared before it is added again, because Windows Forms throws when two
        ' bindings target the same control property. This lets the method run again for a new
        ' source.
        Me.RadTextBox22.DataBindings.Clear()
        Me.RadTextBox22.DataBindings.Add(New Binding("Text", myBindingSource, "id"))      'immer als erstes laden / ID
        RadTextBox22.Refresh()

        ' Datafields rows hold the control name in column 0 and the source column in column 1.
        Datafields(1, 0) = "RadTextBox22"
        Datafields(1, 1) = "id"

        ' This runs after the id binding, so RadTextBox22.Text already holds the current record's
        ' id that names the photo. Store selection and the bitmap copy work as in the menu
        ' handler.
        If Not MainForm1.docdigital Then
            ' The Bilder folder is created here on every binding in file mode, even when the
            ' contact has no photo yet.
            If Not System.IO.Directory.Exists(MainForm1.anlagenpath & "Bilder") Then
                System.IO.Directory.CreateDirectory(MainForm1.anlagenpath & "Bilder")
            End If
            If System.IO.File.Exists(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg") Then
                Dim fo4 As System.IO.FileStream
                fo4 = New System.IO.FileStream(MainForm1.anlagenpath & "Bilder" & "\" & Trim(RadTextBox22.Text) & ".jpg", IO.FileMode.Open, IO.FileAccess.Read)
                Using fo4
                    Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fo4)
                        RadPictureBox1.Image = New System.Drawing.Bitmap(img)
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

        Me.Anr_Titel.DataBindings.Clear()
        Me.Anr_Titel.DataBindings.Add(New Binding("Text", myBindingSource, "Anr_Titel"))
        Anr_Titel.Refresh()


        Me.Vorname.DataBindings.Clear()
        Me.Vorname.DataBindings.Add(New Binding("Text", myBindingSource, "Vorname"))
        Vorname.Refresh()

        Me.Nachname.DataBindings.Clear()
        ' The Nachname control is bound to the column "Name", and this pair is what Datafields row
        ' 4 records.
        Me.Nachname.DataBindings.Add(New Binding("Text", myBindingSource, "Name"))
        Nachname.Refresh()

        Datafields(4, 0) = "Nachname"
        Datafields(4, 1) = "Name"

        Me.Firma.DataBindings.Clear()
        Me.Firma.DataBindings.Add(New Binding("Text", myBindingSource, "Firma"))
        Firma.Refresh()

        Me.Firma_Zusatz.DataBindings.Clear()
        Me.Firma_Zusatz.DataBindings.Add(New Binding("Text", myBindingSource, "Firma_Zusatz"))
        Firma_Zusatz.Refresh()


        Me.Adresse.DataBindings.Clear()
        Me.Adresse.DataBindings.Add(New Binding("Text", myBindingSource, "Adresse"))
        Adresse.Refresh()


        Me.Adresse_Zusatz.DataBindings.Clear()
        Me.Adresse_Zusatz.DataBindings.Add(New Binding("Text", myBindingSource, "Adresse_Zusatz"))
        Adresse_Zusatz.Refresh()

        Me.PLZ.DataBindings.Clear()
        Me.PLZ.DataBindings.Add(New Binding("Text", myBindingSource, "PLZ"))
        PLZ.Refresh()

        Me.Ort.DataBindings.Clear()
        Me.Ort.DataBindings.Add(New Binding("Text", myBindingSource, "Ort"))
        Ort.Refresh()

        Me.Land.DataBindings.Clear()
        Me.Land.DataBindings.Add(New Binding("Text", myBindingSource, "Land"))
        Land.Refresh()

        Me.Bemerkungen.DataBindings.Clear()
        Me.Bemerkungen.DataBindings.Add(New Binding("Text", myBindingSource, "Bemerkungen"))
        Bemerkungen.Refresh()


        Me.Email.DataBindings.Clear()
        Me.Email.DataBindings.Add(New Binding("Text", myBindingSource, "Email"))
        Email.Refresh()

        Me.Tel_gesch.DataBindings.Clear()
        Me.Tel_gesch.DataBindings.Add(New Binding("Text", myBindingSource, "Tel_gesch"))
        Tel_gesch.Refresh()

        Me.Tel_priv.DataBindings.Clear()
        Me.Tel_priv.DataBindings.Add(New Binding("Text", myBindingSource, "Tel_priv"))
        Tel_priv.Refresh()

        Me.Mobil.DataBindings.Clear()
        Me.Mobil.DataBindings.Add(New Binding("Text", myBindingSource, "Mobil"))
        Mobil.Refresh()


        Me.Fax.DataBindings.Clear()
        Me.Fax.DataBindings.Add(New Binding("Text", myBindingSource, "Fax"))
        Fax.Refresh()

        Me.Webseite.DataBindings.Clear()
        Me.Webseite.DataBindings.Add(New Binding("Text", myBindingSource, "Webseite"))
        Webseite.Refresh()

        Me.CuraPatNr.DataBindings.Clear()
        Me.CuraPatNr.DataBindings.Add(New Binding("Text", myBindingSource, "CuraPatNr"))
        CuraPatNr.Refresh()


        Me.Angeh_Name.DataBindings.Clear()
        Me.Angeh_Name.DataBindings.Add(New Binding("Text", myBindingSource, "Angeh_Name"))
        Angeh_Name.Refresh()

        ' DisplayMember, ValueMember and DataSource are set before the SelectedValue binding. The
        ' stored Angeh_EinrichtungID is then matched against the list's id values, and the
        ' matching Name is shown.
        Me.RadDropDownList2.DataBindings.Clear()
        RadDropDownList2.DisplayMember = "Name"
        RadDropDownList2.ValueMember = "id"
        RadDropDownList2.DataSource = EinrichtungBindingSource
        Me.RadDropDownList2.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Angeh_EinrichtungID"))
        RadDropDownList2.Refresh()
        Datafields(5, 0) = "RadDropDownList2"
        Datafields(5, 1) = "Angeh_EinrichtungID"
        ' Field_Tablebindings rows hold the source column, the lookup table name, the display
        ' column and the value column, in that order.
        Field_Tablebindings(1, 0) = "Angeh_EinrichtungID"
        Field_Tablebindings(1, 1) = "Einrichtung"    'Tabellenname
        Field_Tablebindings(1, 2) = "Name"
        Field_Tablebindings(1, 3) = "id"

        Me.RadDropDownList3.DataBindings.Clear()
        ' The Status list uses Status both as display and as value, so the record stores the
        ' status text itself rather than an id.
        RadDropDownList3.DisplayMember = "Status"
        RadDropDownList3.ValueMember = "Status"
        RadDropDownList3.DataSource = StatusBindingSource
        Me.RadDropDownList3.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "Status"))
        RadDropDownList3.Refresh()

        Datafields(6, 0) = "RadDropDownList3"
        Datafields(6, 1) = "Status"
        Field_Tablebindings(2, 0) = "Status"

        Field_Tablebindings(2, 1) = "Status"    'Tabellenname
        Field_Tablebindings(2, 2) = "Status"
        Field_Tablebindings(2, 3) = "Status"

        ' Row 0 is a header. Datafields(0,0) holds 6, the highest row used, with "id" as key
        ' column. Field_Tablebindings(0,0) holds 2, the number of lookup rows, with "DropDownList"
        ' as their control kind.
        Datafields(0, 0) = "6"
        Datafields(0, 1) = "id"
        Field_Tablebindings(0, 0) = "2"
        Field_Tablebindings(0, 1) = ""    'Tabellenname
        Field_Tablebindings(0, 2) = "DropDownList"
        Field_Tablebindings(0, 3) = ""


    End Sub
    ''' <summary>
    ''' Binds the donation record the same way as Feld_DataBindings. Here every row from 1 to 14 of
    ''' Datafields2 is filled, so the arrays need at least (14,1) and (5,3).
    ''' </summary>
    Private Sub Feld_DataBindings2(ByRef Datafields2 As String(,), ByRef Field_Tablebindings2 As String(,), ByRef myBindingSource As BindingSource)


        ' While Load_DataBindings2 is False, the four lookup tables are refilled from the database
        ' before the lists are bound to them. This method does not change the flag.
        If Not Load_DataBindings2 Then
            KampagnenTableAdapter1.Fill(PeldatecDataSet11.kampagnen)
            SpendenartTableAdapter1.Fill(PeldatecDataSet11.spendenart)
            SpendenzweckTableAdapter1.Fill(PeldatecDataSet11.spendenzweck)
            ZahlungsmethodeTableAdapter1.Fill(PeldatecDataSet11.zahlungsmethode)
        End If


        Me.RadTextBox2_1.DataBindings.Clear()
        Me.RadTextBox2_1.DataBindings.Add(New Binding("Text", myBindingSource, "id"))      'immer als erstes laden / ID
        Me.RadTextBox2_1.Refresh()

        Datafields2(1, 0) = "RadTextBox2_1"
        Datafields2(1, 1) = "id"

        Me.RadTextBox2_2.DataBindings.Clear()
        ' Betrag is formatted with "n2" under the current culture; for example, 1234.5 shows as
        ' "1.234,50" under a German culture. OnPropertyChanged writes every edit back at once, not
        ' only when the field is left.
        Me.RadTextBox2_2.DataBindings.Add(New Binding("Text", myBindingSource, "Betrag", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "n2"))
        Me.RadTextBox2_2.Refresh()

        Datafields2(2, 0) = "RadTextBox2_2"
        Datafields2(2, 1) = "Betrag"

        Me.RadTextBox2_3.DataBindings.Clear()
        Me.RadTextBox2_3.DataBindings.Add(New Binding("Text", myBindingSource, "Betrag_in_worten"))
        Me.RadTextBox2_3.Refresh()

        Datafields2(3, 0) = "RadTextBox2_3"
        Datafields2(3, 1) = "Betrag_in_worten"

        Me.RadTextBox2_4.DataBindings.Clear()
        Me.RadTextBox2_4.DataBindings.Add(New Binding("Text", myBindingSource, "Kontoinhaber"))
        Me.RadTextBox2_4.Refresh()

        Datafields2(4, 0) = "RadTextBox2_4"
        Datafields2(4, 1) = "Kontoinhaber"

        Me.RadTextBox2_5.DataBindings.Clear()
        Me.RadTextBox2_5.DataBindings.Add(New Binding("Text", myBindingSource, "IBAN"))
        Me.RadTextBox2_5.Refresh()

        Datafields2(5, 0) = "RadTextBox2_5"
        Datafields2(5, 1) = "IBAN"

        Me.RadTextBox2_6.DataBindings.Clear()
        Me.RadTextBox2_6.DataBindings.Add(New Binding("Text", myBindingSource, "Bemerkungen"))
        Me.RadTextBox2_6.Refresh()

        Datafields2(6, 0) = "RadTextBox2_6"
        Datafields2(6, 1) = "Bemerkungen"

        Me.RadCheckBox2_1.DataBindings.Clear()
        ' The check box's Checked state follows the Bezahlt column directly, without formatting.
        Me.RadCheckBox2_1.DataBindings.Add(New Binding("Checked", myBindingSource, "Bezahlt"))
        Me.RadCheckBox2_1.Refresh()

        Datafields2(7, 0) = "RadCheckBox2_1"
        Datafields2(7, 1) = "Bezahlt"

        Me.RadDropDownList2_1.DataBindings.Clear()
        RadDropDownList2_1.DisplayMember = "Bezeichnung"
        RadDropDownList2_1.ValueMember = "id"
        ' As with the other lookup lists, the list source is assigned before SelectedValue is
        ' bound, so KampagnenID is matched against Kampagnen ids.
        RadDropDownList2_1.DataSource = KampagnenBindingSource
        Me.RadDropDownList2_1.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "KampagnenID"))
        Me.RadDropDownList2_1.Refresh()
        Datafields2(8, 0) = "RadDropDownList2_1"
        Datafields2(8, 1) = "KampagnenID"
        Field_Tablebindings2(1, 0) = "KampagnenID"
        Field_Tablebindings2(1, 1) = "Kampagnen"    'Tabellenname
        Field_Tablebindings2(1, 2) = "Bezeichnung"
        Field_Tablebindings2(1, 3) = "id"


        Me.RadDropDownList2_2.DataBindings.Clear()
        RadDropDownList2_2.DisplayMember = "Zweck"
        RadDropDownList2_2.ValueMember = "id"
        RadDropDownList2_2.DataSource = SpendenzweckBindingSource
        Me.RadDropDownList2_2.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "SpendenzweckID"))
        Me.RadDropDownList2_2.Refresh()
        Datafields2(9, 0) = "RadDropDownList2_2"
        Datafields2(9, 1) = "SpendenzweckID"
        Field_Tablebindings2(2, 0) = "SpendenzweckID"
        Field_Tablebindings2(2, 1) = "Spendenzweck"    'Tabellenname
        Field_Tablebindings2(2, 2) = "Zweck"
        Field_Tablebindings2(2, 3) = "id"


        Me.RadDropDownList2_3.DataBindings.Clear()
        RadDropDownList2_3.DisplayMember = "Zahlungsmethode"
        RadDropDownList2_3.ValueMember = "id"
        RadDropDownList2_3.DataSource = ZahlungsmethodeBindingSource
        Me.RadDropDownList2_3.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "ZahlungsmethodeID"))
        Me.RadDropDownList2_3.Refresh()
        Datafields2(10, 0) = "RadDropDownList2_3"
        Datafields2(10, 1) = "ZahlungsmethodeID"
        Field_Tablebindings2(3, 0) = "ZahlungsmethodeID"
        Field_Tablebindings2(3, 1) = "Zahlungsmethode"    'Tabellenname
        Field_Tablebindings2(3, 2) = "Zahlungsmethode"
        Field_Tablebindings2(3, 3) = "id"

        Me.RadDropDownList2_4.DataBindings.Clear()
        RadDropDownList2_4.DisplayMember = "Spendenart"
        RadDropDownList2_4.ValueMember = "id"
        RadDropDownList2_4.DataSource = SpendenartBindingSource
        Me.RadDropDownList2_4.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "SpendenartID"))
        Me.RadDropDownList2_4.Refresh()
        Datafields2(11, 0) = "RadDropDownList2_4"
        Datafields2(11, 1) = "SpendenartID"
        Field_Tablebindings2(4, 0) = "SpendenartID"
        Field_Tablebindings2(4, 1) = "Spendenart"    'Tabellenname
        Field_Tablebindings2(4, 2) = "Spendenart"
        Field_Tablebindings2(4, 3) = "id"

        Me.RadTextBox2_7.DataBindings.Clear()
        ' Dates show as day.month.four-digit year. With formatting enabled and no format provider,
        ' typed text is parsed back under the current culture on each change.
        Me.RadTextBox2_7.DataBindings.Add(New Binding("Text", myBindingSource, "Tag_der_Zuwendung", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        Me.RadTextBox2_7.Refresh()

        Datafields2(12, 0) = "RadTextBox2_7"
        Datafields2(12, 1) = "Tag_der_Zuwendung"


        Me.RadDropDownList2_5.DataBindings.Clear()
        RadDropDownList2_5.DisplayMember = "Name"
        RadDropDownList2_5.ValueMember = "id"
        ' This list uses the same EinrichtungBindingSource as RadDropDownList2, but it is bound to
        ' EinrichtungID instead of Angeh_EinrichtungID.
        RadDropDownList2_5.DataSource = EinrichtungBindingSource
        Me.RadDropDownList2_5.DataBindings.Add(New Binding("SelectedValue", myBindingSource, "EinrichtungID"))
        Me.RadDropDownList2_5.Refresh()
        Datafields2(13, 0) = "RadDropDownList2_5"
        Datafields2(13, 1) = "EinrichtungID"
        Field_Tablebindings2(5, 0) = "EinrichtungID"
        Field_Tablebindings2(5, 1) = "Einrichtung"    'Tabellenname
        Field_Tablebindings2(5, 2) = "Name"
        Field_Tablebindings2(5, 3) = "id"

        Me.RadTextBox2_9.DataBindings.Clear()
        ' Spendenbesch_am uses the same date format and immediate write-back as Tag_der_Zuwendung.
        Me.RadTextBox2_9.DataBindings.Add(New Binding("Text", myBindingSource, "Spendenbesch_am", True, DataSourceUpdateMode.OnPropertyChanged, Nothing, "dd.MM.yyyy"))
        Me.RadTextBox2_9.Refresh()

        Datafields2(14, 0) = "RadTextBox2_9"
        Datafields2(14, 1) = "Spendenbesch_am"


        ' Header row: 14 is the highest Datafields2 row used, and 5 is the number of lookup rows
        ' in Field_Tablebindings2, all of kind "DropDownList".
        Datafields2(0, 0) = "14"
        Datafields2(0, 1) = "id"
        Field_Tablebindings2(0, 0) = "5"
        Field_Tablebindings2(0, 1) = ""    'Tabellenname
        Field_Tablebindings2(0, 2) = "DropDownList"
        Field_Tablebindings2(0, 3) = ""


    End Sub
End Class
