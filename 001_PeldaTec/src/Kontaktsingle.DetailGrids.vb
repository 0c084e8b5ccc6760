' Handles the bank-data grid (RadGridView3) and the other-data grid (RadGridView4) on the contact
' form. Rows change only through the edit dialogs and direct SQL, never through the grids
' themselves. A command-cell click opens a modal edit dialog for the row's id and then reloads
' that grid from MySQL. A click on the new-row element inserts one placeholder record for the
' current contact, but only while the grid is still empty. KontaktIDSqlWert turns RadTextBox22
' into the numeric contact id that every statement filters or inserts by, and the Clickcount field
' is shared by both command-cell handlers.
Imports System.ComponentModel
Imports Devart.Data.MySql

Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub RadGridView3_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView3.CommandCellClick
        Dim SQLSt, ErrMsg As String
        ' A fresh adapter, dataset, table and command builder are created on each click and handed
        ' to Load_RadDatagridMySql for the reload.
        Dim oleDAdater As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim oleDAtBuilder As New MySqlCommandBuilder
        If e.Value Is Nothing Then
            Exit Sub
        End If
        ' Clickcount toggles between 0 and 1, so only alternate clicks act: starting at 0, the
        ' first click becomes 1 and runs, and the second becomes 2 and resets to 0 without doing
        ' anything.
        Clickcount = Clickcount + 1
        If Clickcount = 1 Then
            ' AktID is set before the header check, so any command cell with a value updates it,
            ' not only "Ändern".
            MainForm1.AktID = e.Value.ToString
            If e.Column.HeaderText = "Ändern" Then
                Dim EditCap As String = ""
                Dim getreturn As DialogResult
                ' Holds the name and header text of up to 31 grid columns (indexes 0 to 30); a
                ' 32nd column would throw IndexOutOfRangeException in the loop below.
                Dim Arbfelder(30, 1) As String
                Dim zeile As Integer = 0
                For Each datafield As Telerik.WinControls.UI.GridViewDataColumn In RadGridView3.MasterTemplate.Columns
                    Arbfelder(zeile, 0) = datafield.Name.ToString
                    Arbfelder(zeile, 1) = datafield.HeaderText.ToString
                    zeile = zeile + 1
                Next

                getreturn = Editform1.ShowDialog(MainForm1.AktID, Arbfelder, "Bankdaten", EditCap, True)

                ' When the contact id does not parse, the filter becomes KontaktID=NULL, which
                ' matches no rows in SQL, so the grid reloads empty.
                SQLSt = "SELECT * FROM Bankdaten Where KontaktID=" & If(KontaktIDSqlWert() = "", "NULL", KontaktIDSqlWert())
                ErrMsg = ""
                oDBClasses.Load_RadDatagridMySql(SQLSt, RadGridView3, dt, ds, oleConn1, oleDAdater, ErrMsg, oleDAtBuilder, Me.BankdatenBindingSource)
                RadGridView3.Refresh()

            Else
            End If


        Else
            Clickcount = 0
        End If
    End Sub

    ''' <summary>
    ''' Cancelling edits on the new-row line keeps users from typing into it; a new record comes
    ''' only from the insert in CellClick.
    ''' </summary>
    Private Sub RadGridView3_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView3.CellBeginEdit
        If TypeOf e.Row Is Telerik.WinControls.UI.GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView3_CellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView3.CellClick
        Dim cell As Telerik.WinControls.UI.GridCellElement = DirectCast(sender, Telerik.WinControls.UI.GridCellElement)
        Dim newLead As Telerik.WinControls.UI.GridNewRowElement = TryCast(cell.RowElement, Telerik.WinControls.UI.GridNewRowElement)
        If newLead IsNot Nothing Then
            Dim result As Integer
            Dim SQLst, ErrMsg As String
            ' The row count enforces one bank record per contact: with 1 or more rows the user
            ' only gets a message.
            result = RadGridView3.RowCount.ToString
            If result > 0 Then
                Telerik.WinControls.RadMessageBox.Show("Es ist nur 1 Datensatz pro Kontakt zulässig! ", "Information")
            Else
                ' The new record carries just the contact id, with every other column NULL, and is
                ' filled in later through the edit dialog.
                SQLst = "INSERT Bankdaten (KontaktID,Kontoinhaber,Zahlungsweise,Name,Name_Zusatz,Adresse,Adresse_Zusatz,Ort,PLZ,BLZ,Kontonummer,IBAN,SWIFT,Mandat,Mandat_vom) VALUES(" & KontaktIDSqlWert() & ",Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null,Null)"
                ErrMsg = oDBClasses.ExecSQLSQLMySql(SQLst)
                If ErrMsg <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(ErrMsg, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' After a successful insert this fires RadMenuItem1's click handler; on failure
                ' the error is shown and nothing else runs.
                RadMenuItem1.PerformClick()
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Every change to the row collection is cancelled. Removals also show a message, and any other
    ''' action is blocked silently.
    ''' </summary>
    Private Sub RadGridView3_RowsChanging(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView3.RowsChanging
        If e.Action.ToString = "Remove" Then
            Telerik.WinControls.RadMessageBox.Show("Der Datensatz darf nicht gelöscht werden!", "Information")
            e.Cancel = True

        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView4_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView4.CommandCellClick
        Dim SQLSt, ErrMsg As String
        Dim oleDAdater As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim oleDAtBuilder As New MySqlCommandBuilder
        If e.Value Is Nothing Then
            Exit Sub
        End If
        Clickcount = Clickcount + 1
        If Clickcount = 1 Then
            MainForm1.AktID = e.Value.ToString
            If e.Column.HeaderText = "Ändern" Then
                Dim EditCap As String = ""
                Dim getreturn As DialogResult
                Dim Arbfelder(30, 1) As String
                Dim zeile As Integer = 0
                For Each datafield As Telerik.WinControls.UI.GridViewDataColumn In RadGridView4.MasterTemplate.Columns
                    Arbfelder(zeile, 0) = datafield.Name.ToString
                    Arbfelder(zeile, 1) = datafield.HeaderText.ToString
                    zeile = zeile + 1
                Next
                ' These two license names route editing to Editform2, and all others use
                ' Editform1.
                If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                    getreturn = Editform2.ShowDialog(MainForm1.AktID, Arbfelder, "Sonstigedaten", EditCap, True)

                Else
                    getreturn = Editform1.ShowDialog(MainForm1.AktID, Arbfelder, "Sonstigedaten", EditCap, True)

                End If

                ' When Personal is set, the query is limited to a fixed subset of columns;
                ' otherwise all Sonstigedaten columns are loaded.
                If MainForm1.Personal = False Then
                    ' An empty RadTextBox22 drops the WHERE clause, so every Sonstigedaten row is
                    ' loaded, not just this contact's.
                    If RadTextBox22.Text = "" Then
                        SQLSt = "SELECT * FROM Sonstigedaten "
                    Else
                        SQLSt = "SELECT * FROM Sonstigedaten Where KontaktID=" & If(KontaktIDSqlWert() = "", "NULL", KontaktIDSqlWert())
                    End If
                Else
                    If RadTextBox22.Text = "" Then
                        SQLSt = "SELECT id,KontaktID,Geburtsdatum,`Adresse Zusatz2`, Eintrittsdatum, Austrittsdatum, Vat_id, Sonstige_Merkmale FROM Sonstigedaten "
                    Else
                        SQLSt = "SELECT id,KontaktID,Geburtsdatum,`Adresse Zusatz2`, Eintrittsdatum, Austrittsdatum, Vat_id, Sonstige_Merkmale FROM Sonstigedaten Where KontaktID=" & If(KontaktIDSqlWert() = "", "NULL", KontaktIDSqlWert())
                    End If
                End If

                ErrMsg = ""
                oDBClasses.Load_RadDatagridMySql(SQLSt, RadGridView4, dt, ds, oleConn1, oleDAdater, ErrMsg, oleDAtBuilder, Me.SonstigedatenBindingSource1)
                RadGridView4.Refresh()



            Else
            End If


        Else
            Clickcount = 0
        End If
    End Sub

    Private Sub RadGridView4_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView4.CellBeginEdit
        If TypeOf e.Row Is Telerik.WinControls.UI.GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub

    Private Sub RadGridView4_CellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView4.CellClick
        Dim cell As Telerik.WinControls.UI.GridCellElement = DirectCast(sender, Telerik.WinControls.UI.GridCellElement)
        Dim newLead As Telerik.WinControls.UI.GridNewRowElement = TryCast(cell.RowElement, Telerik.WinControls.UI.GridNewRowElement)
        If newLead IsNot Nothing Then
            Dim result As Integer
            Dim SQLst, ErrMsg As String
            result = RadGridView4.RowCount.ToString
            If result > 0 Then
                Telerik.WinControls.RadMessageBox.Show("Es ist nur 1 Datensatz pro Kontakt zulässig! ", "Information")
            Else
                ' Date columns are seeded with 1900-01-01 instead of NULL, Vat_id and
                ' Sonstige_Merkmale with empty strings, and Zeitung with 0.
                SQLst = "INSERT Sonstigedaten (KontaktID,Geburtsdatum,`Adresse Zusatz2`,Landesverband,Arbeitskreis,Eintrittsdatum,Eintrittsbest,Austrittsdatum,Vat_id,Sonstige_Merkmale,KontaktNr_NAV,Zeitung) VALUES(" & KontaktIDSqlWert() & ",'1900-01-01 00:00:00.000',Null,Null,Null,'1900-01-01 00:00:00.000','1900-01-01 00:00:00.000','1900-01-01 00:00:00.000','','',Null,0)"
                ErrMsg = oDBClasses.ExecSQLSQLMySql(SQLst)
                If ErrMsg <> "" Then
                    Telerik.WinControls.RadMessageBox.Show(ErrMsg, "Information")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                ' Same pattern as the bank grid: on success RadMenuItem2's click handler runs, and
                ' on failure the error is shown and the handler exits.
                RadMenuItem2.PerformClick()
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Blocks all row additions and removals exactly as for RadGridView3.
    ''' </summary>
    Private Sub RadGridView4_RowsChanging(sender As Object, e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView4.RowsChanging
        If e.Action.ToString = "Remove" Then
            Telerik.WinControls.RadMessageBox.Show("Der Datensatz darf nicht gelöscht werden!", "Information")
            e.Cancel = True

        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Text cells open a multiline editor so longer free-text values can be entered.
    ''' </summary>
    Private Sub RadGridView4_CellEditorInitialized(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView4.CellEditorInitialized
        Dim editor As Telerik.WinControls.UI.RadTextBoxEditor = TryCast(e.ActiveEditor, Telerik.WinControls.UI.RadTextBoxEditor)
        If editor IsNot Nothing Then
            editor.Multiline = True
        End If

    End Sub



    ''' <summary>
    ''' RadGridView1 gets the same multiline text editor behavior.
    ''' </summary>
    Private Sub RadGridView1_CellEditorInitialized(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView1.CellEditorInitialized
        Dim editor As Telerik.WinControls.UI.RadTextBoxEditor = TryCast(e.ActiveEditor, Telerik.WinControls.UI.RadTextBoxEditor)
        If editor IsNot Nothing Then
            editor.Multiline = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the contact id as a plain integer string or "" when RadTextBox22 does not parse as a
    ''' Long. With default integer parsing, " 42 " yields "42", "-7" yields "-7" and "12a" yields
    ''' "". Because only parsed digits are returned, this value can be concatenated directly into
    ''' the SQL above.
    ''' </summary>
    Private Function KontaktIDSqlWert() As String
        Dim kontaktID As Long
        If Long.TryParse(RadTextBox22.Text, kontaktID) Then
            Return kontaktID.ToString()
        End If
        Return ""
    End Function

End Class
