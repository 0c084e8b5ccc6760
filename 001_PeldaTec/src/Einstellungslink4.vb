' A child form of MainForm1 that lists the Spendenzweck records in RadGridView6. From this grid
' the user can add a blank record, edit a record through Editform1, delete a record after
' confirming, and export the grid to xlsx or csv. Every change goes to the database through
' oDBClasses, and the grid is then rebuilt from the database by User_Load. The Art argument of
' User_Load decides what gets selected afterwards, and whether the edit column is added. AktID
' holds the id of the last command cell clicked.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Export
Imports System.IO
Imports Telerik.WinControls.UI.Export

Public Class Einstellungslink4
    ''' <summary>
    ''' Shared helper for all reads of the Konfiguration table and for the INSERT and DELETE
    ''' statements.
    ''' </summary>
    Dim oDBClasses As New DBClasses
    Dim Clickcount As Integer
    Dim AktID As String
    ''' <summary>
    ''' CellFormatting has no Handles clause, so it is wired here, which makes the padding handler
    ''' run for the whole life of the form.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        AddHandler RadGridView6.CellFormatting, AddressOf RadGridView6_CellFormatting
    End Sub

    ''' <summary>
    ''' The form stays invisible (Opacity 0) while sizing and the first data load run, and is shown
    ''' only at the end. Both heights come from the application settings height2 and height3.
    ''' </summary>
    Private Sub Einstellungslink4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)
        Me.Width = 1430
        Me.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height2"))
        Me.Opacity = 0
        Me.Cursor = Cursors.WaitCursor
        Me.MdiParent = MainForm1
        MainForm1.Einstellung(4) = True
        RadGridView6.Location = New Point(0, 27)
        RadGridView6.Margin = New Padding(0, 0, 0, 0)
        RadGridView6.Width = 1429
        RadGridView6.Height = CInt(System.Configuration.ConfigurationManager.AppSettings("height3"))
        RadGridView6.AutoScroll = True
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        RadGridView6.AllowEditRow = False
        RadGridView6.MasterTemplate.CaseSensitive = False
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.FormElement.TitleBar.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.BorderPrimitive.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.FormElement.TitleBar.MaxSize = New Size(0, 0)
        ' Only -1 adds the edit column, so the column is created once; later reloads pass -2 or a
        ' row index.
        Call User_Load(-1)

        Me.Cursor = Cursors.Default
        Me.Focus()

        Me.Opacity = 1
        RadGridView6.Visible = True

    End Sub
    ''' <summary>
    ''' Art -1 means first load and -2 means reload; neither selects a row. Any other value is used
    ''' as a row index and must lie between 0 and RowCount-1.
    ''' </summary>
    Private Sub User_Load(ByRef Art As Integer)

        Me.SpendenzweckTableAdapter1.Fill(PeldatecDataSet11.spendenzweck)
        ' The count is read after Fill, so it reflects the reloaded data, e.g. alias "Zwecke" with
        ' 12 rows gives "Zwecke (12)".
        RadGridView6.TitleText = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink4'", "Alias_Inhalt") & " (" & RadGridView6.RowCount.ToString & ")"

        If Art = -1 Or Art = -2 Then
            RadGridView6.ClearSelection()
            RadGridView6.CurrentRow = Nothing
        Else
            RadGridView6.ClearSelection()
            ' After an insert, the caller passes the row count from before the insert, so with 5
            ' old rows, index 5 is the sixth row, the last one when the new record is listed last.
            RadGridView6.CurrentRow = RadGridView6.Rows(Art)
        End If
        If Art = -1 Then


            Dim versionColumn As New GridViewCommandColumn()
            versionColumn.Name = "CommandColumn1"
            ' The UseDefaultText property should be set to true in order to show the Text properties value.
            versionColumn.UseDefaultText = True
            ' The text to be displayed for this GridViewCommandColumn can be set with the DefaultText property. 
            versionColumn.DefaultText = ""
            ' Image.FromFile throws if images/edit.png is not under the startup folder.
            versionColumn.Image = Image.FromFile(Application.StartupPath & "/images/edit.png")
            versionColumn.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            versionColumn.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter

            ' Binding to id makes the cell's Value the record id, which
            ' RadGridView6_CommandCellClick reads as AktID.
            versionColumn.FieldName = "id"
            versionColumn.HeaderText = "Ändern"
            versionColumn.Width = 50
            RadGridView6.MasterTemplate.Columns.Add(versionColumn)

            ' The new column is added last, so moving index Count-1 to 0 puts the edit button
            ' first.
            RadGridView6.MasterTemplate.Columns.Move(RadGridView6.MasterTemplate.Columns.Count - 1, 0)
        End If
        RadGridView6.Refresh()
    End Sub

    Private Sub RadGridView6_ViewCellFormatting1(ByVal sender As Object, ByVal e As CellFormattingEventArgs) Handles RadGridView6.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement OrElse TypeOf e.CellElement Is GridGroupContentCellElement Then
            e.CellElement.BackColor = Color.LightGray


        End If
    End Sub


    'Export

    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs) Handles RadMenuItem2.Click
        ' The file name is docpath, then the alias with "/" and "." changed to "_", then "_" and
        ' the current time with spaces turned into "_" and dots, colons and slashes removed, e.g.
        ' a time part "14:07:09" becomes "140709". docpath is joined directly, so it must end with
        ' a path separator.
        Me.Cursor = Cursors.WaitCursor
        'Export cell values  
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        Dim pfad As String = ""

        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink4'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(DateAndTime.Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "") & ".xlsx"
        Dim spreadExport As New GridViewSpreadStreamExport(RadGridView6)
        ' Carries the grid's cell styling, such as the gray headers, into the workbook.
        spreadExport.ExportVisualSettings = True
        spreadExport.RunExport(pfad, New SpreadStreamExportRenderer())
        MessageBox.Show("Der Export nach " & pfad & " ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub RadMenuItem3_Click(sender As Object, e As EventArgs) Handles RadMenuItem3.Click
        Dim csvExport As New ExportToCSV(RadGridView6)
        Me.Cursor = Cursors.WaitCursor
        If Not System.IO.Directory.Exists(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath")) Then
            System.IO.Directory.CreateDirectory(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath"))
        End If
        Dim pfad As String = ""

        ' The name is built as in the xlsx export but without an extension. The exporter adds it
        ' from FileExtension, which is why the message appends ".csv".
        pfad = oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Exportpfad'", "docpath") & Replace(Replace(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Einstellungslink4'", "Alias_Inhalt"), "/", "_"), ".", "_") & "_" & Replace(Replace(Replace(Replace(DateAndTime.Now.ToString, " ", "_"), ".", ""), ":", ""), "/", "")
        csvExport.SummariesExportOption = SummariesOption.ExportAll
        csvExport.FileExtension = "csv"
        csvExport.Encoding = New System.Text.UTF8Encoding()

        csvExport.RunExport(pfad)
        MessageBox.Show("Der Export nach " & pfad & ".csv ist beendet!")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Only clicks on the "Ändern" column open the editor. FieldList passes each column's name and
    ''' header text to Editform1 and has room for 31 columns. The grid is reloaded whatever the
    ''' dialog returns.
    ''' </summary>
    Private Sub RadGridView6_CommandCellClick(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles RadGridView6.CommandCellClick
        If e.Value Is Nothing Then
            Return
        End If
        AktID = e.Value.ToString
        If e.Column.HeaderText = "Ändern" Then
            AktID = e.Value.ToString
            Dim Transfer As String = ""
            Dim retVal As System.Windows.Forms.DialogResult
            Dim FieldList(30, 1) As String
            Dim counter As Integer = 0
            For Each col As GridViewDataColumn In RadGridView6.MasterTemplate.Columns
                FieldList(counter, 0) = col.Name.ToString
                FieldList(counter, 1) = col.HeaderText.ToString
                counter = counter + 1
            Next
            retVal = Editform1.ShowDialog(AktID, FieldList, "Spendenzweck", Transfer, True)
            Call User_Load(-2)
        Else
        End If
    End Sub
    ''' <summary>
    ''' The grid's new-row line is never edited directly; clicking it inserts a database record
    ''' instead (see RadGridView6_CellClick).
    ''' </summary>
    Private Sub RadGridView6_CellBeginEdit(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RadGridView6.CellBeginEdit
        If TypeOf e.Row Is GridViewNewRowInfo Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' A click on the new-row line inserts a record with empty Zweck, null Beschreibung and status
    ''' 'aktiv'. A non-empty Reply is error text: it is shown and the grid is not reloaded.
    ''' </summary>
    Private Sub RadGridView6_CellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView6.CellClick
        Dim element As GridCellElement = DirectCast(sender, GridCellElement)
        If TypeOf element.RowElement Is GridNewRowElement Then
            Dim Reply As String
            ' Taken before the insert, so it is the index of the new row after the reload.
            Dim Rowcount As Integer = CInt(RadGridView6.RowCount.ToString)
            Dim sql As String = "INSERT Spendenzweck (Zweck,Beschreibung,Status) VALUES('',Null,'aktiv')"
            Reply = oDBClasses.ExecSQLSQLMySql(sql)
            If Reply <> "" Then
                Telerik.WinControls.RadMessageBox.Show(Reply, "Information")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Call User_Load(Rowcount)
        Else
        End If

    End Sub
    ''' <summary>
    ''' Removal through the grid is intercepted. Only the answer "J" (any case) deletes the record,
    ''' and e.Cancel is set on every path, so the grid never drops the row itself. A successful
    ''' delete shows up only through the reload.
    ''' </summary>
    Private Sub RadGridView6_RowsChanging(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCollectionChangingEventArgs) Handles RadGridView6.RowsChanging
        If e.Action.ToString = "Remove" Then
            Dim AnswerText As String = ""
            Dim sQuestion As String = "Soll der Datensatz wirklich gelöscht werden?"

            Dim retVal As System.Windows.Forms.DialogResult = JNInputBox.ShowDialog("Löschen bestätigen", sQuestion, "", AnswerText, True)

            Select Case UCase(AnswerText)
                Case "J"
                    ' The id comes from the first selected row, and CInt forces it to a number
                    ' before it goes into the SQL text.
                    Dim sql As String = "DELETE From Spendenzweck WHERE ID=" & CInt(RadGridView6.SelectedRows(0).Cells.Item("id").Value.ToString).ToString
                    Dim Reply As String
                    Reply = oDBClasses.ExecSQLSQLMySql(sql)
                    If Reply <> "" Then
                        Telerik.WinControls.RadMessageBox.Show(Reply, "Information")
                        e.Cancel = True
                        Exit Sub
                    End If
                    e.Cancel = True
                    Call User_Load(-2)
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>Every cell gets 5 pixels of padding left and right, set on each formatting pass.</summary>
    Private Sub RadGridView6_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

End Class
