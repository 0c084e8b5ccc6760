' Builds a modal edit dialog for one database row at run time. ShowDialog clears the form, adds
' the two buttons and calls Loaddata. Loaddata reads the row whose ID matches into a DataTable
' behind a BindingSource, then hands over to Feld_DataBindings, which creates a label and a bound
' input for each qualifying column. The input kind follows the column's .NET type and name, and
' placement is tracked in the shared counters i, ji, hadd and hadd2, which must be reset before
' each build. Saving passes the form's controls and the Datafields and Field_Tablebindings arrays
' to oDBClasses.Update_EditformDatensatzMySQL, and the caller learns the outcome from the returned
' DialogResult and the text J or N.
Imports Telerik.WinControls.UI
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Devart.Data.MySql
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI.Data
Imports PeldaTec.KontaktRecDialog
Imports PeldaTec.BlnCheck
Imports Telerik.WinControls.UI.Docking
Imports System.ComponentModel
Imports Telerik.WinControls.UI.Export

''' <summary>
''' Every input control is created in code. The fields below are filled by ShowDialog, then
''' Loaddata, then Feld_DataBindings, in that order.
''' </summary>
Public Class Editform2
    ''' <summary>
    ''' Adapter for the row select; the command builder in cbldr derives its write commands.
    ''' </summary>
    Private dtCmd As MySqlDataAdapter
    ''' <summary>
    ''' Receives schema and data from dtCmd; its first table becomes dataTable1.
    ''' </summary>
    Private dtSet As New DataSet
    Private oleConn1 As MySqlConnection
    Private dataTable1 As New DataTable
    Dim oDBClasses As New DBClasses
    ''' <summary>
    ''' Every bound input binds to this one source, so all of them show the same current row of
    ''' dataTable1.
    ''' </summary>
    Private myBindingSource As New BindingSource
    ''' <summary>
    ''' Only row 0 is filled here: the next free control index and the name of the first control. It
    ''' then goes to the update call on save.
    ''' </summary>
    Private Datafields(100, 2) As String
    Private cbldr As MySqlCommandBuilder
    ''' <summary>
    ''' Only entry (0,0) is set here, to 3, before the array goes to the update call.
    ''' </summary>
    Private Field_Tablebindings(100, 3) As String
    Private defaultdata(50, 2) As String
    ''' <summary>
    ''' Input controls indexed from 1 in build order. The slots are typed as Object so one slot can
    ''' hold a text box, drop-down list, masked box or check box.
    ''' </summary>
    Private Textbox(25) As Object
    Private Labelbox(25) As Telerik.WinControls.UI.RadLabel
    Private Labelbox1 As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' i is the next control index and ji the layout column (0 left, 1 right). hadd and hadd2 are
    ''' the extra height used by multiline boxes in the left and right column, and ii is the alias
    ''' lookup counter.
    ''' </summary>
    Private i, ji, hadd, hadd2, count1, ii As Integer
    Private Tablename As String
    Protected m_BlankValid As Boolean = True
    ''' <summary>
    ''' Becomes J after a successful save and N after cancel or any other close, and is copied to
    ''' EnteredText.
    ''' </summary>
    Protected m_ReturnText As String = ""
    ''' <summary>
    ''' Aliasname maps column names (entry 0) to label texts (entry 1). The inherited ShowDialog
    ''' called below blocks until the form closes; only then are m_ReturnText and DialogResult read
    ''' back.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal AktID As String, ByRef Aliasname As String(,), ByVal Tabname As String, ByRef EnteredText As String, ByVal BlankValid As Boolean) As DialogResult
        m_BlankValid = BlankValid
        Tablename = Tabname
        ' Removes any controls the form already holds, which is why both buttons are created again
        ' below.
        Me.Controls.Clear()
        ' Counting starts at 1 because index 0 of Textbox and Labelbox is never used, and the save
        ' reads Textbox(1).
        i = 1 : hadd = 0 : hadd2 = 0 : ji = 0 : count1 = 0
        ' Assigning through the WithEvents field keeps the Handles clauses of the click handlers
        ' attached to the new button. The positions set here are replaced once Feld_DataBindings
        ' knows the form height.
        Me.But_Cancel = New Telerik.WinControls.UI.RadButton
        Me.Controls.Add(But_Cancel)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Text = "Abbrechen"
        Me.But_Cancel.Location = New System.Drawing.Point(227, 436)
        Me.But_Cancel.ThemeName = "VisualStudio2022Lightbdp"
        Me.But_Cancel.Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
        Me.But_Cancel.Size = New System.Drawing.Size(100, 36)
        Me.But_Cancel.TabIndex = 2
        CType(But_Cancel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.But_OK = New Telerik.WinControls.UI.RadButton
        Me.Controls.Add(Me.But_OK)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Text = "Speichern"
        Me.But_OK.Location = New System.Drawing.Point(342, 436)
        Me.But_OK.ThemeName = "VisualStudio2022Lightbdp"
        Me.But_OK.Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
        Me.But_OK.Size = New Size(100, 36)
        Me.But_OK.TabIndex = 1
        Me.But_OK.Focus()
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        ' Must run before the form is shown, because the buttons' final places and the form size
        ' come from the fields it creates.
        Call Loaddata(AktID, Aliasname, Tabname)
        Me.ShowDialog()
        EnteredText = m_ReturnText
        Return DialogResult
    End Function
    ''' <summary>
    ''' Sets the result before closing, so the Closing handler sees Cancel and keeps N.
    ''' </summary>
    Private Sub But_Cancel_Click(sender As Object, e As EventArgs) Handles But_Cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        m_ReturnText = "N"
        Me.Dispose() : Close()
    End Sub
    ''' <summary>
    ''' Passes every control on the form, plus the first control's text and name, to the update
    ''' routine. A non-empty returned message leaves the dialog open so the entry can be corrected.
    ''' </summary>
    Private Sub But_OK_Click(sender As Object, e As EventArgs) Handles But_OK.Click
        Dim errormessage As String = oDBClasses.Update_EditformDatensatzMySQL(Me.Controls, Tablename, Datafields, Textbox(1).Text, Textbox(1).Name, False, Field_Tablebindings)
        If errormessage <> "" Then
            Telerik.WinControls.RadMessageBox.Show(errormessage, "Information")
            Me.Cursor = Cursors.Default : Exit Sub
        End If
        ' The result is set to OK before closing so the Closing handler does not turn J into N.
        DialogResult = DialogResult.OK
        m_ReturnText = "J"
        Me.Dispose() : Close()
    End Sub
    Private Sub Loaddata(ByVal AktID As String, ByRef Aliasname As String(,), ByVal Tabname As String)
        '1-Datenbindung setzen
        oleConn1 = New MySqlConnection(Replace(Replace(Replace(Replace(My.Settings.PELDATECConnectionString1, "XXX", LoginForm1.Servername), "YYY", LoginForm1.DBPeldaTecName), "ZZZ", LoginForm1.Port), "PPP", LoginForm1.PWRenverelMgtuser))
        oleConn1.Open()
        ' Only the ID travels as a parameter; the table name is concatenated into the statement
        ' text.
        Dim sql_Anw_add_z As String = "Select * from " & Tabname & " where ID=:AktID"
        ' The adapter gets the connection string, not the open connection. Disposing oleConn1 next
        ' therefore leaves the adapter to open its own connection when it fills.
        dtCmd = New MySqlDataAdapter(sql_Anw_add_z, oleConn1.ConnectionString)
        oleConn1.Dispose()
        dtCmd.SelectCommand.Parameters.AddWithValue("AktID", AktID)
        ' The builder generates insert, update and delete commands for dtCmd from its select and
        ' the table's key.
        cbldr = New MySqlCommandBuilder(dtCmd)
        cbldr.RefreshSchema() ' Schema ermitteln
        ' FillSchema before Fill sets column types and MaxLength on dataTable1. Without it
        ' MaxLength stays -1, and every string column would fall back to oDBClasses.MaxLength.
        dtCmd.FillSchema(dtSet, SchemaType.Mapped)
        dtCmd.Fill(dtSet) ' Daten in Dataset übertragen
        dataTable1 = dtSet.Tables(0)
        Dim recStr As String = dataTable1.Rows.Count.ToString & " Datensätze"
        If dataTable1.Rows.Count = 0 Then recStr = "keine Datensätze"
        If dataTable1.Rows.Count = 1 Then recStr = "1 Datensatz"
        ' Binding to the table puts its first row under every control. When no row matches, the
        ' controls show empty values.
        Me.myBindingSource.DataSource = Me.dataTable1
        '2-Feld_Datenbindings
        Call Feld_DataBindings(Datafields, Field_Tablebindings, Aliasname, Tabname, AktID)
    End Sub
    ''' <summary>
    ''' For each column it looks up the label text, creates a label and a typed input at the next
    ''' layout slot, and binds the input to myBindingSource. It then records the control count and
    ''' resizes the form and buttons to fit.
    ''' </summary>
    Private Sub Feld_DataBindings(ByRef Datafields As String(,), ByRef Field_Tablebindings As String(,), ByRef Aliasname As String(,), ByRef Tabname As String, ByRef AktID As String)
        Dim MaxL As Integer
        For Each column As DataColumn In dataTable1.Columns
            ' The length comes from the loop's column. MaxLength -1 means the schema gave no
            ' limit, so string columns fall back to oDBClasses.MaxLength by column name.
            MaxL = column.MaxLength
            If MaxL = -1 And column.DataType.ToString = "System.String" Then
                MaxL = oDBClasses.MaxLength(column.ColumnName)
            End If
            Dim Labelname As String = ""
            ' With exactly two entries per row, Length / 2 - 1 is the last row index. For example,
            ' Aliasname(4,1) holds 10 entries, so rows 0 to 4 are searched.
            For ii = 0 To Aliasname.Length / 2 - 1
                If Aliasname(ii, 0) = column.ColumnName Then
                    Labelname = Aliasname(ii, 1)
                    Exit For
                End If
            Next
            If Labelname = "" Then
                Labelname = column.ColumnName
            End If
            ' Controls are created only when the label text is Status, id, KontaktID or Sonstiges;
            ' every other column is skipped and uses no index. The test is on the label, so an
            ' alias that maps a column to one of these names also brings that column in.
            If (Labelname <> "Status" And Labelname <> "id" And Labelname <> "KontaktID" And Labelname <> "Sonstiges") Then

            Else
                Labelbox(i) = New Telerik.WinControls.UI.RadLabel
                Me.Controls.Add(Labelbox(i))
                Labelbox(i).Text = Labelname
                ' Labels sit at x 10 in the left column and x 510 in the right; y is 37 pixels per
                ' field plus that column's extra height. Example: i = 3, ji = 0, hadd = 47 gives y
                ' = 37 * 3 + 47 = 158, while i = 12, ji = 1, hadd2 = 0 gives y = 37, the first row
                ' on the right.
                If ji = 0 Then
                    Labelbox(i).Location = New Point(10 + ji * 500, 37 * (i - ji * 11) + hadd)
                Else
                    Labelbox(i).Location = New Point(10 + ji * 500, 37 * (i - ji * 11) + hadd2)
                End If
                Labelbox(i).ThemeName = "VisualStudio2022Lightbdp"
                Labelbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                Labelbox(i).Width = 130
                Labelbox(i).TextWrap = True
                Labelbox(i).Refresh()
                'Textboxen für Strings
                If column.DataType.ToString = "System.String" Then
                    If column.ColumnName <> "Status" Then
                        Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                        Me.Controls.Add(Textbox(i))
                        Textbox(i).Name = column.ColumnName
                        If ji = 0 Then
                            Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                        Else
                            Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                        End If
                        Textbox(i).DataBindings.Clear()
                        Textbox(i).DataBindings.Add("Text", Me.myBindingSource, column.ColumnName)
                        Textbox(i).ThemeName = "VisualStudio2022Lightbdp"
                        ' If both the schema and oDBClasses.MaxLength give -1, a field labelled
                        ' Sonstiges gets a limit of 10240 characters; any other -1 is passed on
                        ' unchanged.
                        If MaxL = -1 And Labelname = "Sonstiges" Then MaxL = 10240
                        Textbox(i).MaxLength = MaxL
                        Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                        Textbox(i).Width = 400
                        ' Height bands by MaxL: 100 to 254 gives 74 pixels (+47), 255 to 2047
                        ' gives 137 (+65), and 2048 or more gives 274 (+130). Values below 100
                        ' match no band and stay single-line.
                        If MaxL >= 100 And MaxL < 255 Then
                            Textbox(i).Multiline = True : Textbox(i).Height = 74
                            Textbox(i).MaxLength = MaxL
                            Textbox(i).ScrollBars = ScrollBars.Vertical
                            If ji = 0 Then
                                hadd = hadd + 47
                            Else
                                hadd2 = hadd2 + 47
                            End If
                        End If
                        If MaxL >= 255 And MaxL < 2048 Then
                            Textbox(i).Multiline = True : Textbox(i).Height = 137
                            Textbox(i).MaxLength = MaxL
                            Textbox(i).ScrollBars = ScrollBars.Vertical
                            If ji = 0 Then
                                hadd = hadd + 65
                            Else
                                hadd2 = hadd2 + 65
                            End If
                        End If
                        If MaxL >= 2048 Then
                            Textbox(i).Multiline = True : Textbox(i).Height = 274
                            Textbox(i).MaxLength = MaxL
                            ' Sonstige_Merkmale keeps a 10240 limit and is drawn 200 pixels high,
                            ' but the layout still adds 130, as for a 274 pixel box.
                            If column.ColumnName = "Sonstige_Merkmale" Then
                                Textbox(i).MaxLength = 10240 : Textbox(i).Height = 200 : Textbox(i).Size = New Size(400, 200)
                            End If
                            Textbox(i).ScrollBars = ScrollBars.Vertical
                            If ji = 0 Then
                                hadd = hadd + 130
                            Else
                                hadd2 = hadd2 + 130
                            End If
                        End If
                    Else
                        ' Both items carry Id 1, but the binding is on Text, so the column
                        ' receives the shown description, aktiv or gesperrt.
                        If column.ColumnName = "Status" Then
                            Dim items = New List(Of Item)()
                            items.Add(New Item(1, "aktiv"))
                            items.Add(New Item(1, "gesperrt"))
                            Textbox(i) = New Telerik.WinControls.UI.RadDropDownList
                            Me.Controls.Add(Textbox(i))
                            Textbox(i).DataSource = items
                            Textbox(i).DisplayMember = "Description"
                            Textbox(i).ValueMember = "id"
                            Textbox(i).Name = column.ColumnName
                            If ji = 0 Then
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                            Else
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                            End If
                            Textbox(i).DataBindings.Clear()
                            Textbox(i).DataBindings.Add("Text", Me.myBindingSource, column.ColumnName)
                            Textbox(i).ThemeName = "VisualStudio2022Lightbdp"
                            Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                            Textbox(i).Width = 150
                            Textbox(i).GetChildAt(0).Font = New Font("Segoe UI", 11.25)
                        End If
                    End If
                Else
                    ' Whole-number columns get a plain bound text box, except KontaktID, which
                    ' shows a looked-up contact code instead.
                    If column.DataType.ToString = "System.Int32" Or column.DataType.ToString = "System.Int64" Then
                        If column.ColumnName <> "KontaktID" Then
                            Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                            Me.Controls.Add(Textbox(i))
                            Textbox(i).Name = column.ColumnName
                            If ji = 0 Then
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                            Else
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                            End If
                            Textbox(i).DataBindings.Clear()
                            Textbox(i).DataBindings.Add("Text", Me.myBindingSource, column.ColumnName)
                            Textbox(i).ThemeName = "VisualStudio2022Lightbdp"
                            Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                            Textbox(i).Width = 150
                        Else
                            ' The contact looked up is the one whose ID stands in
                            ' Kontakte.RadTextBox22 on the other form, not the value stored in
                            ' this row; Val turns non-numeric text into 0.
                            Dim items9 = New List(Of Item9)()
                            Dim SqlString9 As String
                            Dim PeldaTecDataSet9 = New DataSet()
                            ' KontaktCode is the id and a dash followed by the company name and
                            ' suffix, or by the first and last name when Firma is empty, with
                            ' CuraPatNr in brackets; CONCAT_WS skips null parts.
                            SqlString9 = "SELECT id, Case When Firma<>'' then LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Firma,Firma_Zusatz,'(',CuraPatNr,')'))) ELSE LTRIM_ORACLE(RTRIM_ORACLE(CONCAT_WS(' ',cast(id as CHAR),'-',Vorname,' ',NAME,' (',CuraPatNr,')'))) END AS KontaktCode FROM Kontaktliste WHERE (Status='aktiv' or Status='gesperrt') and ID=" & Val(Trim(Kontakte.RadTextBox22.Text)) & " ORDER BY id,Name,Vorname,Firma"
                            oDBClasses.Load_DatasetMySQL(SqlString9, PeldaTecDataSet9)
                            Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                            Me.Controls.Add(Textbox(i))
                            Textbox(i).Name = column.ColumnName
                            If ji = 0 Then
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                            Else
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                            End If
                            Textbox(i).DataBindings.Clear()
                            ' If the query returns no row, the box stays empty. The box is not
                            ' data-bound, so the shown contact code is never written back through
                            ' the binding source.
                            If PeldaTecDataSet9.Tables(0).Rows.Count > 0 Then
                                Textbox(i).Text = PeldaTecDataSet9.Tables(0).Rows(0).Item("KontaktCode").ToString
                            End If
                            Textbox(i).ThemeName = "VisualStudio2022Lightbdp"
                            Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                            Textbox(i).Width = 290
                        End If
                    Else
                        If column.DataType.ToString = "System.Double" Or column.DataType.ToString = "System.Decimal" Or column.DataType.ToString = "System.Single" Then
                            Textbox(i) = New Telerik.WinControls.UI.RadTextBox
                            Me.Controls.Add(Textbox(i))
                            Textbox(i).Name = column.ColumnName
                            If ji = 0 Then
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                            Else
                                Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                            End If
                            Textbox(i).DataBindings.Clear()
                            ' The formatted binding shows two decimals ("n2") in the current
                            ' culture and writes back on each text change; an empty cell shows as
                            ' an empty box.
                            Textbox(i).DataBindings.Add("Text", Me.myBindingSource, column.ColumnName, True, DataSourceUpdateMode.OnPropertyChanged, vbNullString, "n2")
                            Textbox(i).ThemeName = "VisualStudio2022Lightbdp"
                            Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                            Textbox(i).Width = 150
                        Else
                            If column.DataType.ToString = "System.DateTime" Then
                                ' Free-form date entry under the mask dd.MM.yyyy; the binding
                                ' formats with the same pattern and writes back on each change.
                                Textbox(i) = New Telerik.WinControls.UI.RadMaskedEditBox
                                Textbox(i).MaskType = MaskType.FreeFormDateTime
                                Textbox(i).Mask = "dd.MM.yyyy"
                                Dim provider As MaskDateTimeProvider = (TryCast(Textbox(i).MaskedEditBoxElement.Provider, MaskDateTimeProvider))
                                Me.Controls.Add(Textbox(i))
                                Textbox(i).Name = column.ColumnName
                                If ji = 0 Then
                                    Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                Else
                                    Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                End If
                                Textbox(i).DataBindings.Clear()
                                Textbox(i).DataBindings.Add("Text", Me.myBindingSource, column.ColumnName, True, DataSourceUpdateMode.OnPropertyChanged, vbNullString, "dd.MM.yyyy")
                                Textbox(i).ThemeName = "Office2019Light"
                                Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                                Textbox(i).Width = 100
                            Else
                                If column.DataType.ToString = "System.Boolean" Then
                                    ' Check boxes bind the Checked property rather than Text.
                                    Textbox(i) = New Telerik.WinControls.UI.RadCheckBox
                                    Me.Controls.Add(Textbox(i))
                                    Textbox(i).Name = column.ColumnName
                                    If ji = 0 Then
                                        Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd)
                                    Else
                                        Textbox(i).Location = New Point(145 + ji * 500, 37 * (i - ji * 11) + hadd2)
                                    End If
                                    Textbox(i).DataBindings.Clear()
                                    Textbox(i).DataBindings.Add("Checked", Me.myBindingSource, column.ColumnName)
                                    Textbox(i).ThemeName = "VisualStudio2022Lightbdp"
                                    Textbox(i).Font = New Font("Segoe UI", 11.25, FontStyle.Regular)
                                    Textbox(i).Width = 150
                                Else

                                End If
                            End If
                        End If
                    End If
                End If
                ' The first created control, and any id column, shrink to zero size and leave the
                ' Tab order. They stay hidden but still hold their value, and the label shows the
                ' record number AktID instead. The save reads Textbox(1), which is this hidden
                ' control.
                If column.ColumnName = "id" Or i = 1 Then
                    Textbox(i).ReadOnly = False : Textbox(i).TabStop = False : Textbox(i).Width = 0 : Textbox(i).Height = 0 : Textbox(i).Refresh()
                    Labelbox(i).Text = "Lfd.-Nr. " & AktID
                    Labelbox(i).Refresh()
                End If
                Textbox(i).Refresh()
                i = i + 1
                ' After eleven fields the layout moves to the right column. i keeps counting, so i
                ' - ji * 11 restarts the row count there at 1.
                If i > 11 Then
                    ji = 1
                End If
            End If
        Next
        ' i is now one above the last used index, for example 5 after four fields.
        Datafields(0, 0) = i
        Datafields(0, 1) = Textbox(1).Name
        Field_Tablebindings(0, 0) = 3
        ' Buttons go 42 pixels below the next free row. Example: i = 5, ji = 0, hadd = 47 gives y
        ' = 37 * 5 + 47 + 42 = 274 and a form height of 37 + 185 + 47 + 79 = 348.
        Me.But_Cancel.Location = New System.Drawing.Point(327, 37 * (i - ji * 11) + hadd + 42)
        Me.But_OK.Location = New System.Drawing.Point(442, 37 * (i - ji * 11) + hadd + 42)
        Me.Height = 37 + 37 * (i - ji * 11) + hadd + 79
        ' With a right column the buttons and height follow the full left column, 407 being 37 *
        ' 11, plus hadd only; hadd2 is not counted, and the form widens to 1000.
        If ji = 1 Then
            Me.But_Cancel.Location = New System.Drawing.Point(727, 407 + hadd + 42)
            Me.But_OK.Location = New System.Drawing.Point(842, 407 + hadd + 42)
            Me.Height = 444 + hadd + 79
            Me.Width = 1000
        End If
    End Sub
    ''' <summary>
    ''' Any close that is not a successful save, including the window's close box, ends as Cancel
    ''' with N.
    ''' </summary>
    Private Sub Editform2_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            DialogResult = Windows.Forms.DialogResult.Cancel
            m_ReturnText = "N"
        End If
        Me.Dispose() : Close()
    End Sub
    ''' <summary>
    ''' Id and text pair used as the items of the Status drop-down, shown through Description.
    ''' </summary>
    Public Class Item
        Public Property Id() As Integer
            Get
                Return m_Id
            End Get
            Set(value As Integer)
                m_Id = Value
            End Set
        End Property
        Private m_Id As Integer

        Public Property Description() As String
            Get
                Return m_Description
            End Get
            Set(value As String)
                m_Description = Value
            End Set
        End Property
        Private m_Description As String

        Sub New(ByVal id As Integer, ByVal description As String)
            Me.Id = id
            Me.Description = description
        End Sub
    End Class
    ''' <summary>
    ''' Number and text pair with the same shape as Item, named Id9 and Description9.
    ''' </summary>
    Public Class Item9
        Public Property Id9() As Integer
            Get
                Return m_Id9
            End Get
            Set(value As Integer)
                m_Id9 = Value
            End Set
        End Property
        Private m_Id9 As Integer
        Public Property Description9() As String
            Get
                Return m_Description9
            End Get
            Set(value As String)
                m_Description9 = Value
            End Set
        End Property
        Private m_Description9 As String

        Sub New(ByVal id9 As Integer, ByVal description9 As String)
            Me.Id9 = id9
            Me.Description9 = description9
        End Sub
    End Class
End Class
