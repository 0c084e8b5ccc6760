' Shows the Spendenart table in a Telerik grid where rows are edited through a dialog, added and
' deleted against the database, and exported to xlsx or csv. On load the form sizes itself from
' app settings, sets flag 3 of MainForm1.Einstellung and calls User_Load(-1), which fills the
' dataset and adds the edit command column once. Every later change writes to the database first
' and then calls User_Load again, with -2 for no selection or a row index to select. Both exports
' build their file name from the Konfiguration table's docpath and Alias_Inhalt values plus a
' timestamp.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export

Public Class Einstellungslink3


    ''' <summary>
    ''' Single helper instance used for every configuration read and every SQL statement in the
    ''' form.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    ''' <summary>
    ''' Holds the id of the row whose command cell was clicked last, which is passed to Editform1.
    ''' </summary>
    Dim AktID As String

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        AddHandler RadGridView4.CellFormatting, AddressOf RadGridView4_CellFormatting
    End Sub

    Private Sub Einstellungslink3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        ' The height comes from the "height2" app setting, and a non-numeric value makes CInt
        ' throw.
        Me.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height2"))
        ' The form stays invisible during layout and turns visible again once User_Load has run.
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(3) = True

        RadGridView4.Location = New Point(0, 27)

        RadGridView4.Margin = New Padding(0, 0, 0, 0)
        RadGridView4.Width = 1429
        RadGridView4.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height3"))
        RadGridView4.AutoScroll = True

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        RadGridView4.AllowEditRow = False
        RadGridView4.MasterTemplate.CaseSensitive = False

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)

        ' -1 marks the first load, the only case that adds the command column.
        Call User_Load(-1)

        Me.Cursor = Cursors.Default
        Me.Focus()

        Me.Opacity = 1
        RadGridView4.Visible = True

    End Sub

    ''' <summary>
    ''' Art selects the mode: -1 is the first load with no selection, -2 is a reload with no
    ''' selection, and any value of 0 or more is a row index made current, which must be below
    ''' RowCount or Rows(Art) throws.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)


        Me.SpendenartTableAdapter1.Fill(Me.PeldatecDataSet11.spendenart)

        ' The title is set after the fill, so the count in brackets reflects the reloaded rows.
        RadGridView4.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink3'", "Alias_Inhalt") + " (" + RadGridView4.RowCount.ToString + ")"
        If Art = -1 Or Art = -2 Then
            RadGridView4.ClearSelection()
            RadGridView4.CurrentRow = Nothing
        Else
            RadGridView4.ClearSelection()
            RadGridView4.CurrentRow = RadGridView4.Rows(Art)
        End If


        ' Limiting this to -1 keeps reloads from adding the "Ändern" column again on every
        ' refresh.
        If Art = -1 Then
            Dim col As GridViewCommandColumn = New GridViewCommandColumn()
            col.Name = "CommandColumn1"
            col.UseDefaultText = True
            col.DefaultText = ""
            col.Image = Image.FromFile(Application.StartupPath() + "/images/edit.png")
            col.TextAlignment = ContentAlignment.MiddleCenter
            col.ImageAlignment = ContentAlignment.MiddleCenter

            ' Binding to "id" makes e.Value in RadGridView4_CommandCellClick the row's id.
            col.FieldName = "id"
            col.HeaderText = "Ändern"
            col.Width = 50

            Me.RadGridView4.MasterTemplate.Columns.Add(col)

            ' The new column is last in the collection, so moving index Count - 1 to 0 puts it
            ' first.
            Me.RadGridView4.MasterTemplate.Columns.Move(Me.RadGridView4.MasterTemplate.Columns.Count - 1, 0)

        End If

        Me.RadGridView4.Refresh()

    End Sub

    Private Sub RadGridView4_ViewCellFormatting1(sender As Object, e As CellFormattingEventArgs) Handles RadGridView4.ViewCellFormatting

        ' Only header and group cells are tinted, and data cells keep their colours.
        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray
        End If

    End Sub

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click

        Dim strExportFilePath As String

        Me.Cursor = Cursors.WaitCursor

        ' The export folder is created when missing, so a first export does not fail on a missing
        ' path.
        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The timestamp comes from Now.ToString with spaces turned into "_" and dots, colons and slashes
        ' removed, so its form follows the current culture. docpath is concatenated directly, so
        ' it must end with a path separator.
        strExportFilePath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink3'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") + ".xlsx"

        Dim export As New GridViewSpreadStreamExport(RadGridView4)

        ' Grid colours and formatting are carried into the xlsx file.
        export.ExportVisualSettings = True

        export.RunExport(strExportFilePath, New SpreadStreamExportRenderer())

        MessageBox.Show("Der Export nach " + strExportFilePath + " ist beendet!")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click


        Dim export As ExportToCSV = New ExportToCSV(RadGridView4)

        Dim strExportFilePath As String

        Me.Cursor = Cursors.WaitCursor

        If System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) = False Then
            Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If

        ' The path is left without an extension because FileExtension supplies "csv", which is why
        ' the message below adds ".csv".
        strExportFilePath = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") + Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink3'", "Alias_Inhalt"), "/", "_"), ".", "_") + "_" + Replace(Replace(Replace(Replace(Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")

        ' Summary rows are left out of the csv.
        export.SummariesExportOption = SummariesOption.DoNotExport

        export.FileExtension = "csv"
        export.Encoding = New UTF8Encoding

        export.RunExport(strExportFilePath)

        MessageBox.Show("Der Export nach " + strExportFilePath + ".csv ist beendet!")
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub RadGridView4_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView4.CommandCellClick

        ' A command cell with no id value does nothing.
        If e.Value Is Nothing Then
            Exit Sub
        End If

        AktID = e.Value.ToString

        If e.Column.HeaderText = "Ändern" Then

            AktID = e.Value.ToString

            Dim Aktion As String = System.String.Empty

            Dim col As Integer = 0
            ' The array has room for 31 columns, each with its Name in slot 0 and HeaderText in
            ' slot 1.
            Dim feld(30, 1) As String

            For Each c As GridViewDataColumn In Me.RadGridView4.MasterTemplate.Columns
                feld(col, 0) = c.Name.ToString
                feld(col, 1) = c.HeaderText.ToString
                col = col + 1
            Next

            ' The dialog result is not checked, so the grid reloads with no selection whether the
            ' edit was saved or cancelled.
            Dim Result As DialogResult = Editform1.ShowDialog(AktID, feld, "Spendenart", Aktion, True)

            Dim UserEdit As Integer = -2
            User_Load(UserEdit)
        Else

        End If


    End Sub

    Private Sub RadGridView4_CellBeginEdit(ByVal sender As Object, ByVal e As GridViewCellCancelEventArgs) Handles RadGridView4.CellBeginEdit
        ' Typing into the grid's new-row line is blocked, and a click on that line inserts a
        ' database row in RadGridView4_CellClick instead.
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If
    End Sub


    Private Sub RadGridView4_CellClick(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles RadGridView4.CellClick

        Dim cell As GridCellElement = CType(sender, GridCellElement)

        If TypeOf cell.RowElement Is GridNewRowElement Then

            Dim intAnzahl As Integer

            ' The row count before the insert becomes the index of the new row. For example, with
            ' 12 rows the new row is index 12, the 13th row, provided the refill lists it last.
            intAnzahl = CInt(RadGridView4.RowCount.ToString())

            Dim strReturn As String = ""
            ' The new record starts with an empty Spendenart, a null Beschreibung and status
            ' 'aktiv', and is then edited through the command column.
            Dim strInsert As String = "INSERT Spendenart (Spendenart,Beschreibung,Status) VALUES('',Null,'aktiv')"

            strReturn = oDBClasses.ExecSQLSQLMySql(strInsert)

            ' A non-empty return string is the database error message, and no reload follows it.
            If strReturn <> "" Then
                RadMessageBox.Show(strReturn, "Information")
                Me.Cursor = Cursors.Default
            Else
                Call User_Load(intAnzahl)
            End If

            Exit Sub
        End If

    End Sub

    Private Sub RadGridView4_RowsChanging(sender As Object, e As GridViewCollectionChangingEventArgs) Handles RadGridView4.RowsChanging

        ' Only removals are intercepted, and every other collection change passes through.
        If e.Action.ToString = "Remove" Then


            Dim strText As String = ""
            Dim strMessage As String = "Soll der Datensatz wirklich gelöscht werden?"
            Dim Result As DialogResult = JNInputBox.ShowDialog("Löschen bestätigen", strMessage, "", strText, True)
            Dim strResult As String = strText

            ' Only a "J" answer, in either case, deletes the row, and any other input cancels.
            If UCase(strResult) = "J" Then

                ' The id is read from the first selected row, so a removal with no selected row
                ' throws here.
                Dim strSQL As String = "DELETE From Spendenart WHERE ID=" & CInt(RadGridView4.SelectedRows(0).Cells("id").Value).ToString
                Dim strError As String

                strError = oDBClasses.ExecSQLSQLMySql(strSQL)

                If strError <> "" Then
                    RadMessageBox.Show(strError, "Information")
                    e.Cancel = True
                Else
                    ' The grid removal is cancelled even after a successful delete, because
                    ' User_Load(-2) rebuilds the rows from the database.
                    e.Cancel = True
                    Call User_Load(-2)
                End If

            Else
                e.Cancel = True
            End If

        End If

    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView4_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
