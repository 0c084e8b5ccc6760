' Rules of DBClasses that need no database: how values become SQL literals.
Public Class DBClassesRulesTests

    <Fact>
    Public Sub BuildSQLValue_writes_German_numbers_quoted_texts_and_Null()
        Dim db As New PeldaTec.DBClasses()
        Dim t As New DataTable()
        Dim amount = t.Columns.Add("Betrag", GetType(Decimal))
        Dim name = t.Columns.Add("Name", GetType(String))
        Assert.Equal("1234.56", db.BuildSQLValue(amount, "1.234,56", False, ""))
        Assert.Equal("'O''Neil \\ Sohn'", db.BuildSQLValue(name, "O'Neil \ Sohn", False, ""))
        Assert.Equal("'", db.BuildSQLValue(name, "x", True, ""))
        Assert.Equal("Null", db.BuildSQLValue(name, "", False, ""))
    End Sub

End Class
