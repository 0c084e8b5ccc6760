' Normalizes the capitalization of names and remarks in the MySQL tables Kontaktliste and Spenden.
' One button click loads each table in turn into the shared dataTable1 through DBClasses. It
' rewrites qualifying fields to proper case, with selected German small words lowered, and sends
' one UPDATE per changed row. Any non-empty text returned by the update call is collected in erg1,
' which the other button shows in a message box. Opening and closing the form set and clear a flag
' on MainForm1.
Imports Devart.Data.MySql
Imports Telerik.WinControls
Public Class DBTools
    Private oDBClasses As New DBClasses
    Private oleConn1 As Devart.Data.MySql.MySqlConnection
    Private strSQL1 As String
    Private DS_Counttext1 As String
    Private dtCmd1 As New Devart.Data.MySql.MySqlDataAdapter
    Private dtSet1 As New DataSet
    Private dataTable1 As New DataTable
    Private cbldr1 As New Devart.Data.MySql.MySqlCommandBuilder
    Private erg1 As String
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling backslashes and single
    ''' quotes, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Dim txt1, txt2, txt3, txt4, txt5, ergDS As String
        Dim z1, z2, z4, z5, c1 As Integer
        DS_Counttext1 = ""
        erg1 = ""
        VTextBox1.Text = "Bearbeite Kontaktliste DS-Nr. "
        VTextBox1.Refresh()
        Refresh()
        strSQL1 = "SELECT ID, Anr_Titel, Name, Vorname from Kontaktliste WHERE ID >=1 Order by ID DESC "
        ' The same dataTable1 is reused for the Spenden pass below.
        oDBClasses.Load_TabledataMySql(strSQL1, dataTable1, oleConn1, DS_Counttext1)
        For z1 = 0 To dataTable1.Rows.Count - 1
            VTextBox1.Text = "Bearbeite Kontaktliste DS-Nr. " & dataTable1.Rows(z1)("id").ToString
            VTextBox1.Refresh()
            Refresh()
            txt1 = dataTable1.Rows(z1)("Anr_Titel").ToString
            txt2 = dataTable1.Rows(z1)("Name").ToString
            txt3 = dataTable1.Rows(z1)("Vorname").ToString
            ' Any character with code 97–122 (a–z) in Name skips the whole row, leaving all three
            ' fields untouched. "MÜLLER" has none and is rewritten, while "Müller" is skipped.
            For z2 = 1 To Len(txt2)
                If Asc(Mid(txt2, z2, 1)) >= 97 And Asc(Mid(txt2, z2, 1)) <= 122 Then GoTo next_DS1
            Next
            txt1 = txt1.ToLower
            ' ProperCase capitalizes every word, so space-bounded particles are lowered again
            ' afterwards, e.g. "HANS VON BERG" becomes "Hans Von Berg" and then "Hans von Berg"; a
            ' leading particle has no space before it and stays capitalized.
            txt1 = StrConv(txt1, VbStrConv.ProperCase)
            txt1 = Replace(txt1, " Und ", " und ")
            txt1 = Replace(txt1, " Von ", " von ")

            txt3 = txt3.ToLower
            txt3 = StrConv(txt3, VbStrConv.ProperCase)
            txt3 = Replace(txt3, " Und ", " und ")
            txt3 = Replace(txt3, " Von ", " von ")

            txt2 = txt2.ToLower
            txt2 = StrConv(txt2, VbStrConv.ProperCase)
            txt2 = Replace(txt2, " Und ", " und ")
            txt2 = Replace(txt2, " Von ", " von ")

            ' Each non-blank field adds "column='value'," and c1 counts how many were added.
            strSQL1 = "Update Kontaktliste SET "
            c1 = 0
            If LTrim(RTrim(txt1)) <> "" Then
                strSQL1 = strSQL1 & " Anr_titel ='" & SqlEscape(LTrim(RTrim(txt1))) & "',"
                c1 = c1 + 1
            End If
            If LTrim(RTrim(txt3)) <> "" Then
                strSQL1 = strSQL1 & " Vorname='" & SqlEscape(LTrim(RTrim(txt3))) & "',"
                c1 = c1 + 1
            End If
            If LTrim(RTrim(txt2)) <> "" Then
                strSQL1 = strSQL1 & " Name ='" & SqlEscape(LTrim(RTrim(txt2))) & "',"
                c1 = c1 + 1
            End If
            ' Drops the trailing comma; with no fields it only trims the space after SET, and the
            ' c1 check then skips the row.
            strSQL1 = Strings.Left(strSQL1, strSQL1.Length - 1)
            If c1 = 0 Then GoTo next_DS1
            strSQL1 = strSQL1 & " WHERE ID = " & dataTable1.Rows(z1)("id").ToString
            ergDS = oDBClasses.ExecSQLSQLMySql(strSQL1)
            ' A non-empty result from the update call is treated as a message and appended to erg1
            ' on its own line.
            If ergDS <> "" Then erg1 = erg1 & ergDS & vbNewLine Else GoTo next_DS1
next_DS1:
        Next
        DS_Counttext1 = ""
        VTextBox1.Text = "Bearbeite Spenden DS-Nr.                   "
        VTextBox1.Refresh()
        strSQL1 = "SELECT ID, Kontoinhaber, Bemerkungen from Spenden WHERE ID >=1 Order by ID DESC "
        oDBClasses.Load_TabledataMySql(strSQL1, dataTable1, oleConn1, DS_Counttext1)
        For z1 = 0 To dataTable1.Rows.Count - 1
            VTextBox1.Text = "Bearbeite Spenden DS-Nr. " & dataTable1.Rows(z1)("id").ToString
            VTextBox1.Refresh()
            Refresh()
            txt4 = dataTable1.Rows(z1)("Bemerkungen").ToString
            txt5 = dataTable1.Rows(z1)("Kontoinhaber").ToString
            z4 = 0
            ' z4 becomes 1 if Bemerkungen contains any a–z character, marking it as already mixed
            ' case.
            For z2 = 1 To Len(txt4)
                If Asc(Mid(txt4, z2, 1)) >= 97 And Asc(Mid(txt4, z2, 1)) <= 122 Then
                    z4 = 1
                Else
                End If
            Next
            z5 = 0
            For z2 = 1 To Len(txt5)
                ' Kontoinhaber is only marked as mixed case when it also lacks "Dr.", so a holder
                ' such as "Dr. Meier" stays at 0 and is always rewritten.
                If Asc(Mid(txt5, z2, 1)) >= 97 And Asc(Mid(txt5, z2, 1)) <= 122 And InStr(txt5, "Dr.") = 0 Then
                    z5 = 1
                Else
                End If
            Next
            ' The row is skipped only when both fields are already mixed case; otherwise each
            ' field is handled by its own flag.
            If z4 = 1 And z5 = 1 Then Continue For
            If z5 = 0 Then
                txt5 = txt5.ToLower
                txt5 = StrConv(txt5, VbStrConv.ProperCase)
                txt5 = Replace(txt5, " Und ", " und ")
                txt5 = Replace(txt5, " Von ", " von ")
            End If
            If z4 = 0 Then
                txt4 = txt4.ToLower
                txt4 = StrConv(txt4, VbStrConv.ProperCase)
                txt4 = Replace(txt4, " Und ", " und ")
                txt4 = Replace(txt4, " Von ", " von ")
                ' Bemerkungen gets a longer list of lowered articles and prepositions than the
                ' name fields, and " Fuer " is spelled as " für ".
                txt4 = Replace(txt4, " Um ", " um ")
                txt4 = Replace(txt4, " Der ", " der ")
                txt4 = Replace(txt4, " Die ", " die ")
                txt4 = Replace(txt4, " Das ", " das ")
                txt4 = Replace(txt4, " Am ", " am ")
                txt4 = Replace(txt4, " Wg. ", " wg. ")
                txt4 = Replace(txt4, " An ", " an ")
                txt4 = Replace(txt4, " Fuer ", " für ")
                txt4 = Replace(txt4, " Mit ", " mit ")
                ' Space-separated fragments are replaced by the whole words shown.
                txt4 = Replace(txt4, " F R ", " für ")
                txt4 = Replace(txt4, " Br Cke ", " Brücke ")
            End If
            strSQL1 = "Update Spenden SET "
            c1 = 0
            ' Only fields whose flag stayed 0 are written, so a mixed-case field keeps its stored
            ' value even when the other field is updated.
            If LTrim(RTrim(txt5)) <> "" And z5 = 0 Then
                strSQL1 = strSQL1 & " Kontoinhaber='" & SqlEscape(LTrim(RTrim(txt5))) & "',"
                c1 = c1 + 1
            End If
            If LTrim(RTrim(txt4)) <> "" And z4 = 0 Then
                strSQL1 = strSQL1 & " Bemerkungen='" & SqlEscape(LTrim(RTrim(txt4))) & "',"
                c1 = c1 + 1
            End If
            strSQL1 = Strings.Left(strSQL1, strSQL1.Length - 1)
            If c1 = 0 Then Continue For
            strSQL1 = strSQL1 & " WHERE ID = " & dataTable1.Rows(z1)("id").ToString
            ergDS = oDBClasses.ExecSQLSQLMySql(strSQL1)
            If ergDS <> "" Then erg1 = erg1 & ergDS & vbNewLine Else Continue For

        Next
        VTextBox1.Text = "Bearbeitung erledigt!                       "
        VTextBox1.Refresh()
        Refresh()
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        ' erg1 is empty until the processing button has run and some update returned text.
        Telerik.WinControls.RadMessageBox.Show("Fehlermeldungen: " & erg1, "Information")
    End Sub

    Private Sub DBTools_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The main form's flag records that this form is open.
        MainForm1.DBTools_open = True
    End Sub
    Private Sub DBTools_Leave(sender As Object, e As EventArgs) Handles MyBase.FormClosed
        MainForm1.DBTools_open = False
        ' Disposing on close means a later opening needs a new instance.
        Me.Dispose()
    End Sub
End Class
