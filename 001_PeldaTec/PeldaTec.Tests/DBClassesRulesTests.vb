' Rules of DBClasses that need no database: how values become SQL literals, how grid totals are shown, what an ini access leaves in the temp folder.
Public Class DBClassesRulesTests

    <Fact>
    Public Sub BuildSQLValue_writes_German_numbers_quoted_texts_and_Null()
        Dim db As New PeldaTec.DBClasses()
        Dim t As New DataTable()
        Dim amount = t.Columns.Add("Betrag", GetType(Decimal))
        Dim name = t.Columns.Add("Name", GetType(String))
        ' The Decimal column turns the German text "1.234,56" into the SQL number 1234.56: the
        ' thousands dot is dropped and the decimal comma becomes a point.
        Assert.Equal("1234.56", db.BuildSQLValue(amount, "1.234,56", False, ""))
        ' For a String column the value is wrapped in single quotes, its quote is doubled and its
        ' backslash is doubled, so "O'Neil \ Sohn" becomes 'O''Neil \\ Sohn'.
        Assert.Equal("'O''Neil \\ Sohn'", db.BuildSQLValue(name, "O'Neil \ Sohn", False, ""))
        ' With the boolean argument set, the result is a lone quote character whatever the value
        ' is.
        Assert.Equal("'", db.BuildSQLValue(name, "x", True, ""))
        ' An empty value becomes the unquoted keyword Null, not an empty string literal.
        Assert.Equal("Null", db.BuildSQLValue(name, "", False, ""))
    End Sub

    <Fact>
    Public Sub Grid_totals_sum_the_amounts_without_a_quantity_column_and_show_Euro()
        Dim db As New PeldaTec.DBClasses()
        Dim t As New DataTable()
        t.Columns.Add("Betrag", GetType(Double))
        t.Columns.Add("Art", GetType(String))
        t.Rows.Add(1000.5, "Rechnung")
        t.Rows.Add(234, "Rechnung")
        t.Rows.Add(99, "Korrektur")
        Dim grid As New Telerik.WinControls.UI.RadGridView With {.DataSource = t}
        Dim total As New Telerik.WinControls.UI.RadTextBox(), note As New Telerik.WinControls.UI.RadTextBox()
        ' The empty second argument leaves out the quantity column. Rows whose Art is Korrektur
        ' are not counted, so the total is 1000.5 + 234 = 1234.5 and the 99 is left out. It is
        ' shown with German grouping, two decimals and the euro sign.
        db.Summe_DataGridViewCell(grid, "", "Betrag", total, note, "Art", "Korrektur")
        Assert.Equal("1.234,50 €", total.Text)
        Dim total1 As New Telerik.WinControls.UI.RadTextBoxControl(), note1 As New Telerik.WinControls.UI.RadTextBoxControl()
        ' The variant for RadTextBoxControl targets must produce the same text from the same grid.
        db.Summe_DataGridViewCell1(grid, "", "Betrag", total1, note1, "Art", "Korrektur")
        Assert.Equal("1.234,50 €", total1.Text)
    End Sub

    <Fact>
    Public Sub Ini_access_keeps_a_document_opened_into_the_temp_folder()
        Dim db As New PeldaTec.DBClasses()
        ' WriteAllText below needs the tmp folder to exist, and the test relies on this first
        ' access to provide it.
        db.IniRead("Konfiguration", "Port")
        Dim opened = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PeldaTec", "tmp", "Brief.docx")
        File.WriteAllText(opened, "Brief")
        Try
            ' A fresh instance runs its ini access again, now with the document already present in
            ' the folder.
            Call New PeldaTec.DBClasses().IniRead("Konfiguration", "Port")
            Assert.True(File.Exists(opened))
        Finally
            ' In Finally, so the document is removed even when the assertion fails.
            File.Delete(opened)
        End Try
    End Sub

End Class
